' Stand-in for System.Data.SqlServerCe.SqlCeParameter (Microsoft SQL Server Compact).
' This is a stand-in: it holds the value and mapping that SqlCeCommand hands on to a SQLite parameter.
Imports System.Data.Common

Namespace Global.System.Data.SqlServerCe

    Public NotInheritable Class SqlCeParameter
        Inherits DbParameter

        Private _dbType As DbType

        ''' <summary>
        ''' This is the stub's only constructor; the real SqlCeParameter also offers short overloads
        ''' such as name with value, or name with SqlDbType.
        ''' </summary>
        Public Sub New(parameterName As String, dbType As SqlDbType, size As Integer, direction As ParameterDirection,
                       isNullable As Boolean, precision As Byte, scale As Byte, sourceColumn As String,
                       sourceVersion As DataRowVersion, value As Object)
            Me.ParameterName = parameterName
            _dbType = ToDbType(dbType)
            Me.Size = size
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.Precision = precision
            Me.Scale = scale
            Me.SourceColumn = sourceColumn
            Me.SourceVersion = sourceVersion
            Me.Value = value
        End Sub

        ' The SqlDbTypes the program uses, as the DbType SQLite binds by.
        Private Shared Function ToDbType(type As SqlDbType) As DbType
            Select Case type
                Case SqlDbType.Bit : Return DbType.Boolean
                Case SqlDbType.TinyInt : Return DbType.Byte
                Case SqlDbType.SmallInt : Return DbType.Int16
                Case SqlDbType.Int : Return DbType.Int32
                Case SqlDbType.BigInt : Return DbType.Int64
                Case SqlDbType.Decimal : Return DbType.Decimal
                Case SqlDbType.DateTime : Return DbType.DateTime
                Case SqlDbType.NChar : Return DbType.StringFixedLength
                ' Every other SqlDbType binds as a string in this stub, whereas the real parameter
                ' keeps distinct types, such as Float as a double or Image as binary.
                Case Else : Return DbType.String
            End Select
        End Function

        Public Overrides Property DbType As DbType
            Get
                Return _dbType
            End Get
            Set(value As DbType)
                _dbType = value
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _dbType = DbType.String
        End Sub

        Public Overrides Property Direction As ParameterDirection
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion
        Public Overrides Property Value As Object

    End Class

End Namespace
