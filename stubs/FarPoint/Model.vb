' Stand-in for the FarPoint Spread sheet model: SheetView with its cells, rows, columns and headers, kept as plain lists and a dictionary of cells made on demand.
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class Cell
        Private ReadOnly mOwner As CellCollection
        Friend ReadOnly R As Integer, C As Integer
        Private ReadOnly mR2 As Integer = -1, mC2 As Integer = -1
        Private mValue As Object, mBack As Color, mFore As Color, mFont As Font, mBorder As ComplexBorder
        Private mNote As String
        Friend mLocked As Boolean?
        ''' <summary>
        ''' Tag, CellType, the spans and the alignments are plain fields, so on a range from
        ''' Cells(r1, c1, r2, c2) they set only this temporary Cell and reach no cell of the range,
        ''' whereas Spread applies them to every cell in the range.
        ''' </summary>
        Public Property Tag As Object
        Public Property CellType As BaseCellType
        Public Property RowSpan As Integer = 1
        Public Property ColumnSpan As Integer = 1
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment

        Friend Sub New(owner As CellCollection, row As Integer, col As Integer, Optional row2 As Integer = -1, Optional col2 As Integer = -1)
            mOwner = owner : R = row : C = col : mR2 = row2 : mC2 = col2
        End Sub

        ' For a range (Cells(r1, c1, r2, c2)) a setter goes to every cell of it and this returns False.
        Private Function One(a As Action(Of Cell)) As Boolean
            If mR2 < 0 Then Return True
            For i = R To mR2
                For j = C To mC2
                    a(mOwner.Get(i, j))
                Next
            Next
            Return False
        End Function

        Private Sub Changed()
            mOwner.Sheet.Changed()
        End Sub

        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(v As Object)
                If One(Sub(x) x.Value = v) Then mValue = v : Changed()
            End Set
        End Property

        ' The value as the cell shows it; setting it parses the text as the cell type does.
        Public Property Text As String
            Get
                Return mOwner.TypeAt(R, C).Format(mValue)
            End Get
            Set(v As String)
                If One(Sub(x) x.Text = v) Then Value = mOwner.TypeAt(R, C).Parse(v)
            End Set
        End Property

        Public Property Note As String
            Get
                Return mNote
            End Get
            Set(v As String)
                If One(Sub(x) x.Note = v) Then mNote = v : Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mBack
            End Get
            Set(v As Color)
                If One(Sub(x) x.BackColor = v) Then mBack = v : Changed()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mFore
            End Get
            Set(v As Color)
                If One(Sub(x) x.ForeColor = v) Then mFore = v : Changed()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(v As Font)
                If One(Sub(x) x.Font = v) Then mFont = v : Changed()
            End Set
        End Property

        Public Property Border As ComplexBorder
            Get
                Return mBorder
            End Get
            Set(v As ComplexBorder)
                If One(Sub(x) x.Border = v) Then mBorder = v : Changed()
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return mOwner.Sheet.IsLocked(R, C)
            End Get
            Set(v As Boolean)
                If One(Sub(x) x.Locked = v) Then mLocked = v
            End Set
        End Property

        Public ReadOnly Property Column As Column
            Get
                Return mOwner.Cols.Get(C)
            End Get
        End Property

        Public ReadOnly Property Row As Row
            Get
                Return mOwner.Rows.Get(R)
            End Get
        End Property
    End Class

    Public Class CellCollection
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly IsData As Boolean
        Friend ReadOnly Map As New Dictionary(Of Long, Cell)
        Friend Rows As RowCollection, Cols As ColumnCollection

        Friend Sub New(sheet As SheetView, isData As Boolean)
            Me.Sheet = sheet : Me.IsData = isData
        End Sub

        Private Shared Function Key(row As Integer, col As Integer) As Long
            Return CLng(row) * 100000L + col
        End Function

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property

        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return New Cell(Me, row, column, row2, column2)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Dim c As Cell = Nothing
            If Not Map.TryGetValue(Key(row, column), c) Then
                c = New Cell(Me, row, column)
                Map(Key(row, column)) = c
            End If
            Return c
        End Function

        Friend Function Find(row As Integer, column As Integer) As Cell
            Dim c As Cell = Nothing
            Map.TryGetValue(Key(row, column), c)
            Return c
        End Function

        Friend Function TypeAt(row As Integer, col As Integer) As BaseCellType
            If IsData Then Return Sheet.TypeAt(row, col)
            Return If(Find(row, col)?.CellType, Plain)
        End Function

        Friend Shared ReadOnly Plain As New TextCellType()

        ' Drops the cells outside rows x cols, or (remove) the cells inside the given block.
        Friend Sub Remove(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, inside As Boolean)
            For Each k In Map.Keys.ToList()
                Dim c = Map(k)
                Dim isIn = c.R >= r1 AndAlso c.R <= r2 AndAlso c.C >= c1 AndAlso c.C <= c2
                If isIn = inside Then Map.Remove(k)
            Next
        End Sub
    End Class

    Public Class Column
        Private ReadOnly mOwner As ColumnCollection
        Private mVisible As Boolean = True, mWidth As Single = 60
        Friend mLocked As Boolean?
        Public ReadOnly Property Index As Integer
        Public Property Tag As Object
        Public Property Border As ComplexBorder
        Public Property CellType As BaseCellType
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property TabStop As Boolean = True
        Public Property Resizable As Boolean = True
        Public Property VisualStyles As VisualStyles

        Friend Sub New(owner As ColumnCollection, index As Integer)
            mOwner = owner : Me.Index = index
        End Sub

        ' The text of the top column-header row.
        Public Property Label As String
            Get
                Return mOwner.Sheet.ColumnHeader.Cells.Get(0, Index).Text
            End Get
            Set(v As String)
                mOwner.Sheet.ColumnHeader.Cells.Get(0, Index).Value = v
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(v As Boolean)
                mVisible = v : mOwner.Sheet.Changed()
            End Set
        End Property

        Public Property Width As Single
            Get
                Return mWidth
            End Get
            Set(v As Single)
                mWidth = Math.Max(0, v) : mOwner.Sheet.Changed()
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return mLocked.GetValueOrDefault(mOwner.Sheet.DefaultStyle.Locked)
            End Get
            Set(v As Boolean)
                mLocked = v
            End Set
        End Property
    End Class

    Public Class ColumnCollection
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly List As New List(Of Column)
        Public ReadOnly Property [Default] As Column

        Friend Sub New(sheet As SheetView)
            Me.Sheet = sheet
            [Default] = New Column(Me, -1)
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return List(index)
            End Get
        End Property

        ' The column whose Tag is that text, else whose label is; Nothing when none.
        Default Public ReadOnly Property Item(name As String) As Column
            Get
                Dim c = List.Find(Function(x) TypeOf x.Tag Is String AndAlso CStr(x.Tag) = name)
                Return If(c, List.Find(Function(x) x.Label = name))
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            Return List(index)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Friend Sub Resize(n As Integer)
            Do While List.Count < n : List.Add(New Column(Me, List.Count)) : Loop
            If List.Count > n Then List.RemoveRange(n, List.Count - n)
        End Sub
    End Class

    Public Class Row
        Private ReadOnly mOwner As RowCollection
        Private ReadOnly mLast As Integer
        Private mVisible As Boolean = True, mHeight As Single = 20
        Public ReadOnly Property Index As Integer
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public Property VisualStyles As VisualStyles

        Friend Sub New(owner As RowCollection, index As Integer, Optional last As Integer = -1)
            mOwner = owner : Me.Index = index : mLast = last
        End Sub

        ' Rows(a, b) is a range: setting Visible sets it on each of its rows.
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(v As Boolean)
                If mLast >= 0 Then
                    For i = Index To Math.Min(mLast, mOwner.Count - 1)
                        mOwner(i).Visible = v
                    Next
                Else
                    mVisible = v
                End If
                mOwner.Sheet.Changed()
            End Set
        End Property

        Public Property Height As Single
            Get
                Return mHeight
            End Get
            Set(v As Single)
                ' On a range from Rows(a, b) this changes only the temporary Row object, whereas
                ' Spread sets the height of each row in the range.
                mHeight = Math.Max(0, v) : mOwner.Sheet.Changed()
            End Set
        End Property

        Public Property Label As String
            Get
                Return mOwner.Sheet.RowHeader.Cells.Get(Index, 0).Text
            End Get
            Set(v As String)
                mOwner.Sheet.RowHeader.Cells.Get(Index, 0).Value = v
            End Set
        End Property
    End Class

    Public Class RowCollection
        Friend ReadOnly Sheet As SheetView
        Private ReadOnly mHeader As Header
        Friend ReadOnly List As New List(Of Row)
        Public ReadOnly Property [Default] As Row

        Friend Sub New(sheet As SheetView, header As Header)
            Me.Sheet = sheet : mHeader = header
            [Default] = New Row(Me, -1)
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return List(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(first As Integer, last As Integer) As Row
            Get
                Return New Row(Me, first, last)
            End Get
        End Property

        Public Function [Get](index As Integer) As Row
            Return List(index)
        End Function

        Public Property Count As Integer
            Get
                Return List.Count
            End Get
            Set(v As Integer)
                If mHeader Is Nothing Then Sheet.RowCount = v Else mHeader.RowCount = v
            End Set
        End Property

        Friend Sub Resize(n As Integer)
            Do While List.Count < n : List.Add(New Row(Me, List.Count)) : Loop
            If List.Count > n Then List.RemoveRange(n, List.Count - n)
        End Sub
    End Class

    ' A column header, row header, footer or filter bar.
    Public Class Header
        Private ReadOnly mSheet As SheetView
        Private ReadOnly mIsColumn As Boolean
        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public Property AutoText As HeaderAutoText
        Public Property Visible As Boolean = True

        ' isColumn: the column header (its own rows, the sheet's columns); isRow: the row header.
        Friend Sub New(sheet As SheetView, isColumn As Boolean, isRow As Boolean)
            mSheet = sheet : mIsColumn = isColumn
            Cells = New CellCollection(sheet, False)
            Rows = If(isRow, sheet.Rows, New RowCollection(sheet, Me))
            Columns = If(isColumn, sheet.Columns, New ColumnCollection(sheet))
            Cells.Rows = Rows : Cells.Cols = Columns
            AutoText = If(isRow, HeaderAutoText.Numbers, HeaderAutoText.Letters)
            If isColumn Then RowCount = 1
            If isRow Then ColumnCount = 1 : Columns(0).Width = 35
        End Sub

        Public Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
            Set(v As Integer)
                If Not mIsColumn Then mSheet.RowCount = v : Return
                Rows.Resize(v)
                Cells.Remove(0, 0, v - 1, Integer.MaxValue, False)
                mSheet.Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Columns.Count
            End Get
            Set(v As Integer)
                If mIsColumn Then mSheet.ColumnCount = v : Return
                Columns.Resize(v)
                Cells.Remove(0, 0, Integer.MaxValue, v - 1, False)
                mSheet.Changed()
            End Set
        End Property
    End Class

    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize
        Friend Owner As FpSpread
        Friend ActiveRow As Integer, ActiveCol As Integer
        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property ColumnHeader As Header
        Public ReadOnly Property RowHeader As Header
        Public ReadOnly Property ColumnFooter As Header
        Public ReadOnly Property FilterBar As Header
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo
        Public Property SheetName As String = "Sheet1"
        Public Property Tag As Object
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property Protect As Boolean = True
        Public Property GrayAreaBackColor As Color = SystemColors.Control
        Public Property HorizontalGridLine As New GridLine(GridLineType.Flat)
        Public Property VerticalGridLine As New GridLine(GridLineType.Flat)
        Public Property ActiveSkin As DefaultSkins
        Public Property OperationMode As OperationMode

        Public Sub New()
            Columns = New ColumnCollection(Me)
            Rows = New RowCollection(Me, Nothing)
            Cells = New CellCollection(Me, True) With {.Rows = Rows, .Cols = Columns}
            ColumnHeader = New Header(Me, True, False)
            RowHeader = New Header(Me, False, True)
            ColumnFooter = New Header(Me, False, False)
            FilterBar = New Header(Me, False, False)
            Reset()
        End Sub

        ' Back to an empty sheet of 10 rows and 5 columns.
        Public Sub Reset()
            RowCount = 0 : ColumnCount = 0
            RowCount = 10 : ColumnCount = 5
            ColumnHeader.RowCount = 1
            RowHeader.ColumnCount = 1
            ActiveRow = 0 : ActiveCol = 0
        End Sub

        ' The grid that shows this sheet (Nothing until added to one).
        Public ReadOnly Property FpSpread As FpSpread
            Get
                Return Owner
            End Get
        End Property

        Friend Sub Changed()
            Owner?.Invalidate()
        End Sub

        Public Sub Refresh()
            Owner?.Reflow()
        End Sub

        Public Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
            Set(v As Integer)
                v = Math.Max(0, v)
                Rows.Resize(v)
                Cells.Remove(0, 0, v - 1, Integer.MaxValue, False)
                RowHeader?.Cells.Remove(0, 0, v - 1, Integer.MaxValue, False)
                If ActiveRow >= v Then ActiveRow = Math.Max(0, v - 1)
                Owner?.Reflow()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Columns.Count
            End Get
            Set(v As Integer)
                v = Math.Max(0, v)
                Columns.Resize(v)
                Cells.Remove(0, 0, Integer.MaxValue, v - 1, False)
                ColumnHeader?.Cells.Remove(0, 0, Integer.MaxValue, v - 1, False)
                If ActiveCol >= v Then ActiveCol = Math.Max(0, v - 1)
                Owner?.Reflow()
            End Set
        End Property

        Public ReadOnly Property ActiveRowIndex As Integer
            Get
                Return If(RowCount = 0, -1, ActiveRow)
            End Get
        End Property

        Public ReadOnly Property ActiveColumnIndex As Integer
            Get
                Return If(ColumnCount = 0, -1, ActiveCol)
            End Get
        End Property

        Public ReadOnly Property ActiveCell As Cell
            Get
                Return Cells.Get(ActiveRow, ActiveCol)
            End Get
        End Property

        Public Sub SetActiveCell(row As Integer, column As Integer)
            Owner?.EndEdit(True)
            ActiveRow = Math.Max(0, Math.Min(row, RowCount - 1))
            ActiveCol = Math.Max(0, Math.Min(column, ColumnCount - 1))
            If Owner IsNot Nothing AndAlso Owner.ActiveSheet Is Me Then Owner.ShowRow(0, ActiveRow, VerticalPosition.Nearest)
            Changed()
        End Sub

        Friend Function IsLocked(row As Integer, col As Integer) As Boolean
            Dim c = Cells.Find(row, col)
            If c IsNot Nothing AndAlso c.mLocked.HasValue Then Return c.mLocked.Value
            If col >= 0 AndAlso col < ColumnCount Then Return Columns(col).Locked
            Return DefaultStyle.Locked
        End Function

        Friend Function TypeAt(row As Integer, col As Integer) As BaseCellType
            Dim t = Cells.Find(row, col)?.CellType
            If t Is Nothing AndAlso col >= 0 AndAlso col < ColumnCount Then t = Columns(col).CellType
            Return If(t, CellCollection.Plain)
        End Function

        Private Shared Function HasData(c As Cell) As Boolean
            Return c.Value IsNot Nothing AndAlso c.Value IsNot DBNull.Value AndAlso Not (TypeOf c.Value Is String AndAlso CStr(c.Value) = "")
        End Function

        Public Function GetLastNonEmptyRow(flag As NonEmptyItemFlag) As Integer
            Dim last = -1
            For Each c In Cells.Map.Values
                If c.R < RowCount AndAlso c.R > last AndAlso (HasData(c) OrElse (flag And NonEmptyItemFlag.Tag) <> 0 AndAlso c.Tag IsNot Nothing) Then last = c.R
            Next
            Return last
        End Function

        ''' <summary>
        ''' The flag is ignored here and only cell values count, whereas Spread also counts the
        ''' items the flag names, such as tags.
        ''' </summary>
        Public Function GetLastNonEmptyColumn(flag As NonEmptyItemFlag) As Integer
            Dim last = -1
            For Each c In Cells.Map.Values
                If c.C < ColumnCount AndAlso c.C > last AndAlso HasData(c) Then last = c.C
            Next
            Return last
        End Function

        ' The height that shows every cell of the row with its text wrapped in the column width.
        Public Function GetPreferredRowHeight(row As Integer) As Single
            Dim h As Single = 20
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                For col = 0 To ColumnCount - 1
                    Dim c = Cells.Find(row, col)
                    If c Is Nothing OrElse c.Text = "" Then Continue For
                    Dim f = If(c.Font, If(Columns(col).Font, If(Owner?.Font, Control.DefaultFont)))
                    h = Math.Max(h, g.MeasureString(c.Text, f, CInt(Math.Max(10, Columns(col).Width - 4))).Height + 4)
                Next
            End Using
            Return h
        End Function

        ' Clears the block's values (dataOnly) or drops its cells with their formatting.
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            If dataOnly Then
                For Each c In Cells.Map.Values
                    If c.R >= row AndAlso c.R < row + rowCount AndAlso c.C >= column AndAlso c.C < column + columnCount Then c.Value = Nothing
                Next
            Else
                Cells.Remove(row, column, row + rowCount - 1, column + columnCount - 1, True)
            End If
            Changed()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SheetViewCollection
        Implements IEnumerable(Of SheetView)
        Private ReadOnly mOwner As FpSpread
        Private ReadOnly mList As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            mOwner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return mList(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Sub Add(sheet As SheetView)
            sheet.Owner = mOwner
            mList.Add(sheet)
            mOwner.Reflow()
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets : Add(s) : Next
        End Sub

        Public Function IndexOf(sheet As SheetView) As Integer
            Return mList.IndexOf(sheet)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of SheetView) Implements IEnumerable(Of SheetView).GetEnumerator
            Return mList.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class
End Namespace
