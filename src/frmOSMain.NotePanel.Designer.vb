Partial Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeNotePanel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOSMain))
        Dim CheckBoxProperties1 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
        Me.btnTop_EMR뷰어.TabIndex = 337
        Me.btnTop_EMR뷰어.Text = "EMR뷰어"
        Me.btnTop_EMR뷰어.TextColor = System.Drawing.Color.Black
        Me.btnTop_서식작성.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTop_서식작성.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnTop_서식작성.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTop_서식작성.Location = New System.Drawing.Point(0, 0)
        Me.btnTop_서식작성.Margin = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.btnTop_서식작성.Name = "btnTop_서식작성"
        Me.btnTop_서식작성.Size = New System.Drawing.Size(58, 30)
        Me.btnTop_서식작성.TabIndex = 308
        Me.btnTop_서식작성.Text = "서식작성"
        Me.btnTop_서식작성.TextColor = System.Drawing.Color.Black
        '
        'lblJinryo
        '
        Me.lblJinryo.BackColor = System.Drawing.Color.Transparent
        Me.lblJinryo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblJinryo.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblJinryo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblJinryo.Location = New System.Drawing.Point(537, 3)
        Me.lblJinryo.Name = "lblJinryo"
        Me.lblJinryo.Size = New System.Drawing.Size(53, 22)
        Me.lblJinryo.Symbol = ChrW(&HF0DA)
        Me.lblJinryo.SymbolSize = 10.0!
        Me.lblJinryo.TabIndex = 457
        Me.lblJinryo.Text = "양방"
        Me.lblJinryo.Visible = False
        '
        'Line6
        '
        Me.Line6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line6.Location = New System.Drawing.Point(783, 0)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(1, 35)
        Me.Line6.TabIndex = 440
        Me.Line6.Text = "Line6"
        Me.Line6.VerticalLine = True
        '
        'PanelEx10
        '
        Me.PanelEx10.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx10.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx10.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx10.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx10.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx10.Name = "PanelEx10"
        Me.PanelEx10.Size = New System.Drawing.Size(7, 64)
        Me.PanelEx10.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx10.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx10.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx10.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx10.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx10.Style.GradientAngle = 90
        Me.PanelEx10.TabIndex = 0
        '
        'splbtn
        '
        Me.splbtn.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.splbtn.Appearance.Options.UseBackColor = True
        Me.splbtn.AutoSize = True
        Me.splbtn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.splbtn.Controls.Add(Me.btnExit)
        Me.splbtn.Controls.Add(Me.btnNew)
        Me.splbtn.Controls.Add(Me.btnSBprint)
        Me.splbtn.Controls.Add(Me.btnSgrReservation)
        Me.splbtn.Controls.Add(Me.btnReservation)
        Me.splbtn.Controls.Add(Me.btnXrayResult)
        Me.splbtn.Controls.Add(Me.btnPtResult)
        Me.splbtn.Controls.Add(Me.btnLabResult)
        Me.splbtn.Controls.Add(Me.btnIbcurrent)
        Me.splbtn.Controls.Add(Me.btnEMRView)
        Me.splbtn.Controls.Add(Me.btnForm)
        Me.splbtn.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.LeftToRight
        Me.splbtn.Location = New System.Drawing.Point(13, 157)
        Me.splbtn.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.splbtn.LookAndFeel.UseDefaultLookAndFeel = False
        Me.splbtn.Name = "splbtn"
        Me.splbtn.Size = New System.Drawing.Size(1133, 41)
        Me.splbtn.TabIndex = 464
        Me.splbtn.Visible = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.CustomColorName = "MyColors1"
        Me.btnExit.Location = New System.Drawing.Point(1033, 3)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 35)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnExit.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sbtnDisplaySave, Me.sbtnScreenReset, Me.ItemContainer2})
        Me.btnExit.Symbol = ChrW(&HF00D)
        Me.btnExit.TabIndex = 454
        Me.btnExit.Text = "종료"
        '
        'sbtnDisplaySave
        '
        Me.sbtnDisplaySave.GlobalItem = False
        Me.sbtnDisplaySave.Name = "sbtnDisplaySave"
        Me.sbtnDisplaySave.Symbol = ChrW(&HF030)
        Me.sbtnDisplaySave.Text = "화면저장"
        '
        'sbtnScreenReset
        '
        Me.sbtnScreenReset.GlobalItem = False
        Me.sbtnScreenReset.Name = "sbtnScreenReset"
        Me.sbtnScreenReset.Symbol = ChrW(&HF0E2)
        Me.sbtnScreenReset.Text = "화면초기화"
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.chkbtnForm, Me.chkbtnEMRView, Me.chkbtnIbcurrent, Me.chkbtnLabResult, Me.chkbtnPtResult, Me.chkbtnXrayResult, Me.chkbtnReservation, Me.chkbtnSgrReservation, Me.chkbtnSBprint})
        Me.ItemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'chkbtnForm
        '
        Me.chkbtnForm.GlobalItem = False
        Me.chkbtnForm.Name = "chkbtnForm"
        Me.chkbtnForm.Text = "서식작성 숨기기"
        '
        'chkbtnEMRView
        '
        Me.chkbtnEMRView.GlobalItem = False
        Me.chkbtnEMRView.Name = "chkbtnEMRView"
        Me.chkbtnEMRView.Text = "EMR뷰어 숨기기"
        '
        'chkbtnIbcurrent
        '
        Me.chkbtnIbcurrent.GlobalItem = False
        Me.chkbtnIbcurrent.Name = "chkbtnIbcurrent"
        Me.chkbtnIbcurrent.Text = "병실현황 숨기기"
        '
        'chkbtnLabResult
        '
        Me.chkbtnLabResult.GlobalItem = False
        Me.chkbtnLabResult.Name = "chkbtnLabResult"
        Me.chkbtnLabResult.Text = "겸사결과 숨기기"
        '
        'chkbtnPtResult
        '
        Me.chkbtnPtResult.GlobalItem = False
        Me.chkbtnPtResult.Name = "chkbtnPtResult"
        Me.chkbtnPtResult.Text = "물리기록 숨기기"
        '
        'chkbtnXrayResult
        '
        Me.chkbtnXrayResult.GlobalItem = False
        Me.chkbtnXrayResult.Name = "chkbtnXrayResult"
        Me.chkbtnXrayResult.Text = "방사결과 숨기기"
        '
        'chkbtnReservation
        '
        Me.chkbtnReservation.GlobalItem = False
        Me.chkbtnReservation.Name = "chkbtnReservation"
        Me.chkbtnReservation.Text = "예약 숨기기"
        '
        'chkbtnSgrReservation
        '
        Me.chkbtnSgrReservation.GlobalItem = False
        Me.chkbtnSgrReservation.Name = "chkbtnSgrReservation"
        Me.chkbtnSgrReservation.Text = "수술예약 숨기기"
        '
        'chkbtnSBprint
        '
        Me.chkbtnSBprint.GlobalItem = False
        Me.chkbtnSBprint.Name = "chkbtnSBprint"
        Me.chkbtnSBprint.Text = "바코드출력 숨기기"
        '
        'btnNew
        '
        Me.btnNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnNew.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnNew.CustomColorName = "MyColors1"
        Me.btnNew.Location = New System.Drawing.Point(930, 3)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(100, 35)
        Me.btnNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnNew.Symbol = ChrW(&HF021)
        Me.btnNew.TabIndex = 456
        Me.btnNew.Text = "취소"
        '
        'btnSBprint
        '
        Me.btnSBprint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSBprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnSBprint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSBprint.CustomColorName = "MyColors1"
        Me.btnSBprint.Location = New System.Drawing.Point(827, 3)
        Me.btnSBprint.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnSBprint.Name = "btnSBprint"
        Me.btnSBprint.Size = New System.Drawing.Size(100, 35)
        Me.btnSBprint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSBprint.Symbol = ChrW(&HF02A)
        Me.btnSBprint.TabIndex = 462
        Me.btnSBprint.Text = "바코드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "출력"
        '
        'btnSgrReservation
        '
        Me.btnSgrReservation.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSgrReservation.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnSgrReservation.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSgrReservation.CustomColorName = "MyColors1"
        Me.btnSgrReservation.Location = New System.Drawing.Point(724, 3)
        Me.btnSgrReservation.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnSgrReservation.Name = "btnSgrReservation"
        Me.btnSgrReservation.Size = New System.Drawing.Size(100, 35)
        Me.btnSgrReservation.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSgrReservation.Symbol = ChrW(&HF073)
        Me.btnSgrReservation.TabIndex = 463
        Me.btnSgrReservation.Text = "수술예약"
        '
        'btnReservation
        '
        Me.btnReservation.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnReservation.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnReservation.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnReservation.CustomColorName = "MyColors1"
        Me.btnReservation.Location = New System.Drawing.Point(621, 3)
        Me.btnReservation.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnReservation.Name = "btnReservation"
        Me.btnReservation.Size = New System.Drawing.Size(100, 35)
        Me.btnReservation.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnReservation.Symbol = ChrW(&HF017)
        Me.btnReservation.TabIndex = 442
        Me.btnReservation.Text = "예약"
        '
        'btnXrayResult
        '
        Me.btnXrayResult.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXrayResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnXrayResult.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXrayResult.CustomColorName = "MyColors1"
        Me.btnXrayResult.Location = New System.Drawing.Point(518, 3)
        Me.btnXrayResult.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnXrayResult.Name = "btnXrayResult"
        Me.btnXrayResult.Size = New System.Drawing.Size(100, 35)
        Me.btnXrayResult.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnXrayResult.Symbol = ChrW(&HF008)
        Me.btnXrayResult.TabIndex = 445
        Me.btnXrayResult.Text = "방사결과"
        '
        'btnPtResult
        '
        Me.btnPtResult.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPtResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnPtResult.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPtResult.CustomColorName = "MyColors1"
        Me.btnPtResult.Location = New System.Drawing.Point(415, 3)
        Me.btnPtResult.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnPtResult.Name = "btnPtResult"
        Me.btnPtResult.Size = New System.Drawing.Size(100, 35)
        Me.btnPtResult.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnPtResult.Symbol = ChrW(&HF1AE)
        Me.btnPtResult.TabIndex = 441
        Me.btnPtResult.Text = "물리기록"
        '
        'btnLabResult
        '
        Me.btnLabResult.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLabResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnLabResult.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLabResult.CustomColorName = "MyColors1"
        Me.btnLabResult.Location = New System.Drawing.Point(312, 3)
        Me.btnLabResult.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnLabResult.Name = "btnLabResult"
        Me.btnLabResult.Size = New System.Drawing.Size(100, 35)
        Me.btnLabResult.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnLabResult.Symbol = ChrW(&HF044)
        Me.btnLabResult.TabIndex = 447
        Me.btnLabResult.Text = "검사결과"
        '
        'btnIbcurrent
        '
        Me.btnIbcurrent.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnIbcurrent.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnIbcurrent.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnIbcurrent.CustomColorName = "MyColors1"
        Me.btnIbcurrent.Location = New System.Drawing.Point(209, 3)
        Me.btnIbcurrent.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnIbcurrent.Name = "btnIbcurrent"
        Me.btnIbcurrent.Size = New System.Drawing.Size(100, 35)
        Me.btnIbcurrent.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnIbcurrent.Symbol = ChrW(&HF00B)
        Me.btnIbcurrent.TabIndex = 449
        Me.btnIbcurrent.Text = "병실현황"
        '
        'btnEMRView
        '
        Me.btnEMRView.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEMRView.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnEMRView.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnEMRView.CustomColorName = "MyColors1"
        Me.btnEMRView.Location = New System.Drawing.Point(106, 3)
        Me.btnEMRView.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnEMRView.Name = "btnEMRView"
        Me.btnEMRView.Size = New System.Drawing.Size(100, 35)
        Me.btnEMRView.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnEMRView.Symbol = ChrW(&HF029)
        Me.btnEMRView.TabIndex = 451
        Me.btnEMRView.Text = "EMR뷰어"
        '
        'btnForm
        '
        Me.btnForm.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnForm.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnForm.CustomColorName = "MyColors1"
        Me.btnForm.Location = New System.Drawing.Point(3, 3)
        Me.btnForm.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnForm.Name = "btnForm"
        Me.btnForm.Size = New System.Drawing.Size(100, 35)
        Me.btnForm.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnForm.Symbol = ChrW(&HF016)
        Me.btnForm.TabIndex = 452
        Me.btnForm.Text = "서식작성"
        '
        'btnOutdgSave
        '
        Me.btnOutdgSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOutdgSave.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOutdgSave.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnOutdgSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnOutdgSave.CustomColorName = "MyColors02"
        Me.btnOutdgSave.Image = CType(resources.GetObject("btnOutdgSave.Image"), System.Drawing.Image)
        Me.btnOutdgSave.Location = New System.Drawing.Point(-745, -130)
        Me.btnOutdgSave.Name = "btnOutdgSave"
        Me.btnOutdgSave.Size = New System.Drawing.Size(75, 23)
        Me.btnOutdgSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnOutdgSave.TabIndex = 356
        Me.btnOutdgSave.Text = "저장"
        Me.btnOutdgSave.TextColor = System.Drawing.Color.White
        Me.btnOutdgSave.Visible = False
        '
        'Line9
        '
        Me.Line9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line9.Location = New System.Drawing.Point(3, 3)
        Me.Line9.Name = "Line9"
        Me.Line9.Size = New System.Drawing.Size(37, 35)
        Me.Line9.TabIndex = 461
        Me.Line9.Text = "Line9"
        Me.Line9.VerticalLine = True
        '
        'Line4
        '
        Me.Line4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line4.Location = New System.Drawing.Point(3, 331)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(37, 35)
        Me.Line4.TabIndex = 443
        Me.Line4.Text = "Line4"
        Me.Line4.VerticalLine = True
        '
        'Line8
        '
        Me.Line8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line8.Location = New System.Drawing.Point(3, 290)
        Me.Line8.Name = "Line8"
        Me.Line8.Size = New System.Drawing.Size(37, 35)
        Me.Line8.TabIndex = 455
        Me.Line8.Text = "Line8"
        Me.Line8.VerticalLine = True
        '
        'Line7
        '
        Me.Line7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line7.Location = New System.Drawing.Point(3, 249)
        Me.Line7.Name = "Line7"
        Me.Line7.Size = New System.Drawing.Size(37, 35)
        Me.Line7.TabIndex = 453
        Me.Line7.Text = "Line7"
        Me.Line7.VerticalLine = True
        '
        'Line10
        '
        Me.Line10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line10.Location = New System.Drawing.Point(3, 208)
        Me.Line10.Name = "Line10"
        Me.Line10.Size = New System.Drawing.Size(37, 35)
        Me.Line10.TabIndex = 464
        Me.Line10.Text = "Line10"
        Me.Line10.VerticalLine = True
        '
        'Line5
        '
        Me.Line5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line5.Location = New System.Drawing.Point(3, 167)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(37, 35)
        Me.Line5.TabIndex = 450
        Me.Line5.Text = "Line5"
        Me.Line5.VerticalLine = True
        '
        'Line1
        '
        Me.Line1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line1.Location = New System.Drawing.Point(3, 126)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(37, 35)
        Me.Line1.TabIndex = 444
        Me.Line1.Text = "Line1"
        Me.Line1.VerticalLine = True
        '
        'Line3
        '
        Me.Line3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line3.Location = New System.Drawing.Point(3, 85)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(37, 35)
        Me.Line3.TabIndex = 448
        Me.Line3.Text = "Line3"
        Me.Line3.VerticalLine = True
        '
        'Line2
        '
        Me.Line2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Line2.Location = New System.Drawing.Point(3, 44)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(37, 35)
        Me.Line2.TabIndex = 446
        Me.Line2.Text = "Line2"
        Me.Line2.VerticalLine = True
        '
        'ccb_chkjr
        '
        CheckBoxProperties1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ccb_chkjr.CheckBoxProperties = CheckBoxProperties1
        Me.ccb_chkjr.DisplayMemberSingleItem = ""
        Me.ccb_chkjr.FormattingEnabled = True
        Me.ccb_chkjr.Location = New System.Drawing.Point(80, 7)
        Me.ccb_chkjr.Name = "ccb_chkjr"
        Me.ccb_chkjr.Size = New System.Drawing.Size(147, 20)
        Me.ccb_chkjr.TabIndex = 358
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(367, 650)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 1
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "TabItem2"
        '
        'TabControlPanel8
        '
        Me.TabControlPanel8.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel8.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel8.Name = "TabControlPanel8"
        Me.TabControlPanel8.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel8.Size = New System.Drawing.Size(545, 847)
        Me.TabControlPanel8.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel8.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel8.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel8.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel8.Style.GradientAngle = 90
        Me.TabControlPanel8.TabIndex = 5
        Me.TabControlPanel8.TabItem = Me.TabItem8
        '
        'TabItem8
        '
        Me.TabItem8.AttachedControl = Me.TabControlPanel8
        Me.TabItem8.Name = "TabItem8"
        Me.TabItem8.Text = "서식1"
        '
        'TabControlPanel7
        '
        Me.TabControlPanel7.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(545, 847)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 9
        Me.TabControlPanel7.TabItem = Me.TabItem7
        '
        'TabItem7
        '
        Me.TabItem7.AttachedControl = Me.TabControlPanel7
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Text = "서식2"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(545, 847)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 1
        Me.TabControlPanel6.TabItem = Me.TabItem6
        '
        'TabItem6
        '
        Me.TabItem6.AttachedControl = Me.TabControlPanel6
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "간호기록지"
        '
        'TabControl3
        '
        Me.TabControl3.BackColor = System.Drawing.Color.Transparent
        Me.TabControl3.CanReorderTabs = True
        Me.TabControl3.ColorScheme.TabBackground = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControl3.ColorScheme.TabBackground2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControl3.Controls.Add(Me.TabControlPanel6)
        Me.TabControl3.Controls.Add(Me.TabControlPanel7)
        Me.TabControl3.Controls.Add(Me.TabControlPanel8)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(0, 0)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl3.SelectedTabIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(545, 873)
        Me.TabControl3.TabIndex = 183
        Me.TabControl3.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        '
        'pnl_Back01
        '
        Me.pnl_Back01.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Back01.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl_Back01.Controls.Add(Me.pnlHistory)
        Me.pnl_Back01.Controls.Add(Me.PanelEx7)
        Me.pnl_Back01.Controls.Add(Me.ExpandableSplitter3)
        Me.pnl_Back01.Controls.Add(Me.pnl_Chamgo)
        Me.pnl_Back01.Controls.Add(Me.ExpandableSplitter1)
        Me.pnl_Back01.Controls.Add(Me.pnl_calBack)
        Me.pnl_Back01.Controls.Add(Me.PanelEx25)
        Me.pnl_Back01.Controls.Add(Me.PanelEx26)
        Me.pnl_Back01.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Back01.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnl_Back01.Location = New System.Drawing.Point(0, 64)
        Me.pnl_Back01.Name = "pnl_Back01"
        Me.pnl_Back01.Size = New System.Drawing.Size(378, 897)
        Me.pnl_Back01.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Back01.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Back01.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Back01.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Back01.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_Back01.Style.GradientAngle = 90
        Me.pnl_Back01.TabIndex = 276
        Me.pnl_Back01.Text = "pnl_Back01"
        '
        'pnlHistory
        '
        Me.pnlHistory.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlHistory.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlHistory.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHistory.Location = New System.Drawing.Point(7, 531)
        Me.pnlHistory.Name = "pnlHistory"
        Me.pnlHistory.Size = New System.Drawing.Size(371, 359)
        Me.pnlHistory.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlHistory.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnlHistory.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnlHistory.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlHistory.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlHistory.Style.GradientAngle = 90
        Me.pnlHistory.TabIndex = 408
        Me.pnlHistory.Text = "환자처방내역"
        '
        'PanelEx7
        '
        Me.PanelEx7.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx7.Controls.Add(Me.LabelX5)
        Me.PanelEx7.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx7.Location = New System.Drawing.Point(7, 495)
        Me.PanelEx7.Name = "PanelEx7"
        Me.PanelEx7.Size = New System.Drawing.Size(371, 36)
        Me.PanelEx7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx7.Style.GradientAngle = 90
        Me.PanelEx7.TabIndex = 372
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX5.Location = New System.Drawing.Point(13, 11)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(199, 22)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 171
        Me.LabelX5.Text = "환자 처방 내역 (과거력 포함)"
        '
        'ExpandableSplitter3
        '
        Me.ExpandableSplitter3.BackColor = System.Drawing.Color.White
        Me.ExpandableSplitter3.BackColor2 = System.Drawing.Color.White
        Me.ExpandableSplitter3.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter3.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpandableSplitter3.Expandable = False
        Me.ExpandableSplitter3.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter3.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter3.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter3.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter3.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter3.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter3.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter3.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandableSplitter3.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.ExpandableSplitter3.HotBackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.ExpandableSplitter3.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ExpandableSplitter3.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.ExpandableSplitter3.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter3.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter3.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter3.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter3.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter3.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter3.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter3.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandableSplitter3.Location = New System.Drawing.Point(7, 489)
        Me.ExpandableSplitter3.Name = "ExpandableSplitter3"
        Me.ExpandableSplitter3.Size = New System.Drawing.Size(371, 6)
        Me.ExpandableSplitter3.Style = DevComponents.DotNetBar.eSplitterStyle.VisualStudio2005
        Me.ExpandableSplitter3.TabIndex = 364
        Me.ExpandableSplitter3.TabStop = False
        '
        'pnl_Chamgo
        '
        Me.pnl_Chamgo.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Chamgo.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl_Chamgo.Controls.Add(Me.pnlChamgo02)
        Me.pnl_Chamgo.Controls.Add(Me.ExpandableSplitter8)
        Me.pnl_Chamgo.Controls.Add(Me.pnlChamgo01)
        Me.pnl_Chamgo.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Chamgo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Chamgo.Location = New System.Drawing.Point(7, 289)
        Me.pnl_Chamgo.Name = "pnl_Chamgo"
        Me.pnl_Chamgo.Size = New System.Drawing.Size(371, 200)
        Me.pnl_Chamgo.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Chamgo.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Chamgo.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Chamgo.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Chamgo.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_Chamgo.Style.GradientAngle = 90
        Me.pnl_Chamgo.TabIndex = 363
        Me.pnl_Chamgo.Text = "PanelEx2"
        '
        'pnlChamgo02
        '
        Me.pnlChamgo02.Controls.Add(Me.ContextMenuBar1)
        Me.pnlChamgo02.Controls.Add(Me.rtb_C02)
        Me.pnlChamgo02.Controls.Add(Me.PanelEx3)
        Me.pnlChamgo02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlChamgo02.Location = New System.Drawing.Point(189, 0)
        Me.pnlChamgo02.Name = "pnlChamgo02"
        Me.pnlChamgo02.Size = New System.Drawing.Size(182, 200)
        Me.pnlChamgo02.TabIndex = 286
        '
        'ContextMenuBar1
        '
        Me.ContextMenuBar1.AntiAlias = True
        Me.ContextMenuBar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.ContextMenuBar1.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.ContextMenuBar1.IsMaximized = False
        Me.ContextMenuBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_Font})
        Me.ContextMenuBar1.Location = New System.Drawing.Point(44, 83)
        Me.ContextMenuBar1.Name = "ContextMenuBar1"
        Me.ContextMenuBar1.Size = New System.Drawing.Size(109, 27)
        Me.ContextMenuBar1.Stretch = True
        Me.ContextMenuBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ContextMenuBar1.TabIndex = 465
        Me.ContextMenuBar1.TabStop = False
        Me.ContextMenuBar1.Text = "ContextMenuBar1"
        '
        'btn_Font
        '
        Me.btn_Font.AutoExpandOnClick = True
        Me.btn_Font.Name = "btn_Font"
        Me.btn_Font.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1, Me.ItemContainer4, Me.LabelItem12, Me.btn_Font_Undo, Me.btn_Font_Cut, Me.btn_Font_Copy, Me.btn_Font_Paste, Me.btn_Font_All, Me.btn_Font_Save, Me.LabelItem13})
        Me.btn_Font.Text = "ButtonItem4"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.com_Font, Me.com_FontSize})
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'com_Font
        '
        Me.com_Font.ComboWidth = 96
        Me.com_Font.DropDownHeight = 106
        Me.com_Font.DropDownWidth = 242
        Me.com_Font.FontCombo = True
        Me.com_Font.ItemHeight = 16
        Me.com_Font.Name = "com_Font"
        '
        'com_FontSize
        '
        Me.com_FontSize.ComboWidth = 50
        Me.com_FontSize.DropDownHeight = 106
        Me.com_FontSize.ItemHeight = 16
        Me.com_FontSize.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem6, Me.ComboItem7, Me.ComboItem8, Me.ComboItem9})
        Me.com_FontSize.Name = "com_FontSize"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "6"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "7"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "8"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "9"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "10"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "11"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "12"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "13"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "14"
        '
        'ItemContainer4
        '
        Me.ItemContainer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.BeginGroup = True
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_FontBold, Me.btn_FontItalic, Me.btn_Underline, Me.btn_FontStrike, Me.btn_TextColor})
        Me.ItemContainer4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'btn_FontBold
        '
        Me.btn_FontBold.Image = CType(resources.GetObject("btn_FontBold.Image"), System.Drawing.Image)
        Me.btn_FontBold.Name = "btn_FontBold"
        Me.btn_FontBold.Text = "&Bold"
        '
        'btn_FontItalic
        '
        Me.btn_FontItalic.Image = CType(resources.GetObject("btn_FontItalic.Image"), System.Drawing.Image)
        Me.btn_FontItalic.Name = "btn_FontItalic"
        Me.btn_FontItalic.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlI)
        Me.btn_FontItalic.Text = "&Italic"
        '
        'btn_Underline
        '
        Me.btn_Underline.Image = CType(resources.GetObject("btn_Underline.Image"), System.Drawing.Image)
        Me.btn_Underline.Name = "btn_Underline"
        Me.btn_Underline.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlU)
        Me.btn_Underline.Text = "&Underline"
        '
        'btn_FontStrike
        '
        Me.btn_FontStrike.Image = CType(resources.GetObject("btn_FontStrike.Image"), System.Drawing.Image)
        Me.btn_FontStrike.Name = "btn_FontStrike"
        Me.btn_FontStrike.Text = "&Strike"
        '
        'btn_TextColor
        '
        Me.btn_TextColor.Image = CType(resources.GetObject("btn_TextColor.Image"), System.Drawing.Image)
        Me.btn_TextColor.Name = "btn_TextColor"
        Me.btn_TextColor.SelectedColorImageRectangle = New System.Drawing.Rectangle(0, 13, 16, 3)
        Me.btn_TextColor.Text = "Text &Color"
        '
        'LabelItem12
        '
        Me.LabelItem12.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem12.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem12.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem12.Name = "LabelItem12"
        Me.LabelItem12.PaddingBottom = 1
        Me.LabelItem12.PaddingLeft = 10
        Me.LabelItem12.PaddingTop = 1
        Me.LabelItem12.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        '
        'btn_Font_Undo
        '
        Me.btn_Font_Undo.Name = "btn_Font_Undo"
        Me.btn_Font_Undo.Text = "Undo"
        '
        'btn_Font_Cut
        '
        Me.btn_Font_Cut.Name = "btn_Font_Cut"
        Me.btn_Font_Cut.Text = "Cut"
        '
        'btn_Font_Copy
        '
        Me.btn_Font_Copy.Name = "btn_Font_Copy"
        Me.btn_Font_Copy.Text = "Copy"
        '
        'btn_Font_Paste
        '
        Me.btn_Font_Paste.Name = "btn_Font_Paste"
        Me.btn_Font_Paste.Text = "Paste"
        '
        'btn_Font_All
        '
        Me.btn_Font_All.BeginGroup = True
        Me.btn_Font_All.Name = "btn_Font_All"
        Me.btn_Font_All.Text = "Select All"
        '
        'btn_Font_Save
        '
        Me.btn_Font_Save.BeginGroup = True
        Me.btn_Font_Save.Name = "btn_Font_Save"
        Me.btn_Font_Save.Text = "Save"
        '
        'LabelItem13
        '
        Me.LabelItem13.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem13.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem13.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem13.Name = "LabelItem13"
        Me.LabelItem13.PaddingBottom = 1
        Me.LabelItem13.PaddingLeft = 10
        Me.LabelItem13.PaddingTop = 1
        Me.LabelItem13.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        '
        'rtb_C02
        '
        Me.rtb_C02.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.rtb_C02.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ContextMenuBar1.SetContextMenuEx(Me.rtb_C02, Me.btn_Font)
        Me.rtb_C02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_C02.Location = New System.Drawing.Point(0, 36)
        Me.rtb_C02.Name = "rtb_C02"
        Me.rtb_C02.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.26100}\v" &
    "iewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rtb_C02.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtb_C02.Size = New System.Drawing.Size(182, 164)
        Me.rtb_C02.TabIndex = 466
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.btnChamgoSave)
        Me.PanelEx3.Controls.Add(Me.LabelX3)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(182, 36)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 464
        '
        'btnChamgoSave
        '
        Me.btnChamgoSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    End Sub

End Class
