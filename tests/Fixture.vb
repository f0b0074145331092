' What the tests share: the server stand-in on a loopback port with a fresh database, a fresh
' local folder (APP_Path\DBS, APP_Path\Options) pointed at it, and the release of the running
' instance's mutex between logins.
Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

Public Module Fixture
    Public ServerPort As Integer
    Private Server As Process

    ''' <summary>A port on which nothing listens.</summary>
    Public Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>Starts the server stand-in with a new database made from schema.sql and sample.sql.</summary>
    Public Sub FreshServer()
        StopServer()
        Dim sDb As String = Path.Combine(Path.GetTempPath(), "pos-test-" & Process.GetCurrentProcess().Id & ".db")
        File.Delete(sDb)
        ServerPort = FreePort()
        Dim psi As New ProcessStartInfo("mono", "PosServer.exe " & ServerPort & " " & sDb) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        Server = Process.Start(psi)
        Server.StandardOutput.ReadLine()
    End Sub

    Public Sub StopServer()
        If Server IsNot Nothing AndAlso Not Server.HasExited Then Server.Kill()
        Server = Nothing
    End Sub

    ''' <summary>Starts the server once a run; a test that needs clean data calls FreshServer.</summary>
    Public Sub NeedServer()
        If Server Is Nothing OrElse Server.HasExited Then FreshServer()
    End Sub

    ''' <summary>
    ''' A fresh local folder: no DBS\dbMain.sdf, and Options\Options.txt pointing at the server
    ''' stand-in (port), as a user sets it up before the first start.
    ''' </summary>
    Public Sub FreshLocal(Optional ByVal port As Integer = -1)
        If port = -1 Then NeedServer() : port = ServerPort
        If Directory.Exists(APP_Path & "/DBS") Then Directory.Delete(APP_Path & "/DBS", True)
        Directory.CreateDirectory(APP_Path & "/Options")
        File.WriteAllText(APP_Path & "/Options/Options.txt", "ServerIP|127.0.0.1" & vbCrLf & "ServerPort|" & port & vbCrLf)
        ReleaseMutex()
    End Sub

    ''' <summary>A fresh local database as the first start leaves it, without the login screen.</summary>
    Public Sub FreshLocalDb(Optional ByVal port As Integer = -1)
        FreshLocal(port)
        Directory.CreateDirectory(APP_Path & "/DBS")
        modDBFunc.CreateDB()
        modDBFunc.CreateTable()
        SetOptionValue("ServerIP", "127.0.0.1")
        SetOptionValue("ServerPort", If(port = -1, ServerPort, port))
    End Sub

    <DllImport("libc")> Private Function close(ByVal fd As Integer) As Integer
    End Function

    ''' <summary>Closes what an earlier FrmLogin of this process holds, as if that instance had ended.</summary>
    Public Sub ReleaseMutex()
        For Each fd As String In Directory.GetFiles("/proc/self/fd")
            Try
                Dim target As String = New Mono.Unix.UnixSymbolicLinkInfo(fd).ContentsPath
                If Path.GetFileName(target).StartsWith("coredll-mutex-") Then close(CInt(Path.GetFileName(fd)))
            Catch ex As IOException ' an fd that closed meanwhile
            End Try
        Next
    End Sub

    ''' <summary>The login screen as the program starts it.</summary>
    Public Function ShowLogin() As FrmLogin
        Dim f As New FrmLogin
        f.Show()
        Pump()
        Return f
    End Function

    ''' <summary>Logs in with the sample user and returns the main menu that opens.</summary>
    Public Function LoginToMain() As FrmMain
        FreshLocal()
        Dim f As FrmLogin = ShowLogin()
        f.txtUserID.Text = "demo"
        f.txtUserPass.Text = "1234"
        f.Btnlogin.PerformClick()
        Pump()
        Return Application.OpenForms.OfType(Of FrmMain).Single()
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function
End Module
