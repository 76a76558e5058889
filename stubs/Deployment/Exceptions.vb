' Stand-in for the ClickOnce exceptions DeploymentException, DeploymentDownloadException and InvalidDeploymentException
' (System.Deployment.Application, System.Deployment.dll). This is a stand-in.
Namespace Global.System.Deployment.Application

    ''' <summary>
    ''' This stub has only this constructor; the real class has several more.
    ''' </summary>
    Public Class DeploymentException
        Inherits SystemException

        Public Sub New(message As String, innerException As Exception)
            MyBase.New(message, innerException)
        End Sub

    End Class

    Public Class DeploymentDownloadException
        Inherits DeploymentException

        Public Sub New(message As String, innerException As Exception)
            MyBase.New(message, innerException)
        End Sub

    End Class

    Public Class InvalidDeploymentException
        Inherits DeploymentException

        Public Sub New(message As String)
            MyBase.New(message, Nothing)
        End Sub

    End Class

End Namespace
