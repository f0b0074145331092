' The start of ObvaTix: FrmLogin as the program starts it, and the main menu it opens.
Imports System.Net

Public Class LoginTests

    ''' <summary>
    ''' The checks run once the login form is up, so the database file, its empty pdacard and sale
    ''' tables, and the imported server address and port must all exist by the end of the form's
    ''' start-up.
    ''' </summary>
    Public Sub FirstStart_CreatesTheLocalDatabaseAndImportsOptions()
        FreshLocal()
        ShowLogin()
        Check(File.Exists(APP_Path & "/DBS/dbMain.sdf"), "dbMain.sdf created")
        Same(CLng(0), modDBFunc.GetSQLCount("pdacard"), "pdacard")
        Same(CLng(0), modDBFunc.GetSQLCount("sale"), "sale")
        Same("127.0.0.1", GetOptionValue("ServerIP"), "Options.txt imported")
        Same(CStr(ServerPort), GetOptionValue("ServerPort"))
    End Sub

    Public Sub EmptyId_AsksForTheId()
        FreshLocal()
        Dim f As FrmLogin = ShowLogin()
        ' A lone space must count as no ID at all: exactly one message box, the request for the
        ' ID, and no main menu.
        f.txtUserID.Text = " "
        f.Btnlogin.PerformClick()
        Same("회원아이디를 입력해 주십시요", Messages.Single())
        Check(OpenForm(Of FrmMain)() Is Nothing, "no menu")
    End Sub

    Public Sub NoServer_SaysTheInternetIsBad()
        ' The options point at a free port where nothing answers, so the login's server call fails
        ' and the only box shown is the bad-internet notice.
        FreshLocal(FreePort())
        Dim f As FrmLogin = ShowLogin()
        f.txtUserID.Text = "demo"
        f.Btnlogin.PerformClick()
        Check(Messages.Single().StartsWith("인터넷 상태 불량"), Messages.Single())
    End Sub

    Public Sub WrongPassword_IsRefused()
        FreshLocal()
        Dim f As FrmLogin = ShowLogin()
        f.txtUserID.Text = "demo"
        f.txtUserPass.Text = "9999"
        f.Btnlogin.PerformClick()
        ' Last rather than Single: the refusal only has to be the final box of the attempt, and
        ' earlier boxes are allowed.
        Same("아이디나 패스워드가 잘못 되었습니다.", Messages.Last())
        Check(OpenForm(Of FrmMain)() Is Nothing, "no menu")
    End Sub

    Public Sub GoodLogin_StoresUserAndOfficeAndOpensTheMenu()
        FreshLocalDb()
        ' The reply's status letter also stands inside a field.
        GetSQLResult("t" & vbTab & "01" & vbTab & "002" & vbTab & "1" & vbCr & "UPDATE local_user SET pdakey = 'pdas01'")
        ' The stored values checked below all come from this login: employee 01, with its name and
        ' storehouse 1 from the sample data, and the typed ID demo.
        Dim menu As FrmMain = LoginToMain()
        Check(menu.Visible, "FrmMain shown")
        Same("01", GetOptionValue("로그인직원코드"))
        Same("김영업", GetOptionValue("로그인직원명"))
        Same("1", GetOptionValue("로그인직원창고코드"))
        Check(GetOptionValue("로그인사업장명") <> "", "office name stored")
        Same("demo", GetOptionValue("UserLogin"))
        Same("", GetOptionValue("UserPasswd"), "no password kept without 저장")
    End Sub

    Public Sub SaveChecked_KeepsIdAndPasswordForTheNextStart()
        FreshLocal()
        Dim f As FrmLogin = ShowLogin()
        f.txtUserID.Text = "demo"
        f.txtUserPass.Text = "1234"
        f.chkSave.Checked = True
        f.Btnlogin.PerformClick()
        ' Disposing every form and releasing the mutex stands for a program exit, so the next
        ' ShowLogin behaves as a fresh start and has to read the saved ID, password and 저장 box
        ' back.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Dispose()
        Next
        ReleaseMutex()
        Dim again As FrmLogin = ShowLogin()
        Same("demo", again.txtUserID.Text)
        Same("1234", again.txtUserPass.Text)
        Check(again.chkSave.Checked, "저장 stays checked")
    End Sub

    Public Sub SecondInstance_SaysTheProgramIsRunning()
        FreshLocal()
        ' The first copy runs as its own mono process in the program folder; the three-second wait
        ' gives it time to start before this process tries to start as a second one.
        Dim first As Process = Process.Start(New ProcessStartInfo("mono", "ObvaTix.exe") With {.UseShellExecute = False, .WorkingDirectory = APP_Path})
        Try
            Threading.Thread.Sleep(3000)
            Try
                ShowLogin()
            Catch ex As NullReferenceException ' Mono, when Application.Exit closes the form in its Load
            End Try
            Same("프로그램이 실행중입니다", Messages.First())
        Finally
            ' Killed in Finally so the first copy never outlives the test, even on a failure;
            ' otherwise later logins would still find the program running.
            first.Kill()
        End Try
    End Sub

    Public Sub Menu_KeyboardTogglesAndExitCloses()
        FreshLocal()
        Dim f As FrmLogin = ShowLogin()
        ' The state is read first so the check holds whichever way the keyboard panel starts.
        Dim was As Boolean = f.InputPanel1.Enabled
        f.MenuItem2.PerformClick()
        Same(Not was, f.InputPanel1.Enabled, "키보드")
        f.MenuItem3.PerformClick()
        Check(f.IsDisposed, "종료 closes the login")
    End Sub

    Public Sub Reinstall_DownloadsThePackage_OrSaysTheConnectionFailed()
        Dim port As Integer = FreePort()
        Dim web As New HttpListener()
        web.Prefixes.Add("http://127.0.0.1:" & port & "/")
        web.Start()
        ' The listener answers exactly two requests: the first sends all 5000 bytes it announces,
        ' and the second announces 5000 but aborts after 2000, so the second download ends short.
        Dim serve As New Threading.Thread(Sub()
                                              For Each sent As Integer In {5000, 2000}
                                                  Dim ctx As HttpListenerContext = web.GetContext()
                                                  Dim body() As Byte = System.Text.Encoding.ASCII.GetBytes(New String("C"c, sent))
                                                  ctx.Response.ContentLength64 = 5000
                                                  ctx.Response.OutputStream.Write(body, 0, body.Length)
                                                  If sent < 5000 Then ctx.Response.Abort() Else ctx.Response.Close()
                                              Next
                                          End Sub) With {.IsBackground = True}
        serve.Start()
        ' Removed first so the size check measures this download and not a file left by an earlier
        ' run.
        File.Delete(APP_Path & "/new_synovo.CAB")
        ModDownLoad.DownLoad("http://127.0.0.1:" & port & "/download/new_synovo.CAB")
        Check(g_bInternet, "downloaded")
        Same(CLng(5000), New FileInfo(APP_Path & "/new_synovo.CAB").Length, "package size")
        ModDownLoad.DownLoad("http://127.0.0.1:" & port & "/download/new_synovo.CAB")
        ' Join waits until both requests have been served before the listener stops.
        serve.Join()
        web.Stop()
        Check(Not g_bInternet, "cut off after 2000 of 5000 bytes")
        ModDownLoad.DownLoad("http://127.0.0.1:" & FreePort() & "/download/new_synovo.CAB")
        Check(Not g_bInternet, "unreachable")
        ' One identical box for each failed download, the short one and then the unreachable one;
        ' the good download shows none.
        Same("인터넷 연결을 확인 후 재시도 하세요.|인터넷 연결을 확인 후 재시도 하세요.", String.Join("|", Messages), "cut off, then unreachable")
    End Sub

    Public Sub MainMenu_OpensEachScreen()
        Dim menu As FrmMain = LoginToMain()
        ' All three input buttons open FrmInput, and only the i_cbWhere selection tells them
        ' apart: 0 order, 1 buy, 2 sale.
        menu.BtnOrder.PerformClick()
        Same(0, OpenForm(Of FrmInput)().i_cbWhere.SelectedIndex, "주문 등록")
        menu.BtnBuy.PerformClick()
        Same(1, OpenForm(Of FrmInput)().i_cbWhere.SelectedIndex, "매입 등록")
        menu.BtnSale.PerformClick()
        Same(2, OpenForm(Of FrmInput)().i_cbWhere.SelectedIndex, "매출 등록")
        menu.BtnTrade.PerformClick()
        Check(OpenForm(Of FrmTrade)() IsNot Nothing, "거래 내역")
        menu.BtnSilsa.PerformClick()
        Check(OpenForm(Of FrmSilsa)() IsNot Nothing, "재고 실사")
        menu.BtnOption.PerformClick()
        Check(OpenForm(Of FrmOption)() IsNot Nothing, "환경 설정")
        Same(0, Messages.Count, "no error shown: " & String.Join("|", Messages))
    End Sub

    Public Sub ServerHelpers_OnARowNoRowAndAnError()
        ' Each helper is tried on a found row, on no row and on a bad table: lookups give "" and
        ' counts give 0 in the last two cases, and SerGetOptVal falls back to its default.
        FreshLocalDb()
        Same("본창고", GetRecordSVR("storehouse", "name", "code = 1"))
        Same("", GetRecordSVR("storehouse", "name", "code = -1"))
        Same("", GetRecordSVR("nowhere", "name"))
        Same(CLng(2), GetSQLCountSVR("storehouse", "classcode = 'A'"))
        Same(CLng(0), GetSQLCountSVR("nowhere"))
        Same("1", SerGetOptVal("DanBase", "x"))
        Same("x", SerGetOptVal("없는옵션", "x"))
    End Sub
End Class
