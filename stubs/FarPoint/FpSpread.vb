' Stand-in for the FarPoint Spread control FpSpread: paints the active sheet, scrolls, edits cells in a TextBox overlay and raises the grid's mouse and key events.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    <System.ComponentModel.DesignerCategory("Code")>
    Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event CellClick(sender As Object, e As CellClickEventArgs)
        Public Event CellDoubleClick(sender As Object, e As CellClickEventArgs)
        Public Event ButtonClicked(sender As Object, e As EditorNotifyEventArgs)
        Public Event TextTipFetch(sender As Object, e As TextTipFetchEventArgs)
        Public Event DialogKey(sender As Object, e As DialogKeyEventArgs)

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property HorizontalScrollBar As New FpScrollBar
        Public ReadOnly Property VerticalScrollBar As New FpScrollBar
        Public ReadOnly Property TabStrip As New TabStrip
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        ''' <summary>
        ''' ButtonDrawMode, EditModeReplace, TabStripInsertTab, TabStripPolicy, Skin and
        ''' FocusRenderer are only stored here, and no code of this control reads them. Setting a
        ''' skin, a focus renderer, a tab strip policy or the replace-on-edit mode therefore changes
        ''' nothing on screen or in editing, unlike Spread, where these settings change how the
        ''' control looks or edits.
        ''' </summary>
        Public Property ButtonDrawMode As ButtonDrawModes
        Public Property EditModeReplace As Boolean
        Public Property TabStripInsertTab As Boolean
        Public Property TabStripPolicy As TabStripPolicy
        Public Property TextTipPolicy As TextTipPolicy
        Public Property Skin As DefaultSpreadSkins
        Public Property FocusRenderer As Object

        Private mBorder As BorderStyle
        Private mActive As Integer
        Private mTop As Integer, mLeft As Integer           ' positions in the lists of visible rows / columns
        Private ReadOnly mV As New VScrollBar, mH As New HScrollBar
        Private ReadOnly mEditor As New EditBox
        Private mEditRow As Integer = -1, mEditCol As Integer
        Private ReadOnly mTip As New ToolTip
        Private WithEvents mTipTimer As New Timer With {.Interval = 600}
        Private mTipKey As String, mTipPoint As Point
        Private Shared ReadOnly HeaderBack As Color = Color.FromArgb(228, 236, 247)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Sheets = New SheetViewCollection(Me)
            mV.Visible = False : mH.Visible = False : mEditor.Visible = False
            Controls.AddRange({mV, mH, mEditor})
            AddHandler mV.Scroll, Sub(s, e) ScrollTo(e.NewValue, mLeft)
            AddHandler mH.Scroll, Sub(s, e) ScrollTo(mTop, e.NewValue)
            AddHandler mEditor.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler mEditor.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler mEditor.LostFocus, Sub() EndEdit(True)
            Size = New Size(200, 100)
        End Sub

        Public Property BorderStyle As BorderStyle
            Get
                Return mBorder
            End Get
            Set(v As BorderStyle)
                mBorder = v : Reflow()
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                Return If(Sheets.Count = 0, Nothing, Sheets(Math.Min(mActive, Sheets.Count - 1)))
            End Get
            Set(v As SheetView)
                ActiveSheetIndex = Sheets.IndexOf(v)
            End Set
        End Property

        Public Property ActiveSheetIndex As Integer
            Get
                Return mActive
            End Get
            Set(v As Integer)
                EndEdit(True)
                mActive = Math.Max(0, v) : mTop = 0 : mLeft = 0
                Reflow()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Reflow()
        End Sub

#Region "Layout"
        Private Shared Function VisRows(s As SheetView) As List(Of Integer)
            Dim l As New List(Of Integer)
            For Each r In s.Rows.List
                If r.Visible AndAlso r.Height >= 1 Then l.Add(r.Index)
            Next
            Return l
        End Function

        Private Shared Function VisCols(s As SheetView) As List(Of Integer)
            Dim l As New List(Of Integer)
            For Each c In s.Columns.List
                If c.Visible AndAlso c.Width >= 1 Then l.Add(c.Index)
            Next
            Return l
        End Function

        Private ReadOnly Property Bw As Integer
            Get
                Return If(mBorder = BorderStyle.None, 0, 1)
            End Get
        End Property

        Private Shared Function HeaderHeight(s As SheetView) As Integer
            If Not s.ColumnHeader.Visible Then Return 0
            Return s.ColumnHeader.Rows.List.Where(Function(r) r.Visible).Sum(Function(r) CInt(r.Height))
        End Function

        Private Shared Function RowHeaderWidth(s As SheetView) As Integer
            If Not s.RowHeader.Visible Then Return 0
            Return s.RowHeader.Columns.List.Where(Function(c) c.Visible).Sum(Function(c) CInt(c.Width))
        End Function

        ' The data area: the client area less the border, the headers and the visible scroll bars.
        Private Function DataArea(s As SheetView) As Rectangle
            Dim x = Bw + RowHeaderWidth(s), y = Bw + HeaderHeight(s)
            Return New Rectangle(x, y, Math.Max(0, Width - Bw - x - If(mV.Visible, mV.Width, 0)), Math.Max(0, Height - Bw - y - If(mH.Visible, mH.Height, 0)))
        End Function

        ' The first position from which the rest of the list fits in size.
        Private Shared Function LastStart(sizes As List(Of Integer), size As Integer) As Integer
            Dim used = 0
            For i = sizes.Count - 1 To 0 Step -1
                used += sizes(i)
                If used > size Then Return Math.Min(sizes.Count - 1, i + 1)
            Next
            Return 0
        End Function

        ' Shows or hides the scroll bars, sets their ranges and keeps the scroll positions in range.
        Private Sub UpdateBars(s As SheetView)
            Dim rows = VisRows(s).Select(Function(r) CInt(s.Rows(r).Height)).ToList()
            Dim cols = VisCols(s).Select(Function(c) CInt(s.Columns(c).Width)).ToList()
            Dim availW = Width - 2 * Bw - RowHeaderWidth(s), availH = Height - 2 * Bw - HeaderHeight(s)
            Dim sw = SystemInformation.VerticalScrollBarWidth, sh = SystemInformation.HorizontalScrollBarHeight
            Dim needV = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse (VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso rows.Sum() > availH)
            Dim needH = HorizontalScrollBarPolicy = ScrollBarPolicy.Always OrElse (HorizontalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso cols.Sum() > availW - If(needV, sw, 0))
            If needH AndAlso Not needV AndAlso VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded Then needV = rows.Sum() > availH - sh
            If needV Then availW -= sw
            If needH Then availH -= sh
            Dim maxTop = LastStart(rows, availH), maxLeft = LastStart(cols, availW)
            mTop = Math.Max(0, Math.Min(mTop, maxTop)) : mLeft = Math.Max(0, Math.Min(mLeft, maxLeft))
            SetBar(mV, needV, New Rectangle(Width - Bw - sw, Bw, sw, Height - 2 * Bw - If(needH, sh, 0)), maxTop, rows.Count - maxTop, mTop)
            SetBar(mH, needH, New Rectangle(Bw, Height - Bw - sh, Width - 2 * Bw - If(needV, sw, 0), sh), maxLeft, cols.Count - maxLeft, mLeft)
        End Sub

        Private Shared Sub SetBar(b As ScrollBar, show As Boolean, r As Rectangle, maxStart As Integer, page As Integer, value As Integer)
            If b.Visible <> show Then b.Visible = show
            If Not show Then Return
            If b.Bounds <> r Then b.Bounds = r
            page = Math.Max(1, page)
            If b.LargeChange <> page Then b.LargeChange = page
            If b.Maximum <> maxStart + page - 1 Then b.Maximum = maxStart + page - 1
            If b.Value <> value Then b.Value = value
        End Sub

        Friend Sub Reflow()
            Dim s = ActiveSheet
            If s IsNot Nothing Then UpdateBars(s)
            Invalidate()
        End Sub

        Private Sub ScrollTo(top As Integer, left As Integer)
            EndEdit(True)
            mTop = top : mLeft = left
            Reflow()
        End Sub

        ' The visible rows (index, y, height) or columns (index, x, width) of the viewport.
        Private Function RowSlots(s As SheetView, area As Rectangle) As List(Of Integer())
            Dim l As New List(Of Integer()), vis = VisRows(s), y = area.Top
            For i = mTop To vis.Count - 1
                If y >= area.Bottom Then Exit For
                Dim h = CInt(s.Rows(vis(i)).Height)
                l.Add({vis(i), y, h}) : y += h
            Next
            Return l
        End Function

        Private Function ColSlots(s As SheetView, area As Rectangle) As List(Of Integer())
            Dim l As New List(Of Integer()), vis = VisCols(s), x = area.Left
            For i = mLeft To vis.Count - 1
                If x >= area.Right Then Exit For
                Dim w = CInt(s.Columns(vis(i)).Width)
                l.Add({vis(i), x, w}) : x += w
            Next
            Return l
        End Function

        Private Shared Function HeaderRowSlots(s As SheetView) As List(Of Integer())
            Dim l As New List(Of Integer()), y = 0
            For Each r In s.ColumnHeader.Rows.List
                If r.Visible Then l.Add({r.Index, y, CInt(r.Height)}) : y += CInt(r.Height)
            Next
            Return l
        End Function

        ''' <summary>
        ''' The viewport argument is ignored here, as it is in GetViewportBottomRow,
        ''' GetColumnHeaderRectangle, GetCellRectangle and ShowRow. This control has one scrolled
        ''' area, while Spread can be split into several viewports and takes the index of the one
        ''' meant.
        ''' </summary>
        Public Function GetViewportTopRow(viewport As Integer) As Integer
            Dim s = ActiveSheet, vis = If(s Is Nothing, New List(Of Integer), VisRows(s))
            Return If(vis.Count = 0, 0, vis(Math.Min(mTop, vis.Count - 1)))
        End Function

        Public Function GetViewportBottomRow(viewport As Integer) As Integer
            Dim s = ActiveSheet
            If s Is Nothing Then Return -1
            Dim slots = RowSlots(s, DataArea(s))
            Return If(slots.Count = 0, -1, slots.Last()(0))
        End Function

        Public Function GetColumnHeaderRectangle(viewport As Integer) As Rectangle
            Dim s = ActiveSheet
            If s Is Nothing Then Return Rectangle.Empty
            Dim a = DataArea(s)
            Return New Rectangle(a.Left, Bw, a.Width, HeaderHeight(s))
        End Function

        ' The rectangle of a data cell in the viewport (empty when scrolled out of sight).
        Public Function GetCellRectangle(rowViewport As Integer, columnViewport As Integer, row As Integer, column As Integer) As Rectangle
            Dim s = ActiveSheet
            If s Is Nothing Then Return Rectangle.Empty
            Dim a = DataArea(s)
            Dim rs = RowSlots(s, a).Find(Function(x) x(0) = row), cs = ColSlots(s, a).Find(Function(x) x(0) = column)
            If rs Is Nothing OrElse cs Is Nothing Then Return Rectangle.Empty
            Return New Rectangle(cs(1), rs(1), cs(2), rs(2))
        End Function

        ' The rectangle of a column-header cell, used to put a control over it.
        Public Function GetColumnHeaderCellRectangle(headerRow As Integer, column As Integer) As Rectangle
            Dim s = ActiveSheet
            If s Is Nothing Then Return Rectangle.Empty
            Dim rs = HeaderRowSlots(s).Find(Function(x) x(0) = headerRow), cs = ColSlots(s, DataArea(s)).Find(Function(x) x(0) = column)
            If rs Is Nothing OrElse cs Is Nothing Then Return Rectangle.Empty
            Return New Rectangle(cs(1), Bw + rs(1), cs(2), rs(2))
        End Function

        Public Sub ShowRow(viewport As Integer, row As Integer, position As VerticalPosition)
            Dim s = ActiveSheet
            If s Is Nothing Then Return
            Dim vis = VisRows(s), p = vis.IndexOf(row)
            If p < 0 Then Return
            Dim a = DataArea(s), used = 0, first = p
            ' first: the highest top position that still shows row p whole at the bottom.
            Do While first > 0 AndAlso used + CInt(s.Rows(vis(first - 1)).Height) + CInt(s.Rows(row).Height) <= a.Height
                used += CInt(s.Rows(vis(first - 1)).Height) : first -= 1
            Loop
            Select Case position
                Case VerticalPosition.Top : mTop = p
                Case VerticalPosition.Bottom : mTop = first
                Case VerticalPosition.Center : mTop = (p + first) \ 2
                Case Else
                    If p < mTop Then mTop = p Else If mTop < first Then mTop = first
            End Select
            Reflow()
        End Sub

        ' What is under a point: 0 nothing, 1 a cell, 2 column header, 3 row header, 4 corner.
        Private Function HitTest(pt As Point, ByRef row As Integer, ByRef col As Integer) As Integer
            Dim s = ActiveSheet
            If s Is Nothing Then Return 0
            Dim a = DataArea(s)
            row = -1 : col = -1
            Dim inRows = pt.Y >= a.Top, inCols = pt.X >= a.Left
            If inRows Then
                Dim r = RowSlots(s, a).Find(Function(x) pt.Y >= x(1) AndAlso pt.Y < x(1) + x(2))
                If r Is Nothing Then Return 0
                row = r(0)
            Else
                Dim r = HeaderRowSlots(s).Find(Function(x) pt.Y - Bw >= x(1) AndAlso pt.Y - Bw < x(1) + x(2))
                If r Is Nothing Then Return 0
                row = r(0)
            End If
            If inCols Then
                Dim c = ColSlots(s, a).Find(Function(x) pt.X >= x(1) AndAlso pt.X < x(1) + x(2))
                If c Is Nothing Then Return 0
                col = c(0)
            ElseIf pt.X < Bw Then
                Return 0
            End If
            Return If(inRows, If(inCols, 1, 3), If(inCols, 2, 4))
        End Function
#End Region

#Region "Painting"
        ''' <summary>
        ''' Only the active sheet is painted and no sheet tab strip is ever drawn, unlike Spread,
        ''' which can show a tab for each sheet.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim s = ActiveSheet
            Dim g = e.Graphics
            g.Clear(If(s Is Nothing, BackColor, s.GrayAreaBackColor))
            If s Is Nothing Then Return
            UpdateBars(s)
            Dim a = DataArea(s)
            Dim rows = RowSlots(s, a), cols = ColSlots(s, a)
            g.SetClip(a)
            For Each r In rows
                For Each c In cols
                    PaintCell(g, s, r(0), c(0), New Rectangle(c(1), r(1), c(2), r(2)))
                Next
            Next
            If s.RowCount > 0 AndAlso s.ColumnCount > 0 Then
                Dim ar = rows.Find(Function(x) x(0) = s.ActiveRow), ac = cols.Find(Function(x) x(0) = s.ActiveCol)
                If ar IsNot Nothing AndAlso ac IsNot Nothing Then
                    Using p As New Pen(If(Focused OrElse mEditRow >= 0, SystemColors.Highlight, Color.Gray), 2)
                        g.DrawRectangle(p, ac(1) + 1, ar(1) + 1, ac(2) - 2, ar(2) - 2)
                    End Using
                End If
            End If
            PaintColumnHeader(g, s, a, cols)
            Dim rw = RowHeaderWidth(s)
            If rw > 0 Then
                g.SetClip(New Rectangle(Bw, a.Top, rw, a.Height))
                For Each r In rows
                    Dim txt = s.RowHeader.Cells.Find(r(0), 0)?.Text
                    If String.IsNullOrEmpty(txt) AndAlso s.RowHeader.AutoText <> HeaderAutoText.Blank Then txt = (r(0) + 1).ToString()
                    PaintHeaderCell(g, New Rectangle(Bw, r(1), rw, r(2)), txt, s.RowHeader.Cells.Find(r(0), 0), s.RowHeader.DefaultStyle)
                Next
                g.SetClip(New Rectangle(Bw, Bw, rw, a.Top - Bw))
                PaintHeaderCell(g, New Rectangle(Bw, Bw, rw, a.Top - Bw), "", Nothing, s.SheetCornerStyle)
            End If
            g.ResetClip()
            If mBorder <> BorderStyle.None Then ControlPaint.DrawBorder(g, ClientRectangle, Color.FromArgb(130, 135, 144), ButtonBorderStyle.Solid)
        End Sub

        Private Sub PaintColumnHeader(g As Graphics, s As SheetView, a As Rectangle, cols As List(Of Integer()))
            Dim hrows = HeaderRowSlots(s)
            If hrows.Count = 0 OrElse a.Top <= Bw Then Return
            g.SetClip(New Rectangle(a.Left, Bw, a.Width, a.Top - Bw))
            ' Cells covered by another header cell's RowSpan / ColumnSpan are not painted on their own.
            Dim covered As New HashSet(Of Long)
            For Each c In s.ColumnHeader.Cells.Map.Values
                For i = 0 To Math.Max(1, c.RowSpan) - 1
                    For j = 0 To Math.Max(1, c.ColumnSpan) - 1
                        If i + j > 0 Then covered.Add(CLng(c.R + i) * 100000L + c.C + j)
                    Next
                Next
            Next
            For Each hr In hrows
                For k = 0 To cols.Count - 1
                    Dim c = cols(k)
                    If covered.Contains(CLng(hr(0)) * 100000L + c(0)) Then Continue For
                    Dim cell = s.ColumnHeader.Cells.Find(hr(0), c(0))
                    Dim w = c(2), h = hr(2)
                    If cell IsNot Nothing Then
                        Dim lastC = c(0) + cell.ColumnSpan - 1, lastR = hr(0) + cell.RowSpan - 1
                        w += cols.Where(Function(x) x(0) > c(0) AndAlso x(0) <= lastC).Sum(Function(x) x(2))
                        h += hrows.Where(Function(x) x(0) > hr(0) AndAlso x(0) <= lastR).Sum(Function(x) x(2))
                    End If
                    Dim txt = cell?.Text
                    If String.IsNullOrEmpty(txt) AndAlso hr(0) = 0 AndAlso s.ColumnHeader.AutoText = HeaderAutoText.Letters Then txt = ColumnLetter(c(0))
                    If String.IsNullOrEmpty(txt) AndAlso hr(0) = 0 AndAlso s.ColumnHeader.AutoText = HeaderAutoText.Numbers Then txt = (c(0) + 1).ToString()
                    PaintHeaderCell(g, New Rectangle(c(1), Bw + hr(1), w, h), txt, cell, s.ColumnHeader.DefaultStyle)
                Next
            Next
        End Sub

        Private Shared Function ColumnLetter(i As Integer) As String
            Dim t = ""
            i += 1
            Do While i > 0
                t = ChrW(65 + (i - 1) Mod 26) & t : i = (i - 1) \ 26
            Loop
            Return t
        End Function

        Private Sub PaintHeaderCell(g As Graphics, r As Rectangle, text As String, cell As Cell, style As StyleInfo)
            Dim back = First(If(cell Is Nothing, Color.Empty, cell.BackColor), style.BackColor, HeaderBack)
            Using b As New SolidBrush(back) : g.FillRectangle(b, r) : End Using
            Using p As New Pen(Color.FromArgb(158, 182, 206))
                g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
                g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
            End Using
            If String.IsNullOrEmpty(text) Then Return
            Dim h = If(cell Is Nothing OrElse cell.HorizontalAlignment = CellHorizontalAlignment.General, CellHorizontalAlignment.Center, cell.HorizontalAlignment)
            DrawText(g, text, If(cell?.Font, Font), First(If(cell Is Nothing, Color.Empty, cell.ForeColor), style.ForeColor, Color.Black), r, h, CellVerticalAlignment.Center)
        End Sub

        Private Shared Function First(ParamArray colors As Color()) As Color
            Return colors.FirstOrDefault(Function(c) Not c.IsEmpty)
        End Function

        Private Sub PaintCell(g As Graphics, s As SheetView, r As Integer, c As Integer, rect As Rectangle)
            Dim cell = s.Cells.Find(r, c), col = s.Columns(c), row = s.Rows(r)
            Dim cb = If(cell Is Nothing, Color.Empty, cell.BackColor), cf = If(cell Is Nothing, Color.Empty, cell.ForeColor)
            Using b As New SolidBrush(First(cb, row.BackColor, col.BackColor, s.DefaultStyle.BackColor, Color.White))
                g.FillRectangle(b, rect)
            End Using
            Using p As New Pen(Color.FromArgb(208, 215, 229))
                If s.HorizontalGridLine Is Nothing OrElse s.HorizontalGridLine.Type <> GridLineType.None Then g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                If s.VerticalGridLine Is Nothing OrElse s.VerticalGridLine.Type <> GridLineType.None Then g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
            End Using
            Dim bd = If(cell?.Border, col.Border)
            bd?.Paint(g, rect)
            Dim t = s.TypeAt(r, c)
            If TypeOf t Is CheckBoxCellType Then
                Dim box = New Rectangle(rect.Left + (rect.Width - 13) \ 2, rect.Top + (rect.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, box, If(CheckBoxCellType.IsChecked(cell?.Value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                Return
            End If
            If cell Is Nothing OrElse (r = mEditRow AndAlso c = mEditCol) Then Return
            Dim txt = t.Format(cell.Value)
            If txt = "" Then Return
            Dim h = If(cell.HorizontalAlignment <> CellHorizontalAlignment.General, cell.HorizontalAlignment, If(col.HorizontalAlignment <> CellHorizontalAlignment.General, col.HorizontalAlignment, s.DefaultStyle.HorizontalAlignment))
            If h = CellHorizontalAlignment.General Then h = If(IsNumeric(cell.Value) AndAlso Not TypeOf cell.Value Is String, CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
            Dim v = If(cell.VerticalAlignment <> CellVerticalAlignment.General, cell.VerticalAlignment, col.VerticalAlignment)
            DrawText(g, txt, If(cell.Font, If(col.Font, Font)), First(cf, row.ForeColor, col.ForeColor, s.DefaultStyle.ForeColor, Color.Black), rect, h, v)
            If Not String.IsNullOrEmpty(cell.Note) Then g.FillPolygon(Brushes.Red, {New Point(rect.Right - 6, rect.Top), New Point(rect.Right - 1, rect.Top), New Point(rect.Right - 1, rect.Top + 5)})
        End Sub

        Private Shared Sub DrawText(g As Graphics, text As String, f As Font, fore As Color, r As Rectangle, h As CellHorizontalAlignment, v As CellVerticalAlignment)
            Using sf As New StringFormat(), b As New SolidBrush(fore)
                sf.Alignment = If(h = CellHorizontalAlignment.Center, StringAlignment.Center, If(h = CellHorizontalAlignment.Right, StringAlignment.Far, StringAlignment.Near))
                sf.LineAlignment = If(v = CellVerticalAlignment.Top, StringAlignment.Near, If(v = CellVerticalAlignment.Bottom, StringAlignment.Far, StringAlignment.Center))
                sf.Trimming = StringTrimming.Character
                If r.Height < 2 * f.Height Then sf.FormatFlags = StringFormatFlags.NoWrap
                g.DrawString(text, f, b, New RectangleF(r.Left + 2, r.Top + 1, r.Width - 4, r.Height - 2), sf)
            End Using
        End Sub
#End Region

#Region "Mouse"
        Private Function ClickArgs(kind As Integer, row As Integer, col As Integer, e As MouseEventArgs) As CellClickEventArgs
            Return New CellClickEventArgs(row, col, e.Button, kind = 2 OrElse kind = 4, kind = 3 OrElse kind = 4, e.X, e.Y)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            EndEdit(True)
            If Not Focused Then Focus()
            Dim s = ActiveSheet, r, c As Integer
            Dim kind = HitTest(e.Location, r, c)
            If kind = 0 OrElse e.Clicks > 1 Then Return
            Dim a = ClickArgs(kind, r, c, e)
            RaiseEvent CellClick(Me, a)
            If a.Cancel OrElse kind <> 1 Then Return
            s.SetActiveCell(r, c)
            If e.Button = MouseButtons.Left AndAlso TypeOf s.TypeAt(r, c) Is CheckBoxCellType AndAlso Editable(s, r, c) Then Toggle(s, r, c)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim s = ActiveSheet, r, c As Integer
            Dim kind = HitTest(e.Location, r, c)
            If kind = 0 Then Return
            Dim a = ClickArgs(kind, r, c, e)
            RaiseEvent CellDoubleClick(Me, a)
            If Not a.Cancel AndAlso kind = 1 AndAlso r < s.RowCount Then BeginEdit(r, c, Nothing)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ScrollTo(Math.Max(0, mTop - Math.Sign(e.Delta) * 3), mLeft)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If TextTipPolicy = TextTipPolicy.Off Then Return
            Dim r, c As Integer
            Dim kind = HitTest(e.Location, r, c)
            Dim key = $"{kind}:{r}:{c}"
            If key = mTipKey Then Return
            mTipKey = key : mTipPoint = e.Location
            mTip.Hide(Me) : mTipTimer.Stop()
            If kind = 1 OrElse kind = 2 Then mTipTimer.Start()
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            mTipTimer.Stop() : mTip.Hide(Me) : mTipKey = Nothing
        End Sub

        ' The mouse has rested on a cell: ask the form for the tip (the cell's note by default).
        Private Sub mTipTimer_Tick(sender As Object, e As EventArgs) Handles mTipTimer.Tick
            mTipTimer.Stop()
            Dim s = ActiveSheet, r, c As Integer
            Dim kind = HitTest(mTipPoint, r, c)
            If kind <> 1 AndAlso kind <> 2 Then Return
            Dim note = If(kind = 1, s.Cells.Find(r, c)?.Note, Nothing)
            Dim a As New TextTipFetchEventArgs(r, c, kind = 2) With {.TipText = note, .ShowTip = Not String.IsNullOrEmpty(note)}
            RaiseEvent TextTipFetch(Me, a)
            If a.ShowTip AndAlso Not String.IsNullOrEmpty(a.TipText) Then mTip.Show(a.TipText, Me, mTipPoint.X + 12, mTipPoint.Y + 18, 8000)
        End Sub
#End Region

#Region "Editing and keys"
        Private Shared Function Editable(s As SheetView, r As Integer, c As Integer) As Boolean
            Return s.OperationMode <> OperationMode.ReadOnly AndAlso r >= 0 AndAlso c >= 0 AndAlso Not s.IsLocked(r, c)
        End Function

        Private Sub Toggle(s As SheetView, r As Integer, c As Integer)
            s.Cells(r, c).Value = Not CheckBoxCellType.IsChecked(s.Cells(r, c).Value)
            RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(r, c))
        End Sub

        ' Puts the TextBox over an unlocked text or date cell, starting with the typed text (or the cell's text).
        Private Sub BeginEdit(r As Integer, c As Integer, initial As String)
            ' Every editable cell that is not a check box is edited in the same plain TextBox, so
            ' a date cell gets no drop-down calendar here, unlike Spread's own date editor.
            Dim s = ActiveSheet
            If s Is Nothing OrElse Not Editable(s, r, c) OrElse TypeOf s.TypeAt(r, c) Is CheckBoxCellType Then Return
            ShowRow(0, r, VerticalPosition.Nearest)
            Dim rect = GetCellRectangle(0, 0, r, c)
            If rect.IsEmpty Then Return
            mEditRow = r : mEditCol = c
            mEditor.Font = If(s.Cells(r, c).Font, If(s.Columns(c).Font, Font))
            mEditor.Bounds = rect
            mEditor.Text = If(initial, s.Cells(r, c).Text)
            mEditor.Visible = True
            mEditor.Focus()
            mEditor.SelectionStart = mEditor.Text.Length
            Invalidate()
        End Sub

        ' Ends editing; commit writes the typed text into the cell through its cell type.
        Friend Sub EndEdit(commit As Boolean)
            If mEditRow < 0 Then Return
            Dim r = mEditRow, c = mEditCol, s = ActiveSheet
            mEditRow = -1
            If commit AndAlso s IsNot Nothing AndAlso r < s.RowCount AndAlso c < s.ColumnCount Then s.Cells(r, c).Text = mEditor.Text
            Dim hadFocus = mEditor.Focused
            mEditor.Visible = False
            If hadFocus Then Focus()
            Invalidate()
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.Tab, Keys.Escape, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ' Keys come here from the grid and from the editor: DialogKey first (navigation keys), then KeyDown, then the grid's own moves.
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            Dim editing = mEditRow >= 0
            Dim k = e.KeyCode
            If {Keys.Enter, Keys.Tab, Keys.Escape, Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown}.Contains(k) OrElse
               (Not editing AndAlso {Keys.Left, Keys.Right, Keys.Delete, Keys.F2}.Contains(k)) Then
                Dim d As New DialogKeyEventArgs(e.KeyData)
                RaiseEvent DialogKey(Me, d)
                If d.Handled Then e.Handled = True : e.SuppressKeyPress = True : Return
            End If
            MyBase.OnKeyDown(e)
            Dim s = ActiveSheet
            If e.Handled OrElse s Is Nothing OrElse s.RowCount = 0 OrElse s.ColumnCount = 0 Then Return
            Dim r = s.ActiveRow, c = s.ActiveCol, handled = True
            Select Case e.KeyCode
                Case Keys.Enter : EndEdit(True)
                Case Keys.Escape : EndEdit(False)
                Case Keys.Tab : s.SetActiveCell(r, c + If(e.Shift, -1, 1))
                Case Keys.Up : s.SetActiveCell(NextRow(s, r, -1), c)
                Case Keys.Down : s.SetActiveCell(NextRow(s, r, 1), c)
                Case Keys.PageUp : s.SetActiveCell(NextRow(s, r, -10), c)
                Case Keys.PageDown : s.SetActiveCell(NextRow(s, r, 10), c)
                Case Keys.Left, Keys.Right
                    If editing Then handled = False Else s.SetActiveCell(r, c + If(e.KeyCode = Keys.Left, -1, 1))
                Case Keys.F2 : If Not editing Then BeginEdit(r, c, Nothing)
                Case Keys.Space
                    handled = Not editing AndAlso TypeOf s.TypeAt(r, c) Is CheckBoxCellType AndAlso Editable(s, r, c)
                    If handled Then Toggle(s, r, c)
                Case Keys.Delete
                    handled = Not editing AndAlso Editable(s, r, c) AndAlso Not TypeOf s.TypeAt(r, c) Is CheckBoxCellType
                    If handled Then s.Cells(r, c).Value = Nothing
                Case Else : handled = False
            End Select
            If handled Then e.Handled = True : e.SuppressKeyPress = True
        End Sub

        ' The next visible row n steps away.
        Private Shared Function NextRow(s As SheetView, r As Integer, n As Integer) As Integer
            Dim vis = VisRows(s)
            If vis.Count = 0 Then Return r
            Dim p = vis.IndexOf(r)
            If p < 0 Then p = Math.Max(0, vis.FindLastIndex(Function(x) x < r))
            Return vis(Math.Max(0, Math.Min(vis.Count - 1, p + n)))
        End Function

        ' A typed character goes through KeyPress (the form's filters) and then starts editing an unlocked cell.
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            Dim s = ActiveSheet
            If e.Handled OrElse mEditRow >= 0 OrElse s Is Nothing OrElse Char.IsControl(e.KeyChar) OrElse s.RowCount = 0 Then Return
            If Editable(s, s.ActiveRow, s.ActiveCol) AndAlso Not TypeOf s.TypeAt(s.ActiveRow, s.ActiveCol) Is CheckBoxCellType Then
                e.Handled = True
                BeginEdit(s.ActiveRow, s.ActiveCol, e.KeyChar.ToString())
            End If
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Reflow()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        ' The cell editor: passes the navigation keys to the grid instead of the form.
        Private Class EditBox
            Inherits TextBox
            Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
                Select Case keyData And Keys.KeyCode
                    Case Keys.Enter, Keys.Tab, Keys.Escape, Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown
                        Return True
                End Select
                Return MyBase.IsInputKey(keyData)
            End Function
        End Class
#End Region
    End Class
End Namespace
