' Stand-in for the suite's patient search (cspSeek.dll, clsSeek): a dialog that finds wj rows by name or chart and hands back the picked one.
Namespace cspSeek

    Public Class clsSeek

        ' ws: the settings (WSREC, its DBDir names the wj database); con: the open connection (myCon), used through System.Data only.
        ' strVal: chart (8 characters) & insurance type (2) & name of the picked patient; "" when cancelled.
        Public Sub InjukSearch(ws As Object, con As IDbConnection, Gubun As String, ByRef strVal As String)
            strVal = ""
            Using f As New frmSeek(ws.DBDir, con, Gubun)
                If f.ShowDialog() = DialogResult.OK Then strVal = f.Picked
            End Using
        End Sub

    End Class

    Public Class frmSeek
        Inherits Form

        Public ReadOnly txtFind As New TextBox With {.Dock = DockStyle.Fill}
        Public ReadOnly lstWj As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
        Public Property Picked As String = ""
        Private ReadOnly db As String, con As IDbConnection
        Private dt As New DataTable

        Public Sub New(db As String, con As IDbConnection, gubun As String)
            Me.db = db : Me.con = con
            Text = "환자검색 [" & gubun & "]"
            Size = New Size(520, 400)
            StartPosition = FormStartPosition.CenterScreen
            KeyPreview = True
            Dim btnFind As New Button With {.Text = "검색", .Dock = DockStyle.Right, .Width = 60}
            Dim btnOk As New Button With {.Text = "선택", .Dock = DockStyle.Right, .Width = 60}
            Dim top As New Panel With {.Dock = DockStyle.Top, .Height = 24}
            top.Controls.AddRange({txtFind, btnFind, btnOk})
            Controls.Add(lstWj)
            Controls.Add(top)
            AddHandler btnFind.Click, Sub() Find()
            AddHandler btnOk.Click, Sub() Pick()
            AddHandler lstWj.CellDoubleClick, Sub() Pick()
            AddHandler txtFind.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : Find()
            AddHandler KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then DialogResult = DialogResult.Cancel
        End Sub

        ' A part of the name or chart; a number also finds the chart zero-padded to 8 digits.
        Public Sub Find()
            Dim s = Trim(txtFind.Text)
            dt = New DataTable
            If s = "" Then lstWj.DataSource = dt : Exit Sub
            Dim sql = "SELECT wj_chart, wj_yuhyung, wj_suname, wj_sex, wj_birthday FROM `" & Replace(db, "`", "") & "`.wj" &
                      " WHERE wj_chart = @c OR wj_chart LIKE @l OR wj_suname LIKE @l ORDER BY wj_suname, wj_chart LIMIT 300"
            Try
                If con.State <> ConnectionState.Open Then con.Open()
                Using cmd = con.CreateCommand()
                    cmd.CommandText = sql
                    For Each p In {({"@c", If(IsNumeric(s), s.PadLeft(8, "0"c), s)}), ({"@l", "%" & s & "%"})}
                        Dim prm = cmd.CreateParameter()
                        prm.ParameterName = p(0) : prm.Value = p(1)
                        cmd.Parameters.Add(prm)
                    Next
                    Using rd = cmd.ExecuteReader()
                        dt.Load(rd)
                    End Using
                    Dim heads = {"차트", "유형", "성명", "성별", "생년월일"}
                    For i = 0 To dt.Columns.Count - 1
                        dt.Columns(i).ColumnName = heads(i)
                    Next
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message, Text)
            End Try
            lstWj.DataSource = dt
            If dt.Rows.Count = 1 Then Pick()
        End Sub

        ' The current row (or the only one) becomes Picked and the dialog closes with OK.
        Public Sub Pick()
            Dim i = If(lstWj.CurrentRow Is Nothing, If(dt.Rows.Count = 1, 0, -1), lstWj.CurrentRow.Index)
            If i < 0 OrElse i >= dt.Rows.Count Then Exit Sub
            Dim r = dt.Rows(i)
            Picked = Trim(r(0) & "").PadRight(8) & Trim(r(1) & "").PadRight(2) & Trim(r(2) & "")
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace
