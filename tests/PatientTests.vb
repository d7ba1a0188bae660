Imports cspModCommon
Imports FarPoint.Win.Spread

''' <summary>
''' Selecting, finding and looking up a patient, and the visit calendar.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PatientTests

    ''' <summary>
    ''' Checks what selecting a patient loads into the form: the header fields, note, diagnosis
    ''' text, vital signs, nurse record and visit calendar. The patient may come from the waiting
    ''' list, the search box or the lookup dialog. The tests also check how the calendar colours
    ''' each day and what notes and tips it gives. Visit writes one jr row for a day of the current
    ''' month, with code fields that the calendar turns into colours and text. Day reads the
    ''' calendar sheet's Tag, which maps a date in yyyyMMdd form to a {row, column} pair, so tests
    ''' reach a day without knowing the layout. Cell and Tip take an offset of 1 to reach the code
    ''' cell to the left of the day.
    ''' </summary>
    Private Shared Sub Visit(chart As String, dd As String, Optional chojae As String = "2", Optional jinchal As String = "01", Optional weibgu As String = "2", Optional yuhyung As String = "04", Optional caltext As String = "")
        Station.Exec($"INSERT INTO jinryo01.jr{Station.Month} SET jr_saup = '01', jr_weibgu = '{weibgu}', jr_ymd = '{Station.Month}{dd}', jr_dd = '{dd}', jr_chart = '{chart}', jr_suname = '홍길동', jr_sex = 'M', jr_age = '041', jr_yuhyung = '{yuhyung}', jr_jinchal = '{jinchal}', jr_chojae = '{chojae}', jr_caltext = '{caltext}'")
    End Sub

    Private Shared Function Day(f As fentaDex.frmOSMain, ymd As String) As Integer()
        ' Throws when the date is not laid out on the sheet. The pair names the day cell, and the
        ' column before it holds the visit codes, as the "IP" check below reads.
        Return DirectCast(f.CalendarSpread.Sheets(0).Tag, Dictionary(Of String, Integer()))(ymd)
    End Function

    <Test>
    Public Sub SelectRow_FillsPatientCalendarVitalsAndNurseRecord()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Patient("00000123", "홍길동")
                                 Station.Exec("UPDATE cs2002.wj SET wj_chamgo = '페니실린 알레르기' WHERE wj_chart = '00000123'")
                                 Station.Exec("INSERT INTO cs2002.sjc SET sjc_chart = '00000123', sjc_index = '0', sjc_jc = '고혈압'")
                                 Station.Exec($"INSERT INTO cs2002.kc SET kc_chart = '00000123', kc_yuhyung = '04', kc_ymd = '{Station.Today}', kc_kctime = '0930', kc_1 = '120'")
                                 Station.Waiting("00000123", "홍길동")
                                 ' A visit today with chojae '1' decides the colour of today's
                                 ' calendar cell checked at the end.
                                 Visit("00000123", Station.Today.Substring(6), "1")
                                 ' The nurse-record table is created first so the insert below has
                                 ' a table to write into.
                                 TableCreate(myCon, "", "cs2002", "nso")
                                 Station.Exec($"INSERT INTO cs2002.nso SET nso_ymd = '{Station.Today}', nso_chart = '00000123', nso_code = 'A', nso_neyong = '활력징후 측정', nso_indate = '{Station.Today}093000'")
                             End Sub)
        Dim sv = f.sprOutdg0.Sheets(0)
        Assert.AreEqual(1, sv.RowCount)
        Station.Pick(f)
        Assert.AreEqual("00000123", f.txt_Chart.Text)
        Assert.AreEqual("홍길동", f.txt_Suname.Text)
        Assert.AreEqual("M/41", f.txtSexAge.Text)
        Assert.AreEqual("010-1234-5678", f.txtHp.Text)
        Assert.AreEqual("1985-03-12", f.txtBirth.Text)
        Assert.AreEqual("04 보    험", f.TypeComboBox.Text)
        Assert.AreEqual("01 김의사", f.com_Jinchal.Text)
        Assert.AreEqual("페니실린 알레르기", f.rtb_C02.Text)
        Assert.AreEqual("고혈압", f.ResultTextBox.Text)
        ' Row 0 of the vital-signs sheet is the blank input row, so the seeded record is row 1.
        Assert.AreEqual("120", f.CbskSpread.Sheets(0).Cells(1, 2).Text)
        Assert.AreEqual("041", f.ChartRecord.Age) ' read from the jr row of the visit
        Assert.AreEqual("활력징후 측정", f.frmNurseRecords.sprNurseRecord.Sheets(0).Cells(0, 2).Text)
        Dim rc = Day(f, Station.Today)
        ' Today's cell takes the back colour that a chojae '1' visit gets.
        Assert.AreEqual(Drawing.ColorTranslator.FromOle(&HC0C0FF), f.CalendarSpread.Sheets(0).Cells(rc(0), rc(1)).BackColor)
    End Sub

    <Test>
    Public Sub SearchWaiting_PadsNumberSelectsAndLoadsRow()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Patient("00000123", "홍길동")
                                 Station.Patient("00000456", "이몽룡")
                                 Station.Waiting("00000456", "이몽룡", time:="090000")
                                 Station.Waiting("00000123", "홍길동", time:="100000")
                             End Sub)
        f.txtSearchDg.Text = "123"
        ' "123" is padded to eight digits and matched against the list. The later row, at 10:00
        ' after 09:00, becomes active as row 1 and is loaded without any message.
        Station.Invoke(f, "txtSearchDg_KeyDown", f.txtSearchDg, New KeyEventArgs(Keys.Enter))
        Assert.AreEqual(1, f.sprOutdg0.Sheets(0).ActiveRowIndex)
        Assert.AreEqual("00000123", f.txt_Chart.Text)
        Assert.AreEqual("홍길동", f.txt_Suname.Text)
        Assert.IsEmpty(Station.Messages)
    End Sub

    <Test>
    Public Sub SearchDg_ByNameInCheckedRooms_NotFoundAndBlank()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Doctor("02", "박의사")
                                 Station.Patient("00000123", "홍길동")
                                 Station.Patient("00000456", "이몽룡")
                                 Station.Waiting("00000123", "홍길동", time:="090000")
                                 Station.Waiting("00000456", "이몽룡", jinchal:="02", time:="100000")
                             End Sub)
        f.txtSearchDg.Text = "몽룡"
        ' Searching by name through the button finds the patient in room 02 while no room box is
        ' ticked.
        Station.Invoke(f, "btnSearchDg_Click", f.btnSearchDg, EventArgs.Empty)
        Assert.AreEqual("00000456", f.txt_Chart.Text)

        ' With only room 01 ticked, the same name in room 02 is no longer found.
        f.chkjin.Properties.Items(0).CheckState = CheckState.Checked
        f.txtSearchDg.Text = "몽룡"
        Station.Invoke(f, "txtSearchDg_KeyDown", f.txtSearchDg, New KeyEventArgs(Keys.Enter))
        Assert.AreEqual({"해당환자가 존재하지 않습니다!!!"}, Station.Messages)

        Station.Messages.Clear()
        ' Blank text does nothing through either Enter or the button, and the previous patient
        ' stays selected.
        f.txtSearchDg.Text = "  "
        Station.Invoke(f, "txtSearchDg_KeyDown", f.txtSearchDg, New KeyEventArgs(Keys.Enter))
        Station.Invoke(f, "btnSearchDg_Click", f.btnSearchDg, EventArgs.Empty)
        Assert.IsEmpty(Station.Messages)
        Assert.AreEqual("00000456", f.txt_Chart.Text)

        ' On the finished list too, a patient of an unchecked room is not found.
        Station.Exec($"INSERT INTO jinryo01.jr{Station.Month} SET jr_saup = '01', jr_ymd = '{Station.Today}', jr_chart = '00000789', jr_suname = '변학도', jr_yuhyung = '04', jr_jinchal = '02', jr_indate = '{Station.Today}101500'")
        f.dgTabControl.SelectedTabIndex = 1
        f.txtSearchDg.Text = "학도"
        Station.Invoke(f, "btnSearchDg_Click", f.btnSearchDg, EventArgs.Empty)
        Assert.AreEqual({"해당환자가 존재하지 않습니다!!!"}, Station.Messages)
    End Sub

    ''' <summary>
    ''' Double-clicks the chart box and answers the patient search dialog: finds the text (one row is picked at once).
    ''' </summary>
    Private Shared Sub LookUp(f As fentaDex.frmOSMain, find As String)
        ' The double-click opens the search dialog modally, so a 50 ms timer polls for it by type
        ' name and works it late-bound while the invoke waits. If the search did not close the
        ' dialog with a result, it is cancelled so the invoke can return.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim d As Object = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "frmSeek")
                               If d Is Nothing Then Return
                               t.Stop()
                               d.txtFind.Text = find
                               d.Find()
                               If d.DialogResult = DialogResult.None Then d.DialogResult = DialogResult.Cancel
                           End Sub
        t.Start()
        Station.Invoke(f, "txt_Chart_DoubleClick", f.txt_Chart, EventArgs.Empty)
        ' The timer is disposed so it cannot tick into a later LookUp.
        t.Dispose()
    End Sub

    <Test>
    Public Sub LookUp_LoadsPickedPatientAsOnSelect()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Patient("00000123", "홍길동", hp:="0101234567")
                                 Station.Exec("INSERT INTO cs2002.sjc SET sjc_chart = '00000123', sjc_index = '0', sjc_jc = '당뇨'")
                                 Station.Exec($"INSERT INTO cs2002.kc SET kc_chart = '00000123', kc_yuhyung = '04', kc_ymd = '{Station.Today}', kc_kctime = '1000', kc_1 = '130'")
                                 Visit("00000123", Station.Today.Substring(6), "2")
                             End Sub)
        LookUp(f, "123")
        Assert.IsEmpty(Station.Messages)
        Assert.AreEqual("00000123", f.txt_Chart.Text)
        Assert.AreEqual("홍길동", f.txt_Suname.Text)
        Assert.AreEqual("04 보    험", f.TypeComboBox.Text)
        Assert.AreEqual("01 김의사", f.com_Jinchal.Text)
        ' Here the age is computed from the birth date and placed before the sex. A pick from the
        ' lists shows the M/41 form instead. ChartRecord.Age still comes from the jr row.
        Assert.AreEqual(Mid(AgeCalculate(Station.Today, "19850312"), 2, 2) & "/M", f.txtSexAge.Text)
        ' A ten-digit mobile number is split 3-3-4 and an eleven-digit one 3-4-4.
        Assert.AreEqual("010-123-4567", f.txtHp.Text)
        Assert.AreEqual("1985-03-12", f.txtBirth.Text)
        Assert.AreEqual("당뇨", f.ResultTextBox.Text)
        Assert.AreEqual("130", f.CbskSpread.Sheets(0).Cells(1, 2).Text)
        Assert.AreEqual("041", f.ChartRecord.Age)
        Dim rc = Day(f, Station.Today)
        ' A chojae '2' visit gives today's cell a different back colour from the chojae '1' case.
        Assert.AreEqual(Drawing.ColorTranslator.FromOle(&H80C0FF), f.CalendarSpread.Sheets(0).Cells(rc(0), rc(1)).BackColor)
    End Sub

    <Test>
    Public Sub LookUp_AgeAndPhoneRules_NoPick_NoRight()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Patient("00000001", "노인", birthday:="19000101", hp:="0212345678")
                                 Station.Exec("INSERT INTO cs2002.sjc SET sjc_chart = '00000001', sjc_index = '0', sjc_jc = '치매'")
                                 ' A birthday six years and one day ago makes the age exactly 6
                                 ' whatever today is, and it shows zero-padded as "06". The phone
                                 ' value is too short, so the phone box stays empty.
                                 Station.Patient("00000002", "아이", birthday:=Date.Today.AddYears(-6).AddDays(-1).ToString("yyyyMMdd"), hp:="010-1234")
                                 Station.Patient("00000003", "청년", birthday:="20000101", hp:="01098765432")
                             End Sub)
        LookUp(f, "00000001")
        ' For a birth year of 1900 the age takes three characters. A number starting with 02
        ' leaves the phone box empty.
        Assert.AreEqual(Strings.Left(AgeCalculate(Station.Today, "19000101"), 3) & "/M", f.txtSexAge.Text)
        Assert.AreEqual("", f.txtHp.Text)
        Assert.AreEqual("치매", f.ResultTextBox.Text)
        LookUp(f, "00000002")
        Assert.AreEqual("06/M", f.txtSexAge.Text)
        ' The diagnosis box is cleared when the new patient has no sjc row, so the previous text
        ' does not carry over.
        Assert.AreEqual("", f.ResultTextBox.Text)
        Assert.AreEqual("", f.txtHp.Text)
        LookUp(f, "00000003")
        Assert.AreEqual("010-9876-5432", f.txtHp.Text)
        Assert.IsEmpty(Station.Messages)

        ' With no match the dialog closes without a pick, and the form asks for a patient.
        LookUp(f, "없는사람")
        Assert.AreEqual({"환자를 선택해 주세요!!"}, Station.Messages)

        ' aSelect "0" opens the form for a user without the view right, so the lookup is refused
        ' and the chart box stays empty.
        f = Station.Open(aSelect:="0")
        LookUp(f, "00000003")
        Assert.AreEqual({"김간호님은 `조회`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!"}, Station.Messages)
        Assert.AreEqual("", f.txt_Chart.Text)
    End Sub

    Private Shared Function Tip(f As fentaDex.frmOSMain, rc As Integer(), Optional left As Integer = 0) As String
        ' Returns Nothing when the handler leaves ShowTip False, which is how a day without a tip
        ' is detected.
        Dim e As New TextTipFetchEventArgs(rc(0), rc(1) - left)
        Station.Invoke(f, "sprCal_TextTipFetch", f.CalendarSpread, e)
        Return If(e.ShowTip, e.TipText, Nothing)
    End Function

    ''' <summary>
    ''' Qualified fully because this helper is itself named Cell.
    ''' </summary>
    Private Shared Function Cell(f As fentaDex.frmOSMain, ymd As String, Optional left As Integer = 0) As FarPoint.Win.Spread.Cell
        Dim rc = Day(f, ymd)
        Return f.CalendarSpread.Sheets(0).Cells(rc(0), rc(1) - left)
    End Function

    <Test>
    Public Sub Calendar_MonthTodayPickAndDayChangeDateAndLists()
        ' Picks a day one week away that stays in the same month. For example, on the 20th it
        ' picks the 13th, and on the 3rd it picks the 10th.
        Dim other = Date.Today.AddDays(If(Date.Today.Day > 14, -7, 7))
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Patient("00000123", "홍길동")
                                 Station.Waiting("00000123", "홍길동")
                                 Visit("00000123", Station.Today.Substring(6), "1")
                             End Sub)
        f.sprOutdg0.Sheets(0).SetActiveCell(0, 3)
        ' Enter on the active row selects the patient, so the later steps can check whether the
        ' selection is kept or cleared.
        Station.Invoke(f, "sprOutdg0_KeyDown", f.sprOutdg0, New KeyEventArgs(Keys.Enter))
        ' The first custom button moves the date ahead one month. That month has no visit colour
        ' and its waiting list is empty.
        Station.Invoke(f, "dtiYmd_ButtonCustomClick", f.DateInput, EventArgs.Empty)
        Assert.AreEqual(Date.Today.AddMonths(1), f.DateInput.Value.Date)
        Assert.AreEqual(Color.Empty, Cell(f, Date.Today.AddMonths(1).ToString("yyyyMMdd")).BackColor)
        Assert.AreEqual(0, f.sprOutdg0.Sheets(0).RowCount)
        ' The second custom button brings the date back to today, and the waiting list and patient
        ' return.
        Station.Invoke(f, "dtiYmd_ButtonCustom2Click", f.DateInput, EventArgs.Empty)
        Assert.AreEqual(Date.Today, f.DateInput.Value.Date)
        Assert.AreEqual(Drawing.ColorTranslator.FromOle(&HC0C0FF), Cell(f, Station.Today).BackColor)
        Assert.AreEqual("00000123", f.txt_Chart.Text)
        Assert.AreEqual(1, f.sprOutdg0.Sheets(0).RowCount)

        Dim rc = Day(f, other.ToString("yyyyMMdd"))
        f.CalendarSpread.Sheets(0).SetActiveCell(rc(0), rc(1) - 1)
        ' Double-clicking the code cell beside a day moves the date to that day, clears the
        ' patient and reloads the lists.
        Station.Invoke(f, "sprCal_CellDoubleClick", f.CalendarSpread, New CellClickEventArgs(rc(0), rc(1) - 1, MouseButtons.Left))
        Assert.AreEqual(other, f.DateInput.Value.Date)
        Assert.AreEqual("", f.txt_Chart.Text)
        Assert.AreEqual(0, f.sprOutdg0.Sheets(0).RowCount)

        Station.Invoke(f, "btnToday_Click", f.btnToday, EventArgs.Empty)
        Assert.AreEqual(Date.Today, f.DateInput.Value.Date)
        Assert.AreEqual(1, f.sprOutdg0.Sheets(0).RowCount)

        f.DateInput.Value = other
        ' Closing the date popup applies the new value, reloads the lists and makes that day bold.
        Station.Invoke(f, "dtiYmd_PopupClose", f.DateInput, EventArgs.Empty)
        Assert.AreEqual(0, f.sprOutdg0.Sheets(0).RowCount)
        Assert.IsTrue(Cell(f, other.ToString("yyyyMMdd")).Font.Bold)
    End Sub

    <Test>
    Public Sub Calendar_DayColoursVisitCodesOtherDepartmentOtherRoomAndTips()
        Dim first = New Date(Date.Today.Year, Date.Today.Month, 1)
        ' Twenty-eight days hold four of each weekday, so removing today still leaves a Saturday,
        ' a Sunday and at least nineteen weekdays. ymd(0) to ymd(5) therefore always exist.
        Dim days = Enumerable.Range(0, 28).Select(Function(i) first.AddDays(i)).Where(Function(d) d <> Date.Today).ToList()
        Dim sunday = days.First(Function(d) d.DayOfWeek = DayOfWeek.Sunday), saturday = days.First(Function(d) d.DayOfWeek = DayOfWeek.Saturday)
        Dim weekdays = days.Where(Function(d) d.DayOfWeek <> DayOfWeek.Sunday AndAlso d.DayOfWeek <> DayOfWeek.Saturday).ToList()
        Dim ymd = Function(i As Integer) weekdays(i).ToString("yyyyMMdd")
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Doctor("02", "박의사")
                                 Station.Patient("00000123", "홍길동")
                                 Station.Waiting("00000123", "홍길동")
                                 ' A gh row with gh_saup '00' makes ymd(0) a red day even though
                                 ' it falls on a weekday.
                                 Station.Exec($"INSERT INTO cs2002.gh SET gh_ymd = '{ymd(0)}', gh_saup = '00'")
                                 ' Each Visit changes a single field: codes with a caltext, a
                                 ' letter chojae, weibgu '1', another room, and yuhyung '05'.
                                 Visit("00000123", ymd(1).Substring(6), "3", caltext:="IP")
                                 Visit("00000123", ymd(2).Substring(6), "a")
                                 Visit("00000123", ymd(3).Substring(6), "2", weibgu:="1")
                                 Visit("00000123", ymd(4).Substring(6), "2", jinchal:="02")
                                 Visit("00000123", ymd(5).Substring(6), "2", yuhyung:="05")
                             End Sub)
        Station.Pick(f)

        Assert.AreEqual(Color.Red, Cell(f, sunday.ToString("yyyyMMdd")).ForeColor)
        Assert.AreEqual(Color.Blue, Cell(f, saturday.ToString("yyyyMMdd")).ForeColor)
        Assert.AreEqual(Color.Red, Cell(f, ymd(0)).ForeColor)
        Assert.AreEqual(Color.Black, Cell(f, ymd(1)).ForeColor)
        ' The day before the first belongs to the previous month and is shown in dark grey.
        Assert.AreEqual(Color.DarkGray, Cell(f, first.AddDays(-1).ToString("yyyyMMdd")).ForeColor)
        Assert.IsTrue(Cell(f, Station.Today).Font.Bold)
        ' Today is framed across both of its cells: the left border of the code cell and the right
        ' border of the day cell.
        Assert.AreEqual(Color.YellowGreen, Cell(f, Station.Today, 1).Border.Left.Color)
        Assert.AreEqual(Color.YellowGreen, Cell(f, Station.Today).Border.Right.Color)

        Assert.AreEqual(Drawing.ColorTranslator.FromOle(&HC0C0), Cell(f, ymd(1)).BackColor)
        Assert.AreEqual("IP", Cell(f, ymd(1), 1).Text)
        Assert.AreEqual(Drawing.ColorTranslator.FromOle(&HC000), Cell(f, ymd(2)).BackColor)
        ' jr_weibgu '1' greys the code cell and leaves the day cell without a back colour.
        Assert.AreEqual(Color.FromArgb(224, 224, 224), Cell(f, ymd(3), 1).BackColor)
        Assert.AreEqual(Color.Empty, Cell(f, ymd(3)).BackColor)
        ' A visit in another room is written as a cell note with the room code, doctor name and
        ' visit type.
        Assert.AreEqual("02(박의사) : 재진", Cell(f, ymd(4)).Note)
        Assert.AreEqual(Drawing.ColorTranslator.FromOle(&HB8FADE), Cell(f, ymd(5)).BackColor)

        Assert.AreEqual("초재진구분 : 심야초진", Tip(f, Day(f, ymd(1))))
        ' The tip of the code cell explains each letter of the caltext "IP" on its own line,
        ' between dashed rules.
        Assert.AreEqual($"-------------{vbCrLf}I : 주사{vbCrLf}P : 물리치료{vbCrLf}-------------", Tip(f, Day(f, ymd(1)), 1))
        Assert.AreEqual($"타과진료기록{vbCrLf}02(박의사) : 재진", Tip(f, Day(f, ymd(4))))
        ' The weibgu '1' day has no tip, so Tip returns Nothing.
        Assert.IsNull(Tip(f, Day(f, ymd(3))))
    End Sub
End Class
