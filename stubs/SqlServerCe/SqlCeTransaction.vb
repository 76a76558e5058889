' Stand-in for System.Data.SqlServerCe.SqlCeTransaction (Microsoft SQL Server Compact).
' This is a stand-in: the program only names the type (TableAdapter plumbing) and never begins a transaction.
Imports System.Data.Common

Namespace Global.System.Data.SqlServerCe

    Public NotInheritable Class SqlCeTransaction
        Inherits DbTransaction

        Private Sub New()
        End Sub

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return Nothing
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return IsolationLevel.Unspecified
            End Get
        End Property

        Public Overrides Sub Commit()
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Rollback()
            Throw New NotSupportedException()
        End Sub

    End Class

End Namespace
