Imports System.Reflection
Imports cspModCommon

<Assembly: SetCulture("ko-KR")>

''' <summary>
''' Opens the station as the launcher does, answers its messages and puts rows in the test
''' database (made afresh from src/db by tests/run.sh).
''' </summary>
Public Module Station
    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>
    ''' Today is read once when the module loads, so a run that crosses midnight keeps the earlier
    ''' day for table names and inserted rows; Month is its first six characters, so a yyyyMMdd
    ''' value gives yyyyMM.
    ''' </summary>
    Public ReadOnly Today As String = Date.Now.ToString("yyyyMMdd")
    Public ReadOnly Month As String = Today.Substring(0, 6)
    ''' <summary>
    ''' Guards the one-time part of Reset, because Configure and the MsgAnswer hook are set for the
    ''' whole run, not per test.
    ''' </summary>
    Private configured As Boolean

    Public Function User(Optional aSelect As String = "1") As cspVarSetup.clsVarSetup.userRecord
        Return New cspVarSetup.clsVarSetup.userRecord With {.ID = "nurse01", .Name = "김간호", .aSelect = aSelect}
    End Function

    ''' <summary>
    ''' Empties the tables, closes open forms and opens the station through OSshow.
    ''' </summary>
    Public Function Open(Optional setup As Action = Nothing, Optional aSelect As String = "1") As fentaDex.frmOSMain
        ' Reset runs before setup so the rows a test inserts land in freshly emptied tables and
        ' are there when the form loads.
        Reset()
        If setup IsNot Nothing Then setup()
        Call New fentaDex.clsOutStation().OSshow(User(aSelect))
        ' OpenForms looks the form up by its name, so f is Nothing if OSshow did not leave a form
        ' named frmOSMain open.
        Dim f = DirectCast(Application.OpenForms("frmOSMain"), fentaDex.frmOSMain)
        ' Lets pending window messages from the load run before Messages is cleared, so tests
        ' count only messages from their own actions.
        Application.DoEvents()
        Messages.Clear()
        Return f
    End Function

    Public Sub Reset()
        If Not configured Then
            fentaDex.Example.Program.Configure()
            ' Every message box is recorded; an OK-only box answers OK, any other answers with
            ' Answer, which Reset puts back to Yes before each test.
            MsgAnswer = Function(text, buttons)
                            Messages.Add(text)
                            Return If(buttons = MessageBoxButtons.OK, DialogResult.OK, Answer)
                        End Function
            configured = True
        End If
        ' ToList copies the collection first, because disposing a form takes it out of OpenForms
        ' while the loop would still be walking it.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Answer = DialogResult.Yes
        Messages.Clear()
        With fentaDex.My.Settings
            ' Clearing and saving these settings keeps one test's saved columns and layout from
            ' reaching the next open; Reopen in ToolsTests skips Reset so they survive there.
            .mycomset = Nothing : .myLSet = Nothing : .byungsil_PrintGubun = Nothing : .byungsil_PrintGubun2 = Nothing : .byungsil_PrintGubun3 = Nothing
            .Save()
        End With
        ' The fentaDex folder under ApplicationData is deleted with its contents, so no file from
        ' an earlier test is read on the next open.
        Dim columns = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "fentaDex")
        If IO.Directory.Exists(columns) Then IO.Directory.Delete(columns, True)
        ' Every table in the four schemas is emptied with DELETE, which keeps the tables,
        ' including any made by earlier runs.
        For Each t In Rows("SELECT CONCAT(table_schema, '.', table_name) FROM information_schema.tables WHERE table_schema IN ('cs2002', 'jinryo01', 'hjinryo01', 'emr')")
            Exec("DELETE FROM " & t(0).ToString())
        Next
        ' With Today as yyyyMMdd these ask TableCreate for jr plus yyyyMM in jinryo01 and sn plus
        ' yyyy in cs2002.
        TableCreate(myCon, "jinryo", "jinryo01", "jr" & Month)
        TableCreate(myCon, "", "cs2002", "sn" & Today.Substring(0, 4))
    End Sub

    ''' <summary>
    ''' Runs on the shared myCon with the SQL text as the caller built it; no parameters are bound.
    ''' </summary>
    Public Sub Exec(sql As String)
        Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, myCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Each row becomes an array of FieldCount values, with DBNull.Value for SQL NULL; the reader
    ''' is closed before returning, so the connection is free for the next command.
    ''' </summary>
    Public Function Rows(sql As String) As List(Of Object())
        Dim list As New List(Of Object())
        Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, myCon), r = cmd.ExecuteReader()
            While r.Read()
                Dim values(r.FieldCount - 1) As Object
                r.GetValues(values)
                list.Add(values)
            End While
        End Using
        Return list
    End Function

    Public Function Scalar(sql As String) As String
        Dim r = Rows(sql)
        ' Returns the first column of the first row as text, Nothing when there are no rows, and
        ' "" for a NULL value, since DBNull.ToString gives an empty string.
        Return If(r.Count = 0, Nothing, r(0)(0).ToString())
    End Function

    ''' <summary>
    ''' Calls one of the form's own handlers or methods by name.
    ''' </summary>
    Public Function Invoke(target As Object, name As String, ParamArray args() As Object) As Object
        ' Private and static methods are searched too; only the name and the parameter count are
        ' matched, so the first overload with that count wins, and no match makes First throw.
        Dim m = target.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).
            First(Function(x) x.Name = name AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(target, args)
    End Function

    ''' <summary>
    ''' Double-clicks a waiting-list row, as the nurse chooses a patient.
    ''' </summary>
    Public Sub Pick(f As fentaDex.frmOSMain, Optional row As Integer = 0)
        ' The active cell is set first so code reading the sheet's active cell sees the same row
        ' as the event arguments.
        f.sprOutdg0.ActiveSheet.SetActiveCell(row, 3)
        Invoke(f, "sprOutdg0_CellDoubleClick_1", f.sprOutdg0, New FarPoint.Win.Spread.CellClickEventArgs(row, 3, MouseButtons.Left))
    End Sub

    Public Sub Doctor(code As String, name As String, Optional saup As String = "01", Optional kwamok As String = "01")
        ' Values are pasted into the SQL text, so an argument containing a quote would break the
        ' statement.
        Exec($"INSERT INTO cs2002.doctor (doctor_code, doctor_myung, doctor_saup, doctor_kwamok, doctor_ymd) VALUES ('{code}', '{name}', '{saup}', '{kwamok}', '20200101')")
    End Sub

    Public Sub Patient(chart As String, name As String, Optional birthday As String = "19850312", Optional hp As String = "01012345678", Optional jinchal As String = "01")
        Exec($"INSERT INTO cs2002.wj (wj_chart, wj_suname, wj_yuhyung, wj_sex, wj_birthday, wj_jinchal, wj_hptel) VALUES ('{chart}', '{name}', '04', 'M', '{birthday}', '{jinchal}', '{hp}')")
    End Sub

    Public Sub Waiting(chart As String, name As String, Optional jinchal As String = "01", Optional time As String = "093015", Optional check As String = "0", Optional more As String = "")
        ' more is appended raw after jd_chojae, so it must begin with ", " and hold further column
        ' = value pairs, as the consult row in ToolsTests does.
        Exec($"INSERT INTO cs2002.jd SET jd_saup = '01', jd_ymd = '{Today}', jd_time = '{time}', jd_chart = '{chart}', jd_suname = '{name}', jd_sex = 'M', jd_nai = '041', jd_yuhyung = '04', jd_jinchal = '{jinchal}', jd_check = '{check}', jd_chojae = '2'{more}")
    End Sub
End Module
