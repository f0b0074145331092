' Stand-in for System.Data.SqlServerCe (SQL Server Compact, the handheld's local database), which
' can't be had here: the members the program calls, over Mono.Data.Sqlite. As with SQL Server
' Compact, opening a missing .sdf fails and SqlCeEngine.CreateDatabase creates it.
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace System.Data.SqlServerCe

    Public Class SqlCeEngine
        Private ReadOnly m_sPath As String

        Public Sub New(ByVal connectionString As String)
            m_sPath = DataSourcePath(connectionString)
        End Sub

        Public Sub CreateDatabase()
            ' If the file already exists, this stub throws IO.IOException, whereas SQL Server
            ' Compact throws SqlCeException.
            If IO.File.Exists(m_sPath) Then Throw New IO.IOException("The database file already exists. " & m_sPath)
            SqliteConnection.CreateFile(m_sPath)
        End Sub

        ' "Data Source=..." with the handheld's backslashes, as a path of this system.
        Friend Shared Function DataSourcePath(ByVal connectionString As String) As String
            Dim m As Match = Regex.Match(connectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            Return m.Groups(1).Value.Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function
    End Class

    Public Class SqlCeConnection
        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly m_sPath As String

        Public Sub New(ByVal connectionString As String)
            m_sPath = SqlCeEngine.DataSourcePath(connectionString)
            Inner = New SqliteConnection("Data Source=" & m_sPath)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            ' If the file is missing, this stub throws IO.FileNotFoundException, unlike SQL Server
            ' Compact, which throws SqlCeException.
            If Not IO.File.Exists(m_sPath) Then Throw New IO.FileNotFoundException("The database file cannot be found.", m_sPath)
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand(Me)
        End Function
    End Class

    Public Class SqlCeCommand
        Implements IDisposable
        Private ReadOnly m_Inner As SqliteCommand

        Friend Sub New(ByVal conn As SqlCeConnection)
            m_Inner = conn.Inner.CreateCommand()
        End Sub

        Public Property CommandType As CommandType
            Get
                Return m_Inner.CommandType
            End Get
            Set(ByVal value As CommandType)
                m_Inner.CommandType = value
            End Set
        End Property

        ' SQL Server Compact's IDENTITY column becomes SQLite's own counting key.
        Public Property CommandText As String
            Get
                Return m_Inner.CommandText
            End Get
            Set(ByVal value As String)
                ' Reading CommandText back gives the rewritten SQLite text rather than the text
                ' that was set, unlike SQL Server Compact, which returns it unchanged.
                m_Inner.CommandText = Regex.Replace(value, "\bINT\s+NOT\s+NULL\s+identity\s*\(\s*1\s*,\s*1\s*\)", "INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL", RegexOptions.IgnoreCase)
            End Set
        End Property

        Public ReadOnly Property Parameters As SqlCeParameterCollection
            Get
                Return New SqlCeParameterCollection(m_Inner.Parameters)
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return m_Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(m_Inner.ExecuteReader())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly m_Inner As SqliteParameterCollection

        Friend Sub New(ByVal parameters As SqliteParameterCollection)
            m_Inner = parameters
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            m_Inner.AddWithValue(parameterName, value)
        End Sub
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly m_Inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            m_Inner = reader
        End Sub

        Public Function Read() As Boolean
            Return m_Inner.Read()
        End Function

        Public ReadOnly Property FieldCount As Integer
            Get
                Return m_Inner.FieldCount
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return m_Inner.GetValue(i)
            End Get
        End Property

        Public Sub Close()
            m_Inner.Close()
        End Sub
    End Class

End Namespace
