' Shared module for the handheld screens. It holds the global session and option state, and
' helpers for a local SQL CE database found under the executable's folder. It also sends TCP
' requests to a server, using the ServerIP and ServerPort entries of the local options table for
' each request. It finishes with text and number formatting helpers. Every local database helper
' reuses the single module-level command object, so these calls must not overlap. The reader
' helpers hand the open connection and reader back to the caller, who must close both.
Imports System.IO
Imports System.Text ' 시스템 추가
Imports System.Data.SqlServerCe
Imports System.Net.Sockets
Imports System.Net

Module ModMain
    '로컬 DB Open 
    Public APP_Path As String = IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath) '소스 경로
    ''' <summary>
    ''' Built once when the module initialises: APP_Path is the executable's folder, taken from the
    ''' assembly CodeBase URI and converted to a local path, and the database file is DBS\dbMain.sdf
    ''' beneath it.
    ''' </summary>
    Dim connStr As String = "Data Source=" & APP_Path & "\DBS\dbMain.sdf" '로컬,SQL

    ''' <summary>
    ''' Shared by all local helpers; each call replaces it with a new command from its own
    ''' connection.
    ''' </summary>
    Private cmd As SqlCeCommand

    Public g_sLogginID As String = "demo_user" ' 로그인ID
    Public g_sUsercode As String = "" ' 사용자 코드 
    Public g_sUsernm As String = "" ' 사용자 명
    Public g_sNum As String        '송장번호키
    Public g_bNumView As Boolean = True '바코드와 일반송장번호 눈에 띄게 하기 
    Public g_iStoreCode As Integer '보관점번호

    Public g_sVersion As String = "Ver. 1.1.1" '프로그램 버젼
    Public g_sDBUpGradeVer As String = "111" '서버와 맞추는 버젼 번호
    Public g_nTimerTime As Integer = 1000 '저장 안내 표시 시간(ms)
    Public g_sUserId As String = "" '로그인 아이디
    Public g_sUserhp As String = "" '사용자 핸드폰
    Public g_nOcode As Integer '사업장 코드
    Public g_sOname As String = "" '사업장명
    Public g_sProbunfu As String = "" '상품 분류
    Public g_sStoreCode As String = "" '담당 창고 코드
    Public g_sCusTomCode As String = "" '선택 거래처 코드
    Public g_bInternet As Boolean '다운로드 성공 여부
    Public g_dCurnpoint, g_dSavePoint, g_dUsePoint, g_dPointPecent, g_dRecepMoney As Double '포인트
    Public g_iTypeWon, g_iTypeWonRnd As Integer '다중단가 원단위 처리, 자리수
    Public gg_sOUernm, gg_sOComnm, gg_sOCeonm, gg_sOAddr1, gg_sOAddr2, gg_sOTelno1, gg_sOCompno As String '사업장 정보

    Public m_eBSG As enmBuySellGubun '주문/매입/매출 구분
    Public m_eOrder As enmSuBalGubun '수주/발주 구분
    Public m_bOk As Boolean '반품 번호 입력 확인
    Public m_sNewNum As String = "" '반품 전표 번호

    '옵션 (Option_Check)
    Public BUYPRICEHIDE_Opt As Boolean
    Public DanBase As String = "1"
    Public SpecialPriceUse_Opt As String = "0"
    Public SelectMyStore_Opt, SelectDCKind_Opt As Integer
    Public PrintFont_Opt, PrintMemo_Opt, PrintTitle_Opt, PrintBlank_Opt, PrintPageNum_Opt As String
    Public PrtTitleVeiw_Opt, PrtDateVeiw_Opt, PrtGongVeiw_Opt, PrtBatVeiw_Opt, PrtTotalCnt_Opt, PrtTotalVeiw_Opt As String
    Public PrtPointVeiw_Opt, PrtToipVeiw_Opt, PrtOldMisuVeiw_Opt, PrtNowMisuVeiw_Opt, PrtSainVeiw_Opt As String
    Public SelectStartSave_Opt, SelectStockMsg_Opt, UseMultyPrice_Opt, ChargeCustomer_Opt, SelectBoxUse_Opt As String
    Public SelectJuBuy_Opt, SelectAddQnt_Opt, SelectInJego_Opt, SelectSPPrice_Opt, KeyBoardView_Opt, KeyNumView_Opt As String

    Public Enum enmBuySellGubun
        BSG_주문 = 1
        BSG_매입 = 2
        BSG_매출 = 3
    End Enum

    Public Enum enmSuBalGubun
        SBG_수주 = 1
        SBG_발주 = 2
    End Enum

    Public Enum DealBuySale
        eBuy = 2
        eSale = 3
    End Enum

   
    ''' <summary>
    ''' Sends one request and returns the server's whole reply as text. Failures are not thrown: the
    ''' result is "e" followed by the exception message.
    ''' </summary>
    Function GetSQLResult(ByVal SendMsg As String) As String '조회문 보내기
        ' Val gives 0 when the stored port text is not numeric.
        Dim mPort As Integer = Val(GetOptionValue("ServerPort", "50002"))
        Dim mIP As String = GetOptionValue("ServerIP", "203.0.113.10") '포스전용IP

        Dim clientSocket As TcpClient = Nothing
        ' A VB array bound of 16384 makes 16385 elements, and reads ask for Length - 1, so each
        ' Read fills at most 16384 bytes.
        Dim incomingDataBuffer(16384) As Byte '길이 16384
        Dim receivedBytes As Integer
        Dim received As New MemoryStream()

        Dim SendBytes As Byte()
        Dim ReceivedValue As String = ""
        Dim ipAddress As IPAddress = IPAddress.Parse(mIP)
        Dim stream As Stream = Nothing

        Try
            'TCP/IP
            clientSocket = New TcpClient()
            clientSocket.Connect(New IPEndPoint(ipAddress, mPort))
            stream = clientSocket.GetStream()

            ' The request and the reply both use the device's default ANSI code page, so the
            ' server must use the same one.
            SendBytes = System.Text.Encoding.Default.GetBytes(SendMsg)
            stream.Write(SendBytes, 0, SendBytes.Length)

            ' The reply may come in several segments: each Read returns what has arrived so far, at
            ' most 16384 bytes, so reading goes on until the server closes the connection.
            receivedBytes = stream.Read(incomingDataBuffer, 0, incomingDataBuffer.Length - 1)
            Do While receivedBytes > 0
                received.Write(incomingDataBuffer, 0, receivedBytes)
                receivedBytes = stream.Read(incomingDataBuffer, 0, incomingDataBuffer.Length - 1)
            Loop
            Try
                ReceivedValue = System.Text.Encoding.Default.GetString(received.ToArray(), 0, received.Length)
            Catch ex As Exception
                ' If decoding the whole buffer throws, it is retried without the last byte; an
                ' exception here is handled by the outer Catch and becomes an "e" result.
                ReceivedValue = System.Text.Encoding.Default.GetString(received.ToArray(), 0, received.Length - 1)
            End Try
        Catch ex As Exception
            ReceivedValue = "e" & ex.Message
        Finally
            ' Runs on every path, including a failed Connect, so the socket is closed once the
            ' reply is read or an error occurs.
            If clientSocket IsNot Nothing Then
                clientSocket.Close()
                clientSocket = Nothing
            End If
        End Try
        Return ReceivedValue
    End Function

    Public Function Internet_TEST() As Boolean
        Try
            Internet_TEST = False
            Dim ssql As String = ""
            ' The request is tab-separated: login ID, user code, code 777, then 2, followed by CR
            ' and "1". With the default values this gives "demo_user", an empty field, "777" and
            ' "2".
            ssql &= g_sLogginID & vbTab & g_sUsercode & vbTab & "777" & vbTab & "2" & vbCr '인터넷확인 777
            ssql &= "1"
            Dim stmp As String = GetSQLResult(ssql)
            ' Only an exact "good" reply counts as online; an error result ("e...") or any other
            ' text gives False.
            If stmp = "good" Then
                Internet_TEST = True
            End If
        Catch ex As Exception
            Internet_TEST = False
        End Try
    End Function

    '============================= 로컬 조회문
    Public Sub GetSQLResult_Local(ByRef conn As SqlCeConnection, ssql As String, ByRef sdr As SqlCeDataReader)
        Try

            ' A new connection is made on each call and returned through the ByRef argument. If
            ' anything fails, the error is swallowed and sdr keeps the value the caller passed in.
            conn = New SqlCeConnection(connStr)
            cmd = conn.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            sdr = cmd.ExecuteReader()

        Catch ex As Exception

        Finally
            cmd.Dispose() '조회문은 바로 null처리
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared colour scheme to a grid. Headers use RGB(128,128,255), with white text.
    ''' </summary>
    Public Sub DG_Degign(ByRef DG As DataGrid) 'GRID 디자인 설정
        DG.BackColor = Color.White  ' G1.CaptionBackColor 
        DG.ForeColor = Color.Black     ' G1.ForeColor 
        DG.SelectionBackColor = Color.Yellow  ' G1.SelectionBackColor 
        DG.SelectionForeColor = Color.Black  ' G1.SelectionForeColor 
        DG.HeaderBackColor = Color.FromArgb(128, 128, 255)  ' G1.SplitBackColor 
        DG.HeaderForeColor = Color.White ' G1.SplitForeColor 
        DG.GridLineColor = Color.BlueViolet

    End Sub

    Public Function GetOptionValue(ByVal strKey As String, Optional ByVal defaultVal As String = "") As String
        Dim conn As SqlCeConnection = Nothing
        Dim sdr As SqlCeDataReader = Nothing

        Try
            GetOptionValue = defaultVal
            ' Single quotes are doubled so the key stays one SQL literal; for example, a key of
            ' a'b is sent as 'a''b'.
            Dim strQury As String = "SELECT detail FROM options WHERE code = '" & Replace(strKey, "'", "''") & "'"
            GetResultSQL_Local(conn, strQury, sdr)


            ' sdr stays Nothing when opening or querying failed, because GetResultSQL_Local
            ' swallows the error, and the default is returned; the connection is closed either way.
            If sdr IsNot Nothing Then

                ' Only the first matching row is read. SetOptionValue deletes existing rows before
                ' inserting, so there is normally one row per key.
                If sdr.Read = True Then
                    GetOptionValue = sdr.Item(0).ToString
                End If

                sdr.Close()
            End If
            If conn IsNot Nothing Then conn.Close()
        Catch
            GetOptionValue = defaultVal
        End Try
    End Function

    ''' <summary>
    ''' Does the same work as GetSQLResult_Local and is the variant GetOptionValue uses. The caller
    ''' owns the returned connection and reader.
    ''' </summary>
    Public Sub GetResultSQL_Local(ByRef conn As SqlCeConnection, ssql As String, ByRef sdr As SqlCeDataReader)
        Try

            conn = New SqlCeConnection(connStr)
            cmd = conn.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            sdr = cmd.ExecuteReader()

        Catch ex As Exception

        Finally
            cmd.Dispose() '조회문은 바로 null처리
        End Try
    End Sub

    ''=========================== 로컬 unity실행
    Public Function SQLEXECUTE(ssql As String) As Boolean

        Dim conn As SqlCeConnection = Nothing

        Try
            ' Starts as True and becomes False only if an exception occurs. A statement that
            ' matches no rows still returns True.
            SQLEXECUTE = True
            conn = New SqlCeConnection(connStr)
            cmd = conn.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            cmd.ExecuteNonQuery()
            cmd.Dispose()
            ' Set to Nothing so the Finally block does not dispose the command a second time.
            cmd = Nothing

        Catch ex As Exception
            SQLEXECUTE = False
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns text that is exactly iLen * 2 bytes wide in the default code page. The field is
    ''' first cut or padded to iLen characters, then spaces fill the remaining byte count. For
    ''' example, "AB" with iLen 4 gives "AB  " (4 bytes) plus 4 spaces, 8 bytes in all; two
    ''' double-byte characters plus 2 spaces (6 bytes) get 2 more spaces.
    ''' </summary>
    Function RPad(ByVal sField As String, ByVal iLen As Integer)
        Dim sFill As String
        sFill = sField.PadRight(iLen).Substring(0, iLen)
        Return sFill & New String(" "c, iLen * 2 - System.Text.Encoding.Default.GetByteCount(sFill))
    End Function

    Public Sub SetOptionValue(ByVal strKey As String, ByVal strValue As String)
        Dim conn As SqlCeConnection = Nothing
        Try
            conn = New SqlCeConnection(connStr)
            conn.Open()
            cmd = conn.CreateCommand
            cmd.CommandText = "DELETE FROM options WHERE code = @code"
            cmd.Parameters.AddWithValue("@code", strKey)
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO options (code, detail) VALUES (@code, @detail)"
            cmd.Parameters.AddWithValue("@detail", strValue)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    '거래번호(14자리), 실패하면 ""
    Public Function GetNewNum() As String
        Try
            ' Year through second with a 24-hour hour, 14 digits. Two calls in the same second
            ' return the same number.
            GetNewNum = Format(Now, "yyyyMMddHHmmss")
        Catch ex As Exception
            GetNewNum = ""
        End Try
    End Function

    '각 화면 Load 공통 설정 (단말기 화면 240x320: 메뉴 아래 240x294)
    Public Sub FormInit(ByVal frm As Form)
        ' The wait cursor stays on after this returns until something else resets it.
        Cursor.Current = Cursors.WaitCursor
        frm.Location = New Point(0, 0)
        frm.ClientSize = New Size(240, 294)
    End Sub

    '금액 -> "1,234"
    Public Function MFormat(ByVal vAmount As Object) As String
        ' Val stops at the first character it cannot parse, so already formatted "1,234" would
        ' give 1; pass the value through CurrenceNum first. For example, 1234.6 becomes "1,235",
        ' and non-numeric text becomes "0".
        MFormat = Format(Val(vAmount), "#,##0")
    End Function

    '"1,234" -> "1234"
    Public Function CurrenceNum(ByVal sAmount As String) As String
        ' Only commas are removed; signs, decimals and spaces stay as they are.
        CurrenceNum = Replace(sAmount, ",", "")
    End Function

    Public Function DataFormatChange(ByVal sdate As String) As String
        Dim sRet As String = ""

        ' A 10-character value is returned unchanged, and an 8-character value gets "20" in front
        ' so it becomes 10 characters. Any other length returns "", and Nothing throws.
        If sdate.Length = 10 Then
            sRet = sdate
        ElseIf sdate.Length = 8 Then
            sRet = "20" & sdate
        End If

        DataFormatChange = sRet
    End Function

End Module
