' Builds the main form of the station: the constructor prepares the monthly and fixed database
' tables, calendar, images and layout, and wires the grid click handlers, after which the Load
' handler fills the title, shift and nurse combos, department check state and vital-sign grid
' headers, then starts the timer. The spreads and spr indexers map a grid number (0, 1, anything
' else) to sprOutdg0, sprOutdg1 or sprConsult, and most methods here pick their grid that way or
' by the selected tab. A column-choice panel is rebuilt from the string tags of the active grid's
' columns, and each checkbox shows or hides the column whose name matches its text. PrintGubunSave
' writes the checked names to one of three My.Settings collections, and ByungsilPrintGubunSet
' reads them back. When FOpenForm is 1, grid 0 is used whatever tab is selected.
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports cspModCommon.PrintCtl
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspCalculateStructure.clsCalculateStructure

Partial Public Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy
    Private clsOutStation As clsOutStation = New clsOutStation
    Private newstart As Boolean = False       '새로고침
    Public _chartTypeMap As New Dictionary(Of String, String)
    Private swtBtnClick As Boolean = False
    Private btnFormChk As Boolean = False
    Friend Special_Str As String = ""
    Friend Special_Rtf As String = ""
    Public PGNAME As String = "외래스테이션"
    Private FromEntry As Boolean = False                        '입원연계로 들어왔나, Private로 지정해서 아무데서나 사용 못하게
    Private DeptCode As String = "2"
    Private ChangeCal As Boolean = True

    ''' <summary>
    ''' The bound 31 gives 32 slots, indices 0 to 31, because a VB array declaration names the upper
    ''' index rather than the length.
    ''' </summary>
    Private DayLocations As CalendarCell() = New CalendarCell(31) {}
    Private EMRSignFile As String = ""
    Private EMRSignAuto As String = ""
    Private EMRDocSignAuto As String = ""

    Friend frmCalendar As New ComPublic.frmCalendar
    Friend frmHistory As New ComPublic.frmHistorys
    Friend frmJd_ib As New ComPublic.frmJdIb
    Friend frmNursecode As New ComPublic.frmNurseCode(0, True)

    ''' <summary>
    ''' These table-name fields start empty; Load copies JRTABLE into frmCalendar as it stands at
    ''' that moment, so any value it needs must be assigned before Load runs.
    ''' </summary>
    Private JRTABLE As String = ""
    Private JCTABLE As String = ""
    Private JSTABLE As String = ""
    Private JNTABLE As String = ""
    Private JYTABLE As String = ""
    Private JITABLE As String = ""
    Private KBTABLE As String = ""
    Private DDTABLE As String = ""
    Private SNTABLE As String = ""
    Private CHTABLE As String = ""
    Private LATABLE As String = ""
    Private SYTABLE As String = ""
    Private JITEM As String = ""
    Private SKTABLE As String = ""

    Private ClickChk As Boolean
    ''' <summary>
    ''' Set by the constructor to whether My.Settings.mycomset exists; Load uses it to decide how
    ''' chk_jrchkAll starts.
    ''' </summary>
    Private mysetdgChk As Boolean = False

    ''' <summary>
    ''' _sign is stored before InitializeComponent, so anything the designer code triggers can
    ''' already see the sign information.
    ''' </summary>
    Public Sub New(sign As clsSign.SignInfo)

        ' This call is required by the designer.
        _sign = sign
        InitializeComponent()
        ' Chks must be True for PrintGu_CheckedChanged to act on checkbox changes.
        Chks = True
        DateInput.Value = Date.Now
        ' The date is formatted as yyyyMMdd and only its first six characters (yyyyMM) are kept,
        ' so the jr table suffix changes once a month and every day of a month shares one table.
        Dim mfile As String = Strings.Left(sFormat(CDate(DateInput.Value), "yyyyMMdd"), 6)
        ' The template table is hjinryo when Hanbang is set, jinryo otherwise; unlike nso and
        ' nsologs below, no existence check precedes this call.
        Call TableCreate(myCon, If(Hanbang, "hjinryo", "jinryo"), WSREC.DBDir, "jr" & mfile)

        ' nso and nsologs are created only when TableExist reports them missing.
        If TableExist(myCon, "", WSREC.DBDir, "nso", False) = False Then
            TableCreate(myCon, "", WSREC.DBDir, "nso")
        End If

        If TableExist(myCon, "", WSREC.DBDir, "nsologs", False) = False Then
            TableCreate(myCon, "", WSREC.DBDir, "nsologs")
        End If

        ' The calendar is built for the date just put in DateInput, then resized to fit.
        Makecal_Dic(CalendarSpread.Sheets(0), DateInput.Value)
        sprCalResize()

        SpreadSetCursor(Me)
        Call clsOutStation.mycolor()

        ' Index 0 gives the minus image and 1 the plus image; both are kept in shared fields for
        ' later use.
        MinusImage = MakeImage(0)
        PlusImage = MakeImage(1)

        ' With no saved mycomset, every department is treated as selected by checking
        ' chk_jrchkAll.
        If My.Settings.mycomset Is Nothing Then
            mysetdgChk = False
            chk_jrchkAll.Checked = True
        Else
            mysetdgChk = True
        End If

        ' mylocationChk must be set before OSlayout below, which chooses between layoutReset and
        ' layoutNew from it.
        If My.Settings.myLSet Is Nothing Then
            mylocationChk = False
        Else
            mylocationChk = True
        End If


        Call OSlayout()

        sPnl_sForm.IsOpen = False

        dgTabControl.SelectedTabIndex = 0

        Call AddComponentItems()


        ' The dropdown gets one more row than it has items; for example, 3 items give 4 visible
        ' rows.
        Dim lCount As Integer
        lCount = Me.chkjin.Properties.Items.Count
        If lCount < 0 Then
            Me.chkjin.Properties.DropDownRows = 0
        Else
            Me.chkjin.Properties.DropDownRows = lCount + 1
        End If

        frmNurseRecords = New ComPublic.frmNurseRecords(1) With {.Dock = DockStyle.Fill}
        ' The second nurse-record control takes Val of WSREC.GanhoGubun, which is 0 when that text
        ' does not begin with a number.
        frmNurseRecords2 = New ComPublic.frmNurseRecords(Val(WSREC.GanhoGubun)) With {.Dock = DockStyle.Fill}

        ' spreads(0), spreads(1) and spreads(2) resolve to sprOutdg0, sprOutdg1 and sprConsult
        ' through the default indexer below.
        AddHandler spreads(0).CellClick, AddressOf HandleSpread0CellClick
        AddHandler spreads(1).CellClick, AddressOf HandleSpread1CellClick
        AddHandler spreads(2).CellClick, AddressOf HandleSpread1HeaderSortClick

    End Sub

    ''' <summary>
    ''' Marks every visible row of the chosen grid whose ChartStruct is not yet flagged as
    ''' fixed-form loaded, so a later call skips those rows.
    ''' </summary>
    Private Sub SetFixedFormData(Gubun As Integer)
        '화면에 그려져 있는 것들만 하자.
        Dim csList As List(Of ChartStruct) = GetDisplayChartStructList(spr(Gubun), Gubun)

        If csList.Count = 0 Then
            Exit Sub
        End If

        For Each cs As ChartStruct In csList
            Dim tagsCell As FarPoint.Win.Spread.Cell = spr(Gubun).Cells(cs.row, spr(Gubun).Columns("tags").Index)

            ' Rows whose tags cell has no Tag, or a Tag of another type, are left alone; the flag
            ' is set on a local copy, which is then stored back into Tag.
            If tagsCell.Tag?.GetType = GetType(ChartStruct) Then
                Dim _cs = CType(tagsCell.Tag, ChartStruct)
                _cs.isLoaded_FixedForm = True
                tagsCell.Tag = _cs
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns {first, last} row indices: the whole sheet when allDisplay is set, otherwise the
    ''' viewport's top and bottom rows, with the last clamped to RowCount - 1. An empty sheet yields
    ''' a last index of -1.
    ''' </summary>
    Private Function GetDisplayRows(allDisplay As Boolean, gubun As Integer) As Integer()
        Dim _start As Integer = If(allDisplay, 0, spreads(gubun).GetViewportTopRow(0))
        Dim _end As Integer = If(allDisplay, spreads(gubun).Sheets(0).RowCount - 1, spreads(gubun).GetViewportBottomRow(0))
        _end = If(_end >= spreads(gubun).Sheets(0).RowCount, spreads(gubun).Sheets(0).RowCount - 1, _end)
        Return {_start, _end}
    End Function
    ''' <summary>
    ''' A last index of -1 means the grid has no rows, so btnNew_Click_1 is run once and the range
    ''' is taken again; each returned ChartStruct has its row set to its sheet index, and rows
    ''' already flagged isLoaded_FixedForm are left out.
    ''' </summary>
    Private Function GetDisplayChartStructList(sv As FarPoint.Win.Spread.SheetView, gubun As Integer, Optional Alldisplay As Boolean = False) As List(Of ChartStruct)
        Dim display = New List(Of ChartStruct)
        Dim rows = GetDisplayRows(Alldisplay, gubun)

        If rows(1) = -1 Then
            btnNew_Click_1(btnNew, Nothing)
            rows = GetDisplayRows(Alldisplay, gubun)
        End If

        If rows(1) > -1 Then
            For i = rows(0) To rows(1)
                Dim cs As ChartStruct = CType(cspModComSpread.modComSpread.CellX(sv, i, "tags").Tag, ChartStruct)
                cs.row = i
                If cs.isLoaded_FixedForm = False Then
                    display.Add(cs)
                End If
            Next
        End If

        Return display
    End Function

    ''' <summary>
    ''' Default indexer: 0 gives sprOutdg0, 1 gives sprOutdg1 and any other value gives sprConsult;
    ''' the setter ignores its value.
    ''' </summary>
    Default Public Overloads Property spreads(gubun As Integer) As FarPoint.Win.Spread.FpSpread
        Get
            If gubun = 0 Then Return sprOutdg0
            If gubun = 1 Then Return sprOutdg1
            Return sprConsult
        End Get
        Set(value As FarPoint.Win.Spread.FpSpread)

        End Set
    End Property

    ''' <summary>
    ''' Same mapping as spreads, but returns the first sheet of each grid; assignments are ignored.
    ''' </summary>
    Public Overloads Property spr(gubun As Integer) As FarPoint.Win.Spread.SheetView
        Get
            If gubun = 0 Then Return sprOutdg0.Sheets(0)
            If gubun = 1 Then Return sprOutdg1.Sheets(0)
            Return sprConsult.Sheets(0)
        End Get
        Set(value As FarPoint.Win.Spread.SheetView)

        End Set
    End Property

    ''' <summary>
    ''' Restores the layout from saved location settings when they exist, otherwise applies the
    ''' reset layout.
    ''' </summary>
    Public Sub OSlayout()
        If mylocationChk = False Then
            layoutReset()
        Else
            layoutNew()
        End If
    End Sub

    ''' <summary>
    ''' Fills the shift list and preselects index 1, "D Day". The nurse combo gets the user's name
    ''' when there is one, or "ADMINISTRATOR" only when that is the user ID; otherwise it stays
    ''' empty with nothing selected.
    ''' </summary>
    Sub Main_Display()
        com_nShift.Items.Add("M Midnight")
        com_nShift.Items.Add("D Day")
        com_nShift.Items.Add("E Evening")
        com_nShift.Items.Add("N Night")
        com_nShift.SelectedIndex = 1

        If Not String.IsNullOrEmpty(mUsrR.Name) Then
            Call com_mNurse.Items.Add(mUsrR.Name)
            com_mNurse.SelectedIndex = 0
        Else
            If mUsrR.ID = "ADMINISTRATOR" Then
                Call com_mNurse.Items.Add("ADMINISTRATOR")
                com_mNurse.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the Hanbang prefix when that mode is on, followed by the user ID in brackets and the
    ''' user name.
    ''' </summary>
    Private Sub TitleSet()
        Me.Text = If(Hanbang, "한방", "") & "외래스테이션 [" & mUsrR.ID & "] " & mUsrR.Name
    End Sub

    ''' <summary>
    ''' Runs HistoryP and then BaseSetting; Load also calls BaseSetting itself.
    ''' </summary>
    Friend Sub firstsetting()
        Call HistoryP()

        Call BaseSetting()

    End Sub

    Private Sub frmOSMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' btnJRchange is shown only while tab_Wedg is selected; if neither tab is selected its
        ' visibility is left unchanged.
        If tab_Wedg.IsSelected Then
            btnJRchange.Visible = True
        ElseIf tab_WeEnd.IsSelected Then
            btnJRchange.Visible = False
        End If
        Call TitleSet()
        Call AddComponentItemsJinchalChange()
        Call Main_Display()

        ' The calendar's database name comes from element 1 of the SetSaupRecord result.
        frmCalendar.DBNAME = SetSaupRecord()(1).DBName
        frmCalendar.JRTABLE = JRTABLE
        Call ComBoxSet(Format(Schedule, "yyyyMMdd"))

        ' With saved department settings, the select-all box is checked when every department or
        ' no department is checked, because an empty selection is treated as all. For example,
        ' with sepKwa() = 5, counts of 5 or 0 check it and a count of 3 clears it.
        If mysetdgChk Then
            chk_jrchkAll.Checked = False
            Dim sumchk As Integer
            For i As Integer = 0 To chkjin.Properties.Items.Count - 1
                If chkjin.Properties.Items(i).CheckState = CheckState.Checked Then sumchk += 1
            Next


            If sumchk = sepKwa() Then
                chk_jrchkAll.Checked = True
            ElseIf sumchk = 0 Then
                chk_jrchkAll.Checked = True
            Else
                chk_jrchkAll.Checked = False
            End If
        Else
            chk_jrchkAll.Checked = True
        End If

        ' Writes 13 headers in a fixed order (date, time, KichoGum0 to KichoGum9, UserName) into
        ' columns 0 to 12 and stores the same trimmed text in each column's Tag.
        Dim sv As FarPoint.Win.Spread.SheetView = CbskSpread.Sheets(0)
        Dim colIndex As Integer
        For Each k As String In {"검사일자", "시간", WSREC.KichoGum0, WSREC.KichoGum1, WSREC.KichoGum2, WSREC.KichoGum3, WSREC.KichoGum4, WSREC.KichoGum5, WSREC.KichoGum6, WSREC.KichoGum7, WSREC.KichoGum8, WSREC.KichoGum9, "UserName"}
            sv.ColumnHeader.Cells(0, colIndex).Value = Trim(k)
            sv.Columns(colIndex).Tag = Trim(k)
            colIndex = colIndex + 1
        Next
        sv = Nothing

        ' The order is rich text cleared, then the Outdg grid filled, the timer started and
        ' BaseSetting run.
        Call RtxtClear()
        Call Outdg()
        Timer1.Start()
        Call BaseSetting()


        ' Saved column settings are applied to grid 0 only.
        SettingLoad_SpreadColumnSetting(Me.spreads(0), True)


        ' The login-log result is kept on mUsrR.plogAuto.
        mUsrR.plogAuto = LoginLogInsert(mUsrR, "외래스테이션")

        ' FormLoadChk is set last, so it turns True only after all the setup above has finished.
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Arguments 0 and 1 overwrite FOpenForm; any other value keeps its current value. The panel is
    ''' then rebuilt from the grid chosen by FOpenForm or the tab, and ByungsilPrintGubunSet
    ''' restores the saved choices onto it.
    ''' </summary>
    Private Sub MakeChkPrintGu(Optional FOpenForms As Integer = 0)
        If FOpenForms = 1 Then
            FOpenForm = 1
        ElseIf FOpenForms = 0 Then
            FOpenForm = 0
        End If

        flpnlPrintGu.Controls.Clear()

        If FOpenForm = 1 Then
            Call GetChkPrintGu(sprOutdg0.ActiveSheet)
        ElseIf dgTabControl.SelectedTabIndex = 0 Then
            Call GetChkPrintGu(sprOutdg0.ActiveSheet)
        ElseIf dgTabControl.SelectedTabIndex = 1 Then
            Call GetChkPrintGu(sprOutdg1.ActiveSheet)
        Else
            Call GetChkPrintGu(sprConsult.ActiveSheet)
        End If

        Application.DoEvents()

        Call ByungsilPrintGubunSet()
    End Sub


    ''' <summary>
    ''' Only columns whose Tag is a String get a checkbox, named and labelled with that tag. Each
    ''' starts checked, and its handler is attached only after that initial check, so creating the
    ''' box does not change any column.
    ''' </summary>
    Private Sub GetChkPrintGu(ByVal sv As FarPoint.Win.Spread.SheetView)

        For i As Integer = 0 To sv.ColumnCount - 1
            If TypeOf (sv.Columns(i).Tag) Is String Then
                Dim colnm As String = CType(sv.Columns(i).Tag, String)
                Dim chk As New DevComponents.DotNetBar.Controls.CheckBoxX With {.Name = colnm, .Text = colnm, .Checked = True, .TextColor = Drawing.Color.Blue}
                chk.AutoSize = True
                flpnlPrintGu.Controls.Add(chk)
                AddHandler chk.CheckedChanged, AddressOf PrintGu_CheckedChanged
                chk = Nothing
            End If
        Next
    End Sub


    ''' <summary>
    ''' Shows or hides the column named by the checkbox text in the grid chosen by FOpenForm or the
    ''' tab. It then checks the select-all box only if every box in the panel is checked; the scan
    ''' stops at the first unchecked box, and an empty panel leaves it cleared.
    ''' </summary>
    Private Sub PrintGu_CheckedChanged(sender As Object, e As EventArgs)
        If Chks Then
            Dim chk As DevComponents.DotNetBar.Controls.CheckBoxX = CType(sender, DevComponents.DotNetBar.Controls.CheckBoxX)
            If FOpenForm = 1 Then
                sprOutdg0.Sheets(0).Columns(chk.Text).Visible = chk.Checked
            ElseIf dgTabControl.SelectedTabIndex = 0 Then
                sprOutdg0.Sheets(0).Columns(chk.Text).Visible = chk.Checked
            ElseIf dgTabControl.SelectedTabIndex = 1 Then
                sprOutdg1.Sheets(0).Columns(chk.Text).Visible = chk.Checked
            Else
                sprConsult.Sheets(0).Columns(chk.Text).Visible = chk.Checked
            End If
            Dim mychk As Boolean

            For i As Integer = 0 To flpnlPrintGu.Controls.Count - 1
                If CType(flpnlPrintGu.Controls.Item(i), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False Then
                    mychk = False
                    Exit For
                Else
                    mychk = True
                End If
            Next
            If mychk Then
                chkPG_chkAll.Checked = True
            Else
                chkPG_chkAll.Checked = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only boxes whose state differs are changed; each change runs PrintGu_CheckedChanged, which
    ''' shows or hides the matching column and re-evaluates the select-all box.
    ''' </summary>
    Private Sub chkPG_chkAll_Click(sender As Object, e As EventArgs) Handles chkPG_chkAll.Click
        If chkPG_chkAll.Checked Then
            For i As Integer = 0 To flpnlPrintGu.Controls.Count - 1
                If CType(flpnlPrintGu.Controls.Item(i), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False Then _
                    CType(flpnlPrintGu.Controls.Item(i), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = True

            Next
        Else
            For i As Integer = 0 To flpnlPrintGu.Controls.Count - 1
                If CType(flpnlPrintGu.Controls.Item(i), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = True Then _
                    CType(flpnlPrintGu.Controls.Item(i), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False

            Next
        End If
    End Sub

    ''' <summary>
    ''' The message differs by FOpenForm, either the list for completed patients or the list for
    ''' waiting patients; both say the choice takes effect on the next login.
    ''' </summary>
    Private Sub btnPGsave_Click(sender As Object, e As EventArgs) Handles btnPGsave.Click
        Call PrintGubunSave()
        If FOpenForm = 0 Then
            Msg("완료자 목록을 저장하였습니다. 재접속 시 적용됩니다.!!", MessageBoxButtons.OK, 1, "")
        Else
            Msg("대기자 목록을 저장하였습니다. 재접속 시 적용됩니다.!!", MessageBoxButtons.OK, 1, "")
        End If
    End Sub
    Private Sub PrintGubunSave()
        ' Collects the text of every checked box in panel order. The target collection below is
        ' picked by the selected tab alone; FOpenForm is not consulted here.
        Dim chks As New List(Of String)
        For Each cnt As Control In flpnlPrintGu.Controls
            If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                If CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked Then
                    Dim chkstr As String = cnt.Text
                    chks.Add(chkstr)
                End If
            End If
        Next
        ' Tab 0 saves to byungsil_PrintGubun, tab 1 to byungsil_PrintGubun2 and the Consult tab to
        ' byungsil_PrintGubun3, the sets ByungsilPrintGubunSet reads back.
        ' The collection is replaced, not appended to, and Save persists it for the next login.
        If dgTabControl.SelectedTabIndex = 0 Then
            My.Settings.byungsil_PrintGubun = New Specialized.StringCollection()
            For i As Integer = 0 To chks.Count - 1
                My.Settings.byungsil_PrintGubun.Add(chks(i))
            Next
        ElseIf dgTabControl.SelectedTabIndex = 1 Then
            My.Settings.byungsil_PrintGubun2 = New Specialized.StringCollection()
            For i As Integer = 0 To chks.Count - 1
                My.Settings.byungsil_PrintGubun2.Add(chks(i))
            Next
        Else
            My.Settings.byungsil_PrintGubun3 = New Specialized.StringCollection()
            For i As Integer = 0 To chks.Count - 1
                My.Settings.byungsil_PrintGubun3.Add(chks(i))
            Next

        End If

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Hides the 구분 column in all three grids. It then picks a saved set and grid:
    ''' byungsil_PrintGubun with grid 0 when FOpenForm is 1 or tab 0 is selected,
    ''' byungsil_PrintGubun2 with grid 1 for tab 1, and byungsil_PrintGubun3 with sprConsult
    ''' otherwise. With no saved set, it checks the select-all box and leaves the boxes as built.
    ''' </summary>
    Private Sub ByungsilPrintGubunSet()
        sprOutdg0.Sheets(0).Columns("구분").Visible = False
        sprOutdg1.Sheets(0).Columns("구분").Visible = False
        sprConsult.Sheets(0).Columns("구분").Visible = False
        Dim sv As FarPoint.Win.Spread.SheetView
        If FOpenForm = 1 Then
            ' A new MySettings instance loads the persisted values, which PrintGubunSave keeps
            ' current by calling Save.
            Dim _my = New My.MySettings
            If _my.byungsil_PrintGubun Is Nothing Then
                chkPG_chkAll.Checked = True
                Exit Sub
            End If


            sv = sprOutdg0.Sheets(0)

            ' Every box is cleared and its column hidden first, so only saved names end up
            ' visible. While Chks is True, each change here also runs PrintGu_CheckedChanged.
            For Each cnt As Control In flpnlPrintGu.Controls
                If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                    CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False

                    Dim scol = sv.Columns.Item(cnt.Name)
                    If scol IsNot Nothing Then
                        scol.Visible = False
                    End If
                End If

            Next

            ' Saved names are looked up in the panel by control name, and names with no matching
            ' box are ignored. For example, saved {A, C} with boxes A, B and C leaves A and C
            ' checked and shown, and B hidden.
            For i As Integer = 0 To _my.byungsil_PrintGubun.Count - 1

                Dim chkstr As String = _my.byungsil_PrintGubun(i)

                Dim chk As DevComponents.DotNetBar.Controls.CheckBoxX = flpnlPrintGu.Controls(chkstr)

                If chk IsNot Nothing Then
                    chk.Checked = True
                    Dim scol = sv.Columns.Item(chk.Name)
                    If scol IsNot Nothing Then
                        scol.Visible = True
                    End If
                End If

            Next

            ' The select-all box ends checked only if no checkbox in the panel is left unchecked.
            Dim mychk As Boolean = True
            For Each cnt As Control In flpnlPrintGu.Controls
                If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                    If CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False Then
                        mychk = False
                        Exit For
                    End If
                End If

            Next

            chkPG_chkAll.Checked = mychk

            sv = Nothing
            Exit Sub

        ElseIf dgTabControl.SelectedTabIndex = 0 Then
            Dim _my = New My.MySettings
            If _my.byungsil_PrintGubun Is Nothing Then
                chkPG_chkAll.Checked = True
                Exit Sub
            End If
            sv = sprOutdg0.Sheets(0)

            For Each cnt As Control In flpnlPrintGu.Controls
                If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                    CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False

                    Dim scol = sv.Columns.Item(cnt.Name)
                    If scol IsNot Nothing Then
                        scol.Visible = False
                    End If
                End If

            Next

            For i As Integer = 0 To _my.byungsil_PrintGubun.Count - 1

                Dim chkstr As String = _my.byungsil_PrintGubun(i)

                Dim chk As DevComponents.DotNetBar.Controls.CheckBoxX = flpnlPrintGu.Controls(chkstr)

                If chk IsNot Nothing Then
                    chk.Checked = True
                    Dim scol = sv.Columns.Item(chk.Name)
                    If scol IsNot Nothing Then
                        scol.Visible = True
                    End If
                End If

            Next

            Dim mychk As Boolean = True
            For Each cnt As Control In flpnlPrintGu.Controls
                If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                    If CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False Then
                        mychk = False
                        Exit For
                    End If
                End If

            Next

            chkPG_chkAll.Checked = mychk

            sv = Nothing
            Exit Sub
        ElseIf dgTabControl.SelectedTabIndex = 1 Then
            Dim _my = New My.MySettings
            If _my.byungsil_PrintGubun2 Is Nothing Then
                chkPG_chkAll.Checked = True
                Exit Sub
            End If
            sv = sprOutdg1.Sheets(0)

            For Each cnt As Control In flpnlPrintGu.Controls
                If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                    CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False

                    Dim scol = sv.Columns.Item(cnt.Name)
                    If scol IsNot Nothing Then
                        scol.Visible = False
                    End If
                End If

            Next

            For i As Integer = 0 To _my.byungsil_PrintGubun2.Count - 1

                Dim chkstr As String = _my.byungsil_PrintGubun2(i)

                Dim chk As DevComponents.DotNetBar.Controls.CheckBoxX = flpnlPrintGu.Controls(chkstr)

                If chk IsNot Nothing Then
                    chk.Checked = True
                    Dim scol = sv.Columns.Item(chk.Name)
                    If scol IsNot Nothing Then
                        scol.Visible = True
                    End If
                End If

            Next

            Dim mychk As Boolean = True
            For Each cnt As Control In flpnlPrintGu.Controls
                If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                    If CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False Then
                        mychk = False
                        Exit For
                    End If
                End If

            Next

            chkPG_chkAll.Checked = mychk

            sv = Nothing
            Exit Sub
        Else
            Dim _my = New My.MySettings
            If _my.byungsil_PrintGubun3 Is Nothing Then
                chkPG_chkAll.Checked = True
                Exit Sub
            End If
            sv = sprConsult.Sheets(0)

            For Each cnt As Control In flpnlPrintGu.Controls
                If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                    CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False

                    Dim scol = sv.Columns.Item(cnt.Name)
                    If scol IsNot Nothing Then
                        scol.Visible = False
                    End If
                End If

            Next

            For i As Integer = 0 To _my.byungsil_PrintGubun3.Count - 1

                Dim chkstr As String = _my.byungsil_PrintGubun3(i)

                Dim chk As DevComponents.DotNetBar.Controls.CheckBoxX = flpnlPrintGu.Controls(chkstr)

                If chk IsNot Nothing Then
                    chk.Checked = True
                    Dim scol = sv.Columns.Item(chk.Name)
                    If scol IsNot Nothing Then
                        scol.Visible = True
                    End If
                End If

            Next

            ' The select-all state is recomputed the same way as in the other branches.
            Dim mychk As Boolean = True
            For Each cnt As Control In flpnlPrintGu.Controls
                If TypeOf cnt Is DevComponents.DotNetBar.Controls.CheckBoxX Then
                    If CType(cnt, DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False Then
                        mychk = False
                        Exit For
                    End If
                End If

            Next

            chkPG_chkAll.Checked = mychk

            sv = Nothing
            Exit Sub
        End If
    End Sub


End Class
