Imports System.IO
Imports System.Text ' 시스템 추가
Imports System.Data.SqlServerCe
Imports System.Net.Sockets
Imports System.Net

Module ModMain
    '로컬 DB Open 
    Public APP_Path As String = IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath) '소스 경로
    ''' <summary>
    ''' The database path is built from the folder of the running assembly.
    ''' </summary>
    Dim connStr As String = "Data Source=" & APP_Path & "\DBS\dbMain.sdf" '로컬,SQL

    Private cmd As SqlCeCommand

    Public g_sLogginID As String = "demo_user" ' 로그인ID
    Public g_sUsercode As String = "" ' 사용자 코드 
    Public g_sUsernm As String = "" ' 사용자 명
    Public g_sNum As String        '송장번호키
    Public g_bNumView As Boolean = True '바코드와 일반송장번호 눈에 띄게 하기 
    Public g_iStoreCode As Integer '보관점번호
   
    Function GetSQLResult(ByVal SendMsg As String) As String '조회문 보내기
        Dim mPort As Integer = 50002
        Dim mIP As String = "203.0.113.10" '포스전용IP

        Dim clientSocket As TcpClient = Nothing
        ' An array bound of 16384 gives 16385 bytes, and the read below leaves the last byte
        ' unused.
        Dim incomingDataBuffer(16384) As Byte '길이 16384
        Dim receivedBytes As Integer

        Dim SendBytes As Byte()
        Dim ReceivedValue As String = ""
        Dim ipAddress As IPAddress = IPAddress.Parse(mIP)
        Dim stream As Stream = Nothing

        Try
            'TCP/IP
            clientSocket = New TcpClient()
            clientSocket.Connect(New IPEndPoint(ipAddress, mPort))
            stream = clientSocket.GetStream()

            SendBytes = System.Text.ASCIIEncoding.Default.GetBytes(SendMsg.ToCharArray)
            stream.Write(SendBytes, 0, SendBytes.Length)

            ' A single Read returns whatever has arrived so far, at most 16384 bytes.
            receivedBytes = stream.Read(incomingDataBuffer, 0, incomingDataBuffer.Length - 1)
            Try
                ReceivedValue = System.Text.ASCIIEncoding.Default.GetString(incomingDataBuffer, 0, receivedBytes)
            Catch ex As Exception
                ReceivedValue = System.Text.ASCIIEncoding.Default.GetString(incomingDataBuffer, 0, receivedBytes - 1)
            End Try
        Catch ex As Exception
            ' Failures come back as text starting with "e", so callers can tell them from a server
            ' reply.
            ReceivedValue = "e" & ex.Message
        Finally
            If clientSocket IsNot Nothing Then
                clientSocket = Nothing
            End If
        End Try
        Return ReceivedValue
    End Function

    Public Function Internet_TEST() As Boolean
        Try
            Internet_TEST = False
            Dim ssql As String = ""
            ' Fields are tab separated and the header ends with a carriage return; "777" marks the
            ' connection check.
            ssql &= g_sLogginID & vbTab & g_sUsercode & vbTab & "777" & vbTab & "2" & vbCr '인터넷확인 777
            ssql &= "1"
            Dim stmp As String = GetSQLResult(ssql)
            ' Only the exact reply "good" counts; an "e" error string yields False.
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

    Public Sub DG_Degign(ByRef DG As DataGrid) 'GRID 디자인 설정
        DG.BackColor = Color.White  ' G1.CaptionBackColor 
        DG.ForeColor = Color.Black     ' G1.ForeColor 
        DG.SelectionBackColor = Color.Yellow  ' G1.SelectionBackColor 
        DG.SelectionForeColor = Color.Black  ' G1.SelectionForeColor 
        DG.HeaderBackColor = Color.FromArgb(CType(CType(128, Byte), Integer), _
                                CType(CType(128, Byte), Integer), _
                                CType(CType(255, Byte), Integer))  ' G1.SplitBackColor 
        DG.HeaderForeColor = Color.White ' G1.SplitForeColor 
        DG.GridLineColor = Color.BlueViolet

    End Sub

    Public Function GetOptionValue(ByVal strKey As String, Optional ByVal defaultVal As String = "") As String
        Dim conn As SqlCeConnection = Nothing
        Dim sdr As SqlCeDataReader = Nothing

        Try
            GetOptionValue = defaultVal
            ' Single quotes are doubled so the key stays inside the SQL string literal.
            Dim strQury As String = "SELECT detail FROM options WHERE code = '" & Replace(strKey, "'", "''") & "'"
            GetResultSQL_Local(conn, strQury, sdr)


            ' sdr stays Nothing when opening or querying failed, because GetResultSQL_Local
            ' swallows the error, and the default is returned.
            If sdr IsNot Nothing Then

                If sdr.Read = True Then
                    GetOptionValue = sdr.Item(0).ToString
                End If

                sdr.Close()
                conn.Close()
            End If
        Catch
            GetOptionValue = defaultVal
        End Try
    End Function

    ''' <summary>
    ''' The caller owns conn and sdr and must close both.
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
            ' Returns True unless creating, opening or executing throws.
            SQLEXECUTE = True
            conn = New SqlCeConnection(connStr)
            cmd = conn.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            cmd.ExecuteNonQuery()
            cmd = Nothing

        Catch ex As Exception
            SQLEXECUTE = False
        Finally
            conn.Close()
        End Try

    End Function

    Function RPad(ByVal sField As String, ByVal iLen As Integer)
        Dim sFill As String
        sFill = sField.PadRight(iLen).Substring(0, iLen)
        ' Pads to iLen*2 bytes in the default encoding; "abc" with iLen 5 becomes "abc  " plus 5
        ' spaces, 10 characters.
        Return sFill & New String(Convert.ToChar(" "), iLen * 2 - System.Text.Encoding.Default.GetByteCount(sFill))
    End Function

    Public Function DataFormatChange(ByVal sdate As String) As String
        Dim sRet As String = ""

        ' A length of 8 gets "20" prepended to reach 10; any other length returns "".
        If sdate.Length = 10 Then
            sRet = sdate
        ElseIf sdate.Length = 8 Then
            sRet = "20" & sdate
        End If

        DataFormatChange = sRet
    End Function

End Module
