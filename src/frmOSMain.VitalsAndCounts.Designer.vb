Partial Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeVitalsAndCounts()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOSMain))
        Dim DateTimeCellType10 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType11 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.ExpandableSplitter2.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter2.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter2.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter2.Location = New System.Drawing.Point(378, 64)
        Me.ExpandableSplitter2.Name = "ExpandableSplitter2"
        Me.ExpandableSplitter2.Size = New System.Drawing.Size(7, 897)
        Me.ExpandableSplitter2.Style = DevComponents.DotNetBar.eSplitterStyle.Office2007
        Me.ExpandableSplitter2.TabIndex = 284
        Me.ExpandableSplitter2.TabStop = False
        '
        'TabItem4
        '
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "완 료 자"
        '
        'TabItem1
        '
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "대 기 자"
        '
        'pnl_Back02
        '
        Me.pnl_Back02.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Back02.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnl_Back02.Controls.Add(Me.pnl_kichoLabBack)
        Me.pnl_Back02.Controls.Add(Me.ExpandableSplitter6)
        Me.pnl_Back02.Controls.Add(Me.pnl_kwaBack)
        Me.pnl_Back02.Controls.Add(Me.ExpandableSplitter5)
        Me.pnl_Back02.Controls.Add(Me.pnl_daegiBack)
        Me.pnl_Back02.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Back02.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnl_Back02.Location = New System.Drawing.Point(385, 64)
        Me.pnl_Back02.Name = "pnl_Back02"
        Me.pnl_Back02.Size = New System.Drawing.Size(934, 897)
        Me.pnl_Back02.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Back02.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Back02.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Back02.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Back02.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_Back02.Style.GradientAngle = 90
        Me.pnl_Back02.TabIndex = 288
        Me.pnl_Back02.Text = "pnl_Back02"
        '
        'pnl_kichoLabBack
        '
        Me.pnl_kichoLabBack.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_kichoLabBack.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnl_kichoLabBack.Controls.Add(Me.CbskSpread)
        Me.pnl_kichoLabBack.Controls.Add(Me.PanelEx15)
        Me.pnl_kichoLabBack.Controls.Add(Me.PanelEx13)
        Me.pnl_kichoLabBack.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_kichoLabBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_kichoLabBack.Location = New System.Drawing.Point(0, 662)
        Me.pnl_kichoLabBack.Name = "pnl_kichoLabBack"
        Me.pnl_kichoLabBack.Size = New System.Drawing.Size(934, 235)
        Me.pnl_kichoLabBack.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_kichoLabBack.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_kichoLabBack.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_kichoLabBack.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_kichoLabBack.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_kichoLabBack.Style.GradientAngle = 90
        Me.pnl_kichoLabBack.TabIndex = 374
        Me.pnl_kichoLabBack.Text = "pnl_kichoLabBack"
        '
        'CbskSpread
        '
        Me.CbskSpread.AccessibleDescription = "sprCBSk, 기초검사, Row 0, Column 0, "
        Me.CbskSpread.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbskSpread.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.CbskSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbskSpread.EditModeReplace = True
        Me.CbskSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.CbskSpread.Location = New System.Drawing.Point(0, 36)
        Me.CbskSpread.Name = "sprCBSk"
        Me.CbskSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCBSk_Sheet1})
        Me.CbskSpread.Size = New System.Drawing.Size(934, 192)
        Me.CbskSpread.TabIndex = 381
        Me.CbskSpread.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Always
        Me.CbskSpread.TabStripInsertTab = False
        Me.CbskSpread.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.CbskSpread.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprCBSk_Sheet1
        '
        Me.sprCBSk_Sheet1.Reset()
        Me.sprCBSk_Sheet1.SheetName = "기초검사"
        Me.sprCBSk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCBSk_Sheet1.ColumnCount = 13
        Me.sprCBSk_Sheet1.RowCount = 1
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprCBSk_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprCBSk_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "검사일자"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprCBSk_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "UserName"
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprCBSk_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        DateTimeCellType10.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType10.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType10.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType10.TimeDefault = New Date(2025, 7, 29, 20, 23, 31, 0)
        Me.sprCBSk_Sheet1.Columns.Get(0).CellType = DateTimeCellType10
        Me.sprCBSk_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(0).Label = "검사일자"
        Me.sprCBSk_Sheet1.Columns.Get(0).Tag = "검사일자"
        Me.sprCBSk_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(0).Width = 100.0!
        DateTimeCellType11.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType11.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType11.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType11.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType11.TimeDefault = New Date(2025, 7, 29, 20, 24, 1, 0)
        DateTimeCellType11.UserDefinedFormat = "HH:mm"
        Me.sprCBSk_Sheet1.Columns.Get(1).CellType = DateTimeCellType11
        Me.sprCBSk_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(1).Label = "시간"
        Me.sprCBSk_Sheet1.Columns.Get(1).Tag = "시간"
        Me.sprCBSk_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(1).Width = 98.0!
        Me.sprCBSk_Sheet1.Columns.Get(2).CellType = TextCellType13
        Me.sprCBSk_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(2).Width = 97.0!
        Me.sprCBSk_Sheet1.Columns.Get(3).CellType = TextCellType14
        Me.sprCBSk_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(3).Width = 99.0!
        Me.sprCBSk_Sheet1.Columns.Get(4).CellType = TextCellType15
        Me.sprCBSk_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(4).Width = 89.0!
        Me.sprCBSk_Sheet1.Columns.Get(5).CellType = TextCellType16
        Me.sprCBSk_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(5).Width = 93.0!
        Me.sprCBSk_Sheet1.Columns.Get(6).CellType = TextCellType17
        Me.sprCBSk_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(6).Width = 95.0!
        Me.sprCBSk_Sheet1.Columns.Get(7).CellType = TextCellType18
        Me.sprCBSk_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCBSk_Sheet1.Columns.Get(7).Width = 96.0!
        Me.sprCBSk_Sheet1.Columns.Get(8).CellType = TextCellType19
        Me.sprCBSk_Sheet1.Columns.Get(8).Width = 97.0!
        Me.sprCBSk_Sheet1.Columns.Get(9).CellType = TextCellType20
        Me.sprCBSk_Sheet1.Columns.Get(9).Width = 97.0!
        Me.sprCBSk_Sheet1.Columns.Get(10).CellType = TextCellType21
        Me.sprCBSk_Sheet1.Columns.Get(10).Width = 97.0!
        Me.sprCBSk_Sheet1.Columns.Get(11).CellType = TextCellType22
        Me.sprCBSk_Sheet1.Columns.Get(11).Width = 97.0!
        Me.sprCBSk_Sheet1.Columns.Get(12).Label = "UserName"
        Me.sprCBSk_Sheet1.Columns.Get(12).Width = 97.0!
        Me.sprCBSk_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCBSk_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.sprCBSk_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprCBSk_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprCBSk_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCBSk_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCBSk_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCBSk_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.sprCBSk_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCBSk_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx15
        '
        Me.PanelEx15.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx15.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx15.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx15.Location = New System.Drawing.Point(0, 228)
        Me.PanelEx15.Name = "PanelEx15"
        Me.PanelEx15.Size = New System.Drawing.Size(934, 7)
        Me.PanelEx15.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx15.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx15.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx15.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx15.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.PanelEx15.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx15.Style.GradientAngle = 90
        Me.PanelEx15.TabIndex = 400
        '
        'PanelEx13
        '
        Me.PanelEx13.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx13.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx13.Controls.Add(Me.Panel3)
        Me.PanelEx13.Controls.Add(Me.LabelX9)
        Me.PanelEx13.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx13.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx13.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx13.Name = "PanelEx13"
        Me.PanelEx13.Size = New System.Drawing.Size(934, 36)
        Me.PanelEx13.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx13.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx13.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx13.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx13.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx13.Style.GradientAngle = 90
        Me.PanelEx13.TabIndex = 380
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Panel3.Controls.Add(Me.btnGraphShow)
        Me.Panel3.Controls.Add(Me.btnGichoLabSave)
        Me.Panel3.Location = New System.Drawing.Point(733, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 36)
        Me.Panel3.TabIndex = 352
        '
        'btnGraphShow
        '
        Me.btnGraphShow.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGraphShow.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnGraphShow.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnGraphShow.CustomColorName = "MyColors02"
        Me.btnGraphShow.Image = CType(resources.GetObject("btnGraphShow.Image"), System.Drawing.Image)
        Me.btnGraphShow.Location = New System.Drawing.Point(15, 7)
        Me.btnGraphShow.Name = "btnGraphShow"
        Me.btnGraphShow.Size = New System.Drawing.Size(80, 23)
        Me.btnGraphShow.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnGraphShow.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnGraphShow.TabIndex = 351
        Me.btnGraphShow.Text = "그래프"
        Me.btnGraphShow.TextColor = System.Drawing.Color.White
        '
        'btnGichoLabSave
        '
        Me.btnGichoLabSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGichoLabSave.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnGichoLabSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnGichoLabSave.CustomColorName = "MyColors02"
        Me.btnGichoLabSave.Image = CType(resources.GetObject("btnGichoLabSave.Image"), System.Drawing.Image)
        Me.btnGichoLabSave.Location = New System.Drawing.Point(103, 7)
        Me.btnGichoLabSave.Name = "btnGichoLabSave"
        Me.btnGichoLabSave.Size = New System.Drawing.Size(80, 23)
        Me.btnGichoLabSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnGichoLabSave.TabIndex = 350
        Me.btnGichoLabSave.Text = "저장"
        Me.btnGichoLabSave.TextColor = System.Drawing.Color.White
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX9.Location = New System.Drawing.Point(13, 11)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(123, 22)
        Me.LabelX9.Symbol = ""
        Me.LabelX9.SymbolSize = 10.0!
        Me.LabelX9.TabIndex = 171
        Me.LabelX9.Text = "기초 검사"
        '
        'ExpandableSplitter6
        '
        Me.ExpandableSplitter6.BackColor = System.Drawing.Color.White
        Me.ExpandableSplitter6.BackColor2 = System.Drawing.Color.White
        Me.ExpandableSplitter6.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter6.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter6.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpandableSplitter6.Expandable = False
        Me.ExpandableSplitter6.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter6.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter6.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter6.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.DockSiteBackground
        Me.ExpandableSplitter6.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter6.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.DockSiteBackground
        Me.ExpandableSplitter6.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter6.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter6.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.ExpandableSplitter6.HotBackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.ExpandableSplitter6.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ExpandableSplitter6.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.ExpandableSplitter6.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter6.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter6.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter6.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.DockSiteBackground
        Me.ExpandableSplitter6.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter6.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter6.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter6.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter6.Location = New System.Drawing.Point(0, 656)
        Me.ExpandableSplitter6.Name = "ExpandableSplitter6"
        Me.ExpandableSplitter6.Size = New System.Drawing.Size(934, 6)
        Me.ExpandableSplitter6.Style = DevComponents.DotNetBar.eSplitterStyle.Office2007
        Me.ExpandableSplitter6.TabIndex = 370
        Me.ExpandableSplitter6.TabStop = False
        '
        'pnl_kwaBack
        '
        Me.pnl_kwaBack.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_kwaBack.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnl_kwaBack.Controls.Add(Me.KwaSpread)
        Me.pnl_kwaBack.Controls.Add(Me.PanelEx11)
        Me.pnl_kwaBack.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_kwaBack.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_kwaBack.Location = New System.Drawing.Point(0, 495)
        Me.pnl_kwaBack.Name = "pnl_kwaBack"
        Me.pnl_kwaBack.Size = New System.Drawing.Size(934, 161)
        Me.pnl_kwaBack.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_kwaBack.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_kwaBack.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_kwaBack.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_kwaBack.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_kwaBack.Style.GradientAngle = 90
        Me.pnl_kwaBack.TabIndex = 369
        Me.pnl_kwaBack.Text = "pnl_kwaBack"
        '
        'KwaSpread
        '
        Me.KwaSpread.AccessibleDescription = "sprKwa, Sheet1, Row 0, Column 0, "
        Me.KwaSpread.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KwaSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KwaSpread.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.KwaSpread.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.KwaSpread.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.KwaSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.KwaSpread.Location = New System.Drawing.Point(0, 36)
        Me.KwaSpread.Name = "sprKwa"
        Me.KwaSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKwa_Sheet1})
        Me.KwaSpread.Size = New System.Drawing.Size(934, 125)
        Me.KwaSpread.TabIndex = 377
        Me.KwaSpread.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.KwaSpread.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.KwaSpread.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.KwaSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'sprKwa_Sheet1
        '
        Me.sprKwa_Sheet1.Reset()
        Me.sprKwa_Sheet1.SheetName = "Sheet1"
        Me.sprKwa_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprKwa_Sheet1.ColumnCount = 30
        Me.sprKwa_Sheet1.RowCount = 4
        Me.sprKwa_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKwa_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprKwa_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprKwa_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKwa_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKwa_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprKwa_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprKwa_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKwa_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKwa_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprKwa_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprKwa_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKwa_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
        Me.sprKwa_Sheet1.Columns.Get(0).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(1).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(2).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(3).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(4).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(5).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(6).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(7).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(8).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(9).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(10).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(11).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(12).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(13).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(14).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(15).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(16).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(17).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(18).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(19).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(20).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(21).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(22).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(23).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(24).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(25).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(26).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(27).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(28).Locked = True
        Me.sprKwa_Sheet1.Columns.Get(29).Locked = True
        Me.sprKwa_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKwa_Sheet1.DefaultStyle.Locked = False
        Me.sprKwa_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprKwa_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKwa_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKwa_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprKwa_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.sprKwa_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKwa_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKwa_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprKwa_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprKwa_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKwa_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.sprKwa_Sheet1.Protect = True
        Me.sprKwa_Sheet1.RowHeader.Cells.Get(0, 0).Value = "대   기"
        Me.sprKwa_Sheet1.RowHeader.Cells.Get(1, 0).Value = "진   행"
        Me.sprKwa_Sheet1.RowHeader.Cells.Get(2, 0).Value = "완   료"
        Me.sprKwa_Sheet1.RowHeader.Cells.Get(3, 0).Value = "총   계"
        Me.sprKwa_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprKwa_Sheet1.RowHeader.Columns.Get(0).Width = 60.0!
        Me.sprKwa_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKwa_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprKwa_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprKwa_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKwa_Sheet1.RowHeader.Rows.Get(0).Label = "대   기"
        Me.sprKwa_Sheet1.RowHeader.Rows.Get(1).Label = "진   행"
        Me.sprKwa_Sheet1.RowHeader.Rows.Get(2).Label = "완   료"
        Me.sprKwa_Sheet1.RowHeader.Rows.Get(3).Label = "총   계"
        Me.sprKwa_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprKwa_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprKwa_Sheet1.SheetCornerStyle.Locked = False
        Me.sprKwa_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.sprKwa_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprKwa_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx11
        '
        Me.PanelEx11.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx11.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx11.Controls.Add(Me.LabelX8)
        Me.PanelEx11.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx11.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx11.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx11.Name = "PanelEx11"
        Me.PanelEx11.Size = New System.Drawing.Size(934, 36)
        Me.PanelEx11.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx11.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx11.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx11.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx11.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx11.Style.GradientAngle = 90
        Me.PanelEx11.TabIndex = 376
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX8.Location = New System.Drawing.Point(13, 11)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(123, 22)
        Me.LabelX8.Symbol = ""
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 171
        Me.LabelX8.Text = "각 과별 대기자"
        '
        'ExpandableSplitter5
        '
        Me.ExpandableSplitter5.BackColor = System.Drawing.Color.White
        Me.ExpandableSplitter5.BackColor2 = System.Drawing.Color.White
        Me.ExpandableSplitter5.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter5.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter5.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpandableSplitter5.Expandable = False
        Me.ExpandableSplitter5.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter5.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter5.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter5.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.DockSiteBackground
        Me.ExpandableSplitter5.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter5.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.DockSiteBackground
        Me.ExpandableSplitter5.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter5.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter5.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.ExpandableSplitter5.HotBackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.ExpandableSplitter5.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ExpandableSplitter5.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.ExpandableSplitter5.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter5.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter5.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter5.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.DockSiteBackground
        Me.ExpandableSplitter5.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter5.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter5.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter5.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter5.Location = New System.Drawing.Point(0, 489)
        Me.ExpandableSplitter5.Name = "ExpandableSplitter5"
        Me.ExpandableSplitter5.Size = New System.Drawing.Size(934, 6)
        Me.ExpandableSplitter5.Style = DevComponents.DotNetBar.eSplitterStyle.Office2007
        Me.ExpandableSplitter5.TabIndex = 365
        Me.ExpandableSplitter5.TabStop = False
        '
        'pnl_daegiBack
        '
        Me.pnl_daegiBack.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_daegiBack.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnl_daegiBack.Controls.Add(Me.dgTabControl)
        Me.pnl_daegiBack.Controls.Add(Me.PanelEx9)
        Me.pnl_daegiBack.Controls.Add(Me.PanelEx8)
        Me.pnl_daegiBack.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_daegiBack.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_daegiBack.Location = New System.Drawing.Point(0, 0)
        Me.pnl_daegiBack.Name = "pnl_daegiBack"
        Me.pnl_daegiBack.Size = New System.Drawing.Size(934, 489)
        Me.pnl_daegiBack.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_daegiBack.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_daegiBack.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_daegiBack.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_daegiBack.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_daegiBack.Style.GradientAngle = 90
        Me.pnl_daegiBack.TabIndex = 276
        Me.pnl_daegiBack.Text = "pnl_daegiBack"
        '
        'dgTabControl
        '
        Me.dgTabControl.BackColor = System.Drawing.Color.Transparent
        Me.dgTabControl.CanReorderTabs = False
        Me.dgTabControl.ColorScheme.TabBackground = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgTabControl.ColorScheme.TabBackground2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgTabControl.ColorScheme.TabItemBackground2 = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.dgTabControl.ColorScheme.TabItemBorder = System.Drawing.Color.DarkBlue
        Me.dgTabControl.ColorScheme.TabItemBorderDark = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgTabControl.ColorScheme.TabItemBorderLight = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.dgTabControl.ColorScheme.TabItemHotText = System.Drawing.Color.Empty
        Me.dgTabControl.ColorScheme.TabItemSelectedBackground = System.Drawing.Color.White
        Me.dgTabControl.ColorScheme.TabItemSelectedBackground2 = System.Drawing.SystemColors.ActiveCaption
        Me.dgTabControl.ColorScheme.TabItemSelectedBorder = System.Drawing.Color.Empty
        Me.dgTabControl.ColorScheme.TabItemSelectedBorderDark = System.Drawing.Color.Empty
        Me.dgTabControl.ColorScheme.TabItemSelectedBorderLight = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.dgTabControl.ColorScheme.TabPanelBackground = System.Drawing.Color.White
        Me.dgTabControl.ColorScheme.TabPanelBackground2 = System.Drawing.Color.White
        Me.dgTabControl.ColorScheme.TabPanelBorder = System.Drawing.Color.Empty
        Me.dgTabControl.Controls.Add(Me.TabControlPanel5)
        Me.dgTabControl.Controls.Add(Me.TabControlPanel1)
        Me.dgTabControl.Controls.Add(Me.TabControlPanel4)
        Me.dgTabControl.Controls.Add(Me.PanelEx17)
        Me.dgTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTabControl.Location = New System.Drawing.Point(0, 43)
        Me.dgTabControl.Name = "dgTabControl"
        Me.dgTabControl.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.dgTabControl.SelectedTabIndex = 1
        Me.dgTabControl.Size = New System.Drawing.Size(934, 446)
        Me.dgTabControl.TabIndex = 395
        Me.dgTabControl.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.dgTabControl.Tabs.Add(Me.tab_Wedg)
        Me.dgTabControl.Tabs.Add(Me.tab_WeEnd)
        Me.dgTabControl.Tabs.Add(Me.tab_WeConsult)
        Me.dgTabControl.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.GroupControl1)
        Me.TabControlPanel1.Controls.Add(Me.cmbSearch)
        Me.TabControlPanel1.Controls.Add(Me.sprOutdg0)
        Me.TabControlPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(934, 420)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.tab_Wedg
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.splbtn)
        Me.GroupControl1.Controls.Add(Me.Panel2)
        Me.GroupControl1.Controls.Add(Me.pnlColSetting)
        Me.GroupControl1.Controls.Add(Me.btnOutdgSave)
        Me.GroupControl1.Location = New System.Drawing.Point(801, 365)
        Me.GroupControl1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(88, 24)
        Me.GroupControl1.TabIndex = 477
        Me.GroupControl1.Text = "안쓰는 컨트롤들"
        Me.GroupControl1.Visible = False
        '
        'pnlColSetting
        '
        Me.pnlColSetting.BackColor = System.Drawing.Color.White
        Me.pnlColSetting.Controls.Add(Me.flpnlPrintGu)
        Me.pnlColSetting.Controls.Add(Me.Panel4)
        Me.pnlColSetting.Location = New System.Drawing.Point(487, 24)
        Me.pnlColSetting.Name = "pnlColSetting"
        Me.pnlColSetting.Size = New System.Drawing.Size(157, 327)
        Me.pnlColSetting.TabIndex = 475
        Me.pnlColSetting.Visible = False
        '
        'flpnlPrintGu
        '
        Me.flpnlPrintGu.AutoScroll = True
        Me.flpnlPrintGu.Controls.Add(Me.Line9)
        Me.flpnlPrintGu.Controls.Add(Me.Line2)
        Me.flpnlPrintGu.Controls.Add(Me.Line3)
        Me.flpnlPrintGu.Controls.Add(Me.Line1)
        Me.flpnlPrintGu.Controls.Add(Me.Line5)
        Me.flpnlPrintGu.Controls.Add(Me.Line10)
        Me.flpnlPrintGu.Controls.Add(Me.Line7)
        Me.flpnlPrintGu.Controls.Add(Me.Line8)
        Me.flpnlPrintGu.Controls.Add(Me.Line4)
        Me.flpnlPrintGu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpnlPrintGu.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpnlPrintGu.Location = New System.Drawing.Point(0, 30)
        Me.flpnlPrintGu.Name = "flpnlPrintGu"
        Me.flpnlPrintGu.Size = New System.Drawing.Size(157, 297)
        Me.flpnlPrintGu.TabIndex = 17
        Me.flpnlPrintGu.WrapContents = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnPGsave)
        Me.Panel4.Controls.Add(Me.chkPG_chkAll)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(157, 30)
        Me.Panel4.TabIndex = 0
        '
        'btnPGsave
        '
        Me.btnPGsave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPGsave.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnPGsave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnPGsave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPGsave.Location = New System.Drawing.Point(92, 3)
        Me.btnPGsave.Name = "btnPGsave"
        Me.btnPGsave.Size = New System.Drawing.Size(60, 24)
        Me.btnPGsave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnPGsave.TabIndex = 17
        Me.btnPGsave.Text = "목록저장"
        Me.btnPGsave.TextColor = System.Drawing.Color.White
        '
        'chkPG_chkAll
        '
        Me.chkPG_chkAll.AutoSize = True
        Me.chkPG_chkAll.Location = New System.Drawing.Point(38, 8)
        Me.chkPG_chkAll.Name = "chkPG_chkAll"
        Me.chkPG_chkAll.Size = New System.Drawing.Size(48, 16)
        Me.chkPG_chkAll.TabIndex = 19
        '
    End Sub

End Class
