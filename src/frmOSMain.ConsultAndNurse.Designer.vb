Partial Class frmOSMain
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeConsultAndNurse()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOSMain))
        Dim FlatScrollBarRenderer13 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer14 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        FlatScrollBarRenderer13.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer13.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer13.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        CType(Me.sprConsult.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = FlatScrollBarRenderer13
        Me.sprConsult.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprConsult.Location = New System.Drawing.Point(1, 1)
        Me.sprConsult.Name = "sprConsult"
        Me.sprConsult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprConsult_Sheet1})
        Me.sprConsult.Size = New System.Drawing.Size(932, 418)
        Me.sprConsult.TabIndex = 326
        Me.sprConsult.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        CType(Me.sprConsult.VerticalScrollBar, FarPoint.Win.Spread.FpScrollBar).Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        CType(Me.sprConsult.VerticalScrollBar, FarPoint.Win.Spread.FpScrollBar).Name = ""
        FlatScrollBarRenderer14.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer14.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer14.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        CType(Me.sprConsult.VerticalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = FlatScrollBarRenderer14
        Me.sprConsult_Sheet1.Reset()
        Me.sprConsult_Sheet1.SheetName = "Sheet1"
        Me.sprConsult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprConsult_Sheet1.ColumnCount = 21
        Me.sprConsult_Sheet1.ColumnHeader.RowCount = 2
        Me.sprConsult_Sheet1.RowCount = 1
        Me.sprConsult_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprConsult_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprConsult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprConsult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprConsult_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprConsult_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprConsult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprConsult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprConsult_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "구분"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 1).Tag = "보"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "보"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차트번호"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "수진자명"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "유형"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "성/나이"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "검사실"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "방사선실"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "수술실"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "초재진"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "담당의"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "협진"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "시간"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "상태"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "응급"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "예약"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Request"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Consultation"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "핸드폰번호"
        Me.sprConsult_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "생년월일"
        Me.sprConsult_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprConsult_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprConsult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprConsult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprConsult_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(0).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(0).Tag = "구분"
        Me.sprConsult_Sheet1.Columns.Get(0).Visible = False
        Me.sprConsult_Sheet1.Columns.Get(0).Width = 0.0!
        Me.sprConsult_Sheet1.Columns.Get(1).CellType = CheckBoxCellType2
        Me.sprConsult_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(1).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(1).Tag = "보"
        Me.sprConsult_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(1).Width = 19.0!
        Me.sprConsult_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(2).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(2).Tag = "차트번호"
        Me.sprConsult_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(2).Width = 65.0!
        Me.sprConsult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprConsult_Sheet1.Columns.Get(3).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(3).Tag = "수진자명"
        Me.sprConsult_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(3).Width = 80.0!
        Me.sprConsult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(4).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(4).Tag = "유형"
        Me.sprConsult_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(4).Width = 39.0!
        Me.sprConsult_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(5).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(5).Tag = "나이"
        Me.sprConsult_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(5).Width = 52.0!
        Me.sprConsult_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(6).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(6).Tag = "검사실"
        Me.sprConsult_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(7).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(7).Tag = "방사선실"
        Me.sprConsult_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(8).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(8).Tag = "수술실"
        Me.sprConsult_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(9).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(9).Tag = "초재진"
        Me.sprConsult_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(9).Width = 55.0!
        Me.sprConsult_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprConsult_Sheet1.Columns.Get(10).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(10).Tag = "담당의"
        Me.sprConsult_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(10).Width = 80.0!
        Me.sprConsult_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(11).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(11).Tag = "협진"
        Me.sprConsult_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(11).Width = 39.0!
        Me.sprConsult_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(12).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(12).Tag = "시간"
        Me.sprConsult_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(12).Width = 80.0!
        Me.sprConsult_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(13).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(13).Tag = "상태"
        Me.sprConsult_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(13).Width = 38.0!
        Me.sprConsult_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(14).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(14).Tag = "응급"
        Me.sprConsult_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(14).Width = 38.0!
        Me.sprConsult_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(15).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(15).Tag = "예약"
        Me.sprConsult_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(15).Width = 38.0!
        Me.sprConsult_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprConsult_Sheet1.Columns.Get(16).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(16).Tag = "Request"
        Me.sprConsult_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(16).Width = 270.0!
        Me.sprConsult_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprConsult_Sheet1.Columns.Get(17).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(17).TabStop = True
        Me.sprConsult_Sheet1.Columns.Get(17).Tag = "Consultation"
        Me.sprConsult_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(17).Width = 270.0!
        Me.sprConsult_Sheet1.Columns.Get(18).Locked = True
        Me.sprConsult_Sheet1.Columns.Get(18).Tag = "tags"
        Me.sprConsult_Sheet1.Columns.Get(18).Width = 1.0!
        Me.sprConsult_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(19).Tag = "핸드폰번호"
        Me.sprConsult_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(19).Width = 90.0!
        Me.sprConsult_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(20).Tag = "생년월일"
        Me.sprConsult_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprConsult_Sheet1.Columns.Get(20).Width = 90.0!
        Me.sprConsult_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprConsult_Sheet1.DefaultStyle.Locked = False
        Me.sprConsult_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprConsult_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprConsult_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprConsult_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprConsult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.sprConsult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprConsult_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprConsult_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprConsult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprConsult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprConsult_Sheet1.Protect = True
        Me.sprConsult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprConsult_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprConsult_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprConsult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprConsult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprConsult_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprConsult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprConsult_Sheet1.SheetCornerStyle.Locked = False
        Me.sprConsult_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.sprConsult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprConsult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'tab_WeConsult
        Me.tab_WeConsult.AttachedControl = Me.TabControlPanel5
        Me.tab_WeConsult.Name = "tab_WeConsult"
        Me.tab_WeConsult.Text = "Consult"
        'PanelEx17
        Me.PanelEx17.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx17.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx17.Controls.Add(Me.btnColSetting)
        Me.PanelEx17.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx17.Location = New System.Drawing.Point(788, -1)
        Me.PanelEx17.Name = "PanelEx17"
        Me.PanelEx17.Size = New System.Drawing.Size(122, 23)
        Me.PanelEx17.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx17.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PanelEx17.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.PanelEx17.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx17.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx17.Style.GradientAngle = 90
        Me.PanelEx17.TabIndex = 9
        'btnColSetting
        Me.btnColSetting.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnColSetting.BackColor = System.Drawing.Color.Gainsboro
        Me.btnColSetting.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnColSetting.CustomColorName = "MyColors02"
        Me.btnColSetting.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnColSetting.Location = New System.Drawing.Point(0, 0)
        Me.btnColSetting.Name = "btnColSetting"
        Me.btnColSetting.Size = New System.Drawing.Size(122, 23)
        Me.btnColSetting.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.btnColSetting.TabIndex = 357
        Me.btnColSetting.Text = "지원실 상태 목록"
        Me.btnColSetting.TextColor = System.Drawing.Color.Black
        Me.btnColSetting.Visible = False
        'PanelEx9
        Me.PanelEx9.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx9.Controls.Add(Me.Panel1)
        Me.PanelEx9.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx9.Location = New System.Drawing.Point(0, 7)
        Me.PanelEx9.Name = "PanelEx9"
        Me.PanelEx9.Size = New System.Drawing.Size(934, 36)
        Me.PanelEx9.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx9.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx9.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx9.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx9.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx9.Style.GradientAngle = 90
        Me.PanelEx9.TabIndex = 344
        'Panel1
        Me.Panel1.Controls.Add(Me.StackPanel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(931, 36)
        Me.Panel1.TabIndex = 363
        'StackPanel2
        Me.StackPanel2.Controls.Add(Me.LabelX6)
        Me.StackPanel2.Controls.Add(Me.lblSearchDg)
        Me.StackPanel2.Controls.Add(Me.txtSearchDg)
        Me.StackPanel2.Controls.Add(Me.btnSearchDg)
        Me.StackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StackPanel2.Location = New System.Drawing.Point(0, 0)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(931, 36)
        Me.StackPanel2.TabIndex = 477
        'LabelX6
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX6.Location = New System.Drawing.Point(3, 7)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(106, 22)
        Me.LabelX6.Symbol = ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 172
        Me.LabelX6.Text = "외래 대기자"
        'lblSearchDg
        Me.lblSearchDg.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSearchDg.Location = New System.Drawing.Point(115, 6)
        Me.lblSearchDg.Name = "lblSearchDg"
        Me.lblSearchDg.Size = New System.Drawing.Size(250, 23)
        Me.lblSearchDg.TabIndex = 356
        Me.lblSearchDg.Text = "대기자 검색(수신자 명 혹은 차트번호)"
        'txtSearchDg
        Me.txtSearchDg.Border.Class = "TextBoxBorder"
        Me.txtSearchDg.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSearchDg.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSearchDg.Location = New System.Drawing.Point(371, 7)
        Me.txtSearchDg.Name = "txtSearchDg"
        Me.txtSearchDg.PreventEnterBeep = True
        Me.txtSearchDg.Size = New System.Drawing.Size(100, 21)
        Me.txtSearchDg.TabIndex = 355
        'btnSearchDg
        Me.btnSearchDg.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearchDg.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnSearchDg.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSearchDg.CustomColorName = "MyColors02"
        Me.btnSearchDg.Image = CType(resources.GetObject("btnSearchDg.Image"), System.Drawing.Image)
        Me.btnSearchDg.Location = New System.Drawing.Point(477, 6)
        Me.btnSearchDg.Name = "btnSearchDg"
        Me.btnSearchDg.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchDg.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2010
        Me.btnSearchDg.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.btnSearchDg.TabIndex = 357
        Me.btnSearchDg.Text = "조회"
        Me.btnSearchDg.TextColor = System.Drawing.Color.White
        'PanelEx8
        Me.PanelEx8.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx8.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx8.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx8.Name = "PanelEx8"
        Me.PanelEx8.Size = New System.Drawing.Size(934, 7)
        Me.PanelEx8.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx8.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx8.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx8.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx8.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx8.Style.GradientAngle = 90
        Me.PanelEx8.TabIndex = 309
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.줄삭제ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(111, 26)
        '줄삭제ToolStripMenuItem
        Me.줄삭제ToolStripMenuItem.Name = "줄삭제ToolStripMenuItem"
        Me.줄삭제ToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.줄삭제ToolStripMenuItem.Text = "줄삭제"
        'CMS_consult
        Me.CMS_consult.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Consultation, Me.Report})
        Me.CMS_consult.Name = "CMS_consult"
        Me.CMS_consult.Size = New System.Drawing.Size(143, 48)
        'Consultation
        Me.Consultation.Name = "Consultation"
        Me.Consultation.Size = New System.Drawing.Size(142, 22)
        Me.Consultation.Text = "Consultation"
        'Report
        Me.Report.Name = "Report"
        Me.Report.Size = New System.Drawing.Size(142, 22)
        Me.Report.Text = "Report"
        'ExpandableSplitter4
        Me.ExpandableSplitter4.BackColor = System.Drawing.Color.White
        Me.ExpandableSplitter4.BackColor2 = System.Drawing.Color.White
        Me.ExpandableSplitter4.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter4.BackColorGradientAngle = 90
        Me.ExpandableSplitter4.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter4.Expandable = False
        Me.ExpandableSplitter4.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter4.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter4.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter4.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandableSplitter4.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter4.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandableSplitter4.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter4.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandableSplitter4.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.ExpandableSplitter4.HotBackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.ExpandableSplitter4.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotPressedBackground2
        Me.ExpandableSplitter4.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotPressedBackground
        Me.ExpandableSplitter4.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter4.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter4.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter4.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandableSplitter4.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter4.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter4.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter4.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandableSplitter4.Location = New System.Drawing.Point(1319, 64)
        Me.ExpandableSplitter4.Name = "ExpandableSplitter4"
        Me.ExpandableSplitter4.Size = New System.Drawing.Size(7, 897)
        Me.ExpandableSplitter4.Style = DevComponents.DotNetBar.eSplitterStyle.Office2007
        Me.ExpandableSplitter4.TabIndex = 289
        Me.ExpandableSplitter4.TabStop = False
        'pnl_Back03
        Me.pnl_Back03.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Back03.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnl_Back03.Controls.Add(Me.pnlNurseRBack)
        Me.pnl_Back03.Controls.Add(Me.ExpandableSplitter7)
        Me.pnl_Back03.Controls.Add(Me.pnljiwonBtn)
        Me.pnl_Back03.Controls.Add(Me.PanelEx23)
        Me.pnl_Back03.Controls.Add(Me.PanelEx14)
        Me.pnl_Back03.Controls.Add(Me.PanelEx16)
        Me.pnl_Back03.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Back03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Back03.Location = New System.Drawing.Point(1326, 64)
        Me.pnl_Back03.Name = "pnl_Back03"
        Me.pnl_Back03.Size = New System.Drawing.Size(578, 897)
        Me.pnl_Back03.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Back03.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Back03.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnl_Back03.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Back03.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnl_Back03.Style.GradientAngle = 90
        Me.pnl_Back03.TabIndex = 293
        Me.pnl_Back03.Text = "pnl_Back03"
        'pnlNurseRBack
        Me.pnlNurseRBack.Controls.Add(Me.sct_recordBack)
        Me.pnlNurseRBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNurseRBack.Location = New System.Drawing.Point(0, 406)
        Me.pnlNurseRBack.Name = "pnlNurseRBack"
        Me.pnlNurseRBack.Size = New System.Drawing.Size(578, 484)
        Me.pnlNurseRBack.TabIndex = 421
        'sct_recordBack
        Me.sct_recordBack.ControlBox.CloseBox.Name = ""
        Me.sct_recordBack.ControlBox.MenuBox.Name = ""
        Me.sct_recordBack.ControlBox.Name = ""
        Me.sct_recordBack.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sct_recordBack.ControlBox.MenuBox, Me.sct_recordBack.ControlBox.CloseBox})
        Me.sct_recordBack.Controls.Add(Me.stc_NurseRBack)
        Me.sct_recordBack.Controls.Add(Me.stc_NurseRBackP)
        Me.sct_recordBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sct_recordBack.Location = New System.Drawing.Point(0, 0)
        Me.sct_recordBack.Name = "sct_recordBack"
        Me.sct_recordBack.ReorderTabsEnabled = True
        Me.sct_recordBack.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sct_recordBack.SelectedTabIndex = 1
        Me.sct_recordBack.Size = New System.Drawing.Size(578, 484)
        Me.sct_recordBack.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sct_recordBack.TabIndex = 0
        Me.sct_recordBack.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stcRtab01, Me.stcRtab02})
        Me.sct_recordBack.Text = "SuperTabControl1"
        'stc_NurseRBack
        Me.stc_NurseRBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stc_NurseRBack.Location = New System.Drawing.Point(0, 28)
        Me.stc_NurseRBack.Name = "stc_NurseRBack"
        Me.stc_NurseRBack.Size = New System.Drawing.Size(578, 456)
        Me.stc_NurseRBack.TabIndex = 1
        Me.stc_NurseRBack.TabItem = Me.stcRtab01
        'stcRtab01
        Me.stcRtab01.AttachedControl = Me.stc_NurseRBack
        Me.stcRtab01.GlobalItem = False
        Me.stcRtab01.Name = "stcRtab01"
        Me.stcRtab01.Text = "당일기록"
        'stc_NurseRBackP
        Me.stc_NurseRBackP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stc_NurseRBackP.Location = New System.Drawing.Point(0, 28)
        Me.stc_NurseRBackP.Name = "stc_NurseRBackP"
        Me.stc_NurseRBackP.Size = New System.Drawing.Size(578, 456)
        Me.stc_NurseRBackP.TabIndex = 0
        Me.stc_NurseRBackP.TabItem = Me.stcRtab02
        'stcRtab02
        Me.stcRtab02.AttachedControl = Me.stc_NurseRBackP
        Me.stcRtab02.GlobalItem = False
        Me.stcRtab02.Name = "stcRtab02"
        Me.stcRtab02.Text = "병동과거기록"
        'ExpandableSplitter7
        Me.ExpandableSplitter7.BackColor = System.Drawing.Color.White
        Me.ExpandableSplitter7.BackColor2 = System.Drawing.Color.White
        Me.ExpandableSplitter7.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter7.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.ExpandableSplitter7.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpandableSplitter7.Expandable = False
        Me.ExpandableSplitter7.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter7.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter7.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter7.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandableSplitter7.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter7.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandableSplitter7.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter7.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandableSplitter7.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.ExpandableSplitter7.HotBackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.ExpandableSplitter7.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotPressedBackground2
        Me.ExpandableSplitter7.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemHotPressedBackground
        Me.ExpandableSplitter7.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter7.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter7.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpandableSplitter7.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandableSplitter7.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ExpandableSplitter7.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter7.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExpandableSplitter7.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandableSplitter7.Location = New System.Drawing.Point(0, 399)
        Me.ExpandableSplitter7.Name = "ExpandableSplitter7"
        Me.ExpandableSplitter7.Size = New System.Drawing.Size(578, 7)
        Me.ExpandableSplitter7.Style = DevComponents.DotNetBar.eSplitterStyle.Office2007
        Me.ExpandableSplitter7.TabIndex = 422
        Me.ExpandableSplitter7.TabStop = False
        'pnljiwonBtn
        Me.pnljiwonBtn.Controls.Add(Me.PnlSetting)
        Me.pnljiwonBtn.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnljiwonBtn.Location = New System.Drawing.Point(0, 43)
        Me.pnljiwonBtn.Name = "pnljiwonBtn"
        Me.pnljiwonBtn.Size = New System.Drawing.Size(578, 356)
        Me.pnljiwonBtn.TabIndex = 411
        'PnlSetting
        Me.PnlSetting.BackColor = System.Drawing.Color.White
        Me.PnlSetting.Controls.Add(Me.btnsettingEnd)
        Me.PnlSetting.Controls.Add(Me.btnDispalyReset)
        Me.PnlSetting.Controls.Add(Me.btnDispalySave)
        Me.PnlSetting.Controls.Add(Me.LabelX2)
        Me.PnlSetting.Location = New System.Drawing.Point(334, 7)
        Me.PnlSetting.Name = "PnlSetting"
        Me.PnlSetting.Size = New System.Drawing.Size(233, 78)
        Me.PnlSetting.TabIndex = 0
        Me.PnlSetting.Visible = False
        'btnsettingEnd
        Me.btnsettingEnd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnsettingEnd.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnsettingEnd.Location = New System.Drawing.Point(184, 2)
        Me.btnsettingEnd.Name = "btnsettingEnd"
        Me.btnsettingEnd.Size = New System.Drawing.Size(48, 23)
        Me.btnsettingEnd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnsettingEnd.TabIndex = 327
        Me.btnsettingEnd.Text = "닫기"
        'btnDispalyReset
        Me.btnDispalyReset.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDispalyReset.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDispalyReset.Appearance.Options.UseBackColor = True
        Me.btnDispalyReset.Appearance.Options.UseFont = True
        Me.btnDispalyReset.ImageOptions.Image = My.Resources.Resources.saveandnew_16x16
        Me.btnDispalyReset.Location = New System.Drawing.Point(118, 36)
        Me.btnDispalyReset.LookAndFeel.SkinName = "Visual Studio 2013 Blue"
        Me.btnDispalyReset.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnDispalyReset.Name = "btnDispalyReset"
        Me.btnDispalyReset.Size = New System.Drawing.Size(97, 28)
        Me.btnDispalyReset.TabIndex = 323
        Me.btnDispalyReset.Text = "화면초기화"
        'btnDispalySave
        Me.btnDispalySave.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDispalySave.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDispalySave.Appearance.Options.UseBackColor = True
        Me.btnDispalySave.Appearance.Options.UseFont = True
        Me.btnDispalySave.ImageOptions.Image = My.Resources.Resources.saveandnew_16x16
        Me.btnDispalySave.Location = New System.Drawing.Point(15, 36)
        Me.btnDispalySave.LookAndFeel.SkinName = "Visual Studio 2013 Blue"
        Me.btnDispalySave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnDispalySave.Name = "btnDispalySave"
        Me.btnDispalySave.Size = New System.Drawing.Size(97, 28)
        Me.btnDispalySave.TabIndex = 323
        Me.btnDispalySave.Text = "화면 저장"
        'LabelX2
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX2.Location = New System.Drawing.Point(3, 3)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(109, 22)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 322
        Me.LabelX2.Text = "화면 설정"
        'PanelEx23
        Me.PanelEx23.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx23.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx23.Controls.Add(Me.PanelEx5)
        Me.PanelEx23.Controls.Add(Me.LabelX10)
        Me.PanelEx23.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx23.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx23.Location = New System.Drawing.Point(0, 7)
        Me.PanelEx23.Name = "PanelEx23"
        Me.PanelEx23.Size = New System.Drawing.Size(578, 36)
        Me.PanelEx23.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx23.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx23.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx23.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx23.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx23.Style.GradientAngle = 90
        Me.PanelEx23.TabIndex = 374
        'PanelEx5
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx5.Controls.Add(Me.com_nShift)
        Me.PanelEx5.Controls.Add(Me.com_mNurse)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelEx5.Location = New System.Drawing.Point(135, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(443, 36)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 320
        'com_nShift
        Me.com_nShift.DisplayMember = "Text"
        Me.com_nShift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_nShift.FormattingEnabled = True
        Me.com_nShift.ItemHeight = 15
        Me.com_nShift.Location = New System.Drawing.Point(337, 8)
        Me.com_nShift.Name = "com_nShift"
        Me.com_nShift.Size = New System.Drawing.Size(95, 21)
        Me.com_nShift.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_nShift.TabIndex = 320
        'com_mNurse
        Me.com_mNurse.DisplayMember = "Text"
        Me.com_mNurse.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_mNurse.FormattingEnabled = True
        Me.com_mNurse.ItemHeight = 15
        Me.com_mNurse.Location = New System.Drawing.Point(236, 8)
        Me.com_mNurse.Name = "com_mNurse"
        Me.com_mNurse.Size = New System.Drawing.Size(95, 21)
        Me.com_mNurse.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_mNurse.TabIndex = 319
        'LabelX10
        Me.LabelX10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX10.Location = New System.Drawing.Point(13, 7)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(80, 22)
        Me.LabelX10.Symbol = ChrW(&HF0DA)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 314
        Me.LabelX10.Text = "간호기록"
        'PanelEx14
        Me.PanelEx14.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx14.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx14.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx14.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx14.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx14.Name = "PanelEx14"
        Me.PanelEx14.Size = New System.Drawing.Size(578, 7)
    End Sub

End Class
