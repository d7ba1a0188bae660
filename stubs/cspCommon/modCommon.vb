' Stand-in for the suite's cspModCommon.modCommon: the shared connection and settings, SQL helpers against MariaDB, messages and small utilities.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports MySql.Data.MySqlClient

Namespace cspModCommon

    Public Class WSRecord
        Public DBDir As String = "cs2002"
        Public JinryoDir As String = "jinryo"
        Public MisDir As String = "hjinryo"
        Public KichoGum0, KichoGum1, KichoGum2, KichoGum3, KichoGum4, KichoGum5, KichoGum6, KichoGum7, KichoGum8, KichoGum9 As String
        Public GanhoGubun As String = "0"
        Public Setup4 As String = ""
        Public JungmyungPrt As String = ""
        Public Setup75 As String = ""
    End Class

    Public Structure WKSRecord
        Public kSetup10 As String
        Public kSetup11 As String
        Public kSetup28 As String
    End Structure

    Public Module modCommon
        Public myCon As MySqlConnection
        Public WSREC As New WSRecord
        ' Index = saup number (1 = "01"); index 0 answers for an empty saup.
        Public WKSREC(9) As WKSRecord
        ' When set, Msg calls it instead of showing a box (tests answer messages with it).
        Public MsgAnswer As Func(Of String, MessageBoxButtons, DialogResult)

        Private Sub UseDb(con As MySqlConnection, db As String)
            If con.State <> ConnectionState.Open Then con.Open()
            If Not String.IsNullOrEmpty(db) Then con.ChangeDatabase(db)
        End Sub

        Public Function My_SELECT(con As MySqlConnection, sql As String, Optional db As String = Nothing) As DataTable
            Return ParamSelect(con, sql, db)
        End Function

        Public Function My_EXECUTE(con As MySqlConnection, sql As String, Optional db As String = Nothing) As Integer
            Return ParamExecute(con, sql, db)
        End Function

        Public Function DpQuery(Of T)(con As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = Nothing) As IEnumerable(Of T)
            Dapper.SqlMapper.SetTypeMap(GetType(T), New Dapper.CustomPropertyTypeMap(GetType(T), AddressOf ColumnProperty))
            Try
                UseDb(con, db)
                Return Dapper.SqlMapper.Query(Of T)(con, sql, param).ToList()
            Catch ex As Exception
                ErrLog2("DpQuery [" & db & "] " & ex.Message & vbLf & sql, False)
                Return New List(Of T)
            End Try
        End Function

        ' A column maps to the property of its name, or of its name without the table prefix (wj_hptel -> Hptel).
        Private Function ColumnProperty(t As Type, column As String) As PropertyInfo
            Dim flags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            Return If(t.GetProperty(column, flags), t.GetProperty(column.Substring(column.IndexOf("_"c) + 1), flags))
        End Function

        Public Function TableExist(con As MySqlConnection, x As String, db As String, table As String, Optional flag As Boolean = False) As Boolean
            If String.IsNullOrEmpty(db) OrElse String.IsNullOrEmpty(table) Then Return False
            Dim dt = ParamSelect(con, "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = @p0 AND table_name = @p1", Nothing, db, table)
            Return dt.Rows.Count > 0 AndAlso CInt(dt.Rows(0)(0)) > 0
        End Function

        ' A select whose parameters @p0, @p1 ... take the values (Nothing as "").
        Friend Function ParamSelect(con As MySqlConnection, sql As String, db As String, ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Try
                Using cmd = Command(con, sql, db, values), da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            Catch ex As Exception
                ErrLog2("SELECT [" & db & "] " & ex.Message & vbLf & sql, False)
            End Try
            Return dt
        End Function

        ' The same for a write; the count of rows changed, -1 on an error.
        Friend Function ParamExecute(con As MySqlConnection, sql As String, db As String, ParamArray values() As Object) As Integer
            Try
                Using cmd = Command(con, sql, db, values)
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                ErrLog2("EXECUTE [" & db & "] " & ex.Message & vbLf & sql, False)
                Return -1
            End Try
        End Function

        Private Function Command(con As MySqlConnection, sql As String, db As String, values() As Object) As MySqlCommand
            UseDb(con, db)
            Dim cmd As New MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), ""))
            Next
            Return cmd
        End Function

        ' template "jinryo"/"hjinryo" gives a month table jrYYYYMM; "" the table of that name (digits dropped: sn2024 -> sn).
        ' The definitions are src/db/tables.sql, embedded in this DLL.
        Public Function TableCreate(con As MySqlConnection, template As String, db As String, table As String) As Boolean
            If String.IsNullOrEmpty(db) OrElse String.IsNullOrEmpty(table) Then Return False
            If TableExist(con, "", db, table) Then Return True
            Dim key = LCase(template & "")
            If key = "jinryo" OrElse key = "hjinryo" Then key = "jr"
            If key = "" Then key = LCase(table).TrimEnd("0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c)
            Dim sql = TableDefinition(key)
            If sql = "" Then
                ErrLog2("TableCreate: no definition for " & key, False)
                Return False
            End If
            My_EXECUTE(con, "CREATE DATABASE IF NOT EXISTS `" & db & "` CHARACTER SET utf8mb4", Nothing)
            My_EXECUTE(con, sql.Replace("{db}", db).Replace("{table}", table), Nothing)
            Return TableExist(con, "", db, table)
        End Function

        Private Function TableDefinition(key As String) As String
            Dim text As String
            Using s = GetType(modCommon).Assembly.GetManifestResourceStream("tables.sql"), r As New StreamReader(s)
                text = r.ReadToEnd()
            End Using
            Dim start = text.IndexOf("-- [" & key & "]")
            If start < 0 Then Return ""
            start = text.IndexOf(vbLf, start) + 1
            Dim stopAt = text.IndexOf("-- [", start)
            Return If(stopAt < 0, text.Substring(start), text.Substring(start, stopAt - start)).Trim()
        End Function

        Public Function Msg(text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As Integer = 0, Optional caption As String = "") As DialogResult
            If MsgAnswer IsNot Nothing Then Return MsgAnswer(text, buttons)
            Dim ic As MessageBoxIcon = MessageBoxIcon.None
            Select Case icon
                Case 1 : ic = MessageBoxIcon.Information
                Case 2 : ic = MessageBoxIcon.Warning
                Case 3 : ic = MessageBoxIcon.Error
                Case 4 : ic = MessageBoxIcon.Question
                Case Is >= 16 : ic = CType(icon, MessageBoxIcon)
            End Select
            Return MessageBox.Show(text, If(String.IsNullOrEmpty(caption), "알림", caption), buttons, ic)
        End Function

        ' The text made safe inside a quoted SQL literal.
        Public Function GetStr(text As String, Optional x As Integer = 0) As String
            Return MySqlHelper.EscapeString(If(text, ""))
        End Function

        Public Function SqlStr(text As String, Optional x As Integer = 0) As String
            Return MySqlHelper.EscapeString(If(text, ""))
        End Function

        Public Function sFormat(value As Object, fmt As String) As String
            If TypeOf value Is Date Then Return Format(CDate(value), fmt)
            Return Format(value, fmt)
        End Function

        ' True when a form of that name is open; activate brings it to the front.
        Public Function FormActing(name As String, Optional activate As Boolean = False) As Boolean
            For Each f As Form In Application.OpenForms
                If Not f.IsDisposed AndAlso (f.Name = name OrElse f.GetType().Name = name) Then
                    If activate Then
                        If f.WindowState = FormWindowState.Minimized Then f.WindowState = FormWindowState.Normal
                        f.Activate()
                    End If
                    Return True
                End If
            Next
            Return False
        End Function

        Public Function ImgLoad(bytes As Byte()) As Image
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Try
                Using ms As New MemoryStream(bytes), img = Image.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            Catch ex As Exception
                ErrLog2("ImgLoad: " & ex.Message, False)
                Return Nothing
            End Try
        End Function

        <Extension>
        Public Function Hex_To_Bytes(hex As String) As Byte()
            hex = If(hex, "").Trim()
            Dim b(hex.Length \ 2 - 1) As Byte
            For i = 0 To b.Length - 1
                b(i) = Convert.ToByte(hex.Substring(i * 2, 2), 16)
            Next
            Return b
        End Function

        ' The schema keeps the resident number as plain text: the column is selected as it is.
        Public Function Decryptsql(column As String, aliasName As String) As String
            Return column & " AS " & aliasName
        End Function

        Public Function DecryptValue(value As String, Optional key As String = "") As String
            Return value
        End Function

        ' Age at ymd of someone born on birthday (both yyyyMMdd): 3 digits of years then 2 of months, "00503" = 5 years 3 months.
        Public Function AgeCalculate(ymd As String, birthday As String) As String
            Dim d, b As Date
            Dim style = Globalization.DateTimeStyles.None
            If Not Date.TryParseExact(Trim(ymd & ""), "yyyyMMdd", Nothing, style, d) Then d = Date.Today
            If Not Date.TryParseExact(Trim(birthday & ""), "yyyyMMdd", Nothing, style, b) OrElse b > d Then Return "00000"
            Dim months = (d.Year - b.Year) * 12 + d.Month - b.Month
            If d.Day < b.Day Then months -= 1
            Return Format(months \ 12, "000") & Format(months Mod 12, "00")
        End Function

        ' The name of the doctor (exam room) code valid at ymd.
        Public Function jinchalMyungSeek(code As String, ymd As String, Optional x As String = "") As String
            Return DoctorData.Find.GetModel(code, ymd).myung & ""
        End Function

        Public Function chojaeNameSeek(weibgu As String, chojae As String, ymd As String) As String
            Select Case UCase(Trim(chojae & ""))
                Case "1" : Return "초진"
                Case "2" : Return "재진"
                Case "3" : Return "심야초진"
                Case "4" : Return "심야재진"
                Case "5" : Return "가산초진"
                Case "6" : Return "가산재진"
                Case "7" : Return "무료진찰"
                Case "8" : Return "기타"
                Case "9" : Return "물리(재진)"
                Case "A" : Return "재진(가족)"
                Case "B" : Return "가정간호"
                Case "C" : Return "가정심야"
                Case "D" : Return "원외(시설)"
                Case "E" : Return "검진(재청구)"
                Case "F" : Return "만성질환관리제"
                Case "G" : Return "만성질환관리(심야)"
                Case Else : Return ""
            End Select
        End Function

        ' Val that takes Nothing and DBNull as 0.
        Public Function myVal(value As Object) As Double
            If value Is Nothing OrElse IsDBNull(value) Then Return 0
            Return Val(value.ToString())
        End Function

        ' Writes a login row for the user and program and returns its key.
        Public Function LoginLogInsert(user As cspVarSetup.clsVarSetup.userRecord, program As String) As Integer
            If ParamExecute(myCon, "INSERT INTO loginlog (log_id, log_program, log_com, log_in) VALUES (@p0, @p1, @p2, @p3)", WSREC.DBDir,
                            user.ID, program, Environment.MachineName, Now.ToString("yyyyMMddHHmmss")) < 1 Then Return 0
            Return CInt(ParamSelect(myCon, "SELECT LAST_INSERT_ID()", Nothing).Rows(0)(0))
        End Function

        Public Sub LoginLogInsert_Out(key As Integer)
            ParamExecute(myCon, "UPDATE loginlog SET log_out = @p0 WHERE log_auto = @p1", WSREC.DBDir, Now.ToString("yyyyMMddHHmmss"), key)
        End Sub

        ' Errors go to standard error and the trace listeners; no window.
        Public Sub ErrLog2(text As String, Optional flag As Boolean = False)
            Dim line = Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & text
            Console.Error.WriteLine(line)
            Trace.WriteLine(line)
        End Sub

        ' Grids of the form show the ordinary arrow cursor.
        Public Sub SpreadSetCursor(parent As Control)
            For Each c As Control In parent.Controls
                If c.GetType().Name = "FpSpread" Then c.Cursor = Cursors.Default
                SpreadSetCursor(c)
            Next
        End Sub

        ' Loads the DLL file from this assembly's folder (or the application's or current folder) and makes the first class of that name.
        Public Function DllReflection(dll As String, className As String) As Object
            Dim file = dll
            For Each folder In {Path.GetDirectoryName(GetType(modCommon).Assembly.Location), AppDomain.CurrentDomain.BaseDirectory, Environment.CurrentDirectory}
                If IO.File.Exists(Path.Combine(folder, dll)) Then
                    file = Path.Combine(folder, dll)
                    Exit For
                End If
            Next
            Dim asm = Assembly.LoadFrom(file)
            Dim t = asm.GetTypes().FirstOrDefault(Function(x) String.Equals(x.Name, className, StringComparison.OrdinalIgnoreCase))
            If t Is Nothing Then Throw New TypeLoadException(className & " not found in " & file)
            Return Activator.CreateInstance(t)
        End Function
    End Module

    Public Class CsString
        ' "01012345678" -> "010-1234-5678", "0101234567" -> "010-123-4567"; other text is returned as it is.
        Public Shared Function GetCellPhoneFormatString(phone As String) As String
            Dim d = Replace(If(phone, ""), "-", "").Trim()
            If d.Length = 11 Then Return d.Substring(0, 3) & "-" & d.Substring(3, 4) & "-" & d.Substring(7)
            If d.Length = 10 Then Return d.Substring(0, 3) & "-" & d.Substring(3, 3) & "-" & d.Substring(6)
            Return phone
        End Function
    End Class

    Public Class CsConvert
        ' Copies the fields and properties of source into a new T by name (case-insensitive).
        Public Shared Function StructToStruct(Of T As Structure)(source As Object) As T
            Dim target As ValueType = New T
            If source Is Nothing Then Return CType(target, T)
            Dim flags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            For Each m As MemberInfo In source.GetType().GetMembers(BindingFlags.Public Or BindingFlags.Instance)
                Dim value As Object
                If TypeOf m Is FieldInfo Then
                    value = DirectCast(m, FieldInfo).GetValue(source)
                ElseIf TypeOf m Is PropertyInfo AndAlso DirectCast(m, PropertyInfo).CanRead AndAlso DirectCast(m, PropertyInfo).GetIndexParameters().Length = 0 Then
                    value = DirectCast(m, PropertyInfo).GetValue(source)
                Else
                    Continue For
                End If
                Dim f = GetType(T).GetField(m.Name, flags)
                If f IsNot Nothing Then
                    If value Is Nothing OrElse f.FieldType.IsInstanceOfType(value) Then f.SetValue(target, value)
                    Continue For
                End If
                Dim p = GetType(T).GetProperty(m.Name, flags)
                If p IsNot Nothing AndAlso p.CanWrite AndAlso (value Is Nothing OrElse p.PropertyType.IsInstanceOfType(value)) Then p.SetValue(target, value)
            Next
            Return CType(target, T)
        End Function
    End Class

    Public Class SettingsInt
        ' 4 = the outpatient nursing codes; set by the host.
        Public Shared Property OutNursingStation As Integer
    End Class

    Public Class clsSign
        Public Structure SignInfo
            Public EMRSIGN As Integer
            Public EMRSignFile As String
            Public EMRSignAuto As String
        End Structure

        ' The user's electronic-signature settings from the users table.
        Public Shared Function Check(user As cspVarSetup.clsVarSetup.userRecord, program As String) As SignInfo
            Dim s As New SignInfo With {.EMRSignFile = "", .EMRSignAuto = ""}
            Dim dt = ParamSelect(myCon, "SELECT user_emrsign, user_emrsignfile, user_emrsignauto FROM users WHERE user_id = @p0", WSREC.DBDir, If(user.ID, ""))
            If dt.Rows.Count > 0 Then
                s.EMRSIGN = CInt(myVal(dt.Rows(0)("user_emrsign")))
                s.EMRSignFile = dt.Rows(0)("user_emrsignfile") & ""
                s.EMRSignAuto = dt.Rows(0)("user_emrsignauto") & ""
            End If
            Return s
        End Function
    End Class

End Namespace
