' Searches the day's reception lists by chart number or patient name, shows request and
' consultation tooltips on two grids, and saves and reloads a patient's rows of ten measurement
' values in the kc table. SearchDg builds SQL from the date picker, the checked department list
' and the search box, runs it through My_SELECT, then scrolls the chosen grid to the first hit's
' chart. Grid rows carry their data as a jrRecord in the Tag of the 차트번호 cell, which both the
' tooltip handlers and Set_JR read. CbskSpread keeps row 0 as an entry row: KcRead fills from row
' 1, clicking row 0's empty date stamps the current date and time, hidden rows are deleted on
' save, and the save button runs KcSave then KcRead. SqlText escapes the values spliced into these
' SQL strings.
Option Strict Off
Option Explicit On


Imports System.Data
Imports ComPublic.Dll
Imports cspModCommon.modCommon
Imports System.Math
Imports cspModels

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns True when the query finds at least one row. Tab 0 or 2 queries the jd table; tab 1
    ''' queries the monthly jr tables in up to four databases. Only the first result row's chart is
    ''' located in the grid.
    ''' </summary>
    Private Function SearchDg(ByVal tab As Integer) As Boolean
        SearchDg = False

        Dim JinChalCodeArray As String()
        Dim ChkjinCount As Integer
        Dim SQL As String = ""
        ' The first six characters of the date text, with dashes removed, form the suffix of the
        ' jr table name used for tab 1.
        Dim Ymd As String = Strings.Left(Replace(DateInput.Value, "-", ""), 6)

        ' Single quotes are stripped first, and SqlText then doubles any backslashes, so the text
        ' enters the LIKE patterns below without quotes.
        Dim SearchText As String = SqlText(txtSearchDg.Text.Replace("'", "").Trim)
        ' An empty or blank search returns False without querying or moving the grid.
        If String.IsNullOrWhiteSpace(SearchText) Then
            SearchDg = False
            Exit Function
        End If

        '진찰과
        '----------------------------------------------------------------------
        For i As Integer = 0 To chkjin.Properties.Items.Count - 1
            If chkjin.Properties.Items(i).CheckState = CheckState.Checked Then
                ChkjinCount += 1
            End If
        Next

        ' The array gets ChkjinCount + 1 slots (upper bound ChkjinCount), so it has one slot even
        ' when nothing is checked.
        ReDim Preserve JinChalCodeArray(ChkjinCount)

        ' The entries that outdgJroom leaves in slots 0 to ChkjinCount - 1 are read below as
        ' department codes.
        Call outdgJroom(JinChalCodeArray)

        ' Unlike Ymd, this is the full eight-digit day and is matched exactly against the row
        ' date.
        Dim SearchYmd As String = Format(DateInput.Value, "yyyyMMdd")

        If tab = 0 OrElse tab = 2 Then


            SQL = " Select a.jd_ymd, a.jd_time, a.jd_chart, a.jd_jinchal, b.doctor_myung, a.jd_yuhyung, a.jd_check, a.jd_suname, a.jd_sex, "
            SQL = SQL & " a.jd_nai, a.jd_er, a.jd_med, a.jd_inj, a.jd_lab, a.jd_xray, a.jd_pt, a.jd_sayu "
            SQL = SQL & " FROM jd a, doctor b "
            SQL = SQL & " WHERE a.jd_jinchal = b.doctor_code And a.jd_ymd = '" & SearchYmd & "' "
            ' The department filter is added only when some but not all departments are checked.
            ' For example, 2 of 5 checked adds an OR group of codes; with 0 or 5 checked, every
            ' department passes.
            If ChkjinCount > 0 AndAlso chkjin.Properties.Items.Count <> ChkjinCount Then
                If ChkjinCount = 0 Then
                    SQL = SQL & " AND a.jd_jinchal = '" & JinChalCodeArray(ChkjinCount) & "'  "
                Else
                    SQL = SQL & " AND ("
                    For i As Integer = 0 To ChkjinCount - 1
                        SQL = SQL & "a.jd_jinchal = '" & JinChalCodeArray(i) & "' or "
                    Next
                    SQL = SQL & " a.jd_jinchal = '" & JinChalCodeArray(ChkjinCount - 1) & "') "
                End If
            End If
            ' Only rows whose jd_check is 0 or 3 are kept; the trailing note marks cancelled
            ' receptions as excluded.
            SQL = SQL & " AND (a.jd_check = '0' or a.jd_check = '3')  " '--접수취소 제외
            SQL = SQL & " AND b.doctor_jungji = '' "

            ' A partial match on either the chart number or the patient name is enough.
            SQL = SQL & " AND (jd_chart LIKE '%" & SearchText & "%' "
            SQL = SQL & " OR jd_suname LIKE '%" & SearchText & "%' ) "

            Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)

            If dt.Rows.Count <> 0 Then
                With Me(tab).Sheets(0)
                    For i As Integer = 0 To .RowCount - 1
                        ' Column 2 holds the chart number in these grids. Every matching row is
                        ' scrolled to and made active, so when the chart appears twice, the last
                        ' matching row ends up active.
                        If .Cells(i, 2).Value = dt.Rows(0)("jd_chart") Then
                            Me(tab).ShowRow(1, i, FarPoint.Win.Spread.VerticalPosition.Nearest)
                            Me(tab).ActiveSheet.SetActiveCell(i, 3)
                        End If
                    Next
                End With
                SearchDg = True
            Else
                SearchDg = False
            End If

        ElseIf tab = 1 Then

            ' When the first database name is empty, the jr query text is not built.
            If SetSaupRecord(1).DBName = "" Then GoTo AfterIn2
            SQL = " SELECT a.jr_suname, a.jr_chart, a.jr_age, a.jr_sex, a.jr_jinchal, b.doctor_myung, a.jr_yuhyung, a.jr_indate, a.jr_jy"
            ' The jr table lives in each configured database as jr plus the month suffix. The
            ' doctor table always comes from WSREC.DBDir, so names join against one list.
            SQL = SQL & " FROM " & SetSaupRecord(1).DBName & ".jr" & Ymd & " a, " & WSREC.DBDir & ".doctor b "
            ' Only rows with jr_weibgu '2' on the selected day are returned.
            SQL = SQL & " WHERE a.jr_jinchal = b.doctor_code AND jr_weibgu = '2' AND jr_ymd = '" & Format(DateInput.Value, "yyyyMMdd") & "' "
            If ChkjinCount > 0 AndAlso chkjin.Properties.Items.Count <> ChkjinCount Then
                If ChkjinCount = 0 Then
                    SQL = SQL & " AND a.jr_jinchal = '" & JinChalCodeArray(ChkjinCount) & "'  "
                Else
                    SQL = SQL & " AND ("
                    For i As Integer = 0 To ChkjinCount - 1
                        SQL = SQL & "a.jr_jinchal = '" & JinChalCodeArray(i) & "' or "
                    Next
                    SQL = SQL & " a.jr_jinchal = '" & JinChalCodeArray(ChkjinCount - 1) & "') "
                End If
            End If
            SQL = SQL & " AND b.doctor_jungji = '' "

            SQL = SQL & " AND (jr_chart LIKE '%" & SearchText & "%' "
            SQL = SQL & " OR jr_suname LIKE '%" & SearchText & "%' ) "


            ' The second database's SELECT is added with UNION ALL only when its name is set and
            ' that month's table exists there. Its column list matches the first SELECT so the
            ' union lines up. TableExist runs before the name check.
            If TableExist(myCon, "", SetSaupRecord(2).DBName, "jr" & Ymd, False) AndAlso SetSaupRecord(2).DBName <> "" Then
                SQL = SQL & " UNION ALL "
                SQL = SQL & " SELECT a.jr_suname, a.jr_chart, a.jr_age, a.jr_sex, a.jr_jinchal, b.doctor_myung, a.jr_yuhyung, a.jr_indate, a.jr_jy"
                SQL = SQL & " FROM " & SetSaupRecord(2).DBName & ".jr" & Ymd & " a, " & WSREC.DBDir & ".doctor b "
                SQL = SQL & " WHERE a.jr_jinchal = b.doctor_code AND jr_weibgu = '2' AND jr_ymd = '" & Format(DateInput.Value, "yyyyMMdd") & "' "

                If ChkjinCount > 0 AndAlso chkjin.Properties.Items.Count <> ChkjinCount Then
                    If ChkjinCount = 0 Then
                        SQL = SQL & " AND a.jr_jinchal = '" & JinChalCodeArray(ChkjinCount) & "'  "
                    Else
                        SQL = SQL & " AND ("
                        For i As Integer = 0 To ChkjinCount - 1
                            SQL = SQL & "a.jr_jinchal = '" & JinChalCodeArray(i) & "' or "
                        Next
                        SQL = SQL & " a.jr_jinchal = '" & JinChalCodeArray(ChkjinCount - 1) & "') "
                    End If
                End If
                SQL = SQL & " AND b.doctor_jungji = '' "

                SQL = SQL & " AND (jr_chart LIKE '%" & SearchText & "%' "
                SQL = SQL & " OR jr_suname LIKE '%" & SearchText & "%' ) "

                ' The third database is considered only inside the branch where the second was
                ' added, so a gap in the chain stops the union there.
                If TableExist(myCon, "", SetSaupRecord(3).DBName, "jr" & Ymd, False) AndAlso SetSaupRecord(3).DBName <> "" Then
                    SQL = SQL & " UNION ALL "
                    SQL = SQL & " SELECT a.jr_suname, a.jr_chart, a.jr_age, a.jr_sex, a.jr_jinchal, b.doctor_myung, a.jr_yuhyung, a.jr_indate, a.jr_jy"
                    SQL = SQL & " FROM " & SetSaupRecord(3).DBName & ".jr" & Ymd & " a, " & WSREC.DBDir & ".doctor b "
                    SQL = SQL & " WHERE a.jr_jinchal = b.doctor_code AND jr_weibgu = '2' AND jr_ymd = '" & Format(DateInput.Value, "yyyyMMdd") & "' "

                    If ChkjinCount > 0 AndAlso chkjin.Properties.Items.Count <> ChkjinCount Then
                        If ChkjinCount = 0 Then
                            SQL = SQL & " AND a.jr_jinchal = '" & JinChalCodeArray(ChkjinCount) & "'  "
                        Else
                            SQL = SQL & " AND ("
                            For i As Integer = 0 To ChkjinCount - 1
                                SQL = SQL & "a.jr_jinchal = '" & JinChalCodeArray(i) & "' or "
                            Next
                            SQL = SQL & " a.jr_jinchal = '" & JinChalCodeArray(ChkjinCount - 1) & "') "
                        End If
                    End If
                    SQL = SQL & " AND b.doctor_jungji = '' "

                    SQL = SQL & " AND (jr_chart LIKE '%" & SearchText & "%' "
                    SQL = SQL & " OR jr_suname LIKE '%" & SearchText & "%' ) "

                    ' The fourth database is likewise reached only after the third was added.
                    If TableExist(myCon, "", SetSaupRecord(4).DBName, "jr" & Ymd, False) AndAlso SetSaupRecord(4).DBName <> "" Then
                        SQL = SQL & " UNION ALL "
                        SQL = SQL & " SELECT a.jr_suname, a.jr_chart, a.jr_age, a.jr_sex, a.jr_jinchal, b.doctor_myung, a.jr_yuhyung, a.jr_indate, a.jr_jy"
                        SQL = SQL & " FROM " & SetSaupRecord(4).DBName & ".jr" & Ymd & " a, " & WSREC.DBDir & ".doctor b "
                        SQL = SQL & " WHERE a.jr_jinchal = b.doctor_code AND jr_weibgu = '2' AND jr_ymd = '" & Format(DateInput.Value, "yyyyMMdd") & "' "

                        If ChkjinCount > 0 AndAlso chkjin.Properties.Items.Count <> ChkjinCount Then
                            If ChkjinCount = 0 Then
                                SQL = SQL & " AND a.jr_jinchal = '" & JinChalCodeArray(ChkjinCount) & "'  "
                            Else
                                SQL = SQL & " AND ("
                                For i As Integer = 0 To ChkjinCount - 1
                                    SQL = SQL & "a.jr_jinchal = '" & JinChalCodeArray(i) & "' or "
                                Next
                                SQL = SQL & " a.jr_jinchal = '" & JinChalCodeArray(ChkjinCount - 1) & "') "
                            End If
                        End If
                        SQL = SQL & " AND b.doctor_jungji = '' "

                        SQL = SQL & " AND (jr_chart LIKE '%" & SearchText & "%' "
                        SQL = SQL & " OR jr_suname LIKE '%" & SearchText & "%' ) "
                    End If
                End If
            End If


AfterIn2:

            ' SetSaupRecord(1).DBName is the default database; the other tables are named with
            ' their database prefixes.
            Dim dt As DataTable = My_SELECT(myCon, SQL, SetSaupRecord(1).DBName)

            If dt.Rows.Count <> 0 Then
                With Me(tab).Sheets(0)
                    For i As Integer = 0 To .RowCount - 1
                        ' This grid finds the chart column by its 차트번호 header instead of a fixed
                        ' index.
                        If .Cells(i, .Columns("차트번호").Index).Value = dt.Rows(0)("jr_chart") Then
                            Me(tab).ShowRow(1, i, FarPoint.Win.Spread.VerticalPosition.Nearest)
                            Me(tab).ActiveSheet.SetActiveCell(i, 3)
                        End If
                    Next
                End With
                SearchDg = True
            Else
                SearchDg = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Shows a hover tip on data cells of sprOutdg0 built from the row's jrRecord tag. Header cells
    ''' never get a tip.
    ''' </summary>
    Private Sub sprOutdg0_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprOutdg0.TextTipFetch
        With sprOutdg0
            If e.ColumnHeader Then
                e.ShowTip = False
            Else
                e.ShowTip = False
                With .ActiveSheet
                    ' Rows whose 차트번호 cell has no jrRecord tag keep ShowTip False.
                    If TypeOf .Cells(e.Row, .Columns("차트번호").Index).Tag Is cspCalculateStructure.clsCalculateStructure.jrRecord Then
                        Dim tag As cspCalculateStructure.clsCalculateStructure.jrRecord = CType(.Cells(e.Row, .Columns("차트번호").Index).Tag, cspCalculateStructure.clsCalculateStructure.jrRecord)
                        ' A tip is built only when the request or consultation text is non-empty.
                        ' Each section heads with the department code followed by the name
                        ' jinchalMyungSeek returns for the record's Ymd.
                        If tag.jdRequest <> "" OrElse tag.jdConsult <> "" Then
                            Dim sb As New System.Text.StringBuilder
                            sb.AppendLine()
                            sb.AppendLine("◈ Reason For Request ◈")
                            sb.AppendLine(String.Format(" == {0} == ", String.Format("{0} {1}", tag.FromJinchal, jinchalMyungSeek(tag.FromJinchal, tag.Ymd, ""))))
                            sb.AppendLine()
                            sb.AppendLine(String.Format("> {0}", tag.jdRequest))
                            sb.AppendLine()
                            sb.AppendLine("◈ Consultation ◈")
                            sb.AppendLine(String.Format(" == {0} == ", String.Format("{0} {1}", tag.ToJinchal, jinchalMyungSeek(tag.ToJinchal, tag.Ymd, ""))))
                            sb.AppendLine()
                            sb.AppendLine(String.Format("> {0}", tag.jdConsult))
                            e.TipText = sb.ToString
                            e.ShowTip = True
                        End If
                    End If

                End With
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same tip logic as sprOutdg0_TextTipFetch for the second grid; a change to one handler must
    ''' be repeated in the other.
    ''' </summary>
    Private Sub sprOutdg1_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprOutdg1.TextTipFetch
        With sprOutdg1
            If e.ColumnHeader Then
                e.ShowTip = False
            Else
                e.ShowTip = False
                With .ActiveSheet
                    If TypeOf .Cells(e.Row, .Columns("차트번호").Index).Tag Is cspCalculateStructure.clsCalculateStructure.jrRecord Then
                        Dim tag As cspCalculateStructure.clsCalculateStructure.jrRecord = CType(.Cells(e.Row, .Columns("차트번호").Index).Tag, cspCalculateStructure.clsCalculateStructure.jrRecord)
                        If tag.jdRequest <> "" OrElse tag.jdConsult <> "" Then
                            Dim sb As New System.Text.StringBuilder
                            sb.AppendLine()
                            sb.AppendLine("◈ Reason For Request ◈")
                            sb.AppendLine(String.Format(" == {0} == ", String.Format("{0} {1}", tag.FromJinchal, jinchalMyungSeek(tag.FromJinchal, tag.Ymd, ""))))
                            sb.AppendLine()
                            sb.AppendLine(String.Format("> {0}", tag.jdRequest))
                            sb.AppendLine()
                            sb.AppendLine("◈ Consultation ◈")
                            sb.AppendLine(String.Format(" == {0} == ", String.Format("{0} {1}", tag.ToJinchal, jinchalMyungSeek(tag.ToJinchal, tag.Ymd, ""))))
                            sb.AppendLine()
                            sb.AppendLine(String.Format("> {0}", tag.jdConsult))
                            e.TipText = sb.ToString
                            e.ShowTip = True
                        End If
                    End If

                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the jrRecord tagged on the 차트번호 cell of the given row, or of the active row when Row
    ''' is left at -1. An out-of-range row or a missing tag yields a new empty record.
    ''' </summary>
    Private Function Set_JR(ByVal SheetName As FarPoint.Win.Spread.FpSpread, Optional ByVal Row As Integer = -1) As cspCalculateStructure.clsCalculateStructure.jrRecord
        With SheetName.ActiveSheet
            If Row = -1 Then
                Row = .ActiveRowIndex
            End If
            ' The result is never Nothing, because TypeOf rejects a Nothing tag and both other
            ' paths create a record.
            If .RowCount > Row Then
                If TypeOf .Cells(Row, .Columns("차트번호").Index).Tag Is cspCalculateStructure.clsCalculateStructure.jrRecord Then
                    Dim tag As cspCalculateStructure.clsCalculateStructure.jrRecord = CType(.Cells(Row, .Columns("차트번호").Index).Tag, cspCalculateStructure.clsCalculateStructure.jrRecord)
                    Set_JR = tag
                Else
                    Set_JR = New cspCalculateStructure.clsCalculateStructure.jrRecord
                End If
            Else
                Set_JR = New cspCalculateStructure.clsCalculateStructure.jrRecord
            End If
        End With
    End Function

    ''' <summary>
    ''' Nothing becomes an empty string. Backslashes and single quotes are doubled; for example,
    ''' O'Neil\x becomes O''Neil\\x, which stays inside a quoted SQL literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Writes every grid row of the sheet to kc for one chart. The method is Shared but still uses
    ''' the module-level myCon connection and WSREC.DBDir.
    ''' </summary>
    Public Shared Sub KcSave(ByVal SheetView As FarPoint.Win.Spread.SheetView, ByVal Chart As String, ByVal Yuhyung As String, ByVal UserID As String)
        Dim i As Integer
        Dim j As Long
        Dim S(10) As String
        Dim Ymd As String
        Dim KcTime As String
        Dim Sql As String


        With SheetView
            Dim GetColF = Function(ColName As String) .Columns(ColName).Index

            ' Walks upward from the last row with data down to row 0, so the entry row is saved
            ' too.
            For i = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) To 0 Step -1
                ' Separators are stripped; a time of 09:30 becomes 0930, the four-character form
                ' KcRead loads back.
                Ymd = Replace(.Cells(i, GetColF("검사일자")).Text, "-", "")
                KcTime = Replace(.Cells(i, GetColF("시간")).Text, ":", "")
                ' S(0) is unused. Grid columns 2 to 11 hold kc_1 to kc_10, the same mapping KcRead
                ' writes.
                For j = 1 To 10
                    S(j) = Trim(.Cells(i, j + 1).Value)
                Next j

                Dim UserName As String = Trim(.Cells(i, GetColF("UserName")).Value)
                ' A blank recorder name falls back to the UserID passed in.
                If Trim(UserName) = "" Then UserName = UserID

                ' KcRead stores kc_auto in the date cell's Tag. A row typed in by the user has no
                ' tag, so Val yields 0.
                Dim kcAuto As Integer = Val(.Cells(i, .Columns("검사일자").Index).Tag)

                ' Rows hidden by the row-delete menu are deleted from kc only if they carry a
                ' stored kc_auto. Untagged hidden rows are simply not written.
                If .Rows(i).Visible = False Then
                    If kcAuto > 0 Then
                        Sql = " DELETE FROM kc "
                        Sql = Sql & " WHERE kc_auto = " & kcAuto
                        My_EXECUTE(myCon, Sql, WSREC.DBDir)
                    End If
                Else
                    ' A visible row is written only when it has a date and at least one non-empty
                    ' value. Plain And/Or evaluate every operand.
                    If Trim(Ymd) <> "" And (S(1) <> "" Or S(2) <> "" Or S(3) <> "" Or S(4) <> "" Or S(5) <> "" Or S(6) <> "" Or S(7) <> "" Or S(8) <> "" Or S(9) <> "" Or S(10) <> "") Then
                        ' REPLACE INTO is MySQL syntax. The statement includes the row's kc_auto,
                        ' which is 0 for rows never loaded from the table.
                        Sql = " REPLACE INTO kc "
                        Sql = Sql & " ( kc_auto, kc_chart, kc_yuhyung, kc_ymd, kc_kctime, kc_1, kc_2, kc_3, kc_4, kc_5, kc_6, kc_7, kc_8, kc_9, kc_10, kc_username ) "
                        Sql = Sql & " VALUES ( "
                        Sql = Sql & kcAuto & ", '" & SqlText(Chart) & "', '" & SqlText(Yuhyung) & "', '" & SqlText(Ymd) & "', '" & SqlText(KcTime) & "', '" & SqlText(S(1)) & "', '" & SqlText(S(2)) & "', '" & SqlText(S(3)) & "', '" & SqlText(S(4)) & "', "
                        Sql = Sql & " '" & SqlText(S(5)) & "', '" & SqlText(S(6)) & "', '" & SqlText(S(7)) & "', '" & SqlText(S(8)) & "', '" & SqlText(S(9)) & "', '" & SqlText(S(10)) & "', '" & SqlText(UserName) & "' ) "
                        My_EXECUTE(myCon, Sql, WSREC.DBDir)
                    End If
                End If
            Next i
        End With
        ' The completion message is shown once after the loop, whether or not any row was written.
        Msg("저장이 완료되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    ''' <summary>
    ''' Reloads CbskSpread with every kc row for the chart, newest first, below the blank entry row
    ''' 0. The Ymd argument feeds only Syear.
    ''' </summary>
    Public Sub KcRead(ByVal Ymd As String, ByVal Chart As String)
        Dim DT As DataTable
        Dim Sql As String
        Dim Sql2 As String

        Dim kc_ymd As String
        Dim kc_kctime As String

        ' Data starts at row 1; row 0 stays free for new input, which sprCBSk_CellClick fills.
        Dim irow As Integer = 1
        Dim Syear As String = Format(DateAdd("d", -90, Format(Val(Ymd), "0000-00-00")), "yyyyMMdd")
        CbskSpread.Sheets(0).RowCount = 0


        ' Rows whose kc_kctime is three characters long are selected, and if any exist, all such
        ' rows for this chart are deleted. They are never shown in the grid.
        Sql = " SELECT kc_auto, kc_ymd, kc_kctime, kc_username, kc_1, kc_2, kc_3, kc_4, kc_5, kc_6, kc_7, kc_8, kc_9, kc_10 FROM kc"
        Sql = Sql & " WHERE kc_chart = '" & SqlText(Chart) & "'  and length(kc_kctime) = 3 "

        Sql = Sql & " ORDER BY kc_ymd DESC, kc_kctime DESC "
        DT = My_SELECT(myCon, Sql, WSREC.DBDir)

        If DT.Rows.Count <> 0 Then
            Sql2 = " DELETE FROM kc WHERE kc_chart = '" & SqlText(Chart) & "' AND length(kc_kctime) = 3 "
            My_EXECUTE(myCon, Sql2, WSREC.DBDir)
        End If
        DT = Nothing
        Sql = Nothing

        ' Only four-character times are loaded, ordered by date and then time, both descending.
        Sql = " SELECT kc_auto, kc_ymd, kc_kctime, kc_username, kc_1, kc_2, kc_3, kc_4, kc_5, kc_6, kc_7, kc_8, kc_9, kc_10 FROM kc "
        Sql = Sql & " WHERE kc_chart = '" & SqlText(Chart) & "' and length(kc_kctime) = 4 "
        Sql = Sql & " ORDER BY kc_ymd DESC, kc_kctime DESC "
        DT = My_SELECT(myCon, Sql, WSREC.DBDir)

        If DT.Rows.Count > 0 Then
            With CbskSpread.Sheets(0)
                ' One extra row is added for the entry row at index 0.
                .RowCount = DT.Rows.Count + 1

                Dim GetColF = Function(ColName As String) .Columns(ColName).Index

                For Each sRow As DataRow In DT.Rows
                    Dim kc_auto As Integer = sRow.Item("kc_auto")
                    kc_ymd = Trim(sRow.Item("kc_ymd") & "")
                    kc_kctime = Trim(sRow.Item("kc_kctime") & "")
                    ' The Tag keeps kc_auto so that KcSave can rewrite or delete this exact
                    ' record.
                    .Cells(irow, .Columns("검사일자").Index).Tag = kc_auto
                    .Cells(irow, GetColF("검사일자")).Value = Format(Val(kc_ymd), "0000-00-00")
                    ' Val("0930") is 930, and the 00:00 pattern turns it back into 09:30. The date
                    ' pattern likewise puts dashes into the eight digits.
                    .Cells(irow, GetColF("시간")).Value = Format(Val(kc_kctime), "00:00")
                    For k As Integer = 1 To 10
                        ' kc_1 to kc_10 go to columns 2 to 11, matching the order KcSave reads
                        ' them.
                        .Cells(irow, k + 1).Value = Trim(sRow.Item("kc_" & k.ToString) & "")
                    Next
                    '기침표 작성한 사람
                    .Cells(irow, GetColF("UserName")).Value = Trim(sRow.Item("kc_username") & "")
                    irow += 1
                Next
            End With
        Else
            ' With no stored rows, only the blank entry row remains.
            CbskSpread.Sheets(0).RowCount = 1

        End If
        DT = Nothing
    End Sub

    ''' <summary>
    ''' Saves the grid for the selected patient and reloads it; nothing happens without a chart
    ''' beyond the message and ClearSet.
    ''' </summary>
    Private Sub btnGichoLabSave_Click(sender As Object, e As EventArgs) Handles btnGichoLabSave.Click
        If ChartRecord.Chart = "" Then
            Msg("환자를 먼저 선택해 주세요!!", MessageBoxButtons.OK, 1, "")
            Call ClearSet(True)
            Exit Sub
        End If

        ' Reloading after the save drops hidden rows and gives newly saved rows their kc_auto
        ' tags. Without it, saving again would resend those rows with kc_auto 0.
        KcSave(CbskSpread.Sheets(0), ChartRecord.Chart, ChartRecord.Yuhyung, ChartRecord.Username)
        KcRead(ChartRecord.Ymd, ChartRecord.Chart)
    End Sub


    Private Sub sprCBSk_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles CbskSpread.CellClick
        With CbskSpread.ActiveSheet
            ' Clicks on an empty grid are ignored.
            If .RowCount = 0 Then Exit Sub
            Dim GetColF = Function(ColName As String) .Columns(ColName).Index

            ' Right-clicking a data cell opens ContextMenuStrip1 at the mouse position; header
            ' right-clicks do nothing.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If e.ColumnHeader Then
                Else
                    ContextMenuStrip1.Show(Windows.Forms.Control.MousePosition)
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                ' Only a left-click on row 0's empty date cell acts: it fills today's date and the
                ' current time. The click is cancelled so the cell doesn't take the click itself,
                ' and the active cell moves two columns right of the date column.
                If e.Row = 0 And e.Column = GetColF("검사일자") And Trim(.Cells(e.Row, e.Column).Text) = "" Then
                    .Cells(e.Row, e.Column).Value = Format(Now, "yyyy-MM-dd")
                    .Cells(e.Row, GetColF("시간")).Value = Now

                    e.Cancel = True
                    .SetActiveCell(e.Row, e.Column + 2)
                End If
            End If
        End With

    End Sub


    Private Sub btnGraphShow_Click(sender As Object, e As EventArgs) Handles btnGraphShow.Click
        ' Opens frmKichoGumsa modally for the current chart and user, passing a callback that does
        ' nothing.
        Dim frmGraph As ComPublic.frmKichoGumsa = New ComPublic.frmKichoGumsa(ChartRecord, mUsrR, Sub()

                                                                                            End Sub)
        frmGraph.ShowDialog()
    End Sub


    ''' <summary>
    ''' Hiding the active row only marks it; KcSave deletes its kc record on the next save if the
    ''' row carries a kc_auto tag. Until then, the record stays in the table.
    ''' </summary>
    Private Sub 줄삭제ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 줄삭제ToolStripMenuItem.Click
        With CbskSpread.ActiveSheet
            .Rows(.ActiveRowIndex).Visible = False
        End With
    End Sub
End Class
