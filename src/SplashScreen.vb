''' <summary>
''' The application framework's splash screen (MyApplication.OnCreateSplashScreen). It shows the
''' application name and version, and the loading stage set through AppFrame.UpdateSplashStatus.
''' </summary>
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Load(sender As System.Object, e As System.EventArgs) _
            Handles MyBase.Load

        With My.Application.Info
            lblTitle.Text = .Title
            lblVersion.Text = "Version " & .Version.ToString
            lblCopyright.Text = .Copyright
        End With

    End Sub

    ''' <summary>
    ''' Must run on the splash screen's thread (AppFrame.UpdateSplashStatus sees to it). The label
    ''' is repainted at once, since the thread loading the project does not pump messages.
    ''' </summary>
    Public Sub ShowStatus(ByVal Status As AppLoadStatusEnum)
        Select Case Status
            Case AppLoadStatusEnum.CheckForUpdates
                lblStatus.Text = "Checking for updates..."
            Case AppLoadStatusEnum.LoadSettings
                lblStatus.Text = "Loading settings..."
            Case AppLoadStatusEnum.LoadMasterData
                lblStatus.Text = "Loading master data..."
            Case AppLoadStatusEnum.RegisterSheets
                lblStatus.Text = "Registering workbooks..."
            Case AppLoadStatusEnum.StartEngine
                lblStatus.Text = "Starting..."
        End Select
        lblStatus.Refresh()
    End Sub

End Class
