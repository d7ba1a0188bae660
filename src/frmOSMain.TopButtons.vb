' Handles the main form's top toolbar and the helpers behind it: key filters for the numeric
' spread, opening related screens, toggling panels, keeping panel sizes in user settings, showing
' result lookups and building the EMR form menu. Most screen buttons, the consult menu items and
' every form-menu item end in ScreenOpen, which turns a visit record into labelled lines and shows
' a frmScreen owned by this form. The form menu is a sliding panel whose open state is tracked in
' btnFormChk and cleared again when the item panel loses focus. Panel sizes move through
' My.Settings.myLSet as 28 integers in one fixed index order, which layoutSave writes and
' layoutNew reads back.
Imports cspCalculateStructure
Imports cspModCommon.modCommon
Imports ComPublic
Imports cspVarSetup
Imports cspModels.WhereType

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements IPublicMainBy

#Region " 변수 선언부분 "

    ' User Defined Variable

#End Region

    ' 지원바로가기 화면

    Private Sub sprCBSk_DialogKey(sender As Object, e As FarPoint.Win.Spread.DialogKeyEventArgs) Handles CbskSpread.DialogKey

        ' The key's display name is compared as a string: a digit key converts to a name such as
        ' "5", whose character code (53) lies between "-" (45) and ":" (58), so it stays
        ' unhandled; a name such as "A" sorts above ":" and the key is swallowed.
        Dim KeysConv As KeysConverter = New System.Windows.Forms.KeysConverter()
        If (KeysConv.ConvertToString(e.KeyCode) > "-" And KeysConv.ConvertToString(e.KeyCode) < ":") = False Then
            e.Handled = True
        End If
        ' These cases run after the filter above and re-enable some keys it blocked; keys not
        ' listed keep the Handled value the filter gave them.
        Select Case e.KeyCode
            Case Keys.OemQuestion
                e.Handled = False
            ' The keypad digits stay usable.
            Case Keys.NumPad0 To Keys.NumPad9
                e.Handled = False
            Case Keys.Decimal, Keys.OemPeriod
                e.Handled = False
            ' The row is only hidden, so its cells and data stay in the sheet.
            Case Keys.Delete
                With CbskSpread.ActiveSheet
                    .Rows(.ActiveRowIndex).Visible = False
                End With
            ' Enter and Tab both move the active cell one column right on the same row.
            Case Keys.Enter
                With CbskSpread.ActiveSheet
                    .SetActiveCell(.ActiveRowIndex, .ActiveColumnIndex + 1)
                End With
            Case Keys.Tab
                With CbskSpread.ActiveSheet
                    .SetActiveCell(.ActiveRowIndex, .ActiveColumnIndex + 1)
                End With
            Case Keys.Divide
                e.Handled = False
        End Select
    End Sub

    ''' <summary>
    ''' The range "." to "9" covers ".", "/" and the digits, so a key such as "a" or "-" is dropped
    ''' while Backspace still edits.
    ''' </summary>
    Private Sub sprCBSk_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbskSpread.KeyPress
        '0~9  '.  : 숫자만 입력되도록
        If (e.KeyChar = ControlChars.Back Or
            (e.KeyChar >= "."C And e.KeyChar < ":"C) _
            Or e.KeyChar = "/"c Or e.KeyChar = "."c) = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Appends one entry to the nurse record sheet, putting the current time in "시간" and the text
    ''' in the problem or activity column, chosen by the checkbox on frmNursecode.
    ''' </summary>
    Public Sub NurseSoadd(soMyung As String)
        Dim colName As String
        If frmNursecode.chk_NuresPro.CheckState = CheckState.Checked Then
            colName = "간호문제"
        Else
            colName = "간호활동"
        End If

        With frmNurseRecords.sprNurseRecord.Sheets(0)
            ' GetLastNonEmptyRow returns -1 on a sheet with no data, so the first entry lands on
            ' row 0 and later ones go just below the last filled row.
            Dim exerow As Integer = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

            .Cells(exerow, .Columns("시간").Index).Text = Format(Now, "HH:mm")
            .Cells(exerow, .Columns(colName).Index).Value = soMyung
            ' The row is made 10% taller than its preferred height so wrapped text is not cut off.
            .Rows(exerow).Height = .GetPreferredRowHeight(exerow) * 1.1
        End With
    End Sub

    Private Sub stcRtab02_Click(sender As Object, e As EventArgs) Handles stcRtab02.Click
        ' The patient fields in Gan are passed first so the history calls below run against this
        ' patient.
        Call frmNurseRecords2.Environment_Setting(True, mUsrR, EMRSIGN, EMRSignFile, EMRSignAuto, com_nShift, Gan.Saup, "1", Gan.Chart,
                                                  Gan.Suname, Gan.Yuhyung, Gan.Ymd, Gan.Jinchal, Gan.Sex, Gan.Nai, Gan.Ibymd, Gan.Teymd,
                                                  Gan.bsCode, Gan.Jumin)
        ' WSREC.GanhoGubun "1" selects History1; any other value uses History, which takes one
        ' argument less.
        If WSREC.GanhoGubun = "1" Then
            frmNurseRecords2.History1(Gan.Ymd, False, False, False)
        Else
            frmNurseRecords2.History(Gan.Ymd, False, False)
        End If
    End Sub

    Private Sub btnTop_서식작성_Click(sender As Object, e As EventArgs) Handles btnTop_서식작성.Click
        ' btnFormChk makes the button a toggle: the first click opens the panel and the next click
        ' closes it.
        If Not btnFormChk Then
            If Not sPnl_sForm.IsOpen Then
                sPnl_sForm.BringToFront()
                sPnl_sForm.Location = New System.Drawing.Point(btnTop_서식작성.Location.X, 0)
                ' The panel opens 35 pixels below the button's top, 170 pixels wide and as tall as
                ' the item panel.
                sPnl_sForm.OpenBounds = New System.Drawing.Rectangle(btnTop_서식작성.Location.X, btnTop_서식작성.Location.Y + 35, 170, IPnl_sForm.Height)
                sPnl_sForm.IsOpen = True
                IPnl_sForm.Focus()
                ' The menu is rebuilt on every opening, so form changes in the database show
                ' without restarting.
                FormMenuAdd()
                clsOutStation.mycolor()
            End If
            btnFormChk = True
        Else
            If sPnl_sForm.IsOpen Then
                sPnl_sForm.IsOpen = False
            End If
            btnFormChk = False
        End If
        clsOutStation.mycolor()
    End Sub

    Private Sub btnTop_방사결과_Click(sender As Object, e As EventArgs) Handles btnTop_방사결과.Click
        Gyulkwa(1)
    End Sub

    Private Sub btnTop_검사결과_Click(sender As Object, e As EventArgs) Handles btnTop_검사결과.Click
        Gyulkwa(2)
    End Sub

    ''' <summary>
    ''' These screens are programs of the suite of their own; each opens for the chosen visit.
    ''' </summary>
    Private Sub btnTop_Screen_Click(sender As Object, e As EventArgs) Handles btnTop_EMR뷰어.Click, btnTop_물리기록.Click, btnTop_바코드출력.Click, btnTop_병실현황.Click, btnTop_수술예약.Click, btnTop_예약.Click
        ' The button caption becomes the screen title, so renaming a button changes the title
        ' shown.
        ScreenOpen(sender.Text, ChartRecord)
    End Sub

    ''' <summary>
    ''' The consult menu opens the request (Consultation) or the reply (Report) of the list row.
    ''' </summary>
    Private Sub Consultation_Click(sender As Object, e As EventArgs) Handles Consultation.Click, Report.Click
        ' The consult record comes from the list on the selected tab, and the extra line depends
        ' on which menu item raised the event.
        Dim jr = Set_JR(Me(dgTabControl.SelectedTabIndex))
        ScreenOpen(sender.Text, jr, If(sender Is Consultation, $"의뢰 {jr.FromJinchal} : {jr.jdRequest}", $"회신 {jr.Jinchal} : {jr.jdConsult}"))
    End Sub

    ''' <summary>
    ''' Builds four labelled lines from the record, such as "차트번호 " plus jr.Chart, then appends any
    ''' extra lines in order before showing the screen.
    ''' </summary>
    Private Sub ScreenOpen(title As String, jr As cspCalculateStructure.clsCalculateStructure.jrRecord, ParamArray more() As String)
        Dim fields = New String() {$"차트번호 {jr.Chart}", $"수진자명 {jr.Suname}", $"진료일자 {jr.Ymd}", $"담당의 {jr.Jinchal}"}
        Call New ComPublic.frmScreen(title, fields.Concat(more).ToArray()).Show(Me)
    End Sub

    ''' <summary>
    ''' Same reset sequence as btnNew: clear the inputs, resize the calendar spread, then repaint.
    ''' </summary>
    Private Sub btnTop취소_Click(sender As Object, e As EventArgs) Handles btnTop취소.Click
        ClearSet(True)
        sprCalResize()
        Refresh()
    End Sub

    Private Sub btnTop설정_Click(sender As Object, e As EventArgs) Handles btnTop설정.Click
        PanelVisible(PnlSetting, False)
    End Sub

    Private Sub btnsettingEnd_Click(sender As Object, e As EventArgs) Handles btnsettingEnd.Click
        PnlSetting.Visible = False
    End Sub

    ''' <summary>
    ''' Toggles a panel; with Resize set it is first hidden so this call always ends with it shown.
    ''' </summary>
    Private Sub PanelVisible(panel As Object, Optional Resize As Boolean = False)
        If Resize Then
            panel.Visible = False
        End If
        If panel.Visible = False Then
            panel.Parent = Me
            panel.BringToFront()
            ' The panel sits left of the top button strip; for example a 1200-wide top panel and a
            ' 300-wide strip give x = 1200 - 300 - 46 = 854, and a negative result is clamped to
            ' 0.
            Dim x = pnl_Top0.Width - SpnlTopBtn.Width - 46
            If x < 0 Then x = 0
            panel.Location = New Point(x, 32)
            panel.Visible = True
        Else
            panel.Visible = False
        End If

    End Sub

    Private Sub btnTop종료_Click(sender As Object, e As EventArgs) Handles btnTop종료.Click
        ' Close raises FormClosed, which writes the logout time and disposes the form.
        Close()
    End Sub

    Private Sub btnNew_Click_1(sender As Object, e As EventArgs) Handles btnNew.Click
        ClearSet(True)
        sprCalResize()
        Refresh()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Stores the current sizes, so the next layoutNew restores them.
    ''' </summary>
    Private Sub btnDispalySave_Click(sender As Object, e As EventArgs) Handles btnDispalySave.Click
        layoutSave()
        Msg("화면을 저장하였습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    Private Sub btnDispalyReset_Click(sender As Object, e As EventArgs) Handles btnDispalyReset.Click
        ' The defaults are set on the controls first and then saved, so they also hold after a
        ' restart.
        layoutReset()
        layoutSave()
        Msg("화면을 초기화하였습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    ''' <summary>
    ''' Stored values are strings and are converted to integers as each size is set.
    ''' </summary>
    Private Sub layoutNew()
        ' Index order here must match the order layoutSave writes, or sizes land on the wrong
        ' controls.
        Dim mySet As New My.MySettings

        pnl_Back01.Width = mySet.myLSet(0)
        pnl_Back01.Height = mySet.myLSet(1)
        pnl_Back02.Width = mySet.myLSet(2)
        pnl_Back02.Height = mySet.myLSet(3)
        pnl_Back03.Width = mySet.myLSet(4)
        pnl_Back03.Height = mySet.myLSet(5)
        pnl_calBack.Width = mySet.myLSet(6)
        pnl_calBack.Height = mySet.myLSet(7)
        pnl_Chamgo.Width = mySet.myLSet(8)
        pnl_Chamgo.Height = mySet.myLSet(9)
        pnlChamgo01.Width = mySet.myLSet(10)
        pnlChamgo01.Height = mySet.myLSet(11)
        ResultTextBox.Width = mySet.myLSet(12)
        ResultTextBox.Height = mySet.myLSet(13)
        rtb_C02.Width = mySet.myLSet(14)
        rtb_C02.Height = mySet.myLSet(15)
        pnl_daegiBack.Width = mySet.myLSet(16)
        pnl_daegiBack.Height = mySet.myLSet(17)
        pnl_kwaBack.Width = mySet.myLSet(18)
        pnl_kwaBack.Height = mySet.myLSet(19)
        pnl_kichoLabBack.Width = mySet.myLSet(20)
        pnl_kichoLabBack.Height = mySet.myLSet(21)
        pnljiwonBtn.Width = mySet.myLSet(22)
        pnljiwonBtn.Height = mySet.myLSet(23)
        pnlNurseRBack.Width = mySet.myLSet(24)
        pnlNurseRBack.Height = mySet.myLSet(25)
        ' Entries 26 and 27 are read only when present, so a stored list of 26 sizes still loads
        ' and leaves pnlChamgo02 unchanged.
        If mySet.myLSet.Count > 26 Then
            pnlChamgo02.Width = mySet.myLSet(26)
        End If
        If mySet.myLSet.Count > 27 Then
            pnlChamgo02.Height = mySet.myLSet(27)
        End If
    End Sub
    ''' <summary>
    ''' Writes 28 sizes to user settings in the same index order that layoutNew reads.
    ''' </summary>
    Private Sub layoutSave(Optional defaultSizes As Boolean = False)
        Dim LayOutArr() As Integer
        ' On an array not yet allocated this only sizes it to indexes 0 to 27.
        ReDim Preserve LayOutArr(27)
        If defaultSizes = True Then
            ' With defaultSizes set, fixed default sizes are stored instead of the current control
            ' sizes.
            LayOutArr(0) = 378
            LayOutArr(1) = 926
            LayOutArr(2) = 914
            LayOutArr(3) = 914
            LayOutArr(4) = 600
            LayOutArr(5) = 926
            LayOutArr(6) = 378
            LayOutArr(7) = 263
            LayOutArr(8) = 378
            LayOutArr(9) = 200
            LayOutArr(10) = 182
            LayOutArr(11) = 200
            LayOutArr(12) = 188
            LayOutArr(13) = 157
            LayOutArr(14) = 188
            LayOutArr(15) = 157
            LayOutArr(16) = 914
            LayOutArr(17) = 489
            LayOutArr(18) = 914
            LayOutArr(19) = 172
            LayOutArr(20) = 914
            LayOutArr(21) = 264
            LayOutArr(22) = 598
            LayOutArr(23) = 399
            LayOutArr(24) = 598
            LayOutArr(25) = 443
            LayOutArr(26) = 182
            LayOutArr(27) = 200
        Else
            LayOutArr(0) = pnl_Back01.Width
            LayOutArr(1) = pnl_Back01.Height
            LayOutArr(2) = pnl_Back02.Width
            LayOutArr(3) = pnl_Back02.Height
            LayOutArr(4) = pnl_Back03.Width
            LayOutArr(5) = pnl_Back03.Height
            LayOutArr(6) = pnl_calBack.Width
            LayOutArr(7) = pnl_calBack.Height
            LayOutArr(8) = pnl_Chamgo.Width
            LayOutArr(9) = pnl_Chamgo.Height
            LayOutArr(10) = pnlChamgo01.Width
            LayOutArr(11) = pnlChamgo01.Height
            LayOutArr(12) = ResultTextBox.Width
            LayOutArr(13) = ResultTextBox.Height
            LayOutArr(14) = rtb_C02.Width
            LayOutArr(15) = rtb_C02.Height
            LayOutArr(16) = pnl_daegiBack.Width
            LayOutArr(17) = pnl_daegiBack.Height
            LayOutArr(18) = pnl_kwaBack.Width
            LayOutArr(19) = pnl_kwaBack.Height
            LayOutArr(20) = pnl_kichoLabBack.Width
            LayOutArr(21) = pnl_kichoLabBack.Height
            LayOutArr(22) = pnljiwonBtn.Width
            LayOutArr(23) = pnljiwonBtn.Height
            LayOutArr(24) = pnlNurseRBack.Width
            LayOutArr(25) = pnlNurseRBack.Height
            LayOutArr(26) = pnlChamgo02.Width
            LayOutArr(27) = pnlChamgo02.Height
        End If
        ' A new collection replaces the old one, so no entry from an earlier save remains.
        My.Settings.myLSet = New Specialized.StringCollection()
        For i As Integer = 0 To 27
            My.Settings.myLSet.Add(LayOutArr(i))
        Next
        My.Settings.Save()

        ' The loop above has just added 28 entries, so this test is False and mylocationChk is set
        ' True.
        If My.Settings.myLSet.Count = 0 Then
            mylocationChk = False
            Exit Sub
        End If
        mylocationChk = True
    End Sub

    ''' <summary>
    ''' Sets the fixed default sizes directly on the controls.
    ''' </summary>
    Private Sub layoutReset()
        pnl_Back01.Width = 378
        pnl_Back01.Height = 926
        pnl_Back02.Width = 914
        pnl_Back02.Height = 926
        pnl_Back03.Width = 600
        pnl_Back03.Height = 926
        pnl_calBack.Width = 378
        pnl_calBack.Height = 263
        pnl_Chamgo.Width = 378
        pnl_Chamgo.Height = 200
        pnlChamgo01.Width = 182
        pnlChamgo01.Height = 200
        pnlChamgo02.Width = 182
        pnlChamgo02.Height = 200
        ResultTextBox.Width = 188
        ResultTextBox.Height = 157
        rtb_C02.Width = 188
        rtb_C02.Height = 157
        pnl_daegiBack.Width = 914
        pnl_daegiBack.Height = 489
        pnl_kwaBack.Width = 914
        pnl_kwaBack.Height = 172
        pnl_kichoLabBack.Width = 914
        pnl_kichoLabBack.Height = 264
        pnljiwonBtn.Width = 598
        pnljiwonBtn.Height = 399
        pnlNurseRBack.Width = 598
        pnlNurseRBack.Height = 443
        ' Only the sizes change here; nothing is stored until layoutSave runs.
        Update()
    End Sub

    ''' <summary>
    ''' Leaving the item panel closes it and clears btnFormChk, so the next button click opens it
    ''' again instead of closing it.
    ''' </summary>
    Private Sub IPnl_sForm_Leave(sender As Object, e As EventArgs) Handles IPnl_sForm.Leave
        If sPnl_sForm.IsOpen Then
            sPnl_sForm.IsOpen = False
        End If
        btnFormChk = False
    End Sub

    ''' <summary>
    ''' Copies the chosen visit's identity fields into WJ and fills BirthDay as an eight-character
    ''' yyyyMMdd string.
    ''' </summary>
    Private Sub GetWJLoad()

        WJ.Chart = ChartRecord.Chart
        WJ.Yuhyung = ChartRecord.Yuhyung
        WJ.Jinchal = ChartRecord.Jinchal
        WJ.Suname = ChartRecord.Suname
        WJ.Sex = ChartRecord.Sex
        WJ.BirthDay = YearGeasan(ChartRecord.Jumin)
    End Sub

    ''' <summary>
    ''' The seventh character picks the century for the first six characters: "0" or "9" give 18,
    ''' "3", "4", "7" or "8" give 20, anything else gives 19; for example a value beginning
    ''' "0501023" returns "20050102".
    ''' </summary>
    Private Function YearGeasan(Jumin As String)
        Dim GS As String = Mid(Jumin, 7, 1)
        Dim jNum As String
        Dim Cl As String = Strings.Left(Jumin, 6)

        Select Case Trim(GS)
            Case "0", "9"
                jNum = "18" + Cl
            Case "3", "4", "7", "8"
                jNum = "20" + Cl
            Case Else
                jNum = "19" + Cl
        End Select
        Return jNum
    End Function

    Private Sub Gyulkwa(tJiwonBtn As Integer)
        ' A new result form is created on each call, replacing any earlier one held in
        ' frmJiwonResult.
        frmJiwonResult = New ComPublic.frmJiwonResult
        Dim ymd As String = ""
        Dim mcode As String = ""

        If Trim(txt_Chart.Text) = "" Then
            Msg("차트번호를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
            txt_Chart.Focus()
            Exit Sub
        End If

        ' The lookup date is the Schedule date as yyyyMMdd.
        ymd = Format(Schedule, "yyyyMMdd")

        Select Case tJiwonBtn
            Case 1
                ' Any value other than 1 and 2 passes an empty code.
                mcode = "05" '방사선
            Case 2
                mcode = "03" '검사
            Case Else
                mcode = ""
        End Select

        frmJiwonResult.mUsrR = mUsrR
        frmJiwonResult.Public_Main = Me

        ' The form is filled and shown only when JiwonResult returns True; otherwise a no-records
        ' message names the kind of result.
        If frmJiwonResult.JiwonResult(ymd, mcode, True) Then
            With frmJiwonResult
                Dim age = AgeCalculate(ChartRecord.Ymd, wjBirthSeek(ChartRecord.Chart, ""))
                ' The first three characters of the age string are read as years and the rest as
                ' months; for example "00705" gives 7 and 5.
                Dim years As String = Val(Mid(age, 1, 3))
                Dim months As String = Val(Mid(age, 4))
                .txt_Chart.Text = ChartRecord.Chart
                .txt_SuName.Text = ChartRecord.Suname

                ' years is a string compared numerically here, so ages under 8 show months as
                ' well, such as "7세5개월", and older ages show years only.
                If years < 8 Then
                    .txt_age.Text = years & "세" & months & "개월"
                Else
                    .txt_age.Text = years & "세"
                End If

                .dt_STymd.Value = Schedule

                ' The blood tab is hidden, and the test tab shows only for test results.
                .TabItem_Gaumsa.Visible = (mcode = "03")
                .TabItem_Blood.Visible = False

                .Show()
            End With
        Else
            Msg($"해당 환자의 {If(mcode = "03", "검사", "방사")} 기록이 없습니다.", MessageBoxButtons.OK, 1, "")
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the form menu: four fixed items, then the forms tied to the user, each wired to
    ''' btnEMRForm_Click through AddmnuButton.
    ''' </summary>
    Private Sub FormMenuAdd()
        Dim iDt As New DataTable
        Dim SqlStr As String = ""
        Dim mrfCode As String = ""
        Dim mrfName As String = ""

        Dim view_Btn As DevComponents.DotNetBar.ButtonItem

        Dim today As String
        today = Format(Date.Now, "yyyyMMdd")

        Try
            IPnl_sForm.Items.Clear()
            ' 서식편집 추가
            view_Btn = New DevComponents.DotNetBar.ButtonItem()
            AddmnuButton(view_Btn, "서식편집", "서식편집")

            view_Btn = New DevComponents.DotNetBar.ButtonItem()
            AddmnuButton(view_Btn, "서식등록", "서식등록")

            view_Btn = New DevComponents.DotNetBar.ButtonItem()
            AddmnuButton(view_Btn, "기록지스캔", "기록지스캔")

            view_Btn = New DevComponents.DotNetBar.ButtonItem()
            AddmnuButton(view_Btn, "서식리스트", "서식리스트")

            SqlStr = ""
            SqlStr += vbLf + "SELECT DISTINCT euf_mrfcode, euf_mrfname"
            SqlStr += vbLf + "FROM emr.emrusersform, emr.mrform "
            SqlStr += vbLf + "WHERE euf_mrfcode = mrf_code "
            ' With an empty user ID the user filter is left out, so forms of every user are
            ' listed.
            If Trim(mUsrR.ID) <> "" Then
                SqlStr += vbLf + "AND euf_user = '" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(mUsrR.ID) + "' "
            End If
            SqlStr += vbLf + " AND NOT( mrf_kind IN ( 'SCAN', '차트서식' )) "
            ' Dates are compared as yyyyMMdd strings, whose text order matches date order, so only
            ' forms valid today are listed.
            SqlStr += vbLf + " AND mrf_symd <= '" + today + "' "
            SqlStr += vbLf + " AND mrf_eymd >= '" + today + "' "
            SqlStr += vbLf + " ORDER BY euf_seq ASC "

            iDt = My_SELECT(myCon, SqlStr, WSREC.DBDir)

            ' With no rows the menu keeps only the four fixed items.
            If iDt.Rows.Count = 0 Then
                iDt = Nothing
                Exit Sub
            End If

            For i As Integer = 0 To iDt.Rows.Count - 1
                mrfCode = Trim(iDt.Rows(i).Item("euf_mrfcode") & "")
                mrfName = Trim(iDt.Rows(i).Item("euf_mrfname") & "")

                Dim beginGroup As Boolean = False
                ' The first database form starts a new group, which draws a separator between the
                ' fixed items and the user's forms.
                If i = 0 Then beginGroup = True

                view_Btn = New DevComponents.DotNetBar.ButtonItem()
                AddmnuButton(view_Btn, mrfName, mrfCode, beginGroup)
            Next
        Catch ex As Exception
            ErrLog2(Err.Description, True)
            iDt = Nothing
        End Try
        iDt = Nothing
    End Sub
    ''' <summary>
    ''' Every item, the fixed ones included, gets the name "F" plus its code and the tag "EMR서식",
    ''' which EMRFormLoad reads back on click.
    ''' </summary>
    Private Sub AddmnuButton(btnObj As DevComponents.DotNetBar.ButtonItem, mrfName As String, mrfCode As String, Optional beginGroup As Boolean = False)
        With btnObj
            .Text = mrfName
            .Name = "F" + mrfCode
            .Tag = "EMR서식"
            .ImagePaddingHorizontal = 8
            .ImagePaddingVertical = 20
            If beginGroup Then
                .BeginGroup = True
            End If
        End With
        IPnl_sForm.Items.Add(btnObj)
        ' The handler is attached to each new button, and buttons removed by Items.Clear are not
        ' reused.
        AddHandler btnObj.Click, AddressOf btnEMRForm_Click
    End Sub

    Private Sub btnEMRForm_Click(sender As Object, e As EventArgs)
        Dim mBtn As DevComponents.DotNetBar.ButtonItem = CType(sender, DevComponents.DotNetBar.ButtonItem)
        EMRFormLoad(mBtn.Text, CType(mBtn.Tag, String), mBtn.Name)
    End Sub

    ''' <summary>
    ''' Opens the EMR form of the item for the chosen visit; the item's name is "F" plus the form
    ''' code.
    ''' </summary>
    Private Sub EMRFormLoad(mrfName As String, kind As String, itemName As String)
        ' Mid from position 2 drops the leading "F", so the item "F1234" adds the line "EMR서식
        ' 1234".
        ScreenOpen(mrfName, ChartRecord, $"{kind} {Mid(itemName, 2)}")
    End Sub

    ''' <summary>
    ''' Double-clicking the chart box starts a patient search, passing "수진자명" as the field.
    ''' </summary>
    Private Sub txt_Chart_DoubleClick(sender As Object, e As EventArgs) Handles txt_Chart.DoubleClick
        WJBhSearch("수진자명")
    End Sub

End Class
