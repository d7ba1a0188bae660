' Stand-in helper of ComPublic: parameterised reads and writes on the suite's shared connection (through cspCommon's), and a read-only list.
Imports cspModCommon

Namespace ComPublic

    Friend Module ComDb

        ' Values go in as @p0, @p1, ...; tables are named with their database (see T).
        Function Q(sql As String, ParamArray v() As Object) As DataTable
            Return ParamSelect(myCon, sql, Nothing, v)
        End Function

        Function X(sql As String, ParamArray v() As Object) As Integer
            Return ParamExecute(myCon, sql, Nothing, v)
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
