''' <summary>
''' Runs the login screen of a Windows CE device program. On load it stops a second running copy,
''' makes sure the local database exists and fills the user fields from saved options. Pressing
''' login sends queries through GetSQLResult and parses the tab-separated reply into shared globals.
''' It then fetches office details and a price-hiding privilege before opening FrmMain. Most state
''' passes through module-level globals and the options store behind GetOptionValue and
''' SetOptionValue, so OfficeInformation and PCoptSave must run after the parse step that sets the
''' values they read.
''' </summary>
Public Class FrmLogin
    Dim ProgramGu As String
    ''' <summary>
    ''' CreateMutexW leaves this error code when a mutex with the given name already exists, and it
    ''' still returns a nonzero handle to that mutex.
    ''' </summary>
    Private Const ERROR_ALREADY_EXISTS As Int32 = 183
    Private Declare Function GetLastError Lib "CoreDll.Dll" () As Int32
    Private Declare Function CreateMutex Lib "CoreDll.Dll" Alias "CreateMutexW" (ByVal lpMutexAttributes As IntPtr, ByVal InitialOwner As Boolean, ByVal MutexName As String) As Int32
    Private Sub FrmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim stOption As String = ""

        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor


        Try
            Dim blnDupRun As Boolean = False
            Dim processName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ' The mutex is named after the assembly, so a second copy of the same executable finds
            ' the name taken. AndAlso calls GetLastError right after CreateMutex, before another
            ' API call can overwrite the error.
            If CreateMutex(IntPtr.Zero, True, processName) <> 0 AndAlso GetLastError() = ERROR_ALREADY_EXISTS Then
                blnDupRun = True
            End If

            If blnDupRun = True Then
                MsgBox("프로그램이 실행중입니다")
                Application.Exit()
                Exit Sub
            End If

            Me.Width = 244
            Me.Height = 325
            Me.Location = New Point(0, -24)

            labVer.Text = g_sVersion

            ' An existing database file means setup is done. Otherwise the folder must exist
            ' before CreateDB, and the tables before ReOptions, which empties and refills the
            ' options table.
            If IO.File.Exists(APP_Path & "\DBS\dbMain.sdf") Then
                stOption = GetOptionValue("Login", "")
            Else
                IO.Directory.CreateDirectory(APP_Path & "\DBS")

                CreateDB()
                CreateTable()
                Call ReOptions()
            End If

            ' Runs on both paths, after the database is in place, because it writes and reads
            ' options.
            Call Load_UserLogin()

            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the fixed login id and two options first, then restores the user fields. The
    ''' ProgramGu read comes after the write of 0 two lines above.
    ''' </summary>
    Private Sub Load_UserLogin()

        g_sLogginID = "jegocs_synovo"


        SetOptionValue("Login", "synovo")
        SetOptionValue("ProgramGu", 0)

        pnlUser.Location = New Point(0, 0)
        pnlUser.Visible = True

        txtUserID.Text = GetOptionValue("UserLogin", "")
        ' Only the stored string "1" checks the box; any other value, including the default "0",
        ' leaves it clear.
        chkSave.Checked = IIf(GetOptionValue("UserSave", "0") = "1", True, False)
        If GetOptionValue("ProgramGu", 0) = 0 Then
            ProgramGu = "jegocs_"
        Else
            ProgramGu = "makecs_"
        End If

        ' The password is restored only with the save flag set, matching Btnlogin_Click, which
        ' stores an empty password otherwise.
        If chkSave.Checked = True Then
            txtUserPass.Text = GetOptionValue("UserPasswd", "")
        End If

        txtUserID.Focus()
    End Sub
    ''' <summary>
    ''' Replaces the rows of the options table with the pairs in Options\Options.txt, one
    ''' "code|detail" per line. For example, the line "UserSave|1" becomes INSERT INTO options
    ''' (code, detail) VALUES ('UserSave', '1'). Without the file nothing is deleted.
    ''' </summary>
    Private Sub ReOptions()
        Dim stQuery As String
        Dim stLine As String

        If Not IO.File.Exists(APP_Path & "\Options\Options.txt") Then Exit Sub

        stQuery = ""

        stQuery = stQuery & " DELETE FROM options "

        ' If the delete fails, the file is not read and the old rows stay.
        If SQLEXECUTE(stQuery) = False Then Exit Sub

        Dim sr As New IO.StreamReader(APP_Path & "\Options\Options.txt")
        Do While True
            stLine = sr.ReadLine

            ' ReadLine returns Nothing at end of file, which VB compares equal to "". The loop
            ' therefore stops at end of file or at the first blank line.
            If stLine = "" Then Exit Do

            Dim aData() As String
            aData = Split(stLine, "|")

            stQuery = ""

            stQuery = stQuery & " INSERT INTO options (code, detail) "
            stQuery = stQuery & " VALUES ( "
            ' Single quotes are doubled so a value such as it's is sent as 'it''s'.
            stQuery = stQuery & " '" & aData(0).ToString.Replace("'", "''") & "', "
            stQuery = stQuery & " '" & aData(1).ToString.Replace("'", "''") & "' "
            stQuery = stQuery & ")"

            ' On a failed insert the reader is closed and reading stops; rows already inserted are
            ' kept.
            If SQLEXECUTE(stQuery) = False Then
                MessageBox.Show("저장에 실패했습니다")
                sr.Close()
                Exit Sub
            End If
        Loop

        sr.Close()
    End Sub
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        PnlImpo.Visible = False
    End Sub
    ''' <summary>
    ''' The checks run in order: empty id, then connectivity, then the version check, and only then
    ''' the login query.
    ''' </summary>
    Private Sub Btnlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlogin.Click
        Dim TempStr As String, TempStr2 As String

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If Len(Trim(txtUserID.Text)) = 0 Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MessageBox.Show("회원아이디를 입력해 주십시요")
                Exit Sub
            End If
            '회원체크
            If Not Internet_TEST() Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox("인터넷 상태 불량!!! 무선인터넷 연결 확인 후 재시도 하세요.")
                Exit Sub
            End If

            Call UpGradeVer_Check()

            ' The header holds the fixed login id, an empty user code, "002" and "9", ended by CR,
            ' with the SQL after it. OfficeInformation fills in the user code and sends "6", as
            ' many as its selected columns, as "9" is here.
            TempStr2 = g_sLogginID & vbTab & vbTab & "002" & vbTab & "9" & vbCr

            TempStr2 = TempStr2 & " SELECT l.code, l.pdakey, count(*) as cnt, l.ocode, l.name, l.hpno, o.compname, s.classcode, l.def_scode "
            TempStr2 = TempStr2 & " FROM local_user as l, office as o, storehouse as s"
            TempStr2 = TempStr2 & " WHERE o.code = l.ocode "
            TempStr2 = TempStr2 & " AND l.def_scode = s.code "
            ' Id and password are sent upper-cased, so they match only stored values in upper
            ' case; quotes are doubled as in ReOptions.
            TempStr2 = TempStr2 & " AND l.loginid ='" & UCase(Me.txtUserID.Text).Replace("'", "''") & "' "
            TempStr2 = TempStr2 & " AND l.loginpwd ='" & UCase(Me.txtUserPass.Text).Replace("'", "''") & "' "
            TempStr2 = TempStr2 & " AND l.pdause = 1 GROUP BY l.code "

            TempStr = GetSQLResult(TempStr2)

            ' The first character is the status flag; a tab in its place keeps the field numbers, and
            ' only tabs split the fields.
            Dim stUser() As String = (vbTab & Mid(TempStr, 2)).Split(New [Char]() {vbTab})

            ' With the leading tab, index k holds the k-th selected column. A reply
            ' "sC\tK\t1\tO\tN\tH\tM\tX\tS\r" gives code C at 1, office O at 4 and store S at 9,
            ' whose CR is stripped below. A reply with fewer than ten fields throws here and ends
            ' in the catch's wrong-id message.
            g_sUsercode = stUser(1).ToString()
            TempStr = stUser(2).ToString()
            g_nOcode = Val(stUser(4).ToString())
            g_sUsernm = stUser(5).ToString()
            g_sUserhp = stUser(6).ToString()
            g_sOname = stUser(7).ToString()
            g_sProbunfu = stUser(8).ToString()
            g_sStoreCode = Replace(stUser(9).ToString(), vbCr, "", , , CompareMethod.Binary)

            SetOptionValue("로그인직원코드", g_sUsercode)
            SetOptionValue("로그인직원명", g_sUsernm)
            SetOptionValue("로그인직원창고코드", g_sStoreCode)

            ' Only a user code field equal to "e" after trimming is treated here as a rejected
            ' login.
            If Trim(g_sUsercode) <> "e" Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                g_sUserId = txtUserID.Text

                SetOptionValue("UserLogin", g_sUserId)
                ' The password is kept only when Save is checked; otherwise an empty string
                ' replaces any earlier one.
                SetOptionValue("UserPasswd", IIf(chkSave.Checked, txtUserPass.Text, ""))
                SetOptionValue("UserSave", IIf(chkSave.Checked, "1", "0"))

                ' OfficeInformation needs g_nOcode and g_sUsercode, and PCoptSave needs
                ' g_sUsercode. All of them are set by the parse above, so both calls must stay
                ' after it.
                Call OfficeInformation()
                Call PCoptSave()

                ' The login form is not closed, so it stays open behind FrmMain.
                Dim ss As New FrmMain
                ss.Show()
            Else
                MessageBox.Show("아이디나 패스워드가 잘못 되었습니다.")
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show("아이디나 패스워드가 잘못 되었습니다.")
        End Try
    End Sub
    '프로그램 내에서 히든 정보 조회하여 히든정보출력 
    Private Sub PCoptSave()
        Dim nMenuid As Integer
        Try
            ' User code "00" never hides buy prices. For other users the flag is set only when
            ' priv_menu holds exactly one row for the BUYPRICEHIDE menu id and this user. Errors
            ' are swallowed, leaving BUYPRICEHIDE_Opt as it was.
            If g_sUsercode <> "00" Then
                nMenuid = Val(GetRecordSVR("app_menu", "menuid", "menuname =  'BUYPRICEHIDE' "))
                If GetSQLCountSVR("priv_menu", "menuid = " & nMenuid & " AND ucode = '" & g_sUsercode & "' ") = 1 Then
                    BUYPRICEHIDE_Opt = True
                Else
                    BUYPRICEHIDE_Opt = False
                End If
            Else
                BUYPRICEHIDE_Opt = False
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fetches the office row for g_nOcode and copies its six columns into the gg_sO globals and
    ''' the options store.
    ''' </summary>
    Private Sub OfficeInformation()
        Dim TempStr2 As String, tmpstr As String, aData() As String
        Dim lngLoopCtr As Integer, strbuff() As String

        ' gg_sOUernm      사용자명
        ' gg_sOComnm      회사명
        ' gg_sOCeonm      대표명
        ' gg_sOAddr1      주소1
        ' gg_sOAddr2      주소2
        ' gg_sOTelno1     전화번호1
        ' gg_sOCompno     사업자번호

        TempStr2 = ""
        TempStr2 = TempStr2 & g_sLogginID & vbTab & g_sUsercode & vbTab & "002" & vbTab & "6" & vbCr

        TempStr2 = TempStr2 & " SELECT compname, ceoname, addr1, addr2, telno1, compsn FROM office "

        TempStr2 = TempStr2 & " WHERE code = " & g_nOcode

        tmpstr = GetSQLResult(TempStr2)

        ' A reply starting with "e" is an error. A bare "s" skips the block below and leaves the
        ' globals and options untouched.
        Select Case tmpstr.Substring(0, 1)
            Case "e"
                MessageBox.Show("전송데이타에 문제가 발생했습니다.")
                Exit Sub
        End Select

        ' The reply "sA\tB\tC\tD\tE\tF\r" loses its leading flag and trailing CR, giving one row
        ' whose fields A to F become company name, CEO name, two address lines, phone and company
        ' number. With several rows the last one wins, since each pass overwrites the same
        ' globals.
        If tmpstr <> "s" Then
            tmpstr = tmpstr.Substring(1)
            If Strings.Right(tmpstr, 1) = Chr(13) Then
                tmpstr = Strings.Left(tmpstr, Len(tmpstr) - 1)
            End If

            strbuff = tmpstr.Split(New [Char]() {vbCr})
            For lngLoopCtr = 0 To strbuff.Length - 1
                aData = strbuff(lngLoopCtr).Split(New [Char]() {vbTab})

                ' The user name comes from the login reply, not from this query.
                gg_sOUernm = g_sUsernm

                gg_sOComnm = IIf(IsDBNull(aData(0)), "", aData(0))
                gg_sOCeonm = IIf(IsDBNull(aData(1)), "", aData(1))
                gg_sOAddr1 = IIf(IsDBNull(aData(2)), "", aData(2))
                gg_sOAddr2 = IIf(IsDBNull(aData(3)), "", aData(3))
                gg_sOTelno1 = IIf(IsDBNull(aData(4)), "", aData(4))
                gg_sOCompno = IIf(IsDBNull(aData(5)), "", aData(5))

            Next lngLoopCtr

            SetOptionValue("로그인사업장명", gg_sOComnm)
            SetOptionValue("로그인대표자명", gg_sOCeonm)
            SetOptionValue("로그인주소1", gg_sOAddr1)
            SetOptionValue("로그인주소2", gg_sOAddr2)
            SetOptionValue("로그인사업장전화", gg_sOTelno1)
            SetOptionValue("로그인사업자번호", gg_sOCompno)
        End If
    End Sub

    ''' <summary>
    ''' Sends the "008" request with no SQL and compares the reply, read as a number by Val, to
    ''' g_sDBUpGradeVer. A mismatch only warns to reinstall, and login goes on.
    ''' </summary>
    Private Sub UpGradeVer_Check()
        Dim TempStr2 As String, lngVer As Long

        TempStr2 = g_sLogginID & vbTab & vbTab & "008" & vbTab & "5" & vbCr
        lngVer = Val(GetSQLResult(TempStr2))

        If lngVer <> g_sDBUpGradeVer Then
            MsgBox("PDA 프로그램이 업그레이드 되었습니다. 다온시스템 홈페이지에서 최신버젼으로 재설치 하십시오.")
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Toggles the soft input panel between shown and hidden.
        If InputPanel1.Enabled = True Then
            InputPanel1.Enabled() = False
        Else
            InputPanel1.Enabled() = True
        End If
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' No is the default button. The downloaded cabinet file is opened only when g_bInternet is
        ' true after DownLoad, with a one-second pause before and after the launch, and then the
        ' form closes.
        If MessageBox.Show("최진버젼으로 재설치 하시겠습니까?", "재설치", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            DownLoad("http://www.daonsys.example/download/new_synovo.CAB")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            If g_bInternet Then
                System.Threading.Thread.Sleep(1000)
                System.Diagnostics.Process.Start(APP_Path & "\new_synovo.CAB", "")
                System.Threading.Thread.Sleep(1000)
                Me.Close()
            End If
        End If
    End Sub
End Class
