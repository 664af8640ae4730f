' Stand-in for SQL Server Compact (System.Data.SqlServerCe): only the members the program calls,
' handing the work to SQLite through Mono.Data.Sqlite.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlServerCe

    Public Class SqlCeEngine
        Private ReadOnly m_sPath As String

        Public Sub New(ByVal connStr As String)
            m_sPath = FilePath(connStr)
        End Sub

        ''' <summary>
        ''' The file name after "Data Source=", its backslashes turned into this system's separator.
        ''' </summary>
        Friend Shared Function FilePath(ByVal connStr As String) As String
            Dim sPath As String = Regex.Match(connStr, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
            Return sPath.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        Public Sub CreateDatabase()
            If File.Exists(m_sPath) Then Throw New IOException("The database file already exists: " & m_sPath)
            SqliteConnection.CreateFile(m_sPath)
        End Sub
    End Class

    Public Class SqlCeConnection
        Private ReadOnly m_Conn As SqliteConnection

        Public Sub New(ByVal connStr As String)
            m_Conn = New SqliteConnection("Data Source=" & SqlCeEngine.FilePath(connStr))
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                Return m_Conn.State
            End Get
        End Property

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand(m_Conn.CreateCommand())
        End Function

        Public Sub Open()
            m_Conn.Open()
        End Sub

        Public Sub Close()
            m_Conn.Close()
        End Sub
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Private ReadOnly m_Cmd As SqliteCommand

        Friend Sub New(ByVal cmd As SqliteCommand)
            m_Cmd = cmd
        End Sub

        Public Property CommandType() As CommandType
            Get
                Return m_Cmd.CommandType
            End Get
            Set(ByVal value As CommandType)
                m_Cmd.CommandType = value
            End Set
        End Property

        ''' <summary>
        ''' SQL Server Compact's "INT ... identity(1,1)" column becomes SQLite's auto-numbered key.
        ''' </summary>
        Public Property CommandText() As String
            Get
                Return m_Cmd.CommandText
            End Get
            Set(ByVal value As String)
                m_Cmd.CommandText = Regex.Replace(value, "\bINT\s+NOT\s+NULL\s+identity\s*\(\s*\d+\s*,\s*\d+\s*\)", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            End Set
        End Property

        Public ReadOnly Property Parameters() As SqlCeParameterCollection
            Get
                Return New SqlCeParameterCollection(m_Cmd.Parameters)
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return m_Cmd.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(m_Cmd.ExecuteReader())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Cmd.Dispose()
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly m_Params As SqliteParameterCollection

        Friend Sub New(ByVal params As SqliteParameterCollection)
            m_Params = params
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            m_Params.AddWithValue(parameterName, value)
        End Sub
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly m_Reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            m_Reader = reader
        End Sub

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return m_Reader(i)
            End Get
        End Property

        Public Function Read() As Boolean
            Return m_Reader.Read()
        End Function

        Public Sub Close()
            m_Reader.Close()
        End Sub
    End Class

End Namespace
