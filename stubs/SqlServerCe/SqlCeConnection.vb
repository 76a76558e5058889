' Stand-in for System.Data.SqlServerCe.SqlCeConnection (Microsoft SQL Server Compact 3.5/4.0).
' This is a stand-in: it opens the database file with SQLite through Mono.Data.Sqlite.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlServerCe

    Public NotInheritable Class SqlCeConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Friend ReadOnly Inner As New SqliteConnection()

        Public Sub New()
        End Sub

        ' "Data Source=<path>" as SQL CE takes it: Windows backslashes and |DataDirectory| are turned into a real path here.
        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, "")
                Dim source As New DbConnectionStringBuilder()
                source.ConnectionString = _connectionString
                Dim path As Object = Nothing
                Dim target As New SqliteConnectionStringBuilder()
                ' Only the Data Source key reaches SQLite, so other SQL Server Compact keys such
                ' as Password are dropped, whereas the real connection applies them.
                If source.TryGetValue("Data Source", path) Then target.DataSource = ResolvePath(CStr(path))
                target.FailIfMissing = True
                Inner.ConnectionString = target.ToString()
            End Set
        End Property

        Private Shared Function ResolvePath(path As String) As String
            Const Token As String = "|DataDirectory|"
            If path.StartsWith(Token, StringComparison.OrdinalIgnoreCase) Then
                Dim dir As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
                If String.IsNullOrEmpty(dir) Then dir = AppDomain.CurrentDomain.BaseDirectory
                path = dir.TrimEnd("\"c, "/"c) & "\" & path.Substring(Token.Length).TrimStart("\"c, "/"c)
            End If
            Return path.Replace("\"c, "/"c)
        End Function

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' The isolation level is ignored in this stub; SQL Server Compact honours levels such as
        ''' ReadCommitted, RepeatableRead and Serializable.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return New SqlCeTransaction(Me, Inner.BeginTransaction())
        End Function

        Public Shadows Function BeginTransaction() As SqlCeTransaction
            Return DirectCast(BeginDbTransaction(IsolationLevel.Unspecified), SqlCeTransaction)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New SqlCeCommand() With {.Connection = Me}
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
