' Stand-in for System.Data.SqlServerCe.SqlCeCommand (Microsoft SQL Server Compact).
' This is a stand-in: each execution runs the command text on SQLite (Mono.Data.Sqlite), parameters bound by name.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.SqlServerCe

    Public NotInheritable Class SqlCeCommand
        Inherits DbCommand

        Private ReadOnly _parameters As New SqlCeParameterCollection()
        Private _inner As SqliteCommand

        Public Sub New()
        End Sub

        Public Overrides Property CommandText As String
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None

        Public Shadows Property Connection As SqlCeConnection
        Public Shadows Property Transaction As SqlCeTransaction

        Public Shadows ReadOnly Property Parameters As SqlCeParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(value As DbConnection)
                Connection = DirectCast(value, SqlCeConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Transaction
            End Get
            Set(value As DbTransaction)
                Transaction = DirectCast(value, SqlCeTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            ' This stub throws here, so CreateParameter cannot be used; the real SqlCeCommand
            ' returns a new SqlCeParameter.
            Throw New NotSupportedException()
        End Function

        ' A fresh SQLite command with the current text and parameter values.
        Private Function Prepared() As SqliteCommand
            If _inner IsNot Nothing Then _inner.Dispose()
            ' CommandType is never passed on, so the text always runs as SQL; the real
            ' SqlCeCommand opens a table directly when CommandType is TableDirect.
            _inner = New SqliteCommand(CommandText, Connection.Inner)
            _inner.CommandTimeout = CommandTimeout
            If Transaction IsNot Nothing Then _inner.Transaction = Transaction.Inner
            For Each p As SqlCeParameter In _parameters
                Dim value As Object = p.Value
                If value Is Nothing Then value = DBNull.Value
                _inner.Parameters.Add(New SqliteParameter(p.ParameterName, p.DbType) With {.Value = value})
            Next
            Return _inner
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Prepared().ExecuteScalar()
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return Prepared().ExecuteReader(behavior)
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _inner IsNot Nothing Then _inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
