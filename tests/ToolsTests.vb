Imports DevComponents.DotNetBar.Controls
Imports FarPoint.Win.Spread

''' <summary>
''' Column and screen set-up, nurse codes and records, the EMR forms menu, results
''' and the suite's screens, the vital-sign item set-up, new/cancel/exit, the record host and the
''' button hints.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ToolsTests

    ' A doctor, a patient (born on the given day) waiting today in room 01.
    Private Shared Sub Rows(Optional birthday As String = "19850312")
        Station.Doctor("01", "김의사")
        Station.Patient("00000001", "홍길동", birthday)
        Station.Waiting("00000001", "홍길동")
    End Sub

    ''' <summary>
    ''' Handlers are called directly with EventArgs.Empty, then DoEvents lets the updates they start
    ''' run before the test asserts.
    ''' </summary>
    Private Shared Sub Click(f As fentaDex.frmOSMain, handler As String, sender As Object)
        Station.Invoke(f, handler, sender, EventArgs.Empty)
        Application.DoEvents()
    End Sub

    ' Answers a modal dialog: once a form that matches is open, act on it.
    Private Shared Sub WhenShown(match As Func(Of Form, Boolean), act As Action(Of Form))
        ' Must be set up before the action that shows the dialog, since ShowDialog blocks Click;
        ' the timer ticks on the UI thread inside the dialog's loop, polls every 100 ms and stops
        ' before act so it acts only once.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(match)
                                If d Is Nothing Then Return
                                tm.Stop()
                                act(d)
                            End Sub
        tm.Start()
    End Sub

    ' Closes the station and opens it again with the saved settings (Station.Open would clear them).
    Private Shared Function Reopen(f As fentaDex.frmOSMain) As fentaDex.frmOSMain
        ' Unlike Station.Open this skips Reset, so My.Settings and the table rows stay as the
        ' closed form left them.
        Click(f, "btnTop종료_Click", f.btnTop종료)
        Call New fentaDex.clsOutStation().OSshow(Station.User())
        Application.DoEvents()
        Return DirectCast(Application.OpenForms("frmOSMain"), fentaDex.frmOSMain)
    End Function

    Private Shared Function Screens() As List(Of ComPublic.frmScreen)
        ' Tests take the last entry as the screen the latest click opened.
        Return Application.OpenForms.OfType(Of ComPublic.frmScreen)().ToList()
    End Function

    <Test>
    Public Sub ColumnEditorLayoutAndSavedColumns_ComeBackOnNextOpen()
        Dim f = Station.Open(Sub() Rows())
        ' Unticks the row whose second cell is "방사선실" and accepts, which must hide that column on
        ' the waiting list at once.
        WhenShown(Function(d) d.Text.StartsWith("열 설정"),
                  Sub(d)
                      For Each r As DataGridViewRow In d.Controls.OfType(Of DataGridView)().First().Rows
                          If r.Cells(1).Value = "방사선실" Then r.Cells(0).Value = False
                      Next
                      d.AcceptButton.PerformClick()
                  End Sub)
        Click(f, "열위치설정ToolStripMenuItem_Click", f.열위치설정ToolStripMenuItem)
        Assert.IsFalse(f.sprOutdg0.Sheets(0).Columns("방사선실").Visible)

        ' After reopening, the editor's layout must still hide the column, so it was kept across
        ' the close.
        f = Reopen(f)
        Dim sv = f.sprOutdg0.Sheets(0)
        Assert.IsFalse(sv.Columns("방사선실").Visible, "the editor's layout is applied on open")
        Assert.IsFalse(sv.Columns("구분").Visible)

        ' The visible-column boxes of the list: 검사실 off, saved, and off again on the next open.
        DirectCast(f.flpnlPrintGu.Controls("검사실"), CheckBoxX).Checked = False
        Assert.IsFalse(sv.Columns("검사실").Visible)
        Click(f, "btnPGsave_Click", f.btnPGsave)
        ' The saved setting lists the visible columns: the unticked 검사실 is absent and the
        ' still-ticked 차트번호 present.
        Assert.IsFalse(fentaDex.My.Settings.byungsil_PrintGubun.Contains("검사실"))
        Assert.IsTrue(fentaDex.My.Settings.byungsil_PrintGubun.Contains("차트번호"))
        f = Reopen(f)
        sv = f.sprOutdg0.Sheets(0)
        Assert.IsFalse(sv.Columns("검사실").Visible, "the saved visible columns are restored")
        Assert.IsTrue(sv.Columns("차트번호").Visible)
        Assert.IsFalse(DirectCast(f.flpnlPrintGu.Controls("검사실"), CheckBoxX).Checked)

        ' The consult tab's boxes are saved apart from the finished list's and restored on that tab.
        f.dgTabControl.SelectedTabIndex = 2
        Dim openEditor = Sub()
                             WhenShown(Function(d) d.Text.StartsWith("열 설정"), Sub(d) d.AcceptButton.PerformClick())
                             Click(f, "열위치설정ToolStripMenuItem_Click", f.열위치설정ToolStripMenuItem)
                         End Sub
        openEditor()
        DirectCast(f.flpnlPrintGu.Controls("수술실"), CheckBoxX).Checked = False
        Click(f, "btnPGsave_Click", f.btnPGsave)
        openEditor()
        Assert.IsFalse(DirectCast(f.flpnlPrintGu.Controls("수술실"), CheckBoxX).Checked)
        Assert.IsFalse(f.sprConsult.Sheets(0).Columns("수술실").Visible)
        ' The finished list sprOutdg1 keeps 수술실 visible, showing the consult tab's choice was
        ' saved apart from it.
        Assert.IsTrue(f.sprOutdg1.Sheets(0).Columns("수술실").Visible)
    End Sub

    <Test>
    Public Sub ScreenLayout_SavedInOrder_RestoredOnNextOpen_AndReset()
        Dim f = Station.Open()
        Click(f, "btnTop설정_Click", f.btnTop설정)
        Assert.IsTrue(f.PnlSetting.Visible)
        ' The four sizes are set directly; the save must then write 28 entries with these values
        ' at indexes 0, 2, 7 and 17.
        f.pnl_Back01.Width = 401 : f.pnl_Back02.Width = 902 : f.pnl_calBack.Height = 251 : f.pnl_daegiBack.Height = 455
        Click(f, "btnDispalySave_Click", f.btnDispalySave)
        Assert.AreEqual("화면을 저장하였습니다.", Station.Messages.Last())
        Assert.AreEqual(28, fentaDex.My.Settings.myLSet.Count)
        Assert.AreEqual({"401", "902", "251", "455"}, {fentaDex.My.Settings.myLSet(0), fentaDex.My.Settings.myLSet(2), fentaDex.My.Settings.myLSet(7), fentaDex.My.Settings.myLSet(17)})
        Click(f, "btnsettingEnd_Click", f.btnsettingEnd)
        Assert.IsFalse(f.PnlSetting.Visible)

        f = Reopen(f)
        Assert.AreEqual({401, 902, 251, 455}, {f.pnl_Back01.Width, f.pnl_Back02.Width, f.pnl_calBack.Height, f.pnl_daegiBack.Height})

        Click(f, "btnDispalyReset_Click", f.btnDispalyReset)
        Assert.AreEqual("화면을 초기화하였습니다.", Station.Messages.Last())
        ' Reset returns the panels to 378, 914, 263 and 489, and the reopen after it shows that
        ' the reset was saved as well.
        Assert.AreEqual({378, 914, 263, 489}, {f.pnl_Back01.Width, f.pnl_Back02.Width, f.pnl_calBack.Height, f.pnl_daegiBack.Height})
        f = Reopen(f)
        Assert.AreEqual(378, f.pnl_Back01.Width)
    End Sub

    <Test>
    Public Sub NurseCode_WritesProblemOrActivityWithTime_AndSecondTabShowsHistory()
        Dim f = Station.Open(Sub()
                                 Rows()
                                 ' The row with an empty chart and code 01 is expected as a code
                                 ' button; the row for chart 00000001 with code A is expected only
                                 ' in the history tab.
                                 Station.Exec("INSERT INTO cs2002.nso (nso_chart, nso_code, nso_neyong) VALUES ('', '01', '통증 호소')")
                                 Station.Exec("INSERT INTO cs2002.nso (nso_ymd, nso_chart, nso_code, nso_neyong, nso_indate) VALUES ('20200105', '00000001', 'A', '낙상 교육', '20200105101500')")
                             End Sub)
        Pick(f)
        ' Single fails unless exactly one code button exists, so the chart's own row must not
        ' become a button.
        Dim code = f.frmNursecode.pnlButtons.Controls.OfType(Of Button)().Single()
        Assert.AreEqual("통증 호소", code.Text)
        ' With chk_NuresPro ticked the text goes to column 1 beside the time; unticked, the second
        ' click puts it in column 2 and leaves column 1 empty.
        f.frmNursecode.chk_NuresPro.Checked = True
        code.PerformClick()
        f.frmNursecode.chk_NuresPro.Checked = False
        code.PerformClick()
        With f.frmNurseRecords.sprNurseRecord.Sheets(0)
            Assert.AreEqual(Now.ToString("HH:mm"), .Cells(0, 0).Text)
            Assert.AreEqual("통증 호소", .Cells(0, 1).Text)
            Assert.AreEqual("", .Cells(1, 1).Text)
            Assert.AreEqual("통증 호소", .Cells(1, 2).Text)
        End With

        Click(f, "stcRtab02_Click", f.stcRtab02)
        With f.frmNurseRecords2.sprNurseRecord.Sheets(0)
            ' The stored yyyyMMddHHmmss nso_indate is expected as yyyy-MM-dd HH:mm.
            Assert.AreEqual("2020-01-05 10:15", .Cells(0, 0).Text)
            Assert.AreEqual("낙상 교육", .Cells(0, 2).Text)
        End With
    End Sub

    <Test>
    Public Sub EmrFormsMenu_FixedItemsAndTheUsersFormsValidToday_OpenForThePatient()
        Dim yesterday = Date.Today.AddDays(-1).ToString("yyyyMMdd")
        Dim f = Station.Open(Sub()
                                 Rows()
                                 Station.Exec("INSERT INTO emr.emrusersform VALUES ('nurse01', 2, 'A01', '간호정보조사지'), ('nurse01', 1, 'A02', '낙상평가'), ('nurse01', 3, 'A03', '지난서식'), ('nurse01', 4, 'A04', '스캔'), ('other', 5, 'A05', '남의서식')")
                                 ' A01 is valid with no near end, A02 only today, A03 ended
                                 ' yesterday, A04 has kind SCAN and A05 belongs to another user.
                                 Station.Exec($"INSERT INTO emr.mrform VALUES ('A01', '간호', '20200101', '99991231'), ('A02', '간호', '{Station.Today}', '{Station.Today}'), ('A03', '간호', '20200101', '{yesterday}'), ('A04', 'SCAN', '20200101', '99991231'), ('A05', '간호', '20200101', '99991231')")
                             End Sub)
        Pick(f)
        Click(f, "btnTop_서식작성_Click", f.btnTop_서식작성)
        Assert.IsTrue(f.sPnl_sForm.IsOpen)
        Dim items = f.IPnl_sForm.Items.Cast(Of DevComponents.DotNetBar.BaseItem)().ToList()
        ' After the four fixed items only A02 and A01 remain, ordered by their numbers 1 then 2;
        ' the ended, SCAN and other user's forms are left out.
        Assert.AreEqual({"서식편집", "서식등록", "기록지스캔", "서식리스트", "낙상평가", "간호정보조사지"}, items.Select(Function(i) i.Text).ToArray())

        Click(f, "btnEMRForm_Click", items(5))
        Dim s = Screens().Single()
        Assert.AreEqual("간호정보조사지", s.Text)
        Assert.Contains("차트번호 00000001", s.Fields)
        Assert.Contains("EMR서식 A01", s.Fields)
    End Sub

    <Test>
    Public Sub RadiologyResults_WithAgeInYearsAndMonths_OrTheirMessages()
        ' Born five years and three months ago, so the age text is expected as 5세3개월.
        Dim born = Date.Today.AddYears(-5).AddMonths(-3).ToString("yyyyMMdd")
        Dim f = Station.Open(Sub() Rows(born))
        Click(f, "btnTop_방사결과_Click", f.btnTop_방사결과)
        ' Without a chosen patient the check message comes first; after Pick, with no gd05 row,
        ' the no-record message follows.
        Assert.AreEqual("차트번호를 확인하세요.!!", Station.Messages.Last())
        Pick(f)
        Click(f, "btnTop_방사결과_Click", f.btnTop_방사결과)
        Assert.AreEqual("해당 환자의 방사 기록이 없습니다.", Station.Messages.Last())

        Station.Exec($"INSERT INTO cs2002.gd05 (gd_chart, gd_ymd, gd_yuhyung) VALUES ('00000001', '{Station.Today}', '04')")
        Click(f, "btnTop_방사결과_Click", f.btnTop_방사결과)
        Dim r = f.frmJiwonResult
        Assert.IsTrue(r.Visible)
        Assert.AreEqual({"00000001", "홍길동", "5세3개월"}, {r.txt_Chart.Text, r.txt_SuName.Text, r.txt_age.Text})
        ' For radiology results the test-result tab stays hidden; the gd03 case in TheNineButtons
        ' shows it.
        Assert.IsFalse(r.TabItem_Gaumsa.Visible)
    End Sub

    <Test>
    Public Sub TheNineButtons_OpenTheirScreensForThePatient()
        Dim f = Station.Open(Sub()
                                 Rows()
                                 Station.Doctor("02", "이의사")
                                 ' A second waiting row for the same chart in room 02 carries the
                                 ' consult columns through the more argument.
                                 Station.Waiting("00000001", "홍길동", "02", "100000", "0", ", jd_consultation = '1', jd_fromjinchal = '01', jd_request = '흉통 평가', jd_consult = '이상 없음'")
                             End Sub)
        Pick(f)
        ' All six buttons share one handler, and each must open a screen titled with the button's
        ' text for the chosen chart.
        For Each b In {f.btnTop_EMR뷰어, f.btnTop_물리기록, f.btnTop_바코드출력, f.btnTop_병실현황, f.btnTop_수술예약, f.btnTop_예약}
            Click(f, "btnTop_Screen_Click", b)
            Dim s = Screens().Last()
            Assert.AreEqual(b.Text, s.Text)
            Assert.Contains("차트번호 00000001", s.Fields)
        Next

        Station.Exec($"INSERT INTO cs2002.gd03 (gd_chart, gd_ymd, gd_yuhyung) VALUES ('00000001', '{Station.Today}', '04')")
        Click(f, "btnTop_검사결과_Click", f.btnTop_검사결과)
        Assert.IsTrue(f.frmJiwonResult.Visible)
        Assert.IsTrue(f.frmJiwonResult.TabItem_Gaumsa.Visible)

        f.dgTabControl.SelectedTabIndex = 2
        Application.DoEvents()
        f.sprConsult.ActiveSheet.SetActiveCell(0, 2)
        Click(f, "Consultation_Click", f.Consultation)
        ' The request line uses jd_fromjinchal 01 and the reply line the row's jinchal 02, both
        ' through the same handler with a different sender.
        Assert.Contains("의뢰 01 : 흉통 평가", Screens().Last().Fields)
        Click(f, "Consultation_Click", f.Report)
        Assert.Contains("회신 02 : 이상 없음", Screens().Last().Fields)
    End Sub

    <Test>
    Public Sub VitalSignItemSetup_OpensForTheWardOfTheCodes()
        Dim f = Station.Open()
        Click(f, "LabelX10_DoubleClick", f.LabelX10)
        ' With chk_Out ticked the tag is 22, unticked 07; the first form is closed so the lookup
        ' by name finds the new one.
        Assert.AreEqual("22", Application.OpenForms("CspKicho").Tag)
        Application.OpenForms("CspKicho").Close()
        f.frmNursecode.chk_Out.Checked = False
        Click(f, "LabelX10_DoubleClick", f.LabelX10)
        Assert.AreEqual("07", Application.OpenForms("CspKicho").Tag)
    End Sub

    <Test>
    Public Sub NewAndCancelClearAndReload_ExitWritesTheLogoutTime()
        Dim f = Station.Open(Sub() Rows())
        Pick(f)
        Assert.AreEqual("홍길동", f.txt_Suname.Text)
        ' A second patient is added after opening, so only a reload by cancel can make the list
        ' show two rows.
        Station.Patient("00000002", "김철수")
        Station.Waiting("00000002", "김철수", "01", "100000")
        Click(f, "btnTop취소_Click", f.btnTop취소)
        Assert.AreEqual({"", "", Nothing}, {f.txt_Chart.Text, f.txt_Suname.Text, f.ChartRecord.Chart})
        Assert.AreEqual(2, f.sprOutdg0.Sheets(0).RowCount)

        Click(f, "btnTop종료_Click", f.btnTop종료)
        Assert.IsNull(Application.OpenForms("frmOSMain"))
        ' Scalar reads a NULL log_out as "", so this fails if exiting left the column empty.
        Assert.AreNotEqual("", Station.Scalar("SELECT log_out FROM cs2002.loginlog WHERE log_id = 'nurse01'"))
    End Sub

    <Test>
    Public Sub RecordHost_TheHandedVisitBecomesTheGanRecord()
        ' Only an nso row exists for chart 00000009, with no patient or waiting row, so the
        ' history can come only from the handed visit.
        Dim f = Station.Open(Sub() Station.Exec("INSERT INTO cs2002.nso (nso_ymd, nso_chart, nso_code, nso_neyong, nso_indate) VALUES ('20200105', '00000009', 'P', '호흡 곤란', '20200105101500')"))
        Dim usr = Station.User() : usr.ID = "nurse02"
        ' Handing over another user and a visit through the interface must switch mUsrR, set
        ' EMRSIGN and make the second tab load that chart's records.
        CType(f, ComPublic.IPublicMainBy).Environment_Setting(True, usr, 1, "sign.png", "7", "D", "01", "2", "00000009", "박환자", "04", Station.Today, "01", "F", "30", "", "", "", "")
        Assert.AreEqual({"nurse02", "1"}, {f.mUsrR.ID, f.EMRSIGN.ToString()})
        Click(f, "stcRtab02_Click", f.stcRtab02)
        Assert.AreEqual("호흡 곤란", f.frmNurseRecords2.sprNurseRecord.Sheets(0).Cells(0, 1).Text)
    End Sub

    <Test>
    Public Sub ButtonHint_ShowsTheButtonsText()
        Dim f = Station.Open()
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        ' Neither the ToolTip behind ToolTipbtn nor its window is public, so both are read by
        ' field name through reflection.
        Dim tip = DirectCast(f.ToolTipbtn.GetType().GetField("_tip", flags).GetValue(f.ToolTipbtn), ToolTip)
        Dim window = DirectCast(GetType(ToolTip).GetField("tooltip_window", flags).GetValue(tip), Control)
        ' The form is activated first, as a ToolTip without ShowAlways shows only while its form
        ' is active.
        f.Activate()
        Click(f, "btns_MouseHover", f.btnEMRView)
        Assert.AreEqual({"EMR뷰어", "True"}, {window.Text, window.Visible.ToString()})
        Click(f, "btns_MouseLeave", f.btnEMRView)
        Assert.IsFalse(window.Visible)
    End Sub
End Class
