' Stand-in for the suite's cspModComSpread library: grid helpers (cell by column name, header combo placement, header-click sort, block borders) and clsSpread.Remember.
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Namespace cspModComSpread
    Public Module modComSpread
        ' The last sort of each sheet: column and direction.
        Friend ReadOnly SortState As New Dictionary(Of SheetView, Tuple(Of Integer, Boolean))

        ' The cell of that row in the column found by name (the column's Tag, else its header label).
        Public Function CellX(sheet As SheetView, row As Integer, columnName As String) As Cell
            Dim col = sheet.Columns(columnName)
            If col Is Nothing Then Throw New ArgumentException("No column " & columnName, NameOf(columnName))
            Return sheet.Cells(row, col.Index)
        End Function

        ' Puts the control (a filter combo) over the header cell of that column.
        Public Sub SprHeader_Ctrl(spread As FpSpread, column As Integer, ctrl As Control, sheetIndex As Integer, Optional headerRow As Integer = 1)
            If spread.ActiveSheetIndex <> sheetIndex Then spread.ActiveSheetIndex = sheetIndex
            Dim r = spread.GetColumnHeaderCellRectangle(headerRow, column)
            If r.IsEmpty Then Return
            Dim p = r.Location
            If ctrl.Parent Is spread.Parent Then
                p.Offset(spread.Location)
            ElseIf ctrl.Parent IsNot Nothing Then
                p = ctrl.Parent.PointToClient(spread.PointToScreen(p))
            End If
            ctrl.SetBounds(p.X, p.Y, r.Width, r.Height)
            ctrl.BringToFront()
        End Sub

        ' Sorts the rows by the clicked column; a second click on the same column reverses the order.
        Public Sub SpreadSort(sheet As SheetView, e As CellClickEventArgs)
            If e.Column < 0 OrElse e.Column >= sheet.ColumnCount Then Return
            Dim last As Tuple(Of Integer, Boolean) = Nothing
            Dim asc = Not (SortState.TryGetValue(sheet, last) AndAlso last.Item1 = e.Column AndAlso last.Item2)
            SortRows(sheet, e.Column, asc)
        End Sub

        Private Function SortKey(v As Object) As IComparable
            If v Is Nothing OrElse v Is DBNull.Value Then Return ""
            If TypeOf v Is Date OrElse TypeOf v Is Boolean Then Return CType(v, IComparable)
            Dim d As Double
            If Double.TryParse(CStr(v), d) Then Return d
            Return CStr(v)
        End Function

        Private Function Compare(a As IComparable, b As IComparable) As Integer
            If a.GetType() Is b.GetType() Then Return a.CompareTo(b)
            If TypeOf a Is Double Then Return -1
            If TypeOf b Is Double Then Return 1
            Return String.CompareOrdinal(a.ToString(), b.ToString())
        End Function

        ' Reorders the rows, moving each row's values, tags, notes, colours, fonts, visibility and row colour with it.
        Friend Sub SortRows(sheet As SheetView, column As Integer, ascending As Boolean)
            SortState(sheet) = Tuple.Create(column, ascending)
            Dim n = sheet.RowCount, m = sheet.ColumnCount
            If n < 2 Then Return
            Dim keys = Enumerable.Range(0, n).Select(Function(r) SortKey(sheet.Cells(r, column).Value)).ToArray()
            Dim order = Enumerable.Range(0, n).ToList()
            Dim cmp As Comparison(Of Integer) = Function(a, b)
                                                    Dim c = Compare(keys(a), keys(b))
                                                    If c = 0 Then Return a.CompareTo(b)
                                                    Return If(ascending, c, -c)
                                                End Function
            order.Sort(cmp)
            Dim snap = Enumerable.Range(0, n).Select(Function(r) Enumerable.Range(0, m).Select(
                Function(c) sheet.Cells(r, c)).Select(Function(x) New Object() {x.Value, x.Tag, x.Note, x.BackColor, x.ForeColor, x.Font}).ToArray()).ToArray()
            Dim rowSnap = Enumerable.Range(0, n).Select(Function(r) New Object() {sheet.Rows(r).Visible, sheet.Rows(r).ForeColor}).ToArray()
            Dim active = sheet.ActiveRowIndex
            For r = 0 To n - 1
                Dim src = order(r)
                For c = 0 To m - 1
                    Dim x = sheet.Cells(r, c), v = snap(src)(c)
                    x.Value = v(0) : x.Tag = v(1) : x.Note = CStr(v(2)) : x.BackColor = CType(v(3), Color) : x.ForeColor = CType(v(4), Color) : x.Font = CType(v(5), Font)
                Next
                sheet.Rows(r).Visible = CBool(rowSnap(src)(0)) : sheet.Rows(r).ForeColor = CType(rowSnap(src)(1), Color)
            Next
            If active >= 0 Then sheet.SetActiveCell(order.IndexOf(active), sheet.ActiveColumnIndex)
        End Sub

        ' Draws the chosen sides of the block's outline with that border side; other sides keep their border.
        Public Sub BorderSet(sheet As SheetView, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer, side As ComplexBorderSide,
                             left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            Dim none As New ComplexBorderSide(ComplexBorderSideStyle.None)
            For r = row1 To row2
                For c = col1 To col2
                    Dim x = sheet.Cells(r, c)
                    Dim old = If(x.Border, If(c >= 0 AndAlso c < sheet.ColumnCount, sheet.Columns(c).Border, Nothing))
                    x.Border = New ComplexBorder(If(left AndAlso c = col1, side, If(old?.Left, none)), If(top AndAlso r = row1, side, If(old?.Top, none)),
                                                 If(right AndAlso c = col2, side, If(old?.Right, none)), If(bottom AndAlso r = row2, side, If(old?.Bottom, none)))
                Next
            Next
        End Sub
    End Module

    Public Class clsSpread
        ' Keeps a list's sort, active row and top row across a reload; rows are known again by the key column's tag (or value).
        Public Class Remember
            Private ReadOnly mSheet As SheetView
            Private ReadOnly mKeyCol As Integer
            Private mSort As Tuple(Of Integer, Boolean)
            Private mActiveKey As Object, mTopKey As Object
            Private mActiveCol As Integer

            Public Sub New(sheet As SheetView, keyColumn As Integer)
                mSheet = sheet : mKeyCol = keyColumn
            End Sub

            Private Function KeyOf(row As Integer) As Object
                If row < 0 OrElse row >= mSheet.RowCount Then Return Nothing
                Dim c = mSheet.Cells(row, mKeyCol)
                Return If(c.Tag, c.Value)
            End Function

            Private Function RowOf(key As Object) As Integer
                If key Is Nothing Then Return -1
                For r = 0 To mSheet.RowCount - 1
                    If Equals(KeyOf(r), key) Then Return r
                Next
                Return -1
            End Function

            Public Sub SortRows_Start(Optional keep As Boolean = True)
                modComSpread.SortState.TryGetValue(mSheet, mSort)
                mActiveKey = KeyOf(mSheet.ActiveRowIndex)
                mActiveCol = Math.Max(0, mSheet.ActiveColumnIndex)
                If mSheet.FpSpread IsNot Nothing Then mTopKey = KeyOf(mSheet.FpSpread.GetViewportTopRow(0))
            End Sub

            Public Sub SortRows_End(Optional keep As Boolean = True)
                If keep AndAlso mSort IsNot Nothing Then modComSpread.SortRows(mSheet, mSort.Item1, mSort.Item2)
            End Sub

            ' Makes the remembered row active again (or the first row when it is gone).
            Public Sub SortRows_SetActiveCell(Optional raiseEvents As Boolean = False)
                If mSheet.RowCount = 0 Then Return
                mSheet.SetActiveCell(Math.Max(0, RowOf(mActiveKey)), mActiveCol)
            End Sub

            Public Sub SortRows_SetViewPortTopRow()
                Dim r = RowOf(mTopKey)
                If r >= 0 AndAlso mSheet.FpSpread IsNot Nothing Then mSheet.FpSpread.ShowRow(0, r, VerticalPosition.Top)
            End Sub
        End Class
    End Class
End Namespace
