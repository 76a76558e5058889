Namespace My
    ' My.Application.Deployment, which Mono's VB runtime lacks: the ClickOnce deployment (stand-in in stubs/Deployment).
    Partial Friend Class MyApplication
        Public ReadOnly Property Deployment As System.Deployment.Application.ApplicationDeployment
            Get
                Return System.Deployment.Application.ApplicationDeployment.CurrentDeployment
            End Get
        End Property
    End Class
End Namespace
