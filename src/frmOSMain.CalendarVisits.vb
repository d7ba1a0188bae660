' Shows one patient's visits for the month of DateInput on a calendar spread, and backs it with
' doctor lists, the history panel and the waiting-list tabs. CalSet reads the month's visit rows
' and writes into the calendar. sprCal_TextTipFetch later reads what CalSet left there to build
' hover tips. The spread is the shared state: each day uses a pair of columns. The left column
' (GHCol - 1) holds the text and a CalendarInfo Tag, and the right column (GHCol) holds the colour
' and a Note. The doctor lists use "code name" strings, and the checked-item readers take their
' first two characters back as codes.
Imports ComPublic
Imports cspControls
Imports cspModCommon
Imports cspCalculateStructure
Imports cspVarSetup
Imports cspModels
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements IPublicMainBy



    ''' <summary>
    ''' Rows are sorted by date, yuhyung and weibgu, so when one day has several rows, later rows
    ''' overwrite the colour, Tag and Value written by earlier ones.
    ''' </summary>
    Public Sub CalSet(ByVal sSaup As String, ByVal sWeibgu As String, ByVal sChart As String, ByVal sYuhyung As String, ByVal sJinchal As String)
        Dim sql As String = ""
        Dim dt As DataTable = Nothing
        Dim jrweibgu As String = ""
        Dim jrdd As String = ""
        Dim jrcaltext As String = ""
        Dim jrchojae As String = ""
        Dim jryuhyung As String = ""
        Dim jrjinchal As String = ""
        Dim jrTableName As String = ""
        Dim jrymd As String = ""
        ' nDt has the form yyyyMMdd. Its first six characters choose the month table, and
        ' characters 7-8 give the day that becomes active at the end.
        Dim nDt As String = Format(DateInput.Value, "yyyyMMdd")
        Dim nRow As Integer = 0
        Dim nCol As Integer = 0

        ' The label is updated before the guard, so it changes even when the method returns early.
        lblJinryo.Text = GetYHText(sSaup)

        ' Any blank chart, yuhyung, saup or weibgu exits before Makecal, leaving the calendar as
        ' it was. sJinchal is not checked here.
        If Trim(sChart) = "" Or Trim(sYuhyung) = "" Or Trim(sSaup) = "" Or Trim(sWeibgu) = "" Then Exit Sub

        Makecal(True)

        calClear()

        '================================================================================================
        'Get DataTable
        '================================================================================================
        jrTableName = JRTABLE + Strings.Left(nDt, 6)

        ' The values are escaped with MySqlHelper.EscapeString, and the table name is concatenated
        ' as built above. Rows with jr_dc = '1' are left out.
        sql = " SELECT jr_weibgu, jr_dd, jr_yuhyung, jr_jinchal, jr_chojae, jr_caltext "
        sql += " FROM " + jrTableName + " "
        sql += " WHERE jr_saup = '" & MySqlHelper.EscapeString(sSaup) & "' "
        sql += " AND jr_chart = '" & MySqlHelper.EscapeString(sChart) & "' "
        sql += " AND jr_dc <> '1' "
        sql += " ORDER BY jr_ymd ASC, jr_yuhyung, jr_weibgu ASC "

        ' The query runs against the database named DbName followed by sSaup.
        dt = My_SELECT(myCon, sql, DbName + sSaup)
        If dt.Rows.Count <> 0 Then

            For Each dr As DataRow In dt.Rows
                jrweibgu = Trim(dr("jr_weibgu") & "")
                ' jrdd is a String but receives Val's number, so " 07 " becomes "7". The next line
                ' pads it back with Format "00", giving jrymd = yyyyMM & "07".
                jrdd = Val(Trim(dr("jr_dd") & ""))
                jrcaltext = Trim(dr("jr_caltext") & "")
                jrchojae = Trim(dr("jr_chojae") & "")
                jryuhyung = Trim(dr("jr_yuhyung") & "")
                jrjinchal = Trim(dr("jr_jinchal") & "")
                jrymd = Strings.Left(nDt, 6) & Format(myVal(jrdd), "00")

                ' The day number indexes DayLocations. GHRow/GHCol locate the colour cell of that
                ' day, and GHCol - 1 is its text cell.
                nRow = DayLocations(CInt(Val(jrdd))).GHRow
                nCol = DayLocations(CInt(Val(jrdd))).GHCol

                With CalendarSpread.Sheets(0)
                    ' There are three cases. A different weibgu only greys the text cell. The same
                    ' weibgu with a different yuhyung tints the colour cell and tags the day
                    ' without Chojae. A full match on both is handled by the jinchal test below.
                    If Trim(jrweibgu) <> Trim(sWeibgu) Then
                        .Cells(nRow, nCol - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)   ' RGB(224,224,224)
                    ElseIf Trim(jryuhyung) <> Trim(sYuhyung) Then
                        .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HB8FADE)   ' RGB(222,250,184)
                        .Cells(nRow, nCol - 1).Tag = New CalendarInfo With {
                            .Ymd = jrymd,
                            .Yuhyung = sYuhyung
                        }
                    Else
                        ' When the jinchal also matches, the colour comes from jrchojae, compared
                        ' upper-cased. A code outside 1-9 and A-I keeps the existing colour.
                        If Trim(sJinchal) = Trim(jrjinchal) Then
                            Select Case UCase(jrchojae)
                                Case "1"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)      ' RGB(255,192,192)
                                Case "2"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&H80C0FF)      ' RGB(255,192,128)
                                Case "3"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0)        ' RGB(192,192,0)
                                Case "4"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&H8000)        ' RGB(0,128,0)
                                Case "5"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HF5D38D)      ' RGB(141,211,245)
                                Case "6"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HC00000)      ' RGB(0,0,192)
                                Case "7"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFC0C0)      ' RGB(192,192,255)
                                Case "8"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HBFBFBF)      ' RGB(191,191,191)
                                Case "9"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00FF)      ' RGB(255,0,255)
                                Case "A"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HC000)        ' RGB(0,192,0)
                                Case "B"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&H6CF4F1)      ' RGB(241,244,108)
                                Case "C"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HDBA6BF)      ' RGB(191,166,219)
                                Case "D"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HB8FADE)      ' RGB(222,250,184)
                                Case "E"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&H40C0)        ' RGB(192,64,0)
                                Case "F"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&H808000)      ' RGB(0,128,128)
                                Case "G"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)        ' RGB(0,255,0)
                                Case "H"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FF)
                                Case "I"
                                    .Cells(nRow, nCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HC000C0)
                            End Select

                            ' Only this branch stores Chojae, which the tooltip later turns into a
                            ' label. The last matching row of the day wins.
                            .Cells(nRow, nCol - 1).Tag = New CalendarInfo With {
                                .Ymd = jrymd,
                                .Yuhyung = sYuhyung,
                                .Chojae = jrchojae
                            }

                        Else
                            ' For another jinchal, the note lists the jinchal, its looked-up name
                            ' and the chojae name with spaces removed. The Tag is created only
                            ' when absent, so a Chojae stored by an earlier matching row survives.
                            .Cells(nRow, nCol).Note = $"{jrjinchal}({jinchalMyungSeek(jrjinchal, jrymd)}) : {Replace(chojaeNameSeek(jrweibgu, jrchojae, nDt), " ", "")}"

                            If TypeOf .Cells(nRow, nCol - 1).Tag IsNot CalendarInfo Then
                                .Cells(nRow, nCol - 1).Tag = New CalendarInfo With {
                                    .Ymd = jrymd,
                                    .Yuhyung = sYuhyung
                                }
                            End If

                            .Cells(nRow, nCol - 1).Font = New Font(CalendarSpread.Font.Name, CalendarSpread.Font.Size)
                        End If
                    End If

                    ' When kSetup10 is "M" or kSetup28 is "Y", the day text also requires a
                    ' matching jinchal. Otherwise a yuhyung and weibgu match is enough.
                    If UCase(Trim(WKSREC(sSaup).kSetup10)) = "M" Or UCase(Trim(WKSREC(sSaup).kSetup28)) = "Y" Then
                        If Trim(jryuhyung) = Trim(sYuhyung) And Trim(jrweibgu) = Trim(sWeibgu) And Trim(jrjinchal) = Trim(sJinchal) Then
                            .Cells(nRow, nCol - 1).Value = Trim(jrcaltext)
                        End If
                    Else
                        If Trim(jryuhyung) = Trim(sYuhyung) And Trim(jrweibgu) = Trim(sWeibgu) Then
                            .Cells(nRow, nCol - 1).Value = Trim(jrcaltext)
                        End If
                    End If
                End With
            Next
        End If

        dt = Nothing

        ' Mid(nDt, 7, 2) is the selected day. For day "07", Val gives 7 and the colour cell of day
        ' 7 becomes active.
        CalendarSpread.Sheets(0).SetActiveCell(DayLocations(Val(Mid(nDt, 7, 2))).GHRow, DayLocations(Val(Mid(nDt, 7, 2))).GHCol)
    End Sub

    Public Sub calClear()

    End Sub

    ''' <summary>
    ''' Odd columns are treated as colour cells and even columns as text cells. A text cell with
    ''' neither a border marker nor a value falls through to its right-hand colour cell. Otherwise
    ''' its own tip is built and the method ends.
    ''' </summary>
    Private Sub sprCal_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles CalendarSpread.TextTipFetch

        Dim nCol As Integer = 0
        Dim sChojae = ""
        Dim sCaltext As String = ""
        Dim sNote As String = ""
        Dim sToDay = Format(DateInput.Value, "yyyyMMdd")

        With CalendarSpread.Sheets(0)
            If e.Column Mod 2 = 1 Then
                nCol = e.Column
            Else
                Dim messages As New List(Of String)
                Dim drBorder = .Cells(e.Row, e.Column).Border

                ' A DeepSkyBlue bottom border on the text cell puts a fixed marker line first in
                ' the tip.
                If TypeOf drBorder Is FarPoint.Win.ComplexBorder Then
                    If DirectCast(drBorder, FarPoint.Win.ComplexBorder).Bottom.Color = Drawing.Color.DeepSkyBlue Then
                        messages.Add("◈ 진료위탁")
                    End If
                End If

                Dim cellValue = Trim(CStr(.Cells(e.Row, e.Column).Value))

                If messages.Count = 0 AndAlso cellValue = "" Then
                    nCol = e.Column + 1
                Else
                    ' Each character of the cell value is read as one code from the set chosen by
                    ' Hanbang, and unknown characters are skipped. For example, "IP" without
                    ' Hanbang yields two lines. "T" also appends the cell's Tag.
                    For Each drCaltext In cellValue
                        If Hanbang Then
                            Select Case "" & drCaltext
                                Case "M"
                                    messages.Add($"M : 투약")
                                Case "S"
                                    messages.Add($"S : 시술 및 처치")
                                Case "L"
                                    messages.Add($"L : 검사")
                            End Select
                        Else
                            Select Case "" & drCaltext
                                Case "T"
                                    messages.Add($"T : 특정기간{.Cells(e.Row, e.Column).Tag}")
                                Case "I"
                                    messages.Add($"I : 주사")
                                Case "P"
                                    messages.Add($"P : 물리치료")
                                Case "H"
                                    messages.Add($"H : 수혈")
                                Case "X"
                                    messages.Add($"X : 방사선(CT, MRI)")
                                Case "A"
                                    messages.Add($"A : 검사(BST포함)")
                                Case "B"
                                    messages.Add($"B : 검사(BST만)")
                                Case "L"
                                    messages.Add($"L : 검사(BST제외)")
                            End Select
                        End If
                    Next
                    ' The tip is framed by dash lines. Exit Sub keeps the chojae/note tip below
                    ' from replacing it.
                    e.TipText = $"-------------{vbCrLf}{Join(messages.ToArray(), vbCrLf)}{vbCrLf}-------------"
                    e.ShowTip = True
                    Exit Sub
                End If
            End If
            ' Chojae is present only when CalSet tagged the day through a full match. Otherwise it
            ' stays "" and only the note can produce a tip.
            If TypeOf .Cells(e.Row, nCol - 1).Tag Is CalendarInfo Then
                sChojae = DirectCast(.Cells(e.Row, nCol - 1).Tag, CalendarInfo).Chojae
            End If
            sCaltext = Trim(.Cells(e.Row, nCol).Note)

            ' No tip is shown when the day has neither a Chojae nor a note.
            If Trim(sChojae) = "" And Trim(sCaltext) = "" Then Exit Sub

            e.ShowTip = True

            '초재진
            If Trim(sChojae) <> "" Then
                ' The chojae name is looked up with DeptCode and the current DateInput day, not
                ' with the weibgu of the visit row.
                sNote = "초재진구분 : " + Replace(chojaeNameSeek(DeptCode, sChojae, sToDay), " ", "")
            End If

            If Trim(sCaltext) <> "" Then
                If Trim(sNote) <> "" Then
                    sNote = $"{sNote}{vbCrLf}{vbCrLf}"
                End If

                ' The note written by CalSet for the other-jinchal rows follows under its heading,
                ' separated by a blank line when a chojae line exists.
                sNote = $"{sNote}타과진료기록{vbCrLf}{sCaltext}"
            End If

            e.TipText = sNote
        End With
    End Sub

#Region "Method"

    '노출창HISTORY패널에 보이'
    Private Sub HistoryP()
        ' The form fills the panel and gets this form as Public_Main before it is added. Its
        ' double-click handling is removed before it is shown.
        frmHistory.Dock = DockStyle.Fill
        frmHistory.Public_Main = Me

        pnlHistory.Controls.Add(frmHistory)

        frmHistory.DoubleClickEventRemove()

        frmHistory.Show()
    End Sub

    ''' <summary>
    ''' Keeps doctors valid today: doctor_ymd is on or before today, and doctor_jungji is empty or
    ''' not earlier than today. Rows are sorted by code and then by doctor_ymd descending, so
    ''' keeping only the first row per code keeps each doctor's latest entry. With display True,
    ''' doctors whose doctor_etc3 is '1' are also left out.
    ''' </summary>
    Private Function GetDoctorModels(Optional display As Boolean = False) As List(Of DoctorModel)
        Dim nDT = Format(Date.Now, "yyyyMMdd")
        Dim sql = $"
SELECT doctor_code, doctor_myung, doctor_jungji 
FROM doctor
WHERE (doctor_jungji = '' OR (doctor_jungji <> '' AND doctor_jungji >= '{nDT}'))
  AND doctor_ymd <= '{nDT}'"

        If display Then
            sql &= " And doctor_etc3 <> '1'"
        End If
        sql &= "ORDER BY doctor_code ASC, doctor_ymd DESC "

        Using dt As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)
            Dim dctModels = New List(Of DoctorModel)
            Dim oldCode = ""

            For Each dr As DataRow In dt.Rows
                Dim dctModel = New DoctorModel(dr)
                If dctModel.code <> oldCode Then
                    oldCode = dctModel.code
                    dctModels.Add(dctModel)
                End If
            Next
            Return dctModels
        End Using

    End Function

    ''' <summary>
    ''' The same "code name" string goes into both controls. The checked-item readers below take its
    ''' first two characters as the code.
    ''' </summary>
    Public Sub AddComponentItems()
        Dim items = GetDoctorModels(True)

        For Each item In items
            Dim itemString = $"{item.code} {item.myung}"
            ccb_chkjr.Items.Add(itemString)
            chkjin.Properties.Items.Add(itemString)
        Next

    End Sub


    ''' <summary>
    ''' Fills ccbArr with the first two characters of each checked item, growing it by one per item
    ''' with ReDim Preserve. When nothing is checked, ccbArr is left as passed in.
    ''' </summary>
    Private Function outdgJroom(ByRef ccbArr() As String)
        Dim ccbcount As Integer
        If chkjin.Properties.Items Is Nothing Then
            outdgJroom = Msg("진찰실 유무를 확인해 주세요!!")
        Else

            For i = 0 To chkjin.Properties.Items.Count - 1
                If chkjin.Properties.Items.Item(i).CheckState = CheckState.Checked Then

                    ReDim Preserve ccbArr(ccbcount)
                    ccbArr(ccbcount) = Strings.Left(chkjin.Properties.Items.Item(i).ToString, 2)
                    ccbcount = ccbcount + 1

                End If
            Next

        End If

    End Function

    Friend Function GetJinchalListFromCheckboxItem() As List(Of String)
        ' Returns an empty list when nothing is checked. Codes come in item order.
        Dim jinchalList = chkjin.Properties.Items.Where(Function(item) item.CheckState = CheckState.Checked).Select(Function(item) Strings.Left(item.ToString, 2)).ToList()
        Return jinchalList
    End Function

    Public Sub Outdg()
        Dim kindDg As OutDgController.DgKind
        ' The tab caption chooses the list kind. A caption not listed leaves kindDg at its default
        ' value.
        Select Case dgTabControl.SelectedTab.Text
            Case "대 기 자"
                kindDg = OutDgController.DgKind.대기자
            Case "완 료 자"
                kindDg = OutDgController.DgKind.완료자
            Case "Consult"
                kindDg = OutDgController.DgKind.Consult
        End Select

        ' The controller is built for this form and kind, and it sets up the spread before
        ' SearchEvent fills it through the form's indexer for that kind. sepKwa runs last.
        Dim outdgcontrol As New OutDgController(Me, kindDg)
        outdgcontrol.SetSpreadDisplay()
        SearchEvent(0, Me(kindDg))

        sepKwa()

    End Sub
#End Region


End Class
