' Looks up a patient and filters the patient lists on the main form. WJBhSearch takes the chart,
' type and name returned by the external search, fills the header from the wj table, gets the
' business unit from JinchalSaupSeek for that doctor and the form's date, and then calls JrSet,
' CalSet, KcRead, the nurse-record form and chamgo for that chart. The cmbSearch combo boxes edit
' per-column filters: their text goes into header row 1 of the linked spread, and SearchEvent
' re-applies every column's filter, with Chkspread보 handling the hold checkbox column. Hold clicks
' are written back to the waiting or finished record, and the checked rooms in chkjin are saved to
' My.Settings before the list is refreshed.
Imports cspModCommon
Imports cspModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy


    ''' <summary>
    ''' Loads the patient picked in the external search into the form. Gubun is passed unchanged to
    ''' InjukSearch.
    ''' </summary>
    Private Sub WJBhSearch(ByVal Gubun As String)
        Dim Sql As String
        Dim Dt As DataTable
        Dim ChkSex As String, ChkBirthday As String
        Dim nHp As String = ""
        Dim ChkJinchal As String = ""
        Dim ChkAge As String
        Dim Yoyang As String
        Dim TYmd As String = Date.Now.ToString("yyyyMMdd")
        Dim selChart As String '선택된차트번호

        ' Only users whose aSelect flag is exactly "1" may search. Everyone else gets a message
        ' and nothing is loaded.
        If Trim(mUsrR.aSelect) <> "1" Then
            Msg(mUsrR.Name & "님은 `조회`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If


        Dim strVal As String = ""
        ' The search writes its result into strVal through the ByRef argument. An empty result
        ' means no patient was picked.
        DllReflection("cspSeek.dll", "clsSeek").InjukSearch(WSREC, myCon, Gubun, strVal)

        If strVal <> "" Then
            RtxtClear()
            ' strVal is fixed-width: characters 1–8 are the chart number, 9–10 the care type code
            ' and 11 onward the name.
            txt_Chart.Text = Strings.Left(strVal, 8)
            selChart = txt_Chart.Text '선택된것
            Yoyang = Mid(strVal, 9, 2)
            Dim i As Integer
            ' Selects the first type entry whose first two characters match the code. If nothing
            ' matches, TypeComboBox keeps its previous text.
            For i = 0 To TypeComboBox.Items.Count - 1
                If Strings.Left(TypeComboBox.Items(i), 2) = Yoyang Then
                    TypeComboBox.Text = TypeComboBox.Items(i)
                    Application.DoEvents()
                    Exit For
                End If
            Next
            txt_Suname.Text = Mid(strVal, 11)


            Sql = String.Format(" SELECT wj_sex, wj_birthday, wj_jinchal FROM wj WHERE wj_chart = '{0}'", MySqlHelper.EscapeString(selChart))
            Dt = My_SELECT(myCon, Sql, WSREC.DBDir)
            ' Rows.Count is used as a Boolean, so the header fields are filled only when the chart
            ' has a wj row.
            If Dt.Rows.Count Then
                ChkSex = Dt.Rows(0)("wj_sex")
                ChkBirthday = Dt.Rows(0)("wj_birthday")
                ' Only the first three characters of the age string are used. From 100 on all three
                ' are shown; otherwise the leading digit is dropped. For example, "045" shows
                ' "45/" plus the sex and "102" shows "102/" plus the sex.
                ChkAge = AgeCalculate(TYmd, ChkBirthday)
                If Val(Strings.Left(ChkAge, 3)) >= 100 Then
                    txtSexAge.Text = Strings.Left(ChkAge, 3) & "/" & ChkSex
                Else
                    txtSexAge.Text = Mid(ChkAge, 2, 2) & "/" & ChkSex
                End If

                ChkJinchal = Dt.Rows(0)("wj_jinchal")
                ' The doctor combo is matched on the first two characters of each item, which are
                ' the same code stored in wj_jinchal.
                For i = 0 To com_Jinchal.Items.Count - 1
                    If Strings.Left(com_Jinchal.Items(i), 2) = ChkJinchal Then
                        com_Jinchal.SelectedItem = com_Jinchal.Items(i)
                        Exit For
                    End If
                Next
            End If

            ' If no wj row was found, ChkBirthday is Nothing, which VB compares equal to "", so
            ' the birth box is cleared. A value that is not a valid yyyyMMdd date is also shown as
            ' blank.
            Dim birthSource As String = ChkBirthday
            Dim birthText As String = ""
            Dim birthDate As Date
            If birthSource <> "" AndAlso Date.TryParseExact(birthSource, "yyyyMMdd", Nothing, System.Globalization.DateTimeStyles.None, birthDate) Then
                birthText = birthDate.ToString("yyyy-MM-dd")
            End If
            txtBirth.Text = birthText
            nHp = hpTelSeekByChart(selChart)


            ' A phone number is kept only if it has at least 10 digits once dashes are removed and
            ' starts with "01". For example, "010-1234-5678" has 11 digits and is formatted as a
            ' cell phone, while "02-123-4567" has 9 digits and is cleared.
            If nHp <> "" Then
                If Replace(nHp, "-", "").Length < 10 Then
                    nHp = ""
                Else
                    If Strings.Left(nHp, 2) = "01" Then
                        nHp = CsString.GetCellPhoneFormatString(nHp)
                    Else
                        nHp = ""
                    End If
                End If
            End If
            txtHp.Text = nHp

            ' From here on the date is the one picked in DateInput, not today's date used for the
            ' age above. The business unit, records and calculation all follow the picked day.
            TYmd = Format(DateInput.Value, "yyyyMMdd")
            Dim Saup As String
            Saup = JinchalSaupSeek(ChkJinchal, TYmd)
            lblJinryo.Text = GetYHText(Saup)

            JrSet(selChart, Yoyang, ChkJinchal, TYmd, DbName, Saup)

            ' CalSet runs here only when ChartRecord.Chart is still empty after JrSet.
            If ChartRecord.Chart = "" Then CalSet(Saup, "2", selChart, Yoyang, ChkJinchal)

            KcRead(TYmd, selChart)

            '간호정보
            Gan_Load()
            ' The nurse-record form is set up from the Gan fields filled by Gan_Load, so Gan_Load
            ' must run first.
            frmNurseRecords.Environment_Setting(False,
            mUsrR, _sign.EMRSIGN, _sign.EMRSignFile, _sign.EMRSignAuto, com_nShift, Gan.Saup, "2", Gan.Chart, Gan.Suname, Gan.Yuhyung, Gan.Ymd, Gan.Jinchal, Gan.Sex, Gan.Nai, "", "", Gan.bsCode, Gan.Jumin)
            frmNurseRecords.mSearch()
            sct_recordBack.SelectedTabIndex = 0

            Call chamgo(selChart)


            ' The Y/N setup flag of the patient's business unit decides the second argument to
            ' chamgoSjc. This is the same flag GetYHText uses to choose the label.
            If WKSREC(Val(Saup)).kSetup11 = "Y" Then
                Call chamgoSjc(selChart, True)
            Else
                Call chamgoSjc(selChart, False)
            End If
        Else
            Msg("환자를 선택해 주세요!!", MessageBoxButtons.OK, 1, "")
        End If

    End Sub

    ''' <summary>
    ''' Returns the business unit of doctor Jinchal on day Ymd (yyyyMMdd) and sets Kwamok to the
    ''' doctor's department. The string comparisons work as date comparisons because every value is
    ''' yyyyMMdd.
    ''' </summary>
    Function JinchalSaupSeek(Jinchal As String, ByRef Ymd As String, Optional ByRef Kwamok As String = "") As String
        Dim Sql As String
        Dim Dt As DataTable
        Sql = " SELECT doctor_saup, doctor_kwamok FROM doctor "
        Sql = Sql & " WHERE doctor_code = '" & MySqlHelper.EscapeString(If(Jinchal, "")) & "' "
        ' A doctor row applies on Ymd if it has started by then and either has no stop date or
        ' stops on or after Ymd.
        Sql = Sql & " AND (( doctor_jungji = '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' ) "
        Sql = Sql & " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' AND doctor_jungji >= '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' )) "
        ' When several periods match, the newest start comes first, and only that row is used.
        Sql = Sql + " ORDER BY doctor_ymd DESC "
        Dt = My_SELECT(myCon, Sql, WSREC.DBDir)
        If Dt.Rows.Count = 0 Then
            ' With no matching row, the unit falls back to "01" and the department is blank.
            JinchalSaupSeek = "01"
            Kwamok = ""
        Else
            Dim r() As DataRow = Dt.Select
            JinchalSaupSeek = Trim(r(0)("doctor_saup") & "")
            Kwamok = Trim(r(0)("doctor_kwamok") & "")
        End If
    End Function

    Sub Read_Nurse(ByVal chk As String, ByVal nurseString As String)
        'chk(구분) nurseString(간호사 tag)
        frmNurseRecords.CodeRecord(chk, nurseString)
    End Sub
    Sub Read_Nurse(ByVal chk As String, ByVal nurseString1 As String, ByVal nurseString2 As String)
        frmNurseRecords.CodeRecord(chk, nurseString1)
    End Sub


    ''' <summary>
    ''' Changing the doctor recalculates the business unit for the form's date and reruns CalSet for
    ''' the current chart and care type.
    ''' </summary>
    Private Sub com_Jinchal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles com_Jinchal.SelectedIndexChanged
        Dim ChkChart As String, ChkYh As String, ChkJinchal As String
        Dim TYmd As String, Saup As String
        Dim Kwamok As String = ""

        ChkChart = txt_Chart.Text
        ChkYh = Strings.Left(TypeComboBox.SelectedItem, 2)
        ChkJinchal = Strings.Left(com_Jinchal.SelectedItem, 2)

        TYmd = Format(DateInput.Value, "yyyyMMdd")

        Saup = JinchalSaupSeek(ChkJinchal, TYmd, Kwamok)
        CalSet(Saup, "2", ChkChart, ChkYh, ChkJinchal)

    End Sub

    ''' <summary>
    ''' Val turns the unit code into the WKSREC index, so "01" reads entry 1. The label is 한방 when
    ''' that entry's kSetup11 is "Y", and 양방 otherwise.
    ''' </summary>
    Public Shared Function GetYHText(ByVal Saup As String) As String
        Return CStr(IIf(WKSREC(Val(Saup)).kSetup11 <> "Y", "양방", "한방"))
    End Function

    Function Read_HistoryToNurse(ddR As cspCalculateStructure.clsCalculateStructure.ddRecord) As Boolean 'as 다른 오픈환자 간호과거기록 실행
        Return False
    End Function

    Private Sub frmOSMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' A logout record is written only when a login log id (plogAuto above 0) was kept for this
        ' session.
        If mUsrR.plogAuto > 0 Then
            Call LoginLogInsert_Out(mUsrR.plogAuto)
        End If
        Me.Dispose()
    End Sub

    Private Sub cmbSearch_Enter(sender As Object, e As EventArgs) Handles cmbSearch.Enter, cmbSearch1.Enter, cmbSearch2.Enter
        ' Switches the keyboard to Hangul input whenever any of the three filter combos gets
        ' focus.
        sender.ImeMode = ImeMode.Hangul

    End Sub

    Private Sub cmbSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbSearch.KeyDown, cmbSearch1.KeyDown, cmbSearch2.KeyDown
        Dim targetSpread As FarPoint.Win.Spread.FpSpread = GetCmbSearchSpread(sender)

        ' Enter moves focus to the linked spread and activates column 0 of the first row still
        ' visible after filtering. If every row is hidden, focus stays in the combo.
        If e.KeyCode = Keys.Enter Then
            With targetSpread.ActiveSheet
                For i As Integer = 0 To .RowCount - 1
                    If .Rows(i).Visible Then
                        targetSpread.Focus()
                        .SetActiveCell(i, 0) '선택케이지
                        Exit Sub
                    End If
                Next
            End With
        End If

    End Sub

    Private Sub cmbSearch_Leave(sender As Object, e As EventArgs) Handles cmbSearch.Leave, cmbSearch1.Leave, cmbSearch2.Leave
        ' Visible is set to False before Text is cleared. The TextChanged that clearing fires then
        ' exits early and does not re-filter with an empty string.
        sender.Visible = False
        sender.Items.Clear()
        sender.Text = Nothing

        With GetCmbSearchSpread(sender).ActiveSheet
            For i As Integer = 0 To .ColumnCount - 1
                ' Filter cells left as Nothing are set to "" across header row 1, so later reads
                ' of the filter row see an empty string.
                If .ColumnHeader.Cells(1, i).Value = Nothing Then .ColumnHeader.Cells(1, i).Value = ""
            Next
        End With

    End Sub

    Private Sub cmbSearch_TextChanged(sender As Object, e As EventArgs) Handles cmbSearch.TextChanged, cmbSearch1.TextChanged, cmbSearch2.TextChanged

        Dim targetSpread As FarPoint.Win.Spread.FpSpread = GetCmbSearchSpread(sender)
        ' Ignores text changes while the combo is hidden, for example during cmbSearch_Leave.
        If sender.Visible = False Then Exit Sub

        Dim FilterString As String = sender.Text
        ' The combo's Tag must hold the header filter cell it edits. Writing the text there is
        ' what SearchEvent reads.
        Dim c As FarPoint.Win.Spread.Cell = CType(sender.Tag, FarPoint.Win.Spread.Cell)

        c.Text = FilterString
        SearchEvent(c.Column.Index, targetSpread)

    End Sub

    ''' <summary>
    ''' Applies the filter text in header row 1 of every column to spr. A row stays visible only if
    ''' it passes all active filters, because each column tests only rows that are still visible.
    ''' </summary>
    Private Sub SearchEvent(selectedColumn As Integer, spr As FarPoint.Win.Spread.FpSpread)
        With spr.ActiveSheet
            If .RowCount = 0 Then Exit Sub

            Dim sSearchText As String

            spr.SuspendLayout()

            ' All rows are shown first so a shortened or changed filter can bring back rows an
            ' earlier filter hid.
            .Rows(0, .RowCount - 1).Visible = True '중간에 search 변경되는 경우가 있!...

            For iColumnIndex = 0 To .ColumnCount - 1
                '입력된 검색어 존재하면, header의 검색어 선택 후 필터링
                sSearchText = Trim(.ColumnHeader.Cells(1, iColumnIndex).Text)
                If sSearchText <> "" Then
                    For iRowIndex = 0 To .RowCount - 1
                        If .Rows(iRowIndex).Visible = True Then
                            '2021-11-11 대소문자 구분없음으로 변경.
                            Dim CellStrValue As String = Trim(.Cells(iRowIndex, iColumnIndex).Value)
                            ' The hold checkbox column is filtered by symbol (▣ or □) in
                            ' Chkspread보, not by substring.
                            Chkspread보(spr, sSearchText, iRowIndex, iColumnIndex, CellStrValue)

                            '2021-10-06  1st 칼럼이 아닐경우만..(변경)
                            If iColumnIndex > .Columns("보").Index Then
                                ' Substring match ignoring case, applied only to columns to the
                                ' right of the 보 column. For example, filter "kim" keeps a row
                                ' whose cell is "Kim Minsu".
                                If CellStrValue.IndexOf(sSearchText, 0, CellStrValue.Length, StringComparison.InvariantCultureIgnoreCase) = -1 Then
                                    .Rows(iRowIndex).Visible = False
                                End If
                            End If
                        End If
                    Next
                End If
            Next
            spr.ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Handles a click on a cell button in either patient list. It writes the hold state and, on
    ''' the waiting list, the visit reason back to the database.
    ''' </summary>
    Private Sub sprOutdg0_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOutdg0.ButtonClicked, sprOutdg1.ButtonClicked
        Dim Sheet As FarPoint.Win.Spread.SheetView
        Dim Suname, Chart, Drcode, gRecord As String
        Dim nai() As String, Sex, TYmd As String, SaupDb As String, Saup As String
        Dim tblRcp As String
        Dim sbGbn As String = "0"
        Dim sprID As FarPoint.Win.Spread.FpSpread
        Dim ChoReJin, JinTime As String

        sprID = CType(sender, FarPoint.Win.Spread.FpSpread)
        TYmd = Format(DateInput.Value, "yyyyMMdd")
        With sprID
            If Not Me.Visible Then Exit Sub
            Sheet = .ActiveSheet
            ' Only a click in the hold column (1 on the waiting list, 2 on the finished list) reads
            ' the hold checkbox. A click in any other column leaves sbGbn at "0".
            If e.Column = Sheet.Columns("보").Index Then
                If CellX(Sheet, e.Row, "보").Value = "True" Then
                    sbGbn = "1"
                Else
                    sbGbn = "0"
                End If
            End If

            Suname = CellX(Sheet, e.Row, "수진자명").Value
            Chart = CellX(Sheet, e.Row, "차트번호").Value
            ' The age cell must contain a "/"; the part before it is read as Sex. ChoReJin is then
            ' replaced by the 초재진 column.
            nai = CellX(Sheet, e.Row, "나이").Value.Split("/")
            Sex = nai(0)
            ChoReJin = nai(1)
            ChoReJin = CellX(Sheet, e.Row, "초재진").Value
            ' Only the first two characters of the doctor cell are used as the doctor code for the
            ' business-unit lookup.
            Drcode = Strings.Left(CellX(Sheet, e.Row, "담당의").Value, 2)
            gRecord = CellX(Sheet, e.Row, "유형").Value
            JinTime = Replace(CellX(Sheet, e.Row, "시간").Value, ":", "")

            Saup = JinchalSaupSeek(Drcode, TYmd)
            lblJinryo.Text = GetYHText(Saup)

            ' The finished-list records sit in monthly tables named JRTABLE plus the yyyyMM of the
            ' picked date.
            tblRcp = JRTABLE & Strings.Left(TYmd, 6)
            ' The database name is the Hanbang-dependent directory prefix plus the business unit
            ' code.
            SaupDb = String.Format("{0}{1}", If(Hanbang, WSREC.MisDir, WSREC.JinryoDir), Saup)


            If Trim(Chart) <> "" Then
                Select Case .Name
                    Case "sprOutdg0"
                        Dim sajin_sayu As String = CellX(Sheet, e.Row, "내원사유").Value
                        ' The waiting-list row is found by unit, date, chart, doctor and visit
                        ' time, and its hold flag and reason are written together.
                        JdData.Update(Saup, TYmd, Chart, Nothing, Drcode, String.Format(" jd_boryu = '{0}', jd_sayu = '{1}'", sbGbn, MySqlHelper.EscapeString(If(sajin_sayu, ""))), String.Format(" AND jd_time = '{0}'", MySqlHelper.EscapeString(If(JinTime, ""))))

                    Case "sprOutdg1"
                        ' On the finished list the hold state goes into jr_chktime. Rows with
                        ' jr_dc = '1' and rows from other departments than DeptCode are left
                        ' alone.
                        JrData.Update(SaupDb, tblRcp, Saup, TYmd, Chart, Nothing, Drcode, String.Format(" jr_chktime = '{0}'", sbGbn), String.Format("AND jr_dc <> '1' AND jr_weibgu = '{0}'", MySqlHelper.EscapeString(If(DeptCode, ""))))

                End Select

                Sheet = Nothing
            End If
        End With

    End Sub

    '2020-08-18 (화) 조회 결과에 대한, 칼럼별 체크 유무.
    Private Sub Chkspread보(spread As FarPoint.Win.Spread.FpSpread, searchStr As String, row As Integer, col As Integer, CellValue As String)
        With spread.ActiveSheet
            Dim ColumnTag As String = Trim(CType(.ColumnHeader.Cells(0, col).Tag, String))


            ' Only the column whose header row 0 Tag is "보" is handled. "▣" keeps rows whose value
            ' is "True" or "1", and "□" keeps all other rows. Any other filter text has no effect
            ' here.
            If ColumnTag = "보" Then
                Select Case searchStr
                    Case "▣"
                        If Trim(CellValue) <> "True" AndAlso Trim(CellValue) <> "1" Then
                            .Rows(row).Visible = False
                        End If
                    Case "□"
                        If Trim(CellValue) = "True" OrElse Trim(CellValue) = "1" Then
                            .Rows(row).Visible = False
                        End If
                End Select
            End If
        End With

    End Sub


    ''' <summary>
    ''' Maps a filter combo to its list: cmbSearch to sprOutdg0, cmbSearch1 to sprOutdg1, and any
    ''' other ComboBoxEx to sprConsult. A sender of another type fails the CType cast.
    ''' </summary>
    Private Function GetCmbSearchSpread(sender As Object) As FarPoint.Win.Spread.FpSpread
        Dim SenderCombo As DevComponents.DotNetBar.Controls.ComboBoxEx = CType(sender, DevComponents.DotNetBar.Controls.ComboBoxEx)
        If SenderCombo Is cmbSearch Then
            Return sprOutdg0
        ElseIf SenderCombo Is cmbSearch1 Then
            Return sprOutdg1
        Else
            Return sprConsult
        End If
    End Function

    ''' <summary>
    ''' True when every room in chkjin is checked, and also when the list has no items, since both
    ''' counts are then zero.
    ''' </summary>
    Private Function SelectedComboBoxCheck() As Boolean
        Dim ChkCnt As Integer = 0
        For i As Integer = 0 To chkjin.Properties.Items.Count - 1
            If chkjin.Properties.Items(i).CheckState = CheckState.Checked Then
                ChkCnt += 1
            End If
        Next
        Return chkjin.Properties.Items.Count = ChkCnt
    End Function

    ''' <summary>
    ''' Rebuilds the hover tooltip each time from the currently checked rooms, one per line with a
    ''' blank line between them.
    ''' </summary>
    Private Sub chkjin_MouseHover(sender As Object, e As EventArgs) Handles chkjin.MouseHover
        Dim chkList As New List(Of String)
        For i As Integer = 0 To chkjin.Properties.Items.Count - 1
            If chkjin.Properties.Items(i).CheckState = System.Windows.Forms.CheckState.Checked Then
                chkList.Add(chkjin.Properties.Items(i).ToString)
            End If
        Next


        Dim roomText As New System.Text.StringBuilder

        roomText.AppendLine()

        For i As Integer = 0 To chkList.Count - 1
            roomText.AppendLine(String.Format("{0}      ", chkList(i)))
            roomText.AppendLine()
        Next

        Dim mySuperTooltip As New DevExpress.Utils.SuperToolTip()
        Dim args As New DevExpress.Utils.SuperToolTipSetupArgs

        args.Title.Text = "◈ ◈ ◈ 진료실 ◈ ◈ ◈"
        args.Contents.Text = roomText.ToString
        mySuperTooltip.Setup(args)
        chkjin.SuperTip = mySuperTooltip

    End Sub

    Private Sub chkjin_Properties_EditValueChanged(sender As Object, e As EventArgs) Handles chkjin.EditValueChanged
        ' isUpdating stops a nested EditValueChanged from saving again while SaveChkCmdjinchal is
        ' running. The flag is cleared here once the save returns.
        If FormLoadChk = False Or isUpdating = True Then Exit Sub
        SaveChkCmdjinchal()
        isUpdating = False

    End Sub

    Private Sub SaveChkCmdjinchal()
        isUpdating = True
        Dim ChkChecked_jinchal() As String
        Dim i, j, n As Integer
        For i = 0 To chkjin.Properties.Items.Count - 1
            If chkjin.Properties.Items(i).CheckState = CheckState.Checked Then
                j += 1
            End If
        Next
        ' The array gets j + 1 slots, one more than the number of checked rooms.
        ReDim Preserve ChkChecked_jinchal(j)


        '항상 새로 저장 2021-02-09
        My.Settings.mycomset = New System.Collections.Specialized.StringCollection
        ' The saved list is rebuilt from scratch each time and holds the two-character code of
        ' each checked room. For example, with 5 rooms and 2 checked, 2 codes are saved; with all
        ' 5 checked, all 5 codes are saved.
        If chkjin.Properties.Items.Count <> j Then '전체가 아니면.
            For i = 0 To chkjin.Properties.Items.Count - 1
                If chkjin.Properties.Items(i).CheckState = CheckState.Checked Then
                    ChkChecked_jinchal(n) = Strings.Left(chkjin.Properties.Items(i).Value.ToString, 2)
                    My.Settings.mycomset.Add(ChkChecked_jinchal(n))
                    n += 1
                End If
            Next
            My.Settings.Save()
        Else '전체 이면
            ReDim Preserve ChkChecked_jinchal(chkjin.Properties.Items.Count - 1)
            For i = 0 To chkjin.Properties.Items.Count - 1
                ChkChecked_jinchal(i) = Strings.Left(chkjin.Properties.Items(i).Value.ToString, 2)
                My.Settings.mycomset.Add(ChkChecked_jinchal(i))
            Next
            My.Settings.Save()
        End If

        ' An empty saved list (no room checked) turns off the room filter flag and ticks
        ' chk_jrchkAll. Any saved code turns the flag on.
        If My.Settings.mycomset.Count = 0 Then
            mysetdgChk = False
            chk_jrchkAll.Checked = True '원무분류 chk checed if count zero
        Else
            mysetdgChk = True
        End If

    End Sub

    Private Sub 열위치설정ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 열위치설정ToolStripMenuItem.Click
        Dim nIndexCol As Integer
        Dim selectedTabIndex As Integer = dgTabControl.SelectedTabIndex
        ' The list spread is taken from the form's default indexer using the selected tab index.
        Dim rcspread As FarPoint.Win.Spread.FpSpread = Me(selectedTabIndex)

        ' The column just right of 나이 is passed as the starting index for the column editor.
        nIndexCol = rcspread.ActiveSheet.Columns("나이").Index + 1

        cspControls.cls스프레드칼럼수정.FormLoad(rcspread, PGNAME, nIndexCol, 1)

        ' mustLoad forces a reload so the edited column layout is applied immediately.
        SettingLoad_SpreadColumnSetting(rcspread, True)

    End Sub


    Private Sub SettingLoad_SpreadColumnSetting(spread As FarPoint.Win.Spread.FpSpread, Optional mustLoad As Boolean = False)


        ' Static keeps its value across calls on this form, so without mustLoad the saved layout
        ' is loaded only on the first call.
        Static once As Boolean = False


        If mustLoad OrElse once = False Then
            Application.DoEvents()
            cspControls.cls스프레드칼럼수정.SettingLoad_AllSheet(spread, PGNAME)
            ' MakeChkPrintGu runs right after each layout load.
            Call MakeChkPrintGu()
            once = True
        End If
    End Sub

    Private Sub chkjin_EditValueChanged(sender As Object, e As EventArgs) Handles chkjin.EditValueChanged
        ' Any change to the room checks reloads the lists once the form has finished loading.
        If FormLoadChk Then Outdg()
    End Sub


    Private Sub btns_MouseHover(sender As Object, e As EventArgs) Handles btnNew.MouseHover, btnExit.MouseHover, btnForm.MouseHover, btnEMRView.MouseHover, btnIbcurrent.MouseHover, btnLabResult.MouseHover, btnXrayResult.MouseHover, btnPtResult.MouseHover, btnReservation.MouseHover, btnSBprint.MouseHover, btnSgrReservation.MouseHover
        ' Shows the button's own text as the hint at the mouse position, and skips buttons with
        ' blank text.
        If Not String.IsNullOrWhiteSpace(sender.text) Then
            ToolTipbtn.ShowHint(sender.text, Control.MousePosition)
        End If
    End Sub


    Private Sub btns_MouseLeave(sender As Object, e As EventArgs) Handles btnNew.MouseLeave, btnExit.MouseLeave, btnForm.MouseLeave, btnEMRView.MouseLeave, btnIbcurrent.MouseLeave, btnLabResult.MouseLeave, btnXrayResult.MouseLeave, btnPtResult.MouseLeave, btnReservation.MouseLeave, btnSBprint.MouseLeave, btnSgrReservation.MouseLeave
        ToolTipbtn.HideHint()
    End Sub

    Private Sub frmOSMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' PanelVisible is called again on resize only while the settings panel is shown.
        If PnlSetting.Visible = True Then
            PanelVisible(PnlSetting, True)
        End If
    End Sub
End Class
