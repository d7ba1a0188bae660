<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMainBy

    'Windows Form 디자이너를 사용하는 데 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel8 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem8 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel7 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem7 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel6 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem6 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControl3 As DevComponents.DotNetBar.TabControl
    Friend WithEvents pnl_Back01 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl_calBack As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx21 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ExpandableSplitter2 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents ExpandableSplitter3 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents pnl_Chamgo As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ExpandableSplitter1 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents PanelEx7 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CalendarPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents pnl_Back02 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ExpandableSplitter4 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents pnl_Back03 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl_daegiBack As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ExpandableSplitter5 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents PanelEx9 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx8 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ExpandableSplitter6 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents pnl_kwaBack As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl_kichoLabBack As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx11 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx13 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents KwaSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprKwa_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCBSk_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PanelEx23 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx14 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx25 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx15 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx16 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnGichoLabSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents dgTabControl As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents sprOutdg0 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOutdg0_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tab_Wedg As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents sprOutdg1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOutdg1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tab_WeEnd As DevComponents.DotNetBar.TabItem
    Friend WithEvents PanelEx6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl_makeCal As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CalendarSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCal_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnToday As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnGraphShow As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 줄삭제ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ComboBoxItem1 As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ComboBoxItem2 As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents PanelEx28 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnJRchange As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lab_Chart As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblJinChange As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnNew As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line8 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line7 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnForm As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line5 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnEMRView As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line3 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnIbcurrent As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line2 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnLabResult As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnXrayResult As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line6 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnPtResult As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line4 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnReservation As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sPnl_sForm As DevComponents.DotNetBar.Controls.SlidePanel
    Friend WithEvents IPnl_sForm As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents btnEMRMake As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnEMRInsert As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnEMRScan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnEMRList As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tab01 As DevComponents.DotNetBar.TabItem
    Friend WithEvents pnlHistory As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnSearchDg As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblSearchDg As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSearchDg As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents com_nShift As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_mNurse As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents pnljiwonBtn As System.Windows.Forms.Panel
    Friend WithEvents pnlNurseRBack As System.Windows.Forms.Panel
    Friend WithEvents ExpandableSplitter7 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents PanelEx10 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx26 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx12 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblJinryo As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnOutdgSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkAllRelease As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlChamgo02 As System.Windows.Forms.Panel
    Friend WithEvents ExpandableSplitter8 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents pnlChamgo01 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuBar1 As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents btn_Font As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem12 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btn_Font_Undo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_Font_Cut As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_Font_Copy As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_Font_Paste As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_Font_All As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_Font_Save As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem13 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnChamgoSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ResultTextBox As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents sct_recordBack As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents stc_NurseRBackP As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents stcRtab02 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents stc_NurseRBack As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents stcRtab01 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnSBprint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line9 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Line10 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents btnSgrReservation As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CMS_consult As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Consultation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelEx17 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnColSetting As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlColSetting As System.Windows.Forms.Panel
    Friend WithEvents flpnlPrintGu As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnPGsave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkPG_chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSearch As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbSearch1 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents sbtnDisplaySave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tab_WeConsult As DevComponents.DotNetBar.TabItem
    Friend WithEvents sprConsult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprConsult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmbSearch2 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblJin As DevComponents.DotNetBar.LabelX
    Friend WithEvents ccb_chkjr As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkjin As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents sbtnScreenReset As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents CMS_Spread As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 열위치설정ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents splbtn As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents PnlTop As System.Windows.Forms.Panel
    Friend WithEvents ToolTipbtn As DevExpress.Utils.ToolTipController
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents chkbtnForm As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chkbtnEMRView As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chkbtnIbcurrent As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chkbtnLabResult As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chkbtnPtResult As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chkbtnXrayResult As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chkbtnReservation As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chkbtnSgrReservation As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents chkbtnSBprint As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents pnl_Top0 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SpnlTopBtn As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents btnTop종료 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTop설정 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTop취소 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTop_EMR뷰어 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTop_바코드출력 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTop_수술예약 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTop_예약 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTop_물리기록 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTop_검사결과 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTop_병실현황 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTop_방사결과 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTop_서식작성 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents EntityServerModeSource1 As DevExpress.Data.Linq.EntityServerModeSource
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PnlSetting As System.Windows.Forms.Panel
    Friend WithEvents btnDispalySave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnDispalyReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlTopLeft As System.Windows.Forms.Panel
    Friend WithEvents btnsettingEnd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX

#Region "변수"
    Private _sign As cspModCommon.clsSign.SignInfo

    Public Public_Main As Object
    Public mUsrR As cspVarSetup.clsVarSetup.userRecord
    Public Schedule As Date
    Public EMRSIGN As Integer

    Private StopLoading As Boolean
    Private FormLoadChk As Boolean
    Private PlusImage As Image
    Private MinusImage As Image
    Private Chks As Boolean
    Private FOpenForm As Integer
    Private firstColTagChk As Boolean
    Private mylocationChk As Boolean

    Private rtfText As DevComponents.DotNetBar.Controls.RichTextBoxEx

#End Region  '----------------------- 변수

#Region "프로퍼티"
#End Region '----------------------- 프로퍼티

#Region "기록지 관련 변수및 폼, 유저컨트롤을 선언 및 프로퍼티로 생성"

#End Region '-------- 기록지 관련 변수및 폼, 유저컨트롤을 선언 및 프로퍼티로 생성

#Region "구조체"

    Public ChartRecord As cspCalculateStructure.clsCalculateStructure.jrRecord '진료기록 구조체
    Public WJ As cspCalculateStructure.clsCalculateStructure.wjtRecord '퇴원자 구조체
    Public It As cspCalculateStructure.clsCalculateStructure.ittRecord '입원기록 구조체
    Private Gan As GanhoRecord
    Private ColTag As String
    Private ACindex As Integer
    Private isUpdating As Boolean
#End Region '--------------------------------- 구조체 선언

#Region "진료기록 관련 폼을 선언 및 프로퍼티 생성"

    Private _frmPrescription As New ComPublic.frmPrescriptions
    Public frmJiwonResult As ComPublic.frmJiwonResult
    Public frmNurseRecords As ComPublic.frmNurseRecords
    Public frmNurseRecords2 As ComPublic.frmNurseRecords
#End Region '--- 진료기록 관련 폼을 선언 및 프로퍼티 생성

End Class
