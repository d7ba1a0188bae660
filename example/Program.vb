Imports System.Configuration
Imports System.Globalization
Imports System.Threading
Imports cspModCommon

''' <summary>
''' The launcher's part: settings, the connection and the user, then the outpatient station.
''' </summary>
Public Module Program

    <STAThread>
    Public Sub Main(args As String())
        ' Configure must run before ReadUser, because it opens the myCon connection and fills
        ' WSREC.DBDir, both of which the query needs.
        Application.EnableVisualStyles()
        Configure()
        ' The first command-line argument is the user id, and when there is none an empty id is
        ' looked up.
        Dim user = ReadUser(If(args.Length > 0, args(0), ""))
        ' ReadUser leaves the record unfilled when no row matches, and a Nothing string equals ""
        ' in VB, so an unknown id exits with code 2.
        If user.ID = "" Then
            Console.Error.WriteLine("사용자가 없습니다: " & String.Join(" ", args))
            Environment.Exit(2)
        End If
        Call New fentaDex.clsOutStation().OSshow(user)
        ' The station form is found by name after OSshow, and if no form of that name is open,
        ' Main ends without starting a message loop.
        Dim station = Application.OpenForms("frmOSMain")
        If station IsNot Nothing Then Application.Run(station)
    End Sub

    ''' <summary>
    ''' Reads the settings into WSREC and WKSREC and opens myCon, as the suite's launcher does.
    ''' </summary>
    Public Sub Configure()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("ko-KR")
        Dim s = ConfigurationManager.AppSettings
        WSREC.DBDir = s("DBDir")
        WSREC.JinryoDir = s("JinryoDir")
        WSREC.MisDir = s("MisDir")
        ' KichoGum must hold at least ten '|'-separated parts, and any extra parts are ignored.
        Dim gum = s("KichoGum").Split("|"c)
        With WSREC
            .KichoGum0 = gum(0) : .KichoGum1 = gum(1) : .KichoGum2 = gum(2) : .KichoGum3 = gum(3) : .KichoGum4 = gum(4)
            .KichoGum5 = gum(5) : .KichoGum6 = gum(6) : .KichoGum7 = gum(7) : .KichoGum8 = gum(8) : .KichoGum9 = gum(9)
        End With
        For i = 0 To WKSREC.Length - 1
            ' A missing key such as "WKSREC03" falls back to "||", which splits into three empty
            ' flags.
            Dim flags = If(s("WKSREC" & Format(i, "00")), "||").Split("|"c)
            WKSREC(i).kSetup10 = flags(0)
            WKSREC(i).kSetup11 = flags(1)
            WKSREC(i).kSetup28 = flags(2)
        Next
        myCon = New MySql.Data.MySqlClient.MySqlConnection(s("ConnectionString"))
        myCon.Open()
    End Sub

    Public Function ReadUser(id As String) As cspVarSetup.clsVarSetup.userRecord
        Dim user As New cspVarSetup.clsVarSetup.userRecord
        ' Only the id is a parameter, and the database name from DBDir is joined into the SQL
        ' text.
        Using cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT user_id, user_name, user_aselect FROM " & WSREC.DBDir & ".users WHERE user_id = @id", myCon)
            cmd.Parameters.AddWithValue("@id", id)
            Using r = cmd.ExecuteReader()
                ' Only the first matching row is read.
                If r.Read() Then
                    user.ID = r.GetString(0)
                    user.Name = r.GetString(1)
                    user.aSelect = r.GetString(2)
                End If
            End Using
        End Using
        Return user
    End Function
End Module
