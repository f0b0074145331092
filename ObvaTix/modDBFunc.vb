Imports System.Data.SqlServerCe

Module modDBFunc

    ''' <summary>
    ''' Set when the module is first used; every connection and CreateDB use this dbMain.sdf file in
    ''' the DBS folder under modMain.APP_Path.
    ''' </summary>
    Dim connStr As String = "Data Source=" & modMain.APP_Path & "\DBS\" & "dbMain.sdf"
    Dim engine As SqlCeEngine
    ''' <summary>
    ''' Shared by all methods below; each call replaces it with a command on its own new connection.
    ''' </summary>
    Dim cmd As SqlCeCommand

    ''' <summary>
    ''' Opens a new connection and hands it back with an open reader through the ByRef arguments,
    ''' and the caller must close both. Any exception is swallowed and leaves sdr as it was passed
    ''' in, so callers test it for Nothing.
    ''' </summary>
    Public Sub GetSQLResult_Local(ByRef conn As SqlCeConnection, ByVal ssql As String, ByRef sdr As SqlCeDataReader)
        Try
            conn = New SqlCeConnection(connStr)
            cmd = conn.CreateCommand()
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            sdr = cmd.ExecuteReader
        Catch ex As Exception
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Creates the database file named by connStr; any exception from the engine makes this return
    ''' False.
    ''' </summary>
    Public Function CreateDB() As Boolean
        Dim dbEngine As SqlServerCe.SqlCeEngine
        Try
            CreateDB = True
            dbEngine = New SqlServerCe.SqlCeEngine(connStr)
            dbEngine.CreateDatabase()
        Catch ex As Exception
            CreateDB = False
        Finally
            dbEngine = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Creates the tables options, pdacard and sale in that order, each through SQLEXECUTE. The
    ''' first failure returns False and leaves the earlier tables in place; True is returned only
    ''' when all three succeed.
    ''' </summary>
    Public Function CreateTable() As Boolean
        Try
            CreateTable = False
            Dim sSQL As String = "CREATE TABLE options("
            sSQL = sSQL & "code NVARCHAR(20) NOT NULL, "
            sSQL = sSQL & "detail NVARCHAR(200) NULL) "
            If SQLEXECUTE(sSQL) = False Then : Exit Function : End If
            sSQL = "CREATE TABLE pdacard("
            sSQL = sSQL & "code        INT         NOT NULL identity(1,1),    "
            sSQL = sSQL & "gubun       INT DEFAULT 0 NOT NULL,                "
            sSQL = sSQL & "appdate     NVARCHAR(16) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "appno       NVARCHAR(8) DEFAULT '' NOT NULL,       "
            sSQL = sSQL & "appprice    FLOAT DEFAULT 0 NOT NULL,              "
            sSQL = sSQL & "install     NVARCHAR(2) DEFAULT '' NOT NULL,       "
            sSQL = sSQL & "cardno      NVARCHAR(16) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "affno       NVARCHAR(4) DEFAULT '' NOT NULL,       "
            sSQL = sSQL & "cardkind    NVARCHAR(30) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "cardoffname NVARCHAR(30) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "unitno      NVARCHAR(10) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "usercode    NVARCHAR(2) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "username    NVARCHAR(30) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "newnum      NVARCHAR(16) DEFAULT '' NOT NULL)      "
            If SQLEXECUTE(sSQL) = False Then : Exit Function : End If

            sSQL = "CREATE TABLE sale("
            sSQL = sSQL & "code         INT         NOT NULL identity(1,1),    "
            sSQL = sSQL & "newnum       NVARCHAR(14) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "cusname      NVARCHAR(50) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "proname      NVARCHAR(50) DEFAULT '' NOT NULL,       "
            sSQL = sSQL & "pnore        NVARCHAR(50) DEFAULT '' NOT NULL,       "
            sSQL = sSQL & "boxcnt       FLOAT DEFAULT 0 NOT NULL,              "
            sSQL = sSQL & "picecnt      FLOAT DEFAULT 0 NOT NULL,              "
            sSQL = sSQL & "tatalcnt     FLOAT DEFAULT 0 NOT NULL,              "
            sSQL = sSQL & "price        FLOAT DEFAULT 0 NOT NULL,              "
            sSQL = sSQL & "storcode     INT DEFAULT 0 NOT NULL,                "
            sSQL = sSQL & "sdate        NVARCHAR(10) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "cuscode      NVARCHAR(6) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "procode      NVARCHAR(6) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "dc           FLOAT DEFAULT 0 NOT NULL,              "
            sSQL = sSQL & "bcode        NVARCHAR(30) DEFAULT '' NOT NULL,      "
            sSQL = sSQL & "sprice       INT DEFAULT 0 NOT NULL)                 "
            If SQLEXECUTE(sSQL) = False Then : Exit Function : End If
            CreateTable = True
        Catch ex As Exception
            ' SQLEXECUTE catches its own errors, so only an exception raised outside it reaches
            ' here, and that closes the application.
            System.Windows.Forms.Application.Exit()
        End Try
    End Function

    ''' <summary>
    ''' Runs one non-query statement on a new connection and returns True unless an exception
    ''' occurs; the Finally block closes the connection on both paths.
    ''' </summary>
    Public Function SQLEXECUTE(ByVal ssql As String) As Boolean
        Dim conn As SqlCeConnection = Nothing
        Try
            SQLEXECUTE = True
            conn = New SqlCeConnection(connStr)
            cmd = conn.CreateCommand()
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            cmd.ExecuteNonQuery()
            ' Setting cmd to Nothing after disposing it stops the Finally block from disposing it
            ' again; on failure the Finally block disposes it instead.
            cmd.Dispose()
            cmd = Nothing
        Catch ex As Exception
            SQLEXECUTE = False
        Finally
            If cmd IsNot Nothing Then cmd.Dispose()
            conn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Does the same work as GetSQLResult_Local; GetRecord and GetSQLCount use this one.
    ''' </summary>
    Public Sub GetResultSQL_Local(ByRef conn As SqlCeConnection, ByVal ssql As String, ByRef sdr As SqlCeDataReader)
        Try
            conn = New SqlCeConnection(connStr)
            cmd = conn.CreateCommand()
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            sdr = cmd.ExecuteReader
        Catch ex As Exception
        Finally
            cmd.Dispose()
        End Try
    End Sub

    Public Function GetRecord(ByVal tblnm As String, ByVal fieldnm As String, Optional ByVal sWHERE As String = "") As String
        Dim conn As SqlCeConnection = Nothing
        GetRecord = ""
        Dim sdr As SqlCeDataReader = Nothing
        Try
            Dim sSQL As String
            sSQL = ""
            sSQL = sSQL & "SELECT " & fieldnm & " FROM " & tblnm
            If sWHERE <> "" Then : sSQL = sSQL & " WHERE " & sWHERE : End If
            ' conn and sdr come back by reference so the Finally block below can close them.
            GetResultSQL_Local(conn, sSQL, sdr)
            If sdr IsNot Nothing Then
                ' The Read result is not checked: with no matching row, reading sdr(0) throws and
                ' the Catch returns an empty string, while a NULL value gives an empty string
                ' through DBNull.ToString.
                sdr.Read()
                GetRecord = sdr(0).ToString
            End If
        Catch ex As Exception
            GetRecord = ""
        Finally
            If sdr IsNot Nothing Then sdr.Close()
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Closes the connection only when it is open, leaving Nothing or an already closed connection
    ''' alone.
    ''' </summary>
    Private Sub DBTerminate(ByVal m_oConn As SqlCeConnection)
        CloseObj(m_oConn)
    End Sub
    Private Sub CloseObj(ByVal obj As SqlCeConnection)
        If obj IsNot Nothing Then
            If obj.State = ConnectionState.Open Then
                obj.Close()
            End If
        End If
    End Sub

    Public Function GetSQLCount(ByVal sTBL As String, Optional ByVal sWHERE As String = "") As Long
        Dim conn As SqlCeConnection = Nothing
        Dim sdr As SqlCeDataReader = Nothing
        Try
            Dim sSQL As String
            sSQL = "SELECT COUNT(*) FROM " & sTBL
            If sWHERE <> "" Then : sSQL = sSQL & " WHERE " & sWHERE : End If
            GetResultSQL_Local(conn, sSQL, sdr)
            ' If the query failed, sdr stays Nothing and the function returns the Long default of
            ' 0; otherwise COUNT(*) yields one row, which is read and converted with CLng.
            If sdr IsNot Nothing Then
                If sdr.Read = True Then : GetSQLCount = CLng(sdr(0)) : Else : GetSQLCount = 0 : End If
            End If
        Catch ex As Exception
            GetSQLCount = 0
        Finally
            If sdr IsNot Nothing Then sdr.Close()
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Function
End Module
