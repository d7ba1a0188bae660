Partial Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOSMain))
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx28 = New DevComponents.DotNetBar.PanelEx()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.lab_Chart = New DevComponents.DotNetBar.LabelX()
        Me.txt_Chart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TypeComboBox = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txt_Suname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSexAge = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblJin = New DevComponents.DotNetBar.LabelX()
        Me.chkjin = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.com_Jinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblJinChange = New DevComponents.DotNetBar.LabelX()
        Me.btnJRchange = New DevComponents.DotNetBar.ButtonX()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.pnl_Top0 = New DevComponents.DotNetBar.PanelEx()
        Me.SpnlTopBtn = New DevExpress.Utils.Layout.StackPanel()
        Me.btnTop종료 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTop취소 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTop설정 = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlTopLeft = New System.Windows.Forms.Panel()
        Me.btnTop_바코드출력 = New DevComponents.DotNetBar.ButtonX()
        Me.btnTop_수술예약 = New DevComponents.DotNetBar.ButtonX()
        Me.btnTop_예약 = New DevComponents.DotNetBar.ButtonX()
        Me.btnTop_방사결과 = New DevComponents.DotNetBar.ButtonX()
        Me.btnTop_물리기록 = New DevComponents.DotNetBar.ButtonX()
        Me.btnTop_검사결과 = New DevComponents.DotNetBar.ButtonX()
        Me.btnTop_병실현황 = New DevComponents.DotNetBar.ButtonX()
        Me.btnTop_EMR뷰어 = New DevComponents.DotNetBar.ButtonX()
        Me.btnTop_서식작성 = New DevComponents.DotNetBar.ButtonX()
        Me.lblJinryo = New DevComponents.DotNetBar.LabelX()
        Me.Line6 = New DevComponents.DotNetBar.Controls.Line()
        Me.PanelEx10 = New DevComponents.DotNetBar.PanelEx()
        Me.splbtn = New DevExpress.Utils.Layout.StackPanel()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.sbtnDisplaySave = New DevComponents.DotNetBar.ButtonItem()
        Me.sbtnScreenReset = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.chkbtnForm = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkbtnEMRView = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkbtnIbcurrent = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkbtnLabResult = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkbtnPtResult = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkbtnXrayResult = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkbtnReservation = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkbtnSgrReservation = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkbtnSBprint = New DevComponents.DotNetBar.CheckBoxItem()
        Me.btnNew = New DevComponents.DotNetBar.ButtonX()
        Me.btnSBprint = New DevComponents.DotNetBar.ButtonX()
        Me.btnSgrReservation = New DevComponents.DotNetBar.ButtonX()
        Me.btnReservation = New DevComponents.DotNetBar.ButtonX()
        Me.btnXrayResult = New DevComponents.DotNetBar.ButtonX()
        Me.btnPtResult = New DevComponents.DotNetBar.ButtonX()
        Me.btnLabResult = New DevComponents.DotNetBar.ButtonX()
        Me.btnIbcurrent = New DevComponents.DotNetBar.ButtonX()
        Me.btnEMRView = New DevComponents.DotNetBar.ButtonX()
        Me.btnForm = New DevComponents.DotNetBar.ButtonX()
        Me.btnOutdgSave = New DevComponents.DotNetBar.ButtonX()
        Me.Line9 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line4 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line8 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line7 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line10 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line5 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line3 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line2 = New DevComponents.DotNetBar.Controls.Line()
        Me.ccb_chkjr = New PresentationControls.CheckBoxComboBox()
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel8 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem8 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControl3 = New DevComponents.DotNetBar.TabControl()
        Me.pnl_Back01 = New DevComponents.DotNetBar.PanelEx()
        Me.pnlHistory = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx7 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.ExpandableSplitter3 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.pnl_Chamgo = New DevComponents.DotNetBar.PanelEx()
        Me.pnlChamgo02 = New System.Windows.Forms.Panel()
        Me.ContextMenuBar1 = New DevComponents.DotNetBar.ContextMenuBar()
        Me.btn_Font = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.com_Font = New DevComponents.DotNetBar.ComboBoxItem()
        Me.com_FontSize = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.btn_FontBold = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_FontItalic = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Underline = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_FontStrike = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_TextColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.LabelItem12 = New DevComponents.DotNetBar.LabelItem()
        Me.btn_Font_Undo = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Font_Cut = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Font_Copy = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Font_Paste = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Font_All = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_Font_Save = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem13 = New DevComponents.DotNetBar.LabelItem()
        Me.rtb_C02 = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.btnChamgoSave = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.ExpandableSplitter8 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.pnlChamgo01 = New System.Windows.Forms.Panel()
        Me.ResultTextBox = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.ExpandableSplitter1 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.pnl_calBack = New DevComponents.DotNetBar.PanelEx()
        Me.CalendarPanel = New DevComponents.DotNetBar.PanelEx()
        Me.pnl_makeCal = New DevComponents.DotNetBar.PanelEx()
        Me.CalendarSpread = New FarPoint.Win.Spread.FpSpread()
        Me.sprCal_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.btnToday = New DevComponents.DotNetBar.ButtonX()
        Me.DateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.PanelEx21 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx25 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx26 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkAllRelease = New DevComponents.DotNetBar.ButtonX()
        Me.chk_jrchkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.tab01 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ExpandableSplitter2 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.pnl_Back02 = New DevComponents.DotNetBar.PanelEx()
        Me.pnl_kichoLabBack = New DevComponents.DotNetBar.PanelEx()
        Me.CbskSpread = New FarPoint.Win.Spread.FpSpread()
        Me.sprCBSk_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx15 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx13 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnGraphShow = New DevComponents.DotNetBar.ButtonX()
        Me.btnGichoLabSave = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.ExpandableSplitter6 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.pnl_kwaBack = New DevComponents.DotNetBar.PanelEx()
        Me.KwaSpread = New FarPoint.Win.Spread.FpSpread()
        Me.sprKwa_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx11 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.ExpandableSplitter5 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.pnl_daegiBack = New DevComponents.DotNetBar.PanelEx()
        Me.dgTabControl = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.pnlColSetting = New System.Windows.Forms.Panel()
        Me.flpnlPrintGu = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnPGsave = New DevComponents.DotNetBar.ButtonX()
        Me.chkPG_chkAll = New System.Windows.Forms.CheckBox()
        Me.cmbSearch = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.sprOutdg0 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOutdg0_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tab_Wedg = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.cmbSearch1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.sprOutdg1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprOutdg1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tab_WeEnd = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        Me.cmbSearch2 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.sprConsult = New FarPoint.Win.Spread.FpSpread()
        Me.sprConsult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tab_WeConsult = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx17 = New DevComponents.DotNetBar.PanelEx()
        Me.btnColSetting = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx9 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.lblSearchDg = New DevComponents.DotNetBar.LabelX()
        Me.txtSearchDg = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnSearchDg = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx8 = New DevComponents.DotNetBar.PanelEx()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.줄삭제ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS_consult = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Consultation = New System.Windows.Forms.ToolStripMenuItem()
        Me.Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpandableSplitter4 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.pnl_Back03 = New DevComponents.DotNetBar.PanelEx()
        Me.pnlNurseRBack = New System.Windows.Forms.Panel()
        Me.sct_recordBack = New DevComponents.DotNetBar.SuperTabControl()
        Me.stc_NurseRBack = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stcRtab01 = New DevComponents.DotNetBar.SuperTabItem()
        Me.stc_NurseRBackP = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.stcRtab02 = New DevComponents.DotNetBar.SuperTabItem()
        Me.ExpandableSplitter7 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.pnljiwonBtn = New System.Windows.Forms.Panel()
        Me.PnlSetting = New System.Windows.Forms.Panel()
        Me.btnsettingEnd = New DevComponents.DotNetBar.ButtonX()
        Me.btnDispalyReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDispalySave = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx23 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.com_nShift = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.com_mNurse = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx14 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx16 = New DevComponents.DotNetBar.PanelEx()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.ComboBoxItem1 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.ComboBoxItem2 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.sPnl_sForm = New DevComponents.DotNetBar.Controls.SlidePanel()
        Me.IPnl_sForm = New DevComponents.DotNetBar.ItemPanel()
        Me.btnEMRMake = New DevComponents.DotNetBar.ButtonItem()
        Me.btnEMRInsert = New DevComponents.DotNetBar.ButtonItem()
        Me.btnEMRScan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnEMRList = New DevComponents.DotNetBar.ButtonItem()
        Me.PanelEx12 = New DevComponents.DotNetBar.PanelEx()
        Me.CMS_Spread = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.열위치설정ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTipbtn = New DevExpress.Utils.ToolTipController(Me.components)
        Me.EntityServerModeSource1 = New DevExpress.Data.Linq.EntityServerModeSource()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtHp = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtBirth = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx4.SuspendLayout()
        Me.PanelEx28.SuspendLayout()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.chkjin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnl_Top0.SuspendLayout()
        CType(Me.SpnlTopBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpnlTopBtn.SuspendLayout()
        Me.pnlTopLeft.SuspendLayout()
        CType(Me.splbtn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splbtn.SuspendLayout()
        CType(Me.TabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.pnl_Back01.SuspendLayout()
        Me.PanelEx7.SuspendLayout()
        Me.pnl_Chamgo.SuspendLayout()
        Me.pnlChamgo02.SuspendLayout()
        CType(Me.ContextMenuBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        Me.pnlChamgo01.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.pnl_calBack.SuspendLayout()
        Me.CalendarPanel.SuspendLayout()
        Me.pnl_makeCal.SuspendLayout()
        CType(Me.CalendarSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCal_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx6.SuspendLayout()
        CType(Me.DateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx21.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnl_Back02.SuspendLayout()
        Me.pnl_kichoLabBack.SuspendLayout()
        CType(Me.CbskSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCBSk_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx13.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnl_kwaBack.SuspendLayout()
        CType(Me.KwaSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKwa_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx11.SuspendLayout()
        Me.pnl_daegiBack.SuspendLayout()
        CType(Me.dgTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dgTabControl.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.pnlColSetting.SuspendLayout()
        Me.flpnlPrintGu.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.sprOutdg0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOutdg0_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        CType(Me.sprOutdg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOutdg1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel5.SuspendLayout()
        CType(Me.sprConsult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprConsult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx17.SuspendLayout()
        Me.PanelEx9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.CMS_consult.SuspendLayout()
        Me.pnl_Back03.SuspendLayout()
        Me.pnlNurseRBack.SuspendLayout()
        CType(Me.sct_recordBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sct_recordBack.SuspendLayout()
        Me.pnljiwonBtn.SuspendLayout()
        Me.PnlSetting.SuspendLayout()
        Me.PanelEx23.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.sPnl_sForm.SuspendLayout()
        Me.CMS_Spread.SuspendLayout()
        CType(Me.EntityServerModeSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "진 행 자"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(891, 542)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Bottom Or DevComponents.DotNetBar.eBorderSide.Left) _
            Or DevComponents.DotNetBar.eBorderSide.Right), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 9
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx4.Controls.Add(Me.PanelEx28)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx4.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(1904, 64)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 268
        '
        'PanelEx28
        '
        Me.PanelEx28.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx28.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx28.Controls.Add(Me.StackPanel1)
        Me.PanelEx28.Controls.Add(Me.Panel6)
        Me.PanelEx28.Controls.Add(Me.Line6)
        Me.PanelEx28.Controls.Add(Me.PanelEx10)
        Me.PanelEx28.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx28.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx28.Name = "PanelEx28"
        Me.PanelEx28.Size = New System.Drawing.Size(1904, 64)
        Me.PanelEx28.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx28.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx28.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx28.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx28.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx28.Style.GradientAngle = 90
        Me.PanelEx28.TabIndex = 325
        '
        'StackPanel1
        '
        Me.StackPanel1.Controls.Add(Me.lab_Chart)
        Me.StackPanel1.Controls.Add(Me.txt_Chart)
        Me.StackPanel1.Controls.Add(Me.TypeComboBox)
        Me.StackPanel1.Controls.Add(Me.LabelX7)
        Me.StackPanel1.Controls.Add(Me.txt_Suname)
        Me.StackPanel1.Controls.Add(Me.txtSexAge)
        Me.StackPanel1.Controls.Add(Me.lblJin)
        Me.StackPanel1.Controls.Add(Me.chkjin)
        Me.StackPanel1.Controls.Add(Me.PnlTop)
        Me.StackPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StackPanel1.Location = New System.Drawing.Point(7, 31)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(1897, 32)
        Me.StackPanel1.TabIndex = 481
        '
        'lab_Chart
        '
        Me.lab_Chart.BackColor = System.Drawing.Color.Transparent
        Me.lab_Chart.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_Chart.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lab_Chart.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lab_Chart.Location = New System.Drawing.Point(3, 5)
        Me.lab_Chart.Name = "lab_Chart"
        Me.lab_Chart.Size = New System.Drawing.Size(68, 22)
        Me.lab_Chart.Symbol = ChrW(&HF0DA)
        Me.lab_Chart.SymbolSize = 10.0!
        Me.lab_Chart.TabIndex = 322
        Me.lab_Chart.Text = "차트번호"
        '
        'txt_Chart
        '
        Me.txt_Chart.BackColor = System.Drawing.Color.White
        Me.txt_Chart.Border.Class = "TextBoxBorder"
        Me.txt_Chart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Chart.FocusHighlightColor = System.Drawing.Color.White
        Me.txt_Chart.Font = New System.Drawing.Font("돋움", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_Chart.Location = New System.Drawing.Point(77, 4)
        Me.txt_Chart.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txt_Chart.Name = "txt_Chart"
        Me.txt_Chart.PreventEnterBeep = True
        Me.txt_Chart.ReadOnly = True
        Me.txt_Chart.Size = New System.Drawing.Size(73, 23)
        Me.txt_Chart.TabIndex = 319
        Me.txt_Chart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TypeComboBox
        '
        Me.TypeComboBox.DisplayMember = "Text"
        Me.TypeComboBox.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.TypeComboBox.DropDownWidth = 70
        Me.TypeComboBox.Enabled = False
        Me.TypeComboBox.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.ItemHeight = 16
        Me.TypeComboBox.Location = New System.Drawing.Point(153, 5)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(81, 22)
        Me.TypeComboBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.TypeComboBox.TabIndex = 320
        Me.TypeComboBox.WatermarkColor = System.Drawing.Color.White
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX7.Location = New System.Drawing.Point(240, 5)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(79, 22)
        Me.LabelX7.Symbol = ChrW(&HF0DA)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 323
        Me.LabelX7.Text = "수진자명"
        '
        'txt_Suname
        '
        Me.txt_Suname.BackColor = System.Drawing.Color.White
        Me.txt_Suname.Border.Class = "TextBoxBorder"
        Me.txt_Suname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Suname.FocusHighlightColor = System.Drawing.Color.White
        Me.txt_Suname.Font = New System.Drawing.Font("돋움", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_Suname.Location = New System.Drawing.Point(325, 4)
        Me.txt_Suname.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txt_Suname.Name = "txt_Suname"
        Me.txt_Suname.PreventEnterBeep = True
        Me.txt_Suname.ReadOnly = True
        Me.txt_Suname.Size = New System.Drawing.Size(73, 23)
        Me.txt_Suname.TabIndex = 324
        Me.txt_Suname.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSexAge
        '
        Me.txtSexAge.BackColor = System.Drawing.Color.White
        Me.txtSexAge.Border.Class = "TextBoxBorder"
        Me.txtSexAge.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSexAge.Font = New System.Drawing.Font("돋움", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtSexAge.Location = New System.Drawing.Point(401, 4)
        Me.txtSexAge.Name = "txtSexAge"
        Me.txtSexAge.PreventEnterBeep = True
        Me.txtSexAge.ReadOnly = True
        Me.txtSexAge.Size = New System.Drawing.Size(48, 23)
        Me.txtSexAge.TabIndex = 325
        Me.txtSexAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblJin
        '
        Me.lblJin.BackColor = System.Drawing.Color.Transparent
        Me.lblJin.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblJin.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblJin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblJin.Location = New System.Drawing.Point(455, 5)
        Me.lblJin.Name = "lblJin"
        Me.lblJin.Size = New System.Drawing.Size(59, 22)
        Me.lblJin.Symbol = ChrW(&HF0DA)
        Me.lblJin.SymbolSize = 10.0!
        Me.lblJin.TabIndex = 321
        Me.lblJin.Text = "진료실"
        '
        'chkjin
        '
        Me.chkjin.EditValue = ""
        Me.chkjin.Location = New System.Drawing.Point(520, 7)
        Me.chkjin.Name = "chkjin"
        Me.chkjin.Properties.AllowMultiSelect = True
        Me.chkjin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.chkjin.Properties.DropDownRows = 1
        Me.chkjin.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.chkjin.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.chkjin.Properties.SelectAllItemCaption = "00  전체"
        Me.chkjin.Size = New System.Drawing.Size(165, 18)
        SuperToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipItem1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ToolTipItem1.Appearance.BackColor2 = System.Drawing.Color.White
        ToolTipItem1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ToolTipItem1.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        ToolTipItem1.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        ToolTipItem1.Appearance.ForeColor = System.Drawing.Color.Black
        ToolTipItem1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        ToolTipItem1.Appearance.Options.UseBackColor = True
        ToolTipItem1.Appearance.Options.UseBorderColor = True
        ToolTipItem1.Appearance.Options.UseFont = True
        ToolTipItem1.Appearance.Options.UseForeColor = True
        ToolTipItem1.ImageOptions.SvgImage = My.Resources.Resources.bo_employee
        ToolTipItem1.Text = vbCrLf & "진료실 "
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.chkjin.SuperTip = SuperToolTip1
        Me.chkjin.TabIndex = 477
        Me.chkjin.ToolTipAnchor = DevExpress.Utils.ToolTipAnchor.Cursor
        Me.chkjin.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'PnlTop
        '
        Me.PnlTop.Controls.Add(Me.txtBirth)
        Me.PnlTop.Controls.Add(Me.LabelX12)
        Me.PnlTop.Controls.Add(Me.txtHp)
        Me.PnlTop.Controls.Add(Me.LabelX11)
        Me.PnlTop.Controls.Add(Me.Panel5)
        Me.PnlTop.Location = New System.Drawing.Point(691, -2)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(1137, 36)
        Me.PnlTop.TabIndex = 485
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.com_Jinchal)
        Me.Panel5.Controls.Add(Me.lblJinChange)
        Me.Panel5.Controls.Add(Me.btnJRchange)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(289, 36)
        Me.Panel5.TabIndex = 479
        '
        'com_Jinchal
        '
        Me.com_Jinchal.DisplayMember = "text"
        Me.com_Jinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Jinchal.DropDownHeight = 200
        Me.com_Jinchal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Jinchal.DropDownWidth = 100
        Me.com_Jinchal.FormattingEnabled = True
        Me.com_Jinchal.IntegralHeight = False
        Me.com_Jinchal.ItemHeight = 16
        Me.com_Jinchal.Location = New System.Drawing.Point(94, 6)
        Me.com_Jinchal.Name = "com_Jinchal"
        Me.com_Jinchal.Size = New System.Drawing.Size(97, 22)
        Me.com_Jinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_Jinchal.TabIndex = 318
        '
        'lblJinChange
        '
        Me.lblJinChange.BackColor = System.Drawing.Color.Transparent
        Me.lblJinChange.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblJinChange.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblJinChange.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblJinChange.Location = New System.Drawing.Point(3, 7)
        Me.lblJinChange.Name = "lblJinChange"
        Me.lblJinChange.Size = New System.Drawing.Size(95, 22)
        Me.lblJinChange.Symbol = ChrW(&HF0DA)
        Me.lblJinChange.SymbolSize = 10.0!
        Me.lblJinChange.TabIndex = 321
        Me.lblJinChange.Text = "진료실 변경"
        '
        'btnJRchange
        '
        Me.btnJRchange.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnJRchange.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnJRchange.Location = New System.Drawing.Point(197, 6)
        Me.btnJRchange.Name = "btnJRchange"
        Me.btnJRchange.Size = New System.Drawing.Size(75, 23)
        Me.btnJRchange.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnJRchange.TabIndex = 326
        Me.btnJRchange.Text = "진료실변경"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.pnl_Top0)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(7, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1897, 31)
        Me.Panel6.TabIndex = 489
        '
        'pnl_Top0
        '
        Me.pnl_Top0.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Top0.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnl_Top0.Controls.Add(Me.SpnlTopBtn)
        Me.pnl_Top0.Controls.Add(Me.pnlTopLeft)
        Me.pnl_Top0.Controls.Add(Me.lblJinryo)
        Me.pnl_Top0.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Top0.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Top0.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Top0.Name = "pnl_Top0"
        Me.pnl_Top0.Size = New System.Drawing.Size(1897, 30)
        Me.pnl_Top0.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Top0.Style.BackColor1.Color = System.Drawing.SystemColors.ControlLightLight
        Me.pnl_Top0.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Top0.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Top0.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnl_Top0.Style.GradientAngle = 90
        Me.pnl_Top0.TabIndex = 478
        '
        'SpnlTopBtn
        '
        Me.SpnlTopBtn.AutoSize = True
        Me.SpnlTopBtn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SpnlTopBtn.Controls.Add(Me.btnTop종료)
        Me.SpnlTopBtn.Controls.Add(Me.btnTop취소)
        Me.SpnlTopBtn.Controls.Add(Me.btnTop설정)
        Me.SpnlTopBtn.Dock = System.Windows.Forms.DockStyle.Right
        Me.SpnlTopBtn.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.RightToLeft
        Me.SpnlTopBtn.Location = New System.Drawing.Point(1717, 0)
        Me.SpnlTopBtn.Name = "SpnlTopBtn"
        Me.SpnlTopBtn.Size = New System.Drawing.Size(180, 30)
        Me.SpnlTopBtn.TabIndex = 0
        '
        'btnTop종료
        '
        Me.btnTop종료.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnTop종료.Appearance.Options.UseForeColor = True
        Me.btnTop종료.ImageOptions.Image = CType(resources.GetObject("btnTop종료.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTop종료.Location = New System.Drawing.Point(120, 1)
        Me.btnTop종료.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTop종료.Name = "btnTop종료"
        Me.btnTop종료.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnTop종료.Size = New System.Drawing.Size(60, 28)
        Me.btnTop종료.TabIndex = 351
        Me.btnTop종료.Text = "종료"
        '
        'btnTop취소
        '
        Me.btnTop취소.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnTop취소.Appearance.Options.UseForeColor = True
        Me.btnTop취소.ImageOptions.Image = CType(resources.GetObject("btnTop취소.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTop취소.Location = New System.Drawing.Point(60, 1)
        Me.btnTop취소.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTop취소.Name = "btnTop취소"
        Me.btnTop취소.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnTop취소.Size = New System.Drawing.Size(60, 28)
        Me.btnTop취소.TabIndex = 344
        Me.btnTop취소.Text = "취소"
        '
        'btnTop설정
        '
        Me.btnTop설정.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnTop설정.Appearance.Options.UseForeColor = True
        Me.btnTop설정.ImageOptions.Image = CType(resources.GetObject("btnTop설정.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTop설정.Location = New System.Drawing.Point(0, 1)
        Me.btnTop설정.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTop설정.Name = "btnTop설정"
        Me.btnTop설정.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnTop설정.Size = New System.Drawing.Size(60, 28)
        Me.btnTop설정.TabIndex = 349
        Me.btnTop설정.Text = "설정"
        '
        'pnlTopLeft
        '
        Me.pnlTopLeft.Controls.Add(Me.btnTop_바코드출력)
        Me.pnlTopLeft.Controls.Add(Me.btnTop_수술예약)
        Me.pnlTopLeft.Controls.Add(Me.btnTop_예약)
        Me.pnlTopLeft.Controls.Add(Me.btnTop_방사결과)
        Me.pnlTopLeft.Controls.Add(Me.btnTop_물리기록)
        Me.pnlTopLeft.Controls.Add(Me.btnTop_검사결과)
        Me.pnlTopLeft.Controls.Add(Me.btnTop_병실현황)
        Me.pnlTopLeft.Controls.Add(Me.btnTop_EMR뷰어)
        Me.pnlTopLeft.Controls.Add(Me.btnTop_서식작성)
        Me.pnlTopLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopLeft.Name = "pnlTopLeft"
        Me.pnlTopLeft.Size = New System.Drawing.Size(1897, 30)
        Me.pnlTopLeft.TabIndex = 458
        '
        'btnTop_바코드출력
        '
        Me.btnTop_바코드출력.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_바코드출력.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTop_바코드출력.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_바코드출력.Location = New System.Drawing.Point(436, 0)
        Me.btnTop_바코드출력.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_바코드출력.Name = "btnTop_바코드출력"
        Me.btnTop_바코드출력.Size = New System.Drawing.Size(78, 30)
        Me.btnTop_바코드출력.TabIndex = 330
        Me.btnTop_바코드출력.Text = "바코드 출력"
        Me.btnTop_바코드출력.TextColor = System.Drawing.Color.Black
        '
        'btnTop_수술예약
        '
        Me.btnTop_수술예약.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_수술예약.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTop_수술예약.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_수술예약.Location = New System.Drawing.Point(381, 0)
        Me.btnTop_수술예약.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_수술예약.Name = "btnTop_수술예약"
        Me.btnTop_수술예약.Size = New System.Drawing.Size(55, 30)
        Me.btnTop_수술예약.TabIndex = 319
        Me.btnTop_수술예약.Text = "수술예약"
        Me.btnTop_수술예약.TextColor = System.Drawing.Color.Black
        '
        'btnTop_예약
        '
        Me.btnTop_예약.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_예약.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTop_예약.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_예약.Location = New System.Drawing.Point(348, 0)
        Me.btnTop_예약.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_예약.Name = "btnTop_예약"
        Me.btnTop_예약.Size = New System.Drawing.Size(33, 30)
        Me.btnTop_예약.TabIndex = 313
        Me.btnTop_예약.Text = "예약"
        Me.btnTop_예약.TextColor = System.Drawing.Color.Black
        '
        'btnTop_방사결과
        '
        Me.btnTop_방사결과.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_방사결과.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTop_방사결과.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_방사결과.Location = New System.Drawing.Point(290, 0)
        Me.btnTop_방사결과.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_방사결과.Name = "btnTop_방사결과"
        Me.btnTop_방사결과.Size = New System.Drawing.Size(58, 30)
        Me.btnTop_방사결과.TabIndex = 309
        Me.btnTop_방사결과.Text = "방사결과"
        Me.btnTop_방사결과.TextColor = System.Drawing.Color.Black
        '
        'btnTop_물리기록
        '
        Me.btnTop_물리기록.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_물리기록.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTop_물리기록.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_물리기록.Location = New System.Drawing.Point(232, 0)
        Me.btnTop_물리기록.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_물리기록.Name = "btnTop_물리기록"
        Me.btnTop_물리기록.Size = New System.Drawing.Size(58, 30)
        Me.btnTop_물리기록.TabIndex = 312
        Me.btnTop_물리기록.Text = "물리기록"
        Me.btnTop_물리기록.TextColor = System.Drawing.Color.Black
        '
        'btnTop_검사결과
        '
        Me.btnTop_검사결과.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_검사결과.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTop_검사결과.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_검사결과.Location = New System.Drawing.Point(174, 0)
        Me.btnTop_검사결과.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_검사결과.Name = "btnTop_검사결과"
        Me.btnTop_검사결과.Size = New System.Drawing.Size(58, 30)
        Me.btnTop_검사결과.TabIndex = 311
        Me.btnTop_검사결과.Text = "검사결과"
        Me.btnTop_검사결과.TextColor = System.Drawing.Color.Black
        '
        'btnTop_병실현황
        '
        Me.btnTop_병실현황.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_병실현황.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTop_병실현황.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_병실현황.Location = New System.Drawing.Point(116, 0)
        Me.btnTop_병실현황.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_병실현황.Name = "btnTop_병실현황"
        Me.btnTop_병실현황.Size = New System.Drawing.Size(58, 30)
        Me.btnTop_병실현황.TabIndex = 310
        Me.btnTop_병실현황.Text = "병실현황"
        Me.btnTop_병실현황.TextColor = System.Drawing.Color.Black
        '
        'btnTop_EMR뷰어
        '
        Me.btnTop_EMR뷰어.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_EMR뷰어.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTop_EMR뷰어.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_EMR뷰어.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.btnTop_EMR뷰어.Location = New System.Drawing.Point(58, 0)
        Me.btnTop_EMR뷰어.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_EMR뷰어.Name = "btnTop_EMR뷰어"
        Me.btnTop_EMR뷰어.Size = New System.Drawing.Size(58, 30)
        Me.btnTop_EMR뷰어.SymbolColor = System.Drawing.Color.RoyalBlue
        Me.btnTop_EMR뷰어.SymbolSize = 13.0!
        Me.InitializeNotePanel()
        Me.InitializeCalendarPanel()
        Me.InitializeVitalsAndCounts()
        Me.InitializePatientLists()
        Me.InitializeConsultAndNurse()
        Me.InitializeFormsMenu()
    End Sub

End Class
