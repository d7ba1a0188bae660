' Draws a month calendar on CalendarSpread and keeps it in step with DateInput. The grid has 6
' rows, and each weekday takes a pair of columns: the odd column holds the day number and a Date
' tag. Makecal_Dic fills the grid, colours the days, records each in-month day's cell in
' DayLocations and leaves a yyyyMMdd-to-{row, col} dictionary in the sheet Tag. A double-click or
' MonthChange moves DateInput, rebuilds through Makecal(True) and calls Outdg. When a chart is
' present, CalSet gets its values either from ChartRecord or from the patient's wj row.
Option Explicit On

Imports ComPublic.clsPublic
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DevComponents.DotNetBar.Controls

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    '/ 달력를 set한다.
    Private Sub CallCalendarLoad()

        ' A chart already held in ChartRecord is reused as stored. Otherwise the visit type is
        ' read from the wj row for the chart typed in txt_Chart.
        If ChartRecord.Chart <> "" Then
            CalSet(ChartRecord.Saup, ChartRecord.Weibgu, ChartRecord.Chart, ChartRecord.Yuhyung, ChartRecord.Jinchal)
        Else
            Dim strJinchal As String = ""

            Dim strChart As String = txt_Chart.Text
            ' Only the first two characters of the selected type item are passed on, matching how
            ' com_Jinchal items are compared below.
            Dim strYuhyung As String = Strings.Left(CType(TypeComboBox.SelectedItem, String), 2)
            Dim sql As String = String.Format(" SELECT wj_sex, wj_birthday, wj_jinchal FROM wj WHERE wj_chart = '{0}'", MySql.Data.MySqlClient.MySqlHelper.EscapeString(strChart))
            Dim table = My_SELECT(myCon, sql, WSREC.DBDir)
            ' A nonzero row count converts to True, so this branch runs whenever the chart exists
            ' in wj.
            If table.Rows.Count Then
                strJinchal = CType(table.Rows(0)("wj_jinchal"), String) '//진찰유형

                ' The loop does not stop at the first match, so if several items share the same
                ' two-character prefix, the last one stays selected.
                For i As Integer = 0 To com_Jinchal.Items.Count - 1
                    If strJinchal = Strings.Left(CType(com_Jinchal.Items(i), String), 2) Then
                        com_Jinchal.SelectedItem = com_Jinchal.Items(i)
                    End If
                Next

            End If
            table.Dispose()

            '//위배구를 찾는다.
            Dim strYmd As String = Format(DateInput.Value, "yyyyMMdd")
            ' The saup code depends on both the visit type and the date shown. The second CalSet
            ' argument is always the literal "2" on this path.
            Dim strSaup As String = JinchalSaupSeek(strJinchal, strYmd, "")

            '//달력을 Set한다.
            CalSet(strSaup, "2", strChart, strYuhyung, strJinchal)
        End If

        '3. OutDg() 진료받지않은 내용을 나타낸다.
        Outdg()
    End Sub

    ''' <summary>
    ''' When DateYmd is omitted it is Date.MinValue, and the holiday query and grid are then built
    ''' for that month.
    ''' </summary>
    Public Sub Makecal_Dic(ByVal Sv As SheetView, Optional ByVal DateYmd As Date = Nothing)
        Dim RowIdx As Integer
        Dim ColIdx As Integer
        Dim Sql As String = ""
        Dim holidayTable As DataTable = Nothing
        Dim holidays As New List(Of Integer)
        Dim todayStr As String = cspModCommon.modCommon.sFormat(Date.Now, "yyyyMMdd")
        Dim dayOfMonth As Integer

        With Sv
            ' The dictionary is put back into Tag only after the grid is fully built.
            .Tag = Nothing
            ' ClearRange with dataOnly False also removes formatting, so the column borders are
            ' put back right after it. On a sheet with no rows, nothing is cleared.
            If .RowCount > 0 Then
                .ClearRange(0, 0, .RowCount, .ColumnCount, False)
                For i = 0 To 12 Step 2
                    .Columns(i).Border = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.FromArgb(150, 150, 150)), New ComplexBorderSide(ComplexBorderSideStyle.None, Color.FromArgb(150, 150, 150)), New ComplexBorderSide(ComplexBorderSideStyle.None, Color.FromArgb(150, 150, 150)), New ComplexBorderSide(CType(6, ComplexBorderSideStyle), Color.FromArgb(150, 150, 150)), New ComplexBorderSide(ComplexBorderSideStyle.None, Color.FromArgb(150, 150, 150)), False, False)
                Next
                ' Odd day-number columns get both the third and the fourth side styled, while even
                ' columns get only the fourth.
                For i = 1 To 13 Step 2
                    .Columns(i).Border = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.FromArgb(150, 150, 150)), New ComplexBorderSide(ComplexBorderSideStyle.None, Color.FromArgb(150, 150, 150)), New ComplexBorderSide(CType(6, ComplexBorderSideStyle), Color.FromArgb(150, 150, 150)), New ComplexBorderSide(CType(6, ComplexBorderSideStyle), Color.FromArgb(150, 150, 150)), New ComplexBorderSide(ComplexBorderSideStyle.None, Color.FromArgb(150, 150, 150)), False, False)
                Next
            End If
            ' Only the day part is read, so holidays holds bare day numbers (Val turns "05" into
            ' 5). Rows with gh_saup other than '00' are ignored.
            Sql = " SELECT MID(gh_ymd, 7, 2) AS dd FROM gh "
            Sql &= " WHERE gh_ymd LIKE '" & Format(DateYmd, "yyyyMM") & "%' "
            Sql &= " AND gh_saup = '00' "
            holidayTable = My_SELECT(myCon, Sql, WSREC.DBDir)
            If holidayTable.Rows.Count > 0 Then
                For Each row As DataRow In holidayTable.Rows
                    holidays.Add(Val(row(0)))
                Next
            End If
            holidayTable = Nothing

            Dim firstDayOfMonth = Format(DateYmd, "yyyy-MM-01")
            Dim firstWeekDay As Date = firstDayOfMonth
            ' Weekday counts Sunday as 1, so this steps back to the Sunday on or before the 1st.
            ' If the 1st falls on Weekday 4, the grid starts 3 days earlier. The 42 cells always
            ' cover the whole month.
            Dim titleDay As Date = firstWeekDay.AddDays((-Weekday(firstWeekDay)) + 1)
            Dim calDic As New Dictionary(Of String, Integer())
            For RowIdx = 0 To 5
                For ColIdx = 1 To 13 Step 2
                    ' Each cell gets the next calendar day, so no key repeats within one build.
                    calDic.Add(Format(titleDay, "yyyyMMdd"), New Integer() {RowIdx, ColIdx})
                    .Cells(RowIdx, ColIdx).Value = titleDay.Day
                    .Cells(RowIdx, ColIdx).Tag = titleDay

                    dayOfMonth = DateAndTime.Day(titleDay)
                    If DateYmd.Month = titleDay.Month Then
                        .Cells(RowIdx, ColIdx).Font = New Font("돋움", 10)

                        ' The holiday list holds only day numbers, so it is checked only for days
                        ' of the displayed month. Column 1 is Sunday and turns red; column 13 is
                        ' Saturday and turns blue.
                        If holidays.Contains(titleDay.Day) OrElse ColIdx = 1 Then
                            .Cells(RowIdx, ColIdx).ForeColor = Color.FromKnownColor(KnownColor.Red)
                        Else
                            If ColIdx = 13 Then
                                .Cells(RowIdx, ColIdx).ForeColor = Color.FromKnownColor(KnownColor.Blue)
                            Else
                                .Cells(RowIdx, ColIdx).ForeColor = Color.FromKnownColor(KnownColor.Black)
                            End If

                        End If

                        '//현재의 날자를 cell에 지시한다.
                        If Format(dayOfMonth, "00") = Format(DateInput.Value, "dd") Then
                            CalendarSpread.Sheets(0).SetActiveCell(RowIdx, ColIdx)
                        End If

                        ' DayLocations is indexed by day of month and filled only for in-month
                        ' days, so days from neighbouring months never overwrite it.
                        DayLocations(dayOfMonth).GHRow = RowIdx
                        DayLocations(dayOfMonth).GHCol = ColIdx
                        If titleDay.Year = DateInput.Value.Year And titleDay.Month = DateInput.Value.Month And titleDay.Day = DateInput.Value.Day Then
                            .Cells(RowIdx, ColIdx).Font = New Font(CalendarSpread.Font, FontStyle.Bold)
                            ' The highlight border covers both columns of the pair, ColIdx - 1 and
                            ' ColIdx.
                            BorderSet(CalendarSpread.ActiveSheet, RowIdx, ColIdx - 1, RowIdx, ColIdx, New ComplexBorderSide(CType(13, ComplexBorderSideStyle), Color.YellowGreen), True, True, True, True)
                        End If
                    Else
                        ' Days from the previous or next month are greyed out and keep the default
                        ' font.
                        .Cells(RowIdx, ColIdx).ForeColor = Color.FromKnownColor(KnownColor.DarkGray)
                    End If

                    ' Last in the loop, so on Sv the active cell ends on DateYmd.
                    If Format(DateYmd, "yyyyMMdd") = Format(titleDay, "yyyyMMdd") Then
                        .SetActiveCell(RowIdx, ColIdx)
                    End If

                    titleDay = titleDay.AddDays(1)
                Next ColIdx
            Next RowIdx
            .Tag = calDic
            CalendarSpread.ResumeLayout()
        End With
    End Sub

    '// Spread Cell을 찾아서 반환
    Private Function GetCellFromYmd(ByVal Ymd As String, Optional ByRef Row As Integer = -1, Optional ByRef Col As Integer = -1) As Boolean


        With CalendarSpread.ActiveSheet
            For TRow As Integer = 0 To .RowCount - 1
                For TCol As Integer = 0 To .ColumnCount - 1
                    If TypeOf .Cells(TRow, TCol).Tag Is CalendarInfo Then
                        If Ymd = DirectCast(.Cells(TRow, TCol).Tag, CalendarInfo).Ymd Then
                            Row = TRow
                            Col = TCol
                            Return True
                        End If
                    End If

                Next TCol
            Next TRow
        End With

        Return False
    End Function

    Private Sub sprCal_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles CalendarSpread.CellDoubleClick

        Dim TColumn As Integer = 0

        '1. 달력범위내의 날자를 선택한 경우 해당날자를 화면상단에 Display한다.

        ChangeCalDate()


        '//열번째
        If e.Column Mod 2 = 0 Then
            TColumn = e.Column + 1
        Else
            TColumn = e.Column
        End If

        With CalendarSpread.Sheets(0)
            ' Cancelling stops the double-click from starting cell editing.
            e.Cancel = True
            '//선택한 셀로 활성화
            .SetActiveCell(.ActiveRowIndex, TColumn)

            With CalendarSpread.Sheets(0)
                ' A CalendarInfo tag on the even column wins: its yyyyMMdd Ymd is rebuilt as
                ' yyyy-MM-dd and converted to a Date. Otherwise the Date tag on the day-number
                ' column is used.
                If TypeOf .Cells(.ActiveRowIndex, TColumn - 1).Tag Is CalendarInfo Then
                    Dim ymd = DirectCast(.Cells(.ActiveRowIndex, TColumn - 1).Tag, CalendarInfo).Ymd
                    DateInput.Value = CType(Format(Strings.Left(ymd, 4) & "-" & Mid(ymd, 5, 2) & "-" & Mid(ymd, 7, 2), ""), Date)
                ElseIf TypeOf .Cells(.ActiveRowIndex, TColumn).Tag Is Date Then
                    DateInput.Value = CType(.Cells(.ActiveRowIndex, TColumn).Tag, Date)
                End If
            End With
        End With

        ' The grid is rebuilt for the new DateInput value before Outdg refreshes its list.
        Makecal(True)
        Outdg()

    End Sub

    '//sprcal Size조절
    Private Sub sprCal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalendarSpread.Resize
        sprCalResize()
    End Sub
    '//SpreadCal Size조절
    Private Sub sprCalResize()
        Try

            CalendarSpread.SuspendLayout()
            With CalendarSpread.Sheets(0)
                Dim WW As Integer = CalendarSpread.Width
                ' Each day pair splits one seventh of the width 60/40. At a width of 705, CW1 =
                ' 60, CW2 = 40 and the used width is 700, so the rest is 3 and the last column grows by 3. The "- 2"
                ' leaves room for the right border.
                Dim CW1 As Integer = CInt((WW * 0.6) / 7)
                Dim CW2 As Integer = CInt((WW * 0.4) / 7)

                ' Widths are assigned only when positive, so a collapsed control keeps the old
                ' widths.
                For col = 0 To .ColumnCount - 1
                    If col Mod 2 = 0 Then
                        If CW1 > 0 Then .Columns(col).Width = CW1
                    Else
                        If CW2 > 0 Then .Columns(col).Width = CW2
                    End If
                Next col
                '//마지막 보더용 1
                Dim usedWidth As Integer = (CW1 + CW2) * 7
                Dim restWidth As Integer = WW - usedWidth - 2
                If (.Columns(.ColumnCount - 1).Width + restWidth) > 0 Then .Columns(.ColumnCount - 1).Width += restWidth

                ' The height below the column header is split over 6 rows. At a height of 500 with
                ' a 20-pixel header, hei is 480 and hei1 is 80. restHeight is then -2, so the last
                ' row shrinks to 78.
                Dim hei As Integer = CalendarSpread.Height - CalendarSpread.GetColumnHeaderRectangle(0).Height
                Dim hei1 As Integer = CInt(hei / 6)
                If hei > 0 And hei1 > 0 Then
                    For row = 0 To .RowCount - 1
                        .Rows(row).Height = hei1
                    Next row
                End If
                '//마지막 보더용 1
                Dim usedHeight As Integer = hei1 * 6
                Dim restHeight As Integer = hei - usedHeight - 2
                If (.Rows(.RowCount - 1).Height + restHeight) > 0 Then .Rows(.RowCount - 1).Height += restHeight
            End With
            CalendarSpread.ResumeLayout()
        Catch ex As Exception
            ' Any sizing error is shown in a message box instead of being passed to the Resize
            ' event.
            Msg(ex.ToString, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub


    ''' <summary>
    ''' Without ReMake this does nothing. Every caller in this class passes True.
    ''' </summary>
    Public Sub Makecal(Optional ByVal ReMake As Boolean = False)
        '강제로 처음 부터 다시 Make한다.
        If ReMake Then
            Makecal_Dic(CalendarSpread.Sheets(0), DateInput.Value)
        End If
    End Sub

    '//달력넘기기
    Private Sub MonthChange(ByVal Addindex As Integer)

        ' ChangeCal is set before DateInput changes, marking the change as a month step.
        ChangeCal = True

        ' AddMonths clamps to the last valid day, so stepping forward from the 31st lands on the
        ' end of a shorter month.
        Dim NextDt As Date = DateInput.Value.AddMonths(Addindex)
        DateInput.Value = NextDt
        Makecal(True)

        ' The calendar is drawn first, then cleared through calClear and Schedule is set, and only
        ' then does Outdg run.
        calClear()
        Schedule = NextDt
        Outdg()


        If Trim(txt_Chart.Text) <> "" Then

            ' With a chart present, the grid is rebuilt a second time before CalSet marks it.
            Makecal(True)

            '//전일자 data MODEL
            If ChartRecord.Chart <> "" Then
                CalSet(ChartRecord.Saup, ChartRecord.Weibgu, ChartRecord.Chart, ChartRecord.Yuhyung, ChartRecord.Jinchal)

                For i As Integer = 0 To com_Jinchal.Items.Count - 1
                    If ChartRecord.Jinchal = Strings.Left(CType(com_Jinchal.Items(i), String), 2) Then
                        com_Jinchal.SelectedItem = com_Jinchal.Items(i)
                    End If
                Next

                Exit Sub
            End If


            Dim strToday As String = Date.Now.ToString("yyyyMMdd") '//오늘날자
            Dim strJinchal As String = ""

            Dim strChart As String = txt_Chart.Text
            Dim strYuhyung As String = Strings.Left(CType(TypeComboBox.SelectedItem, String), 2)
            Dim sql As String = String.Format(" SELECT wj_sex, wj_birthday, wj_jinchal FROM wj WHERE wj_chart = '{0}'", MySql.Data.MySqlClient.MySqlHelper.EscapeString(strChart))
            Dim table = My_SELECT(myCon, sql, WSREC.DBDir)
            If table.Rows.Count Then
                Dim strSex = CType(table.Rows(0)("wj_sex"), String)
                Dim strBirth = CType(table.Rows(0)("wj_birthday"), String)
                ' The age is worked out from today's date, not from the month being shown.
                Dim strAge As String = AgeCalculate(strToday, strBirth)

                ' From 100 on, the first three characters are shown as they are.
                ' Otherwise characters 2 to 3 are shown.
                If Val(Strings.Left(strAge, 3)) >= 100 Then
                    txtSexAge.Text = Strings.Left(strAge, 3) & "/" & strSex
                Else
                    txtSexAge.Text = Mid(strAge, 2, 2) & "/" & strSex
                End If

                strJinchal = CType(table.Rows(0)("wj_jinchal"), String) '//진찰유형

                For i As Integer = 0 To com_Jinchal.Items.Count - 1
                    If strJinchal = Strings.Left(CType(com_Jinchal.Items(i), String), 2) Then
                        com_Jinchal.SelectedItem = com_Jinchal.Items(i)
                    End If
                Next

            End If

            '//위배구를 찾는다.
            Dim strYmd As String = Format(DateInput.Value, "yyyyMMdd")
            ' With no wj row, strJinchal stays "" and is passed to JinchalSaupSeek and CalSet as
            ' empty.
            Dim strSaup As String = JinchalSaupSeek(strJinchal, strYmd, "")

            '//달력을 Set한다.
            CalSet(strSaup, "2", strChart, strYuhyung, strJinchal)
        End If

    End Sub


End Class
