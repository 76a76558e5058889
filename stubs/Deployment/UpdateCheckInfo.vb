' Stand-in for System.Deployment.Application.UpdateCheckInfo (ClickOnce, System.Deployment.dll).
' This is a stand-in: the result of ApplicationDeployment.CheckForDetailedUpdate against the deployment folder.
Namespace Global.System.Deployment.Application

    Public Class UpdateCheckInfo

        Friend Sub New(updateAvailable As Boolean, isUpdateRequired As Boolean, availableVersion As Version,
                       minimumRequiredVersion As Version, updateSizeBytes As Long)
            Me.UpdateAvailable = updateAvailable
            Me.IsUpdateRequired = isUpdateRequired
            Me.AvailableVersion = availableVersion
            Me.MinimumRequiredVersion = minimumRequiredVersion
            Me.UpdateSizeBytes = updateSizeBytes
        End Sub

        Public ReadOnly Property UpdateAvailable As Boolean
        Public ReadOnly Property IsUpdateRequired As Boolean
        Public ReadOnly Property AvailableVersion As Version
        Public ReadOnly Property MinimumRequiredVersion As Version
        ''' <summary>
        ''' Friend in this stub, unlike System.Deployment, where UpdateSizeBytes is public.
        ''' </summary>
        Friend ReadOnly Property UpdateSizeBytes As Long

    End Class

End Namespace
