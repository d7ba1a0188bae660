' Stand-in for the suite's cspControls column editor: a dialog to show, hide and resize a grid's columns, saved per program and sheet in a small file under the user's application-data folder.
Imports FarPoint.Win.Spread

Namespace cspControls
    Public Class cls스프레드칼럼수정
        ' The settings file of one sheet: a line "key<TAB>visible<TAB>width" per column.
        Private Shared Function SettingFile(spread As FpSpread, program As String, sheetIndex As Integer) As String
            Dim dir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "fentaDex", "columns")
            Dim name = $"{program}_{spread.Name}_{sheetIndex}.txt"
            For Each ch In IO.Path.GetInvalidFileNameChars() : name = name.Replace(ch, "_"c) : Next
            Return IO.Path.Combine(dir, name)
        End Function

        Private Shared Function ColumnKey(c As Column) As String
            If TypeOf c.Tag Is String AndAlso CStr(c.Tag) <> "" Then Return CStr(c.Tag)
            Return If(c.Label <> "", c.Label, "#" & c.Index)
        End Function

        Private Shared Function AllColumns(sheet As SheetView) As IEnumerable(Of Column)
            Return Enumerable.Range(0, sheet.ColumnCount).Select(Function(i) sheet.Columns(i))
        End Function

        Private Shared Function FindColumn(sheet As SheetView, key As String) As Column
            If key.StartsWith("#") Then
                Dim i = CInt(Val(key.Substring(1)))
                Return If(i < sheet.ColumnCount, sheet.Columns(i), Nothing)
            End If
            Return sheet.Columns(key)
        End Function

        ' Applies the saved column settings to every sheet of the grid.
        Public Shared Sub SettingLoad_AllSheet(spread As FpSpread, program As String)
            For i = 0 To spread.Sheets.Count - 1
                Dim f = SettingFile(spread, program, i)
                If Not IO.File.Exists(f) Then Continue For
                For Each line In IO.File.ReadAllLines(f, Text.Encoding.UTF8)
                    Dim p = line.Split(ControlChars.Tab)
                    If p.Length < 3 Then Continue For
                    Dim c = FindColumn(spread.Sheets(i), p(0))
                    If c Is Nothing Then Continue For
                    c.Visible = p(1) = "1"
                    c.Width = CSng(Val(p(2)))
                Next
            Next
        End Sub

        ' Opens the editor for the active sheet; columns before fixedCount (counted from 1) stay as they are.
        Public Shared Sub FormLoad(spread As FpSpread, program As String, fixedCount As Integer, mode As Integer)
            Dim sheet = spread.ActiveSheet
            If sheet Is Nothing Then Return
            Using dlg As New Form With {.Text = "열 설정 - " & sheet.SheetName, .Size = New Size(360, 480), .StartPosition = FormStartPosition.CenterParent,
                                         .FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False}
                Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False,
                                                   .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
                grid.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "보이기", .FillWeight = 25})
                grid.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "열", .ReadOnly = True})
                grid.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "너비", .FillWeight = 35})
                For Each c In AllColumns(sheet)
                    If c.Index < fixedCount - 1 Then Continue For
                    Dim r = grid.Rows.Add(c.Visible, ColumnKey(c), CInt(c.Width))
                    grid.Rows(r).Tag = c
                Next
                Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
                Dim cancel As New Button With {.Text = "취소", .DialogResult = DialogResult.Cancel}
                Dim ok As New Button With {.Text = "저장", .DialogResult = DialogResult.OK}
                bar.Controls.AddRange({cancel, ok})
                dlg.Controls.AddRange({grid, bar})
                dlg.AcceptButton = ok : dlg.CancelButton = cancel
                If dlg.ShowDialog(spread.FindForm()) <> DialogResult.OK Then Return
                grid.EndEdit()
                For Each r As DataGridViewRow In grid.Rows
                    Dim c = DirectCast(r.Tag, Column)
                    c.Visible = CBool(r.Cells(0).Value)
                    c.Width = CSng(Val(r.Cells(2).Value))
                Next
            End Using
            Dim f = SettingFile(spread, program, spread.ActiveSheetIndex)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(f))
            IO.File.WriteAllLines(f, AllColumns(sheet).Select(Function(c) $"{ColumnKey(c)}{vbTab}{If(c.Visible, 1, 0)}{vbTab}{CInt(c.Width)}"), Text.Encoding.UTF8)
        End Sub
    End Class
End Namespace
