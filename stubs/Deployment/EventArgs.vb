' Stand-in for the ClickOnce event arguments CheckForUpdateCompletedEventArgs and DeploymentProgressChangedEventArgs
' (System.Deployment.Application, System.Deployment.dll). This is a stand-in: only the members the program reads.
Imports System.ComponentModel

Namespace Global.System.Deployment.Application

    ''' <summary>
    ''' Lacks the real class's MinimumRequiredVersion property.
    ''' </summary>
    Public Class CheckForUpdateCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Private ReadOnly _info As UpdateCheckInfo

        Friend Sub New([error] As Exception, info As UpdateCheckInfo)
            MyBase.New([error], False, Nothing)
            _info = info
        End Sub

        Public ReadOnly Property UpdateAvailable As Boolean
            Get
                Return _info.UpdateAvailable
            End Get
        End Property

        Public ReadOnly Property IsUpdateRequired As Boolean
            Get
                Return _info.IsUpdateRequired
            End Get
        End Property

        Public ReadOnly Property AvailableVersion As Version
            Get
                Return _info.AvailableVersion
            End Get
        End Property

        Public ReadOnly Property UpdateSizeBytes As Long
            Get
                Return _info.UpdateSizeBytes
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Lacks the real class's State and Group properties.
    ''' </summary>
    Public Class DeploymentProgressChangedEventArgs
        Inherits ProgressChangedEventArgs

        Friend Sub New(progressPercentage As Integer, bytesCompleted As Long, bytesTotal As Long)
            MyBase.New(progressPercentage, Nothing)
            Me.BytesCompleted = bytesCompleted
            Me.BytesTotal = bytesTotal
        End Sub

        Public ReadOnly Property BytesCompleted As Long
        Public ReadOnly Property BytesTotal As Long

    End Class

End Namespace
