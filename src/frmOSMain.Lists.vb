' Runs the form's three patient lists (sprOutdg0, sprOutdg1, sprConsult) and the room filter saved
' in user settings. A double-click, Enter or successful search goes through sprOutdgCDC, which
' clears the form and copies the active row into the entry controls via sprCDclick. It then reads
' those controls back for JrSet and KcRead and refreshes the nurse-records form. Header clicks on
' the second header row either build a drop-down filter from the column's distinct values or cycle
' a marker, then call SearchEvent. The room handlers share mysetdgChk and mycomset: saving sets
' the flag, and unchecking the all-rooms box re-applies the saved rooms only while the flag is
' True.
Imports ComPublic.clsRecord
Imports cspModCommon
Imports cspModCommon.clsOutStation
Imports cspVarSetup.clsVarSetup
Imports cspModCommon.modCommon
Imports DevComponents.DotNetBar
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports cspModComSpread

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy

    ''' <summary>
    ''' Unchecking shows chkAllRelease and, when a saved selection exists, clears every item and
    ''' then checks each item whose value starts with a saved two-character code. Checking only
    ''' hides chkAllRelease and leaves the item states as they are.
    ''' </summary>
    Private Sub chk_jrchkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chk_jrchkAll.CheckedChanged
        If chk_jrchkAll.Checked = False Then
            chkAllRelease.Visible = True
            Dim ss As Integer
            If mysetdgChk = True Then
                ' mycomset is read from this separate settings instance, while btnOutdgSave writes
                ' it through My.Settings.
                Dim ms As New My.MySettings
                For ss = 0 To chkjin.Properties.Items.Count - 1
                    chkjin.Properties.Items(ss).CheckState = CheckState.Unchecked
                Next

                ' An empty saved set exits at once and leaves every item unchecked. Example: saved
                ' {"01","03"} with items "01…", "02…", "03…" checks items 0 and 2. The inner loop
                ' does not stop at a match, so duplicate codes are harmless.
                For ss = 0 To chkjin.Properties.Items.Count - 1
                    If ms.mycomset.Count = 0 Then Exit For
                    For i = 0 To ms.mycomset.Count - 1
                        If ms.mycomset(i) = Strings.Left(chkjin.Properties.Items(ss).Value.ToString, 2) Then
                            chkjin.Properties.Items(ss).CheckState = CheckState.Checked
                        End If
                    Next

                Next
            End If
        Else
            chkAllRelease.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecks every room item without touching the saved settings.
    ''' </summary>
    Private Sub chkAllRelease_Click(sender As Object, e As EventArgs) Handles chkAllRelease.Click
        Dim ii As Integer
        For ii = 0 To chkjin.Properties.Items.Count - 1
            chkjin.Properties.Items(ii).CheckState = CheckState.Unchecked
        Next
    End Sub

    ''' <summary>
    ''' Counts the checked items, replaces mycomset with a new collection, and stores each saved
    ''' item's first two value characters. When some but not all items are checked, including when
    ''' none are, only checked items are saved. When every item is checked, all codes are saved and
    ''' a different message is shown.
    ''' </summary>
    Private Sub btnOutdgSave_Click(sender As Object, e As EventArgs) Handles btnOutdgSave.Click
        Dim Chk As Integer
        Dim com() As String
        Dim n As Integer
        For ii = 0 To chkjin.Properties.Items.Count - 1
            If chkjin.Properties.Items(ii).CheckState = CheckState.Checked Then Chk += 1
        Next

        ' Chk+1 slots leave room for every checked code. With 3 checked, com(0..3) is allocated
        ' and n only reaches 2.
        ReDim Preserve com(Chk)
        ' The fresh collection discards the previous selection before any code is added.
        My.Settings.mycomset = New System.Collections.Specialized.StringCollection

        If chkjin.Properties.Items.Count <> Chk Then
            For ii = 0 To chkjin.Properties.Items.Count - 1
                If chkjin.Properties.Items(ii).CheckState = CheckState.Checked Then
                    com(n) = Strings.Left(chkjin.Properties.Items(ii).Value.ToString, 2)
                    My.Settings.mycomset.Add(com(n))
                    n += 1
                End If
            Next
            My.Settings.Save()

            Msg("해당 진료실로 설정되었습니다.", MessageBoxButtons.OK, 1, "")
        Else

            ' Resized to exactly one slot per item, since every item's code is stored here.
            ReDim Preserve com(chkjin.Properties.Items.Count - 1)
            For ii = 0 To chkjin.Properties.Items.Count - 1
                com(ii) = Strings.Left(chkjin.Properties.Items(ii).Value.ToString, 2)
                My.Settings.mycomset.Add(com(ii))
            Next

            My.Settings.Save()

            Msg("전체 진료실로 설정되었습니다.", MessageBoxButtons.OK, 1, "")
        End If
        ' An empty saved set, for example when nothing was checked, clears the flag and checks the
        ' all-rooms box. That raises chk_jrchkAll_CheckedChanged when the state changes, which
        ' hides chkAllRelease.
        If My.Settings.mycomset.Count = 0 Then
            mysetdgChk = False

            chk_jrchkAll.Checked = True
        Else
            mysetdgChk = True
        End If

    End Sub

    ''' <summary>
    ''' Enter opens the active row, the same as a double-click.
    ''' </summary>
    Private Sub sprOutdg0_KeyDown(sender As Object, e As KeyEventArgs) Handles sprOutdg0.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                sprOutdgCDC(0)
        End Select
    End Sub

    Private Sub sprOutdg1_KeyDown(sender As Object, e As KeyEventArgs) Handles sprOutdg1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                sprOutdgCDC(1)
        End Select
    End Sub

    ''' <summary>
    ''' Returns the saup code kept in column 0's Tag. It also fills the chart, type, doctor, name,
    ''' age, phone and birth fields from the active row.
    ''' </summary>
    Private Function sprCDclick(gubun As Integer, Anum As Integer)
        ' All fields default to "" so an unmatched type leaves rYuhyung empty.
        Dim rChart As String = "", rSname As String = "", rNai As String = "", rDam As String = "", rYuhyung As String = "", rSaup As String = ""
        Dim rJinryo As String = "", rBirth As String = "", rHp As String = ""
        ' sprOutdg returns a one-element array, so Anum must be 0, and gubun must be 0, 1 or 2.
        Dim spr As SheetView = sprOutdg(gubun)(Anum).Sheets(0)

        ' Column 0's value becomes lblJinryo's text, while its Tag supplies the returned code.
        rJinryo = spr.Cells(spr.ActiveRowIndex, 0).Value
        rSaup = CStr(spr.Cells(spr.ActiveRowIndex, 0).Tag)

        ' Columns are found by header name, so each of the three sheets must have these headers,
        ' in any order.
        rSname = CStr(spr.Cells(spr.ActiveRowIndex, spr.Columns("수진자명").Index).Value)
        rChart = CStr(spr.Cells(spr.ActiveRowIndex, spr.Columns("차트번호").Index).Value)
        rNai = CStr(spr.Cells(spr.ActiveRowIndex, spr.Columns("나이").Index).Value)
        rDam = CStr(spr.Cells(spr.ActiveRowIndex, spr.Columns("담당의").Index).Value)
        rBirth = CStr(CellX(spr, spr.ActiveRowIndex, "생년월일").Value)
        rHp = CStr(CellX(spr, spr.ActiveRowIndex, "핸드폰번호").Value)

        ' Maps the type text to a two-digit code compared with the first two characters of
        ' TypeComboBox items. For example, "자보" gives "07" and selects the item starting "07".
        Select Case spr.Cells(spr.ActiveRowIndex, spr.Columns("유형").Index).Value
            Case "보험" : rYuhyung = "04"
            Case "의급" : rYuhyung = "05"
            Case "일반" : rYuhyung = "06"
            Case "자보" : rYuhyung = "07"
            Case "산재" : rYuhyung = "08"
            Case "100%" : rYuhyung = "09"
        End Select

        spr = Nothing
        txt_Chart.Text = rChart

        ' Only the first matching item is used.
        For i = 0 To Me.TypeComboBox.Items.Count - 1
            If Strings.Left(CStr(TypeComboBox.Items(i)), 2) = rYuhyung Then
                TypeComboBox.SelectedText = CStr(TypeComboBox.Items(i))
                Application.DoEvents()
                Exit For
            End If
        Next

        ' Compares the whole item text with no early exit, so the last match wins. With no match,
        ' the selection stays where sprOutdgCDC reset it.
        For i = 0 To com_Jinchal.Items.Count - 1
            If com_Jinchal.Items(i).ToString = rDam Then
                com_Jinchal.SelectedIndex = i
            End If
        Next

        txt_Suname.Text = rSname
        txtSexAge.Text = rNai
        txtHp.Text = rHp
        txtBirth.Text = rBirth

        chamgo(rChart)

        ' Val turns an empty or non-numeric code into 0, so WKSREC(0) is read then. A Tag of "3"
        ' reads WKSREC(3), and its kSetup11 of "Y" selects the True call.
        If WKSREC(CInt(Val(rSaup))).kSetup11 = "Y" Then
            chamgoSjc(rChart, True)
        Else
            chamgoSjc(rChart, False)
        End If


        lblJinryo.Text = rJinryo

        ' The function has no declared type, so it returns Object, which the caller converts with
        ' CStr.
        Return rSaup
    End Function
    ''' <summary>
    ''' Wraps the chosen list in a single-element array. Index 0, 1 or 2 selects sprOutdg0,
    ''' sprOutdg1 or sprConsult, and anything else gives Nothing.
    ''' </summary>
    Private Function sprOutdg(Gubun As Integer) As FarPoint.Win.Spread.FpSpread()
        Select Case Gubun
            Case 0
                Return New FarPoint.Win.Spread.FpSpread() {sprOutdg0}
            Case 1
                Return New FarPoint.Win.Spread.FpSpread() {sprOutdg1}
            Case 2
                Return New FarPoint.Win.Spread.FpSpread() {sprConsult}
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Header double-clicks are ignored so they never open a patient.
    ''' </summary>
    Private Sub sprOutdg0_CellDoubleClick_1(sender As Object, e As CellClickEventArgs) Handles sprOutdg0.CellDoubleClick
        If e.ColumnHeader = True Then Return
        sprOutdgCDC(0)
    End Sub
    Private Sub sprOutdg1_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprOutdg1.CellDoubleClick
        If e.ColumnHeader = True Then Return
        sprOutdgCDC(1)
    End Sub
    Private Sub sprConsult_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprConsult.CellDoubleClick
        If e.ColumnHeader = True Then Return
        sprOutdgCDC(2)
    End Sub
    ''' <summary>
    ''' The order matters: the form is cleared and the combos reset before sprCDclick fills the
    ''' controls. The controls are then read back as JrSet's arguments, and KcRead and the
    ''' nurse-records refresh follow with the Gan values as they stand after JrSet.
    ''' </summary>
    Private Sub sprOutdgCDC(sheets As Integer)
        System.Windows.Forms.Application.DoEvents()
        ClearSet(False)

        ' Resetting first keeps a row with no matching type or doctor from inheriting the previous
        ' patient's selection.
        TypeComboBox.SelectedValue = 0
        com_Jinchal.SelectedValue = 0

        ' The row's saup code, which JrSet receives in its last argument.
        Dim rSaup As String = CStr(sprCDclick(sheets, 0))
        Dim rChart As String = txt_Chart.Text
        ' The type code comes back from the combo text, not from the row, so an unmatched type
        ' passes whatever the combo shows.
        Dim rYuhyung As String = Strings.Left(TypeComboBox.Text, 2)
        Dim rJinchal As String = Strings.Left(CStr(com_Jinchal.SelectedItem), 2)
        ' The date control is formatted as eight digits, year first.
        Dim rYmd As String = Format(DateInput.Value, "yyyyMMdd")

        JrSet(rChart, rYuhyung, rJinchal, rYmd, DbName, rSaup)
        KcRead(rYmd, rChart)


        frmNurseRecords.Environment_Setting(False, mUsrR, _sign.EMRSIGN, _sign.EMRSignFile, _sign.EMRSignAuto,
                                             com_nShift, Gan.Saup, "2", Gan.Chart, Gan.Suname, Gan.Yuhyung, Gan.Ymd, Gan.Jinchal, Gan.Sex, Gan.Nai, "", "", Gan.bsCode, Gan.Jumin)
        frmNurseRecords.mSearch()
        ' Returns the records area to its first tab after each patient load.
        sct_recordBack.SelectedTabIndex = 0
    End Sub

    ''' <summary>
    ''' Empties both result text boxes and calls frmHistory.mCancel.
    ''' </summary>
    Private Sub RtxtClear()
        ResultTextBox.Text = ""
        rtb_C02.Text = ""
        frmHistory.mCancel()
    End Sub

    ''' <summary>
    ''' Each tick reloads the lists through Outdg.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Outdg()
    End Sub

    ''' <summary>
    ''' Ignores tab changes until FormLoadChk is set. It then refreshes the lists and applies the
    ''' saved column layout for the newly selected tab.
    ''' </summary>
    Private Sub dgTabControl_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles dgTabControl.SelectedTabChanged
        If FormLoadChk = False Then Return

        ' btnJRchange is visible only on tab_Wedg, and the search label wording follows the same
        ' test.
        Dim chk = (e.NewTab Is tab_Wedg)
        btnJRchange.Visible = chk
        lblSearchDg.Text = String.Format("{0} 검색(수신자 명 혹은 차트번호)", If(chk, "대기자", "완료자"))

        If e.NewTab.Text = "Consult" Then
            lblSearchDg.Text = "Consult 검색(수신자 명 혹은 차트번호)"
        End If

        Dim n = dgTabControl.SelectedTabIndex

        Outdg()

        Application.DoEvents()

        ' Me(n) takes the tab index, so tab order must match the list indices used elsewhere.
        SettingLoad_SpreadColumnSetting(Me(n))

    End Sub

    ''' <summary>
    ''' A right-click on the corner cell opens CMS_Spread, and a right-click in the body opens
    ''' CMS_consult. Any other click, including a right-click on a column header, goes to the
    ''' header-filter branch.
    ''' </summary>
    Private Sub sprConsult_CellClick(sender As Object, e As CellClickEventArgs) Handles sprConsult.CellClick
        If e.Button = MouseButtons.Right AndAlso
            e.ColumnHeader = True AndAlso e.RowHeader = True Then
            CMS_Spread.Show(Cursor.Position)

        ElseIf e.Button = MouseButtons.Right AndAlso e.ColumnHeader = False Then
            CMS_consult.Show(MousePosition)
        Else

            ' Only clicks below the first header layout row act, since header row 1 holds the
            ' filter text.
            If e.ColumnHeader = True AndAlso e.ActualRowLayoutIndex > 0 Then
                Dim spr = Me.spr(2)

                ' Columns after 1 get a drop-down filter, and column 1 cycles a marker instead.
                If e.Column > 1 Then

                    modComSpread.SprHeader_Ctrl(Me(2), e.Column, cmbSearch2, Me(2).ActiveSheetIndex)
                    ' The width starts at 60 and grows to the widest value's width × 1.15 + 35. A
                    ' 100-pixel value gives 150.
                    cmbSearch2.DropDownWidth = 60
                    ' The Tag keeps the filter header cell for this column.
                    cmbSearch2.Tag = spr.ColumnHeader.Cells(1, e.Column)

                    ' The leading "" gives an empty choice. Contains keeps each trimmed value
                    ' once, and the list is sorted before it fills the combo.
                    Dim SearchItem As New List(Of String) From {""}


                    Dim Searchstr As String = Trim(spr.ColumnHeader.Cells(1, e.Column).Text)

                    For rowIndex As Integer = 0 To spr.RowCount - 1
                        Dim value As String = Trim(CStr(spr.Cells(rowIndex, e.Column).Value))

                        Dim w As Integer = CInt(TextRenderer.MeasureText(value, cmbSearch2.Font).Width * 1.15 + 35)

                        If w > cmbSearch2.DropDownWidth Then
                            cmbSearch2.DropDownWidth = w
                        End If

                        If SearchItem.Contains(value) = False Then
                            SearchItem.Add(value)
                        End If
                    Next

                    SearchItem.Sort()

                    cmbSearch2.Items.Clear()
                    cmbSearch2.Items.AddRange(SearchItem.ToArray)


                    ' Pre-fills the combo with the column's current filter text.
                    cmbSearch2.Text = Searchstr
                    cmbSearch2.Visible = True
                    cmbSearch2.Focus()

                ElseIf e.Column = 1 Then
                    ' Cycles "" → ▣ → □ → "". Any other text is written back unchanged to header
                    ' row 1.
                    Dim ts$ = Trim(spr.ColumnHeader.Cells(e.Row, e.Column).Text)
Sele:
                    If ts = "" Then
                        ts = "▣"
                    ElseIf ts = "▣" Then
                        ts = "□"
                    ElseIf ts = "□" Then
                        ts = ""
                    End If
                    spr.ColumnHeader.Cells(1, e.Column).Value = ts
                    ' SearchEvent re-applies the filters after the marker changes.
                    SearchEvent(e.Column, DirectCast(sender, FarPoint.Win.Spread.FpSpread))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same behaviour as sprConsult_CellClick, but the marker column is the one headed "보", found
    ''' by name rather than fixed at 1.
    ''' </summary>
    Private Sub sprOutdg1_CellClick(sender As Object, e As CellClickEventArgs) Handles sprOutdg1.CellClick

        If e.Button = MouseButtons.Right AndAlso
            e.ColumnHeader = True AndAlso e.RowHeader = True Then
            CMS_Spread.Show(Cursor.Position)

        ElseIf e.Button = MouseButtons.Right AndAlso e.ColumnHeader = False Then
            CMS_consult.Show(MousePosition)
        Else


            If e.ColumnHeader = True AndAlso e.ActualRowLayoutIndex > 0 Then
                Dim spr = Me.spr(1)

                ' Columns to the right of "보" get the drop-down filter.
                If e.Column > spr.Columns("보").Index Then

                    modComSpread.SprHeader_Ctrl(Me(1), e.Column, cmbSearch1, Me(1).ActiveSheetIndex)
                    cmbSearch1.DropDownWidth = 60
                    cmbSearch1.Tag = spr.ColumnHeader.Cells(1, e.Column)

                    Dim SearchItem As New List(Of String) From {""}

                    Dim Searchstr As String = Trim(spr.ColumnHeader.Cells(1, e.Column).Text)

                    For rowIndex As Integer = 0 To spr.RowCount - 1
                        Dim value As String = Trim(CStr(spr.Cells(rowIndex, e.Column).Value))
                        Dim w As Integer = CInt(TextRenderer.MeasureText(value, cmbSearch1.Font).Width * 1.15 + 35)

                        If w > cmbSearch1.DropDownWidth Then
                            cmbSearch1.DropDownWidth = w
                        End If

                        If SearchItem.Contains(value) = False Then
                            SearchItem.Add(value)
                        End If
                    Next

                    SearchItem.Sort()

                    cmbSearch1.Items.Clear()
                    cmbSearch1.Items.AddRange(SearchItem.ToArray)

                    cmbSearch1.Text = Searchstr
                    cmbSearch1.Visible = True
                    cmbSearch1.Focus()

                ElseIf e.Column = spr.Columns("보").Index Then
                    Dim ts$ = Trim(spr.ColumnHeader.Cells(e.Row, e.Column).Text)
Sele:
                    If ts = "" Then
                        ts = "▣"
                    ElseIf ts = "▣" Then
                        ts = "□"
                    ElseIf ts = "□" Then
                        ts = ""
                    End If
                    spr.ColumnHeader.Cells(1, e.Column).Value = ts
                    SearchEvent(e.Column, DirectCast(sender, FarPoint.Win.Spread.FpSpread))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' As on the other two lists, only the second header row filters. A plain cell click also
    ''' hides the filter combo.
    ''' </summary>
    Private Sub sprOutdg0_CellClick(sender As Object, e As CellClickEventArgs) Handles sprOutdg0.CellClick

        ' Works on the active sheet instead of going through Me.spr.
        Dim spr As SheetView = sprOutdg0.ActiveSheet

        If e.Button = MouseButtons.Right AndAlso
            e.ColumnHeader = True AndAlso e.RowHeader = True Then
            CMS_Spread.Show(Cursor.Position)

        ElseIf e.Button = MouseButtons.Right AndAlso e.ColumnHeader = False Then
            CMS_consult.Show(MousePosition)
        Else
            If e.ColumnHeader = True Then
                If e.Column > 1 Then
                    If e.ActualRowLayoutIndex > 0 Then
                        ' Unlike the other two lists, this passes 1 as the last argument to
                        ' SprHeader_Ctrl.
                        modComSpread.SprHeader_Ctrl(sprOutdg0, e.Column, cmbSearch, sprOutdg0.ActiveSheetIndex, 1)
                        cmbSearch.DropDownWidth = 60
                        cmbSearch.Tag = spr.ColumnHeader.Cells(1, e.Column)

                        Dim SearchItem As New List(Of String) From {""}

                        Dim Searchstr As String = Trim(spr.ColumnHeader.Cells(1, e.Column).Text)

                        For rowIndex As Integer = 0 To spr.RowCount - 1
                            Dim value As String = Trim(CStr(spr.Cells(rowIndex, e.Column).Value))

                            Dim w As Integer = CInt(TextRenderer.MeasureText(value, cmbSearch.Font).Width * 1.15 + 35)

                            If w > cmbSearch.DropDownWidth Then
                                cmbSearch.DropDownWidth = w
                            End If

                            If SearchItem.Contains(value) = False Then
                                SearchItem.Add(value)
                            End If
                        Next

                        SearchItem.Sort()

                        cmbSearch.Items.Clear()
                        cmbSearch.Items.AddRange(SearchItem.ToArray)

                        cmbSearch.Text = Searchstr
                        cmbSearch.Visible = True
                        cmbSearch.Focus()
                    End If
                ElseIf e.Column = 1 AndAlso e.ActualRowLayoutIndex > 0 Then
                    Dim ts$ = Trim(spr.ColumnHeader.Cells(e.Row, e.Column).Text)
Sele:
                    If ts = "" Then
                        ts = "▣"
                    ElseIf ts = "▣" Then
                        ts = "□"
                    ElseIf ts = "□" Then
                        ts = ""
                    End If
                    spr.ColumnHeader.Cells(1, e.Column).Value = ts
                    SearchEvent(e.Column, DirectCast(sender, FarPoint.Win.Spread.FpSpread))
                End If
            ElseIf e.ColumnHeader = False Then
                cmbSearch.Visible = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter ignores blank input, searches the list for the selected tab, and opens the found row
    ''' or shows a not-found message. Tab indexes above 2 do nothing.
    ''' </summary>
    Private Sub txtSearchDg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchDg.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If Trim(txtSearchDg.Text) = "" Then Exit Sub
                If IsNumeric(txtSearchDg.Text) Then
                    Dim str As String = txtSearchDg.Text

                    ' Numeric input is zero-padded to eight digits, so "123" becomes "00000123".
                    ' Val also rounds decimals, so "12.7" becomes "00000013".
                    txtSearchDg.Text = Format(Val(str), "00000000")
                End If

                If dgTabControl.SelectedTabIndex = 0 Then

                    If SearchDg(0) Then
                        sprOutdgCDC(0)
                    Else
                        Msg("해당환자가 존재하지 않습니다!!!", MessageBoxButtons.OK, 1, "")
                    End If

                ElseIf dgTabControl.SelectedTabIndex = 1 Then

                    If SearchDg(1) = True Then
                        sprOutdgCDC(1)
                    Else
                        Msg("해당환자가 존재하지 않습니다!!!", MessageBoxButtons.OK, 1, "")
                    End If

                ElseIf dgTabControl.SelectedTabIndex = 2 Then
                    If SearchDg(2) = True Then
                        sprOutdgCDC(2)
                    Else
                        Msg("해당환자가 존재하지 않습니다!!!", MessageBoxButtons.OK, 1, "")
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Same search as pressing Enter, but the text is not zero-padded first.
    ''' </summary>
    Private Sub btnSearchDg_Click(sender As Object, e As EventArgs) Handles btnSearchDg.Click
        If Trim(txtSearchDg.Text) = "" Then Exit Sub
        If dgTabControl.SelectedTabIndex = 0 Then

            If SearchDg(0) Then
                sprOutdgCDC(0)
            Else
                Msg("해당환자가 존재하지 않습니다!!!", MessageBoxButtons.OK, 1, "")
            End If

        ElseIf dgTabControl.SelectedTabIndex = 1 Then

            If SearchDg(1) = True Then
                sprOutdgCDC(1)
            Else
                Msg("해당환자가 존재하지 않습니다!!!", MessageBoxButtons.OK, 1, "")
            End If

        ElseIf dgTabControl.SelectedTabIndex = 2 Then
            If SearchDg(2) = True Then
                sprOutdgCDC(2)
            Else
                Msg("해당환자가 존재하지 않습니다!!!", MessageBoxButtons.OK, 1, "")
            End If
        End If

    End Sub
End Class
