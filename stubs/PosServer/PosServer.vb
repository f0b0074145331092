' Stand-in for the head-office server that the handheld talks to over TCP (ModMain.GetSQLResult):
' a small console program over SQLite (Mono.Data.Sqlite).
'
' 실행: mono PosServer.exe [port] [dbfile] [address]
'   port     기본 50002 (클라이언트의 포트)
'   dbfile   기본 PosServer.db (현재 폴더)
'   address  기본 127.0.0.1
' dbfile이 없으면 새로 만들고, exe 옆의 schema.sql(테이블)과 sample.sql(예제 자료)을 차례로 실행한다.
' 이미 있는 dbfile은 그대로 쓴다. 대기를 시작하면 "PosServer listening on 주소:포트" 한 줄을 출력한다.
'
' 한 연결에 요청 하나: 클라이언트는 요청 전체를 한 번에 쓰고, 쓰기 쪽을 닫지 않은 채 응답을 한 번
' 읽는다. 그래서 서버는 EOF가 아니라 "잠깐 기다려도 더 오지 않을 때"까지 읽고, 응답을 시스템 기본
' 인코딩(Encoding.Default)으로 한 번에 쓴 다음 연결을 닫는다. 요청은 하나씩 차례로 처리한다.

Module PosServerMain

    Private Const DEFAULT_PORT As Integer = 50002
    ' 마지막 데이터 뒤로 이만큼(마이크로초) 더 오지 않으면 요청이 끝난 것으로 본다.
    Private Const QUIET_MICROSECONDS As Integer = 50000

    Sub Main(ByVal args() As String)
        Dim nPort As Integer = DEFAULT_PORT
        Dim sDbFile As String = "PosServer.db"
        Dim sAddress As String = "127.0.0.1"

        If args.Length > 0 Then nPort = Integer.Parse(args(0), CultureInfo.InvariantCulture)
        If args.Length > 1 Then sDbFile = args(1)
        If args.Length > 2 Then sAddress = args(2)

        Dim conn As SqliteConnection = OpenDatabase(Path.GetFullPath(sDbFile))

        Dim listener As New TcpListener(IPAddress.Parse(sAddress), nPort)
        listener.Start()
        Console.WriteLine("PosServer listening on " & sAddress & ":" & nPort & ", database " & Path.GetFullPath(sDbFile))

        Do
            Dim sock As Socket = listener.AcceptSocket()
            Try
                ServeOne(sock, conn)
            Catch ex As Exception
                Console.Error.WriteLine("connection: " & ex.Message)
            Finally
                sock.Close()
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' 데이터베이스를 연다. 파일이 새것이면 schema.sql과 sample.sql을 실행한다.
    ''' </summary>
    Private Function OpenDatabase(ByVal sPath As String) As SqliteConnection
        Dim bNew As Boolean = Not File.Exists(sPath)
        Dim conn As New SqliteConnection("Data Source=" & sPath & ";Version=3")
        conn.Open()

        If bNew Then
            Dim sDir As String = AppDomain.CurrentDomain.BaseDirectory
            RunScript(conn, Path.Combine(sDir, "schema.sql"))
            RunScript(conn, Path.Combine(sDir, "sample.sql"))
        End If

        Return conn
    End Function

    Private Sub RunScript(ByVal conn As SqliteConnection, ByVal sFile As String)
        Using tx As SqliteTransaction = conn.BeginTransaction()
            Using cmd As New SqliteCommand(File.ReadAllText(sFile, Encoding.UTF8), conn, tx)
                cmd.ExecuteNonQuery()
            End Using
            tx.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' 요청 하나를 읽고 처리해서 응답을 한 번에 쓴다.
    ''' </summary>
    Private Sub ServeOne(ByVal sock As Socket, ByVal conn As SqliteConnection)
        sock.ReceiveTimeout = 10000

        Dim ms As New MemoryStream()
        Dim buf(16383) As Byte
        ' 첫 데이터가 올 때까지 기다린 다음, 잠깐 기다려도 더 오지 않을 때까지 읽는다.
        Dim n As Integer = sock.Receive(buf)
        Do While n > 0
            ms.Write(buf, 0, n)
            If Not sock.Poll(QUIET_MICROSECONDS, SelectMode.SelectRead) Then Exit Do
            n = sock.Receive(buf)
        Loop
        If ms.Length = 0 Then Exit Sub

        Dim sRequest As String = Encoding.Default.GetString(ms.ToArray())
        Dim sReply As String = PosCommands.Handle(conn, sRequest)

        sock.Send(Encoding.Default.GetBytes(sReply))
        sock.Shutdown(SocketShutdown.Both)
    End Sub

End Module
