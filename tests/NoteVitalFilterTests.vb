Imports FarPoint.Win.Spread

''' <summary>
''' Special note, vital signs, exam-room change, hold check, header filters and sorting.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class NoteVitalFilterTests

    ' Two doctors and two waiting patients (홍길동 held); the first is chosen by double-clicking its row.
    Private Shared Function OpenWithPatient(Optional more As Action = Nothing, Optional pickIt As Boolean = True) As fentaDex.frmOSMain
        ' Drives the form's patient-side panels: the special-note box and its font buttons, the
        ' vital-signs sheet, the exam-room change, the 보 hold tick on both lists, and header
        ' filtering and sorting. OpenWithPatient seeds two doctors and two waiting patients and
        ' runs any extra seeding inside the same action, so that seeding exists at first load. By
        ' default it then selects chart 00000001 through Pick. Pick clears Station.Messages
        ' afterwards, so message assertions see only what the step under test raised. Private
        ' handlers are reached by name through Station.Invoke with hand-built event args, and
        ' Visible reveals the effect of a filter by skipping hidden rows.
        Dim f = Station.Open(Sub()
                                 Station.Doctor("01", "김의사")
                                 Station.Doctor("02", "이의사")
                                 Station.Patient("00000001", "홍길동")
                                 Station.Patient("00000002", "성춘향")
                                 Station.Waiting("00000001", "홍길동", time:="093015", more:=", jd_boryu = '1'")
                                 Station.Waiting("00000002", "성춘향", time:="094500", more:=", jd_sayu = '두통'")
                                 ' The extra seeding runs after the base rows, so it may update
                                 ' them. The note test relies on this when it changes the wj row
                                 ' of 00000001.
                                 more?.Invoke()
                             End Sub)
        ' Tests that must start with nobody chosen, or that pick a different row themselves, pass
        ' pickIt False.
        If pickIt Then Pick(f, "00000001")
        Return f
    End Function

    Private Shared Function RowOf(sv As SheetView, chart As String) As Integer
        ' First throws when no row carries the chart, so a missing row fails the test here instead
        ' of yielding a wrong index.
        Return Enumerable.Range(0, sv.RowCount).First(Function(r) CStr(sv.Cells(r, sv.Columns("차트번호").Index).Value) = chart)
    End Function

    Private Shared Sub Pick(f As fentaDex.frmOSMain, chart As String)
        ' Selection can raise messages of its own. They are cleared so each test counts only the
        ' messages of the step it checks.
        Station.Pick(f, RowOf(f.sprOutdg0.ActiveSheet, chart))
        Station.Messages.Clear()
    End Sub

    Private Shared Function Visible(sv As SheetView, col As String) As String
        ' Joins the column's values of rows that a filter left visible, in sheet order, so hidden
        ' rows drop out of the result.
        Return String.Join(",", Enumerable.Range(0, sv.RowCount).Where(Function(r) sv.Rows(r).Visible).Select(Function(r) CStr(sv.Cells(r, sv.Columns(col).Index).Value)))
    End Function

    Private Shared Sub HeaderClick(f As fentaDex.frmOSMain, grid As FpSpread, handler As String, headerRow As Integer, col As Integer)
        ' The extra True flag makes the click a column-header click. headerRow selects the header
        ' row: 0 is the sorting row and 1 is the filter row, as the tests below use them.
        Station.Invoke(f, handler, grid, New CellClickEventArgs(headerRow, col, MouseButtons.Left, True))
    End Sub

    ' The note is loaded with the patient, formatted from the font menu and saved.
    <Test>
    Public Sub SpecialNote_FontMenuFormatsAndSaveWritesTextAndRtf()
        ' The note comes from wj_chamgo when 00000001 is picked, so the box already holds the
        ' seeded text.
        Dim f = OpenWithPatient(Sub() Station.Exec("UPDATE cs2002.wj SET wj_chamgo = '페니실린' WHERE wj_chart = '00000001'"))
        Assert.AreEqual("페니실린", f.rtb_C02.Text)
        f.rtb_C02.Focus()
        Application.DoEvents()
        ' The apostrophe and backslash check that both the plain text and the RTF are written with
        ' these characters intact.
        f.rtb_C02.Text = "O'Neil \ 페니실린 알레르기"
        ' The font buttons act on the current selection, so all of the text is selected first.
        f.rtb_C02.SelectAll()
        Station.Invoke(f, "btn_FontBold_Click", Nothing, EventArgs.Empty)
        Station.Invoke(f, "btn_Underline_Click", Nothing, EventArgs.Empty)
        Assert.IsTrue(f.rtb_C02.SelectionFont.Bold AndAlso f.rtb_C02.SelectionFont.Underline)
        Station.Invoke(f, "btn_Font_Save_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual("O'Neil \ 페니실린 알레르기", Station.Scalar("SELECT wj_chamgo FROM cs2002.wj WHERE wj_chart = '00000001'"))
        ' The RTF column must keep the bold formatting, which shows up as a \b control word.
        StringAssert.Contains("\b", Station.Scalar("SELECT wj_rtf FROM cs2002.wj WHERE wj_chart = '00000001'"))
        CollectionAssert.AreEqual({"해당환자의 특이사항이 저장되었습니다."}, Station.Messages)

        f.rtb_C02.Text = "수정 알레르기"
        f.rtb_C02.SelectAll()
        Station.Invoke(f, "btn_FontBold_Click", Nothing, EventArgs.Empty)
        ' btnChamgoSave also saves and reports, which is why exactly two messages have
        ' accumulated.
        Station.Invoke(f, "btnChamgoSave_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual("수정 알레르기", Station.Scalar("SELECT wj_chamgo FROM cs2002.wj WHERE wj_chart = '00000001'"))
        Assert.AreEqual(2, Station.Messages.Count)
        ' Picking the patient again reloads the note. The text is trimmed because the reloaded box
        ' may end with a line break. The bold that survives shows the RTF column is what gets
        ' reloaded, since wj_chamgo holds plain text.
        Pick(f, "00000001")
        f.rtb_C02.SelectAll()
        Assert.AreEqual("수정 알레르기", f.rtb_C02.Text.TrimEnd())
        Assert.IsTrue(f.rtb_C02.SelectionFont.Bold)
    End Sub

    ' Clicking the empty date stamps now; saving writes the row and reloads the sheet.
    <Test>
    Public Sub VitalSigns_StampSaveAndReload()
        Dim f = OpenWithPatient()
        Dim sv = f.CbskSpread.ActiveSheet
        ' With no stored records the sheet holds only the blank input row at index 0.
        Assert.AreEqual(1, sv.RowCount)
        ' Clicking the empty date cell of the input row stamps today's date and the current time.
        Station.Invoke(f, "sprCBSk_CellClick", f.CbskSpread, New CellClickEventArgs(0, 0, MouseButtons.Left))
        Assert.AreEqual(Date.Now.ToString("yyyy-MM-dd"), sv.Cells(0, 0).Text)
        ' The time is stored without its colon, for example "09:42" becomes "0942", which is the
        ' value expected in kc_kctime.
        Dim hhmm = sv.Cells(0, 1).Text.Replace(":", "")
        ' Column 2 is written to kc_1 and kc_2 stays empty, as the row check below shows.
        sv.Cells(0, 2).Value = "120/80"
        Station.Invoke(f, "btnGichoLabSave_Click", Nothing, EventArgs.Empty)
        Dim kc = Station.Rows("SELECT kc_ymd, kc_kctime, kc_2, kc_username, kc_1 FROM cs2002.kc WHERE kc_chart = '00000001'")
        Assert.AreEqual(1, kc.Count)
        CollectionAssert.AreEqual({Station.Today, hhmm, "", "nurse01", "120/80"}, kc(0))
        ' The save reloads the sheet: the stored record comes back as row 1 under a fresh, blank
        ' input row 0.
        Assert.AreEqual(2, sv.RowCount)
        Assert.AreEqual("120/80", sv.Cells(1, 2).Text)
        Assert.AreEqual("", sv.Cells(0, 0).Text)
        CollectionAssert.AreEqual({"저장이 완료되었습니다."}, Station.Messages)
    End Sub

    ' Vital-sign rules: a row needs a date and a value; a hidden stored row is deleted; a hidden new row is never written.
    <Test>
    Public Sub VitalSigns_SaveAndDeleteRules()
        Dim f = OpenWithPatient(Sub()
                                    Station.Exec($"INSERT INTO cs2002.kc (kc_chart, kc_ymd, kc_kctime, kc_1) VALUES ('00000001', '{Station.Today}', '0800', '36.5'), ('00000001', '{Station.Today}', '0900', '37.0')")
                                End Sub)
        Dim sv = f.CbskSpread.ActiveSheet
        ' Stored rows follow the input row newest first, so row 1 is 09:00 and row 2 is 08:00.
        Assert.AreEqual("09:00", sv.Cells(1, 1).Text)
        sv.SetActiveCell(1, 2)
        ' Deleting the active row hides the 09:00 record, and the next save removes it from kc.
        Station.Invoke(f, "줄삭제ToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        ' A date without a value on the input row fails the date-and-value rule, so nothing new is
        ' written. The 08:00 row loses its date but its stored record is left in place.
        sv.Cells(0, 0).Value = Date.Today
        sv.Cells(2, 0).Value = ""
        Station.Invoke(f, "btnGichoLabSave_Click", Nothing, EventArgs.Empty)
        CollectionAssert.AreEqual({"0800"}, Station.Rows("SELECT kc_kctime FROM cs2002.kc").Select(Function(r) r(0)))

        sv.Cells(0, 0).Value = Date.Today
        sv.Cells(0, 2).Value = "80"
        sv.SetActiveCell(0, 2)
        ' The Delete key hides the new row, which now has both a date and a value. The unchanged
        ' count after saving shows a hidden row that was never stored is not inserted.
        Station.Invoke(f, "sprCBSk_DialogKey", f.CbskSpread, New DialogKeyEventArgs(Keys.Delete))
        Assert.IsFalse(sv.Rows(0).Visible)
        Station.Invoke(f, "btnGichoLabSave_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual("1", Station.Scalar("SELECT COUNT(*) FROM cs2002.kc"))
    End Sub

    ' Only digits, '.', '/' and backspace go in; without a patient saving refuses; the graph opens.
    <Test>
    Public Sub VitalSigns_NumberKeysNoPatientAndGraph()
        Dim f = OpenWithPatient(Sub() Station.Exec($"INSERT INTO cs2002.kc (kc_chart, kc_ymd, kc_kctime, kc_1) VALUES ('00000001', '{Station.Today}', '0800', '36.5')"))
        ' Handled stays False for digits, '.', '/' and backspace (ChrW(8)), meaning the key is let
        ' through.
        For Each ch In "0123456789./" & ChrW(8)
            Dim e As New KeyPressEventArgs(ch)
            Station.Invoke(f, "sprCBSk_KeyPress", f.CbskSpread, e)
            Assert.IsFalse(e.Handled, "key " & AscW(ch))
        Next
        ' Letters of either case, space, hyphen and colon are swallowed by setting Handled to
        ' True.
        For Each ch In "aoO -:"
            Dim e As New KeyPressEventArgs(ch)
            Station.Invoke(f, "sprCBSk_KeyPress", f.CbskSpread, e)
            Assert.IsTrue(e.Handled, "key " & ch)
        Next

        Dim shown As String = Nothing
        ' The invoke below does not return while the graph form is open, so this timer ticks
        ' inside that form's message loop. When it finds the form it stops, records the caption
        ' and the number of data rows excluding the grid's new-row placeholder, and closes the
        ' form.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim g = Application.OpenForms.OfType(Of ComPublic.frmKichoGumsa)().FirstOrDefault()
                               If g Is Nothing Then Return
                               t.Stop()
                               shown = g.Text & " " & g.lstKc.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow)
                               g.Close()
                           End Sub
        t.Start()
        Station.Invoke(f, "btnGraphShow_Click", Nothing, EventArgs.Empty)
        ' The caption carries the chart number and name, and the 1 is the single seeded kc record.
        Assert.AreEqual("기초검사 그래프 00000001 홍길동 1", shown)

        ' The new-patient button clears the selection, so the save that follows has no patient and
        ' refuses with a prompt.
        Station.Invoke(f, "btnNew_Click_1", Nothing, EventArgs.Empty)
        Station.Messages.Clear()
        Station.Invoke(f, "btnGichoLabSave_Click", Nothing, EventArgs.Empty)
        CollectionAssert.AreEqual({"환자를 먼저 선택해 주세요!!"}, Station.Messages)
    End Sub

    ' A confirmed change moves the waiting patient to the other room and reloads the list.
    <Test>
    Public Sub RoomChange_ConfirmedUpdatesJdAndReloads()
        Dim f = OpenWithPatient()
        ' Combo items are "code name" strings, so the target room is found by its text.
        f.com_Jinchal.SelectedIndex = f.com_Jinchal.Items.IndexOf("02 이의사")
        Station.Invoke(f, "btnJRchange_Click", Nothing, EventArgs.Empty)
        StringAssert.Contains("[홍길동] 환자의 진료실을 [02 이의사]", Station.Messages.Single())
        Assert.AreEqual("02", Station.Scalar("SELECT jd_jinchal FROM cs2002.jd WHERE jd_chart = '00000001'"))
        Dim sv = f.sprOutdg0.ActiveSheet
        ' After the change the list is reloaded, so the 담당의 cell already shows the new room.
        Assert.AreEqual("02 이의사", sv.Cells(RowOf(sv, "00000001"), sv.Columns("담당의").Index).Value)
    End Sub

    ' Room change error paths: refused, nobody chosen, not waiting (진료중).
    <Test>
    Public Sub RoomChange_RefusedNoneChosenAndNotWaiting()
        ' 00000003 has check '3' (진료중). Nobody is picked at the start, so the first attempt
        ' reaches the no-selection prompt.
        Dim f = OpenWithPatient(Sub() Station.Waiting("00000003", "이몽룡", time:="100000", check:="3"), pickIt:=False)
        Station.Invoke(f, "btnJRchange_Click", Nothing, EventArgs.Empty)
        CollectionAssert.AreEqual({"진료실 변경할 환자를 더블클릭하여 선택해 주세요!"}, Station.Messages)

        Pick(f, "00000001")
        ' Answering No to the confirmation leaves jd_jinchal at 01 and shows the cancel message.
        Station.Answer = DialogResult.No
        f.com_Jinchal.SelectedIndex = 1
        Station.Invoke(f, "btnJRchange_Click", Nothing, EventArgs.Empty)
        Assert.AreEqual("진료실 변경이 취소되었습니다.", Station.Messages.Last())
        Assert.AreEqual("01", Station.Scalar("SELECT jd_jinchal FROM cs2002.jd WHERE jd_chart = '00000001'"))

        ' Station.Waiting alone gives 00000003 no wj row, so one is added before it is picked.
        Station.Exec("INSERT INTO cs2002.wj (wj_chart, wj_suname) VALUES ('00000003', '이몽룡')")
        Pick(f, "00000003")
        f.com_Jinchal.SelectedIndex = 1
        Station.Invoke(f, "btnJRchange_Click", Nothing, EventArgs.Empty)
        ' The status rule applies after selection, so a row in 진료중 gets the refusal and its room
        ' stays 01.
        CollectionAssert.AreEqual({"진료실 변경은 상태가 대기상태에서만 변경 가능합니다."}, Station.Messages)
        Assert.AreEqual("01", Station.Scalar("SELECT jd_jinchal FROM cs2002.jd WHERE jd_chart = '00000003'"))
    End Sub

    ' Ticking 보 writes jd_boryu and jd_sayu on the waiting list, jr_chktime on the finished list.
    <Test>
    Public Sub HoldCheck_WritesWaitingAndFinishedLists()
        Dim f = OpenWithPatient(Sub() Station.Exec($"INSERT INTO jinryo01.jr{Station.Month} SET jr_saup = '01', jr_ymd = '{Station.Today}', jr_chart = '00000009', jr_suname = '변학도', jr_sex = 'M', jr_age = '50', jr_yuhyung = '04', jr_jinchal = '01', jr_indate = '{Station.Today}101500'"), pickIt:=False)
        Dim sv = f.sprOutdg0.ActiveSheet
        Dim row = RowOf(sv, "00000002")
        ' Column 1 is 보, which is unticked for 00000002 because only 00000001 was seeded as held.
        Assert.AreEqual(False, sv.Cells(row, 1).Value)
        ' The new value is placed in the cell before the handler runs, since the handler reads the
        ' cell. A tick writes jd_boryu '1' and also writes jd_sayu, keeping the seeded reason.
        sv.Cells(row, 1).Value = True
        Station.Invoke(f, "sprOutdg0_ButtonClicked", f.sprOutdg0, New EditorNotifyEventArgs(row, 1))
        CollectionAssert.AreEqual({"1", "두통"}, Station.Rows("SELECT jd_boryu, jd_sayu FROM cs2002.jd WHERE jd_chart = '00000002'")(0))
        sv.Cells(row, 1).Value = False
        Station.Invoke(f, "sprOutdg0_ButtonClicked", f.sprOutdg0, New EditorNotifyEventArgs(row, 1))
        Assert.AreEqual("0", Station.Scalar("SELECT jd_boryu FROM cs2002.jd WHERE jd_chart = '00000002'"))

        f.dgTabControl.SelectedTabIndex = 1
        Dim sv1 = f.sprOutdg1.ActiveSheet
        Dim col = sv1.Columns("보").Index
        row = RowOf(sv1, "00000009")
        sv1.Cells(row, col).Value = True
        ' The same handler serves the finished grid, which is passed as the sender. There a tick
        ' writes jr_chktime '1' to the month table instead of jd.
        Station.Invoke(f, "sprOutdg0_ButtonClicked", f.sprOutdg1, New EditorNotifyEventArgs(row, col))
        Assert.AreEqual("1", Station.Scalar($"SELECT jr_chktime FROM jinryo01.jr{Station.Month} WHERE jr_chart = '00000009'"))
    End Sub

    ' The value list of a column filters by typed text and keeps filtering after the timer's reload; Enter goes to the first visible row; the top header sorts, the consult list's too.
    <Test>
    Public Sub HeaderFilter_ValueListTypingEnterAndSort()
        Dim f = OpenWithPatient(Sub() Station.Waiting("00000003", "이몽룡", time:="100000"), pickIt:=False)
        Dim sv = f.sprOutdg0.ActiveSheet
        Dim name = sv.Columns("수진자명").Index
        ' A filter-row click on 수진자명 shows cmbSearch. Its list has a blank entry first, followed
        ' by the column's distinct names in sorted order.
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 1, name)
        Assert.IsTrue(f.cmbSearch.Visible)
        CollectionAssert.AreEqual({"", "성춘향", "이몽룡", "홍길동"}, f.cmbSearch.Items.Cast(Of Object)().Select(Function(x) x.ToString()))
        ' Typing filters by partial match, so "춘향" keeps only the name that contains it.
        f.cmbSearch.Text = "춘향"
        Assert.AreEqual("성춘향", Visible(sv, "수진자명"))
        ' This row arrives through the timer reload, and the typed filter still applies
        ' afterwards. The new match is listed after the earlier one because of its later time.
        Station.Waiting("00000004", "김춘향", time:="110000")
        Station.Invoke(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
        Assert.AreEqual("성춘향,김춘향", Visible(sv, "수진자명"))
        ' Enter makes the first visible row active, which is the 00000002 row.
        Station.Invoke(f, "cmbSearch_KeyDown", f.cmbSearch, New KeyEventArgs(Keys.Enter))
        Assert.AreEqual(RowOf(sv, "00000002"), sv.ActiveRowIndex)
        ' Opening the same column's filter again keeps the text typed earlier.
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 1, name)
        Assert.AreEqual("춘향", f.cmbSearch.Text)
        f.cmbSearch.Text = ""
        Assert.AreEqual("00000001,00000002,00000003,00000004", Visible(sv, "차트번호"))

        ' A top-row click sorts the column ascending and a second click sorts it descending.
        ' Sorting works on visible rows in display order, which is what Visible reports.
        HeaderClick(f, f.sprOutdg0, "HandleSpread0CellClick", 0, name)
        Assert.AreEqual("김춘향,성춘향,이몽룡,홍길동", Visible(sv, "수진자명"))
        HeaderClick(f, f.sprOutdg0, "HandleSpread0CellClick", 0, name)
        Assert.AreEqual("홍길동,이몽룡,성춘향,김춘향", Visible(sv, "수진자명"))

        ' Both consult rows are added after the form is open and appear once the tab is selected,
        ' listed by time: 09:20 before 09:40.
        Station.Waiting("00000013", "장영실", time:="092000", check:="2", more:=", jd_consultation = '1'")
        Station.Waiting("00000016", "이순신", time:="094000", check:="2", more:=", jd_consultation = '1'")
        f.dgTabControl.SelectedTabIndex = 2
        Dim svc = f.sprConsult.Sheets(0)
        Assert.AreEqual("장영실,이순신", Visible(svc, "수진자명"))
        ' The consult grid sorts through its own handler, which swaps the two names into name
        ' order.
        HeaderClick(f, f.sprConsult, "HandleSpread1HeaderSortClick", 0, svc.Columns("수진자명").Index)
        Assert.AreEqual("이순신,장영실", Visible(svc, "수진자명"))
    End Sub

    ' Header filter rules: the 보 header cycles ▣ / □ / blank, keeps a text filter of another column, and the top row does not cycle.
    <Test>
    Public Sub HeaderFilter_HoldCycleCombinesWithTextFilter()
        ' Now 00000001 and 00000003 are held and 00000002 is not.
        Dim f = OpenWithPatient(Sub() Station.Waiting("00000003", "이몽룡", time:="100000", more:=", jd_boryu = '1'"), pickIt:=False)
        Dim sv = f.sprOutdg0.ActiveSheet
        ' Each filter-row click on 보 steps through ▣ (held only), □ (unheld only) and blank (all
        ' rows).
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 1, 1)
        Assert.AreEqual("▣", sv.ColumnHeader.Cells(1, 1).Text)
        Assert.AreEqual("00000001,00000003", Visible(sv, "차트번호"))
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 1, 1)
        Assert.AreEqual("00000002", Visible(sv, "차트번호"))
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 1, 1)
        Assert.AreEqual("", sv.ColumnHeader.Cells(1, 1).Text)
        Assert.AreEqual("00000001,00000002,00000003", Visible(sv, "차트번호"))

        ' A click on the top row of the same column sorts instead of filtering, so the mark stays
        ' blank.
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 0, 1)
        Assert.AreEqual("", sv.ColumnHeader.Cells(1, 1).Text)

        ' ▣ combined with the name filter "몽룡" keeps 00000003, which is both held and a match.
        ' Stepping to □ then leaves no rows, because the only name match is held.
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 1, 1)
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 1, sv.Columns("수진자명").Index)
        f.cmbSearch.Text = "몽룡"
        Assert.AreEqual("00000003", Visible(sv, "차트번호"))
        HeaderClick(f, f.sprOutdg0, "sprOutdg0_CellClick", 1, 1)
        Assert.AreEqual("", Visible(sv, "차트번호"))

        f.dgTabControl.SelectedTabIndex = 1
        ' The two finished rows differ only in jr_chktime, with '1' on 00000009. Outdg is called
        ' directly to reload both lists.
        Station.Exec($"INSERT INTO jinryo01.jr{Station.Month} SET jr_saup = '01', jr_ymd = '{Station.Today}', jr_chart = '00000009', jr_suname = '변학도', jr_yuhyung = '04', jr_jinchal = '01', jr_chktime = '1', jr_indate = '{Station.Today}101500'")
        Station.Exec($"INSERT INTO jinryo01.jr{Station.Month} SET jr_saup = '01', jr_ymd = '{Station.Today}', jr_chart = '00000008', jr_suname = '월매', jr_yuhyung = '04', jr_jinchal = '01', jr_indate = '{Station.Today}101600'")
        f.Outdg()
        Dim sv1 = f.sprOutdg1.ActiveSheet
        ' The first hold click on the finished list keeps only the row with jr_chktime '1'.
        HeaderClick(f, f.sprOutdg1, "sprOutdg1_CellClick", 1, sv1.Columns("보").Index)
        Assert.AreEqual("00000009", Visible(sv1, "차트번호"))
    End Sub
End Class
