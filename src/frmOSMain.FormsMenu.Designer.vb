Partial Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마세요.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeFormsMenu()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOSMain))
        Me.PanelEx14.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx14.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx14.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx14.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx14.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx14.Style.GradientAngle = 90
        Me.PanelEx14.TabIndex = 378
        '
        'PanelEx16
        '
        Me.PanelEx16.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx16.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx16.Location = New System.Drawing.Point(0, 890)
        Me.PanelEx16.Name = "PanelEx16"
        Me.PanelEx16.Size = New System.Drawing.Size(578, 7)
        Me.PanelEx16.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx16.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx16.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx16.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx16.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.PanelEx16.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx16.Style.GradientAngle = 90
        Me.PanelEx16.TabIndex = 404
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'LabelItem1
        '
        Me.LabelItem1.BeginGroup = True
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "담당 간호사"
        '
        'ComboBoxItem1
        '
        Me.ComboBoxItem1.ComboWidth = 100
        Me.ComboBoxItem1.DropDownHeight = 106
        Me.ComboBoxItem1.ItemHeight = 16
        Me.ComboBoxItem1.Name = "ComboBoxItem1"
        '
        'LabelItem2
        '
        Me.LabelItem2.BeginGroup = True
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.Text = "담당 간호사"
        '
        'ComboBoxItem2
        '
        Me.ComboBoxItem2.ComboWidth = 100
        Me.ComboBoxItem2.DropDownHeight = 106
        Me.ComboBoxItem2.ItemHeight = 16
        Me.ComboBoxItem2.Name = "ComboBoxItem2"
        '
        'sPnl_sForm
        '
        Me.sPnl_sForm.Controls.Add(Me.IPnl_sForm)
        Me.sPnl_sForm.Location = New System.Drawing.Point(1320, 85)
        Me.sPnl_sForm.Name = "sPnl_sForm"
        Me.sPnl_sForm.Size = New System.Drawing.Size(170, 782)
        Me.sPnl_sForm.SlideOutButtonVisible = False
        Me.sPnl_sForm.SlideSide = DevComponents.DotNetBar.Controls.eSlideSide.Right
        Me.sPnl_sForm.TabIndex = 443
        Me.sPnl_sForm.Text = "SlidePanel1"
        Me.sPnl_sForm.UsesBlockingAnimation = False
        Me.sPnl_sForm.Visible = False
        '
        'IPnl_sForm
        '
        Me.IPnl_sForm.AutoScroll = True
        '
        '
        '
        Me.IPnl_sForm.BackgroundStyle.Class = "ItemPanel"
        Me.IPnl_sForm.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.IPnl_sForm.ContainerControlProcessDialogKey = True
        Me.IPnl_sForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IPnl_sForm.DragDropSupport = True
        Me.IPnl_sForm.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnEMRMake, Me.btnEMRInsert, Me.btnEMRScan, Me.btnEMRList})
        Me.IPnl_sForm.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.IPnl_sForm.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.IPnl_sForm.Location = New System.Drawing.Point(0, 0)
        Me.IPnl_sForm.Name = "IPnl_sForm"
        Me.IPnl_sForm.Size = New System.Drawing.Size(170, 782)
        Me.IPnl_sForm.TabIndex = 425
        Me.IPnl_sForm.Text = "ItemPanel6"
        '
        'btnEMRMake
        '
        Me.btnEMRMake.ImagePaddingVertical = 20
        Me.btnEMRMake.Name = "btnEMRMake"
        Me.btnEMRMake.Text = "서식편집"
        '
        'btnEMRInsert
        '
        Me.btnEMRInsert.ImagePaddingVertical = 20
        Me.btnEMRInsert.Name = "btnEMRInsert"
        Me.btnEMRInsert.Text = "서식등록"
        '
        'btnEMRScan
        '
        Me.btnEMRScan.ImagePaddingVertical = 20
        Me.btnEMRScan.Name = "btnEMRScan"
        Me.btnEMRScan.Text = "기록지스캔"
        '
        'btnEMRList
        '
        Me.btnEMRList.ImagePaddingVertical = 20
        Me.btnEMRList.Name = "btnEMRList"
        Me.btnEMRList.Text = "서식리스트"
        '
        'PanelEx12
        '
        Me.PanelEx12.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx12.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx12.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx12.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelEx12.Location = New System.Drawing.Point(1897, 64)
        Me.PanelEx12.Name = "PanelEx12"
        Me.PanelEx12.Size = New System.Drawing.Size(7, 897)
        Me.PanelEx12.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx12.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx12.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx12.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx12.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx12.Style.GradientAngle = 90
        Me.PanelEx12.TabIndex = 459
        '
        'CMS_Spread
        '
        Me.CMS_Spread.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.열위치설정ToolStripMenuItem})
        Me.CMS_Spread.Name = "CMS_Spread"
        Me.CMS_Spread.Size = New System.Drawing.Size(143, 26)
        '
        '열위치설정ToolStripMenuItem
        '
        Me.열위치설정ToolStripMenuItem.Name = "열위치설정ToolStripMenuItem"
        Me.열위치설정ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.열위치설정ToolStripMenuItem.Text = "열 위치 설정"
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX11.Location = New System.Drawing.Point(295, 8)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(84, 22)
        Me.LabelX11.Symbol = ChrW(&HF0DA)
        Me.LabelX11.SymbolSize = 10.0!
        Me.LabelX11.TabIndex = 480
        Me.LabelX11.Text = "핸드폰번호"
        '
        'txtHp
        '
        Me.txtHp.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtHp.Border.Class = "TextBoxBorder"
        Me.txtHp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtHp.FocusHighlightColor = System.Drawing.Color.White
        Me.txtHp.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.txtHp.Location = New System.Drawing.Point(385, 6)
        Me.txtHp.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtHp.Name = "txtHp"
        Me.txtHp.PreventEnterBeep = True
        Me.txtHp.ReadOnly = True
        Me.txtHp.Size = New System.Drawing.Size(96, 23)
        Me.txtHp.TabIndex = 481
        Me.txtHp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtHp.WordWrap = False
        '
        'txtBirth
        '
        Me.txtBirth.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtBirth.Border.Class = "TextBoxBorder"
        Me.txtBirth.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBirth.FocusHighlightColor = System.Drawing.Color.White
        Me.txtBirth.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.txtBirth.Location = New System.Drawing.Point(565, 6)
        Me.txtBirth.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.txtBirth.Name = "txtBirth"
        Me.txtBirth.PreventEnterBeep = True
        Me.txtBirth.ReadOnly = True
        Me.txtBirth.Size = New System.Drawing.Size(86, 23)
        Me.txtBirth.TabIndex = 483
        Me.txtBirth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBirth.WordWrap = False
        '
        'LabelX12
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX12.Location = New System.Drawing.Point(488, 8)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(73, 22)
        Me.LabelX12.Symbol = ChrW(&HF0DA)
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 482
        Me.LabelX12.Text = "생년월일"
        '
        'frmOSMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1904, 961)
        Me.Controls.Add(Me.sPnl_sForm)
        Me.Controls.Add(Me.PanelEx12)
        Me.Controls.Add(Me.pnl_Back03)
        Me.Controls.Add(Me.ExpandableSplitter4)
        Me.Controls.Add(Me.pnl_Back02)
        Me.Controls.Add(Me.ExpandableSplitter2)
        Me.Controls.Add(Me.pnl_Back01)
        Me.Controls.Add(Me.PanelEx4)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOSMain"
        Me.Text = "외래스테이션"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx28.ResumeLayout(False)
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        CType(Me.chkjin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.pnl_Top0.ResumeLayout(False)
        Me.pnl_Top0.PerformLayout()
        CType(Me.SpnlTopBtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpnlTopBtn.ResumeLayout(False)
        Me.pnlTopLeft.ResumeLayout(False)
        CType(Me.splbtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splbtn.ResumeLayout(False)
        CType(Me.TabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.pnl_Back01.ResumeLayout(False)
        Me.PanelEx7.ResumeLayout(False)
        Me.pnl_Chamgo.ResumeLayout(False)
        Me.pnlChamgo02.ResumeLayout(False)
        CType(Me.ContextMenuBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.pnlChamgo01.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.pnl_calBack.ResumeLayout(False)
        Me.CalendarPanel.ResumeLayout(False)
        Me.pnl_makeCal.ResumeLayout(False)
        CType(Me.CalendarSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCal_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx6.ResumeLayout(False)
        CType(Me.DateInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx21.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnl_Back02.ResumeLayout(False)
        Me.pnl_kichoLabBack.ResumeLayout(False)
        CType(Me.CbskSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCBSk_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx13.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnl_kwaBack.ResumeLayout(False)
        CType(Me.KwaSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKwa_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx11.ResumeLayout(False)
        Me.pnl_daegiBack.ResumeLayout(False)
        CType(Me.dgTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.dgTabControl.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.pnlColSetting.ResumeLayout(False)
        Me.flpnlPrintGu.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.sprOutdg0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOutdg0_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        CType(Me.sprOutdg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOutdg1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel5.ResumeLayout(False)
        CType(Me.sprConsult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprConsult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx17.ResumeLayout(False)
        Me.PanelEx9.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.CMS_consult.ResumeLayout(False)
        Me.pnl_Back03.ResumeLayout(False)
        Me.pnlNurseRBack.ResumeLayout(False)
        CType(Me.sct_recordBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sct_recordBack.ResumeLayout(False)
        Me.pnljiwonBtn.ResumeLayout(False)
        Me.PnlSetting.ResumeLayout(False)
        Me.PanelEx23.ResumeLayout(False)
        Me.PanelEx5.ResumeLayout(False)
        Me.sPnl_sForm.ResumeLayout(False)
        Me.CMS_Spread.ResumeLayout(False)
        CType(Me.EntityServerModeSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
