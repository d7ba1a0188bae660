' Stand-in helper of ComPublic: parameterised reads and writes on the suite's shared connection, and a read-only list.
Imports MySql.Data.MySqlClient
Imports cspModCommon

Namespace ComPublic

    Friend Module ComDb

        ' Values go in as @p0, @p1, ...; tables are named with their database (see T).
        Function Q(sql As String, ParamArray v() As Object) As DataTable
            Dim dt As New DataTable
            Try
                Using cmd = Command(sql, v), da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            Catch ex As Exception
                ErrLog2("ComPublic " & ex.Message & vbLf & sql, False)
            End Try
            Return dt
        End Function

        Function X(sql As String, ParamArray v() As Object) As Integer
            Try
                Using cmd = Command(sql, v)
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                ErrLog2("ComPublic " & ex.Message & vbLf & sql, False)
                Return -1
            End Try
        End Function

        Private Function Command(sql As String, v() As Object) As MySqlCommand
            If myCon.State <> ConnectionState.Open Then myCon.Open()
            Dim cmd As New MySqlCommand(sql, myCon)
            For i = 0 To v.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(v(i), ""))
            Next
            Return cmd
        End Function

        ' `db`.`table`; both names come from the settings or the code, never from the user.
        Function T(db As String, table As String) As String
            Return "`" & Replace(db, "`", "") & "`.`" & Replace(table, "`", "") & "`"
        End Function

        ' Gives the columns of dt the header texts in order (a blank or repeated text keeps the column's name).
        Function Heads(dt As DataTable, ParamArray names() As String) As DataTable
            For i = 0 To Math.Min(names.Length, dt.Columns.Count) - 1
                If Trim(names(i) & "") <> "" AndAlso Not dt.Columns.Contains(names(i)) Then dt.Columns(i).ColumnName = names(i)
            Next
            Return dt
        End Function

        Function NewList() As DataGridView
            Return New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .MultiSelect = False}
        End Function

        Function Ymd(s As String) As String
            s = Trim(s & "")
            Return If(s.Length = 8, Left(s, 4) & "-" & Mid(s, 5, 2) & "-" & Right(s, 2), s)
        End Function

    End Module

End Namespace
