Imports FarPoint.Win.Spread

''' <summary>
''' The waiting, finished and consult lists, the per-doctor counts and the exam-room filter.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ListTests

    ''' <summary>
    ''' Opens the outpatient station form with Station.Open, whose seeding action runs before the
    ''' form loads. It then reads the form's FarPoint sheets to check the waiting, finished and
    ''' consult lists, the per-doctor count grid and the exam-room filter. Cell and Charts find
    ''' columns by tag rather than by index, and a null cell reads as an empty string. Lists change
    ''' after seeding only when a handler runs: Timer1_Tick or the room-filter handlers, invoked by
    ''' name, or a tab selection. So each test changes rows first and then triggers the reload.
    ''' Finished writes directly into jinryo01's table for the current month.
    ''' </summary>
    Private Shared Function Cell(sv As SheetView, row As Integer, tag As String) As String
        Return If(sv.Cells(row, sv.Columns(tag).Index).Value, "").ToString()
    End Function

    ''' <summary>
    ''' Joins each row's chart number in sheet order, so one assertion checks both which rows are
    ''' listed and their order. For example, two rows give "00000001,00000002" and an empty sheet
    ''' gives "". Hidden rows are counted too, because the range runs over RowCount.
    ''' </summary>
    Private Shared Function Charts(sv As SheetView) As String
        Return String.Join(",", Enumerable.Range(0, sv.RowCount).Select(Function(r) Cell(sv, r, "차트번호")))
    End Function

    ''' <summary>A finished visit in jinryo01's month table.</summary>
    Private Shared Sub Finished(chart As String, name As String, Optional jinchal As String = "01", Optional more As String = "")
        ' Fixes jr_sex 'F', jr_age '30', jr_chojae '1' and an in-time of today at 10:15:00, which
        ' the finished-list assertion reads back as F/30, 초진 and 10:15:00. The optional more text
        ' is appended after the last pair, so callers pass extra ", column = value" pairs with a
        ' leading comma.
        Station.Exec($"INSERT INTO jinryo01.jr{Station.Month} SET jr_saup = '01', jr_ymd = '{Station.Today}', jr_chart = '{chart}', jr_suname = '{name}', jr_sex = 'F', jr_age = '30', jr_yuhyung = '04', jr_jinchal = '{jinchal}', jr_chojae = '1', jr_indate = '{Station.Today}101500'{more}")
    End Sub

    <Test>
    Public Sub WaitingList_ShowsTodaysRowsAndTheTimerReloadsIt()
        ' Everything inside the action exists at first load. This includes a waiting row with
        ' check '3' and the hold, ER, reason and consult flags, plus a yk row for today and doctor
        ' 01.
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Patient("00000001", "홍길동")
                                 Station.Waiting("00000001", "홍길동", check:="3", more:=", jd_boryu = '1', jd_er = 'Y', jd_sayu = '두통', jd_consultation = '1'")
                                 Station.Exec($"INSERT INTO cs2002.yk (yk_chart, yk_dymd, yk_jinchal) VALUES ('00000001', '{Station.Today}', '01')")
                             End Sub)
        Dim sv = f.sprOutdg0.Sheets(0)
        Assert.AreEqual(1, sv.RowCount)
        Dim shown = {"구분", "보", "차트번호", "수진자명", "유형", "나이", "초재진", "담당의", "협진", "시간", "상태", "응급", "예약", "내원사유", "핸드폰번호", "생년월일"}.Select(Function(t) Cell(sv, 0, t))
        ' Check '3' shows as 진료중, jd_boryu '1' as a ticked 보 cell (True), jd_er 'Y' as 응급, the yk
        ' row as 예약 and jd_consultation '1' as ●.
        Assert.AreEqual("양방|True|00000001|홍길동|보험|M/41|재진|01 김의사|●|09:30:15|진료중|응급|예약|두통|010-1234-5678|1985-03-12", String.Join("|", shown))

        ' This row is added after the form is open, so it can only appear through the timer reload
        ' that follows.
        Station.Waiting("00000002", "김철수", time:="100000")
        Station.Invoke(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
        ' At 10:00:00 the new row sorts after the 09:30:15 row, and with the default check it
        ' shows as 대기.
        Assert.AreEqual("00000001,00000002", Charts(sv))
        Assert.AreEqual("대기", Cell(sv, 1, "상태"))
    End Sub

    <Test>
    Public Sub WaitingList_TintsHanbangAndShowsExamRoomStates()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Waiting("00000001", "홍길동")
                                 Station.Waiting("00000002", "김철수", time:="093100")
                                 ' jd_saup '02' turns the second visit into a 한방 row, which is
                                 ' what the 구분 and colour assertions below check.
                                 Station.Exec($"UPDATE cs2002.jd SET jd_saup = '02' WHERE jd_chart = '00000002'")
                                 ' 00000001: lab waiting, x-ray done, in surgery; 00000002: lab in progress, x-ray waiting and received (접수중), surgery done (not shown).
                                 Station.Exec($"INSERT INTO cs2002.gd03 (gd_chart, gd_ymd, gd_chk, gd_okchk) VALUES ('00000001', '{Station.Today}', '0', '0'), ('00000002', '{Station.Today}', '0', '1')")
                                 Station.Exec($"INSERT INTO cs2002.gd05 (gd_chart, gd_ymd, gd_chk, gd_okchk, gd_jupchk) VALUES ('00000001', '{Station.Today}', '1', '2', '0'), ('00000002', '{Station.Today}', '0', '0', '0'), ('00000002', '{Station.Today}', '0', '0', '1')")
                                 Station.Exec($"INSERT INTO cs2002.operation (op_chart, op_gubun, op_symd) VALUES ('00000001', '3', '{Station.Today}'), ('00000002', '1', '{Station.Today}')")
                             End Sub)
        Dim sv = f.sprOutdg0.Sheets(0)
        Assert.AreEqual("양방,한방", Cell(sv, 0, "구분") & "," & Cell(sv, 1, "구분"))
        ' The colours are compared as ARGB integers because Color equality also compares names, so
        ' a named colour and an unnamed one with the same channels would not match.
        Assert.AreEqual(Color.FromArgb(216, 248, 184).ToArgb(), sv.Cells(1, 3).BackColor.ToArgb())
        Assert.AreNotEqual(Color.FromArgb(216, 248, 184).ToArgb(), sv.Cells(0, 3).BackColor.ToArgb())
        Assert.AreEqual("검사대기중|검사완료|수술중", String.Join("|", {"검사실", "방사선실", "수술실"}.Select(Function(t) Cell(sv, 0, t))))
        Assert.AreEqual("검사중|접수중|", String.Join("|", {"검사실", "방사선실", "수술실"}.Select(Function(t) Cell(sv, 1, t))))
    End Sub

    <Test>
    Public Sub FinishedList_ShowsJrRowsWithPayment()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Finished("00000003", "이영희")
                                 Finished("00000004", "박민수")
                                 ' jr_dc '1' keeps 00000005 off the finished list, which is why
                                 ' only two charts are expected.
                                 Finished("00000005", "최지우", more:=", jr_dc = '1'")
                                 ' The sd rows exist for 00000003 and 00000004 and the sn row only
                                 ' for 00000003. This is why 수납 reads 완료 for the first and 대기 for
                                 ' the second. The sn table name carries the first four characters
                                 ' of today.
                                 Station.Exec($"INSERT INTO cs2002.sd (sd_chart, sd_ymd) VALUES ('00000003', '{Station.Today}'), ('00000004', '{Station.Today}')")
                                 Station.Exec($"INSERT INTO cs2002.sn{Station.Today.Substring(0, 4)} (sn_chart, sn_ymd) VALUES ('00000003', '{Station.Today}')")
                             End Sub)
        f.dgTabControl.SelectedTabIndex = 1
        Dim sv = f.sprOutdg1.Sheets(0)
        Assert.AreEqual("00000003,00000004", Charts(sv))
        Dim shown = {"구분", "차트번호", "수진자명", "유형", "나이", "초재진", "담당의", "시간", "상태", "수납"}.Select(Function(t) Cell(sv, 0, t))
        Assert.AreEqual("양방|00000003|이영희|보험|F/30|초진|01 김의사|10:15:00|완료|완료", String.Join("|", shown))
        Assert.AreEqual("박민수|대기", Cell(sv, 1, "수진자명") & "|" & Cell(sv, 1, "수납"))
    End Sub

    <Test>
    Public Sub ConsultList_ShowsTodaysConsultations()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 ' Only this row has jd_consultation '1', so the consult tab lists
                                 ' it alone. With check '2' and jd_status '1' its status is
                                 ' expected to read 대기.
                                 Station.Waiting("00000001", "홍길동", check:="2", more:=", jd_consultation = '1', jd_status = '1'")
                                 Station.Waiting("00000002", "김철수")
                             End Sub)
        f.dgTabControl.SelectedTabIndex = 2
        Dim sv = f.sprConsult.Sheets(0)
        Assert.AreEqual("00000001", Charts(sv))
        Assert.AreEqual("홍길동|●|09:30:15|대기", String.Join("|", {"수진자명", "협진", "시간", "상태"}.Select(Function(t) Cell(sv, 0, t))))
    End Sub

    <Test>
    Public Sub KwaSpread_CountsPerDoctor()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Doctor("02", "이의사")
                                 Station.Waiting("00000001", "홍길동")
                                 Station.Waiting("00000002", "김철수")
                                 Station.Waiting("00000003", "이영희", check:="3")
                                 Station.Waiting("00000004", "박민수", jinchal:="02")
                                 Finished("00000005", "최지우")
                                 Finished("00000006", "정우성", jinchal:="02")
                                 Finished("00000007", "강동원", jinchal:="02")
                             End Sub)
        ' Columns follow the doctor codes in order: 01 first, then 02.
        Dim sv = f.KwaSpread.Sheets(0)
        Assert.AreEqual("김의사,이의사", sv.ColumnHeader.Columns(0).Label & "," & sv.ColumnHeader.Columns(1).Label)
        ' Reads rows 0 to 3 of one doctor column as a comma list.
        Dim counts = Function(c As Integer) String.Join(",", Enumerable.Range(0, 4).Select(Function(r) sv.Cells(r, c).Value.ToString()))
        ' Doctor 01 has two waiting rows with the default check, one with check '3' and one
        ' finished row, for a total of 4. Doctor 02 has one waiting row, none in progress and two
        ' finished rows, for a total of 3.
        Assert.AreEqual("2,1,1,4", counts(0))
        Assert.AreEqual("1,0,2,3", counts(1))
    End Sub

    <Test>
    Public Sub RoomFilter_FiltersSavesAndIsRestoredOnTheNextOpen()
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Doctor("02", "이의사")
                                 Station.Waiting("00000001", "홍길동")
                                 Station.Waiting("00000002", "김철수", jinchal:="02", time:="093100")
                                 Finished("00000003", "이영희")
                                 Finished("00000004", "박민수", jinchal:="02")
                             End Sub)
        Assert.AreEqual("00000001,00000002", Charts(f.sprOutdg0.Sheets(0)))
        ' Item 1 is the second room, 02. With it as the only ticked room, just 00000002 stays on
        ' the waiting list.
        f.chkjin.Properties.Items(1).CheckState = CheckState.Checked
        ' Both change handlers are invoked in this order. After them, the list is filtered and the
        ' ticked room codes are stored in My.Settings.mycomset.
        Station.Invoke(f, "chkjin_Properties_EditValueChanged", f.chkjin, EventArgs.Empty)
        Station.Invoke(f, "chkjin_EditValueChanged", f.chkjin, EventArgs.Empty)
        Assert.AreEqual("00000002", Charts(f.sprOutdg0.Sheets(0)))
        Assert.AreEqual("02", String.Join(",", fentaDex.My.Settings.mycomset.Cast(Of String)()))
        ' The hover tip lists only the ticked rooms, by code and doctor name.
        Station.Invoke(f, "chkjin_MouseHover", f.chkjin, EventArgs.Empty)
        StringAssert.Contains("02 이의사", f.chkjin.SuperTip.Items(0).Text)
        StringAssert.DoesNotContain("01 김의사", f.chkjin.SuperTip.Items(0).Text)

        ' OSshow builds a new frmOSMain, which is fetched from OpenForms by name. The checks below
        ' therefore prove that the room choice is read back from settings on load, not kept from
        ' the closed form.
        f.Close()
        Call New fentaDex.clsOutStation().OSshow(Station.User())
        f = DirectCast(Application.OpenForms("frmOSMain"), fentaDex.frmOSMain)
        Assert.AreEqual("Unchecked,Checked", String.Join(",", f.chkjin.Properties.Items.Select(Function(i) i.CheckState.ToString())))
        ' With only one of the two rooms restored, the select-all box stays unticked.
        Assert.IsFalse(f.chk_jrchkAll.Checked)
        Assert.AreEqual("00000002", Charts(f.sprOutdg0.Sheets(0)))
        ' The restored filter also applies to the finished list: 00000004 of room 02 shows and
        ' 00000003 of room 01 does not.
        f.dgTabControl.SelectedTabIndex = 1
        Assert.AreEqual("00000004", Charts(f.sprOutdg1.Sheets(0)))
    End Sub
End Class
