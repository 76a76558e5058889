Imports System.Deployment.Application

''' <summary>
''' Checks whether a newer ClickOnce version exists, lets the user accept or forces a mandatory one,
''' and installs it on the calling thread. The check runs only for network-deployed apps, only after
''' the first run, and on startup only when the user setting allows it. Every failed check clears
''' the status label and returns, reporting the error only for manual checks. After a successful
''' install it sets the global restart flag and closes the main window.
''' </summary>
Module UpdateEngineOld
    ''' <summary>
    ''' Blocking variant. It has no frequency gate, only the on-startup setting, and ad.Update holds
    ''' the UI thread until the download ends.
    ''' </summary>
    Public Sub CheckForUpdates(Optional ByVal OnStartup As Boolean = False)

        'Don't perform the update unless this is a ClickOnce deployed app
        If ApplicationDeployment.IsNetworkDeployed = False Then
            ' CurrentDeployment throws when the app is not network deployed, so this gate must
            ' come before it is read.
            Exit Sub
        End If

        If OnStartup Then
            ' The setting gates startup checks only; a manual call with OnStartup False ignores
            ' it.
            If Not My.Settings.AppUpdateCheckOnStartupYN Then
                Exit Sub
            End If
        End If

        Dim updateCheckInfo As UpdateCheckInfo = Nothing

        Dim ad As ApplicationDeployment = ApplicationDeployment.CurrentDeployment
        ' Unlike CheckForNewVersion, this exits on first run for manual checks too.
        If ad.IsFirstRun Then Exit Sub

        ' The label stays set during the network check and is cleared on success and in each catch
        ' below.
        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblCheckingForUpdates

        Try

            updateCheckInfo = ad.CheckForDetailedUpdate()
            MainWindow.MainStatusLabel.Text = ""

        Catch dde As DeploymentDownloadException
            ' Startup checks fail silently; only a manual check shows the error.
            If Not OnStartup Then
                MsgBox(My.Resources.AppUpdatesMsgNetworkError &
                    vbLf & vbLf & dde.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End If
            MainWindow.MainStatusLabel.Text = ""
            Exit Sub

        Catch ioe As InvalidOperationException
            If Not OnStartup Then
                System.Windows.Forms.MessageBox.Show(My.Resources.AppUpdatesMsgUnknownError & vbLf & ioe.Message)
            End If
            MainWindow.MainStatusLabel.Text = ""
            Exit Sub
        Catch ex As Exception
            If Not OnStartup Then
                System.Windows.Forms.MessageBox.Show(My.Resources.AppUpdatesMsgUnknownError & vbLf & ex.Message)
            End If
            MainWindow.MainStatusLabel.Text = ""
            Exit Sub

        End Try

        If updateCheckInfo.UpdateAvailable = True Then
            Dim doUpdate As Boolean = False

            If updateCheckInfo.IsUpdateRequired = True Then

                ' A mandatory update gives no choice. The message shows AvailableVersion,
                ' the version that gets installed.
                System.Windows.Forms.MessageBox.Show("This application has detected a mandatory update from your " _
                    & "current version to version " & updateCheckInfo.AvailableVersion.ToString() & ". The " _
                    & "application will now install the update and restart.", "Update Available", System.Windows.Forms.MessageBoxButtons.OK,
                    System.Windows.Forms.MessageBoxIcon.Information)
                doUpdate = True

            Else

                ' Only Yes installs; any other result, such as closing the dialog, declines the
                ' update.
                Select Case UpdateAvailableForm.ShowDialog(updateCheckInfo.AvailableVersion, False)
                    Case Windows.Forms.DialogResult.Yes
                        doUpdate = True
                    Case Else
                        doUpdate = False
                End Select

            End If

            If doUpdate = True Then

                Try
                    ' Only DeploymentDownloadException is caught here.
                    ad.Update()

                    MsgBox(My.Resources.AppUpdatesMsgSuccess,
                        MsgBoxStyle.Information, My.Application.Info.Title)
                    ' Set before closing the main window.
                    ServiceGlobalVariables.AppRestarting = True
                    MainWindow.Close()
                Catch dde As DeploymentDownloadException
                    ' Unlike the check failures, a failed install is reported whatever OnStartup
                    ' is, and the main window stays open.
                    MsgBox(My.Resources.AppUpdatesMsgNetworkError &
                        vbLf & vbLf & dde.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
                    Exit Sub
                End Try

            End If

        Else
            If Not OnStartup Then
                ' Startup checks say nothing when the current version is already the newest.
                MsgBox(My.Resources.AppUpdatesMsgNoNeedForUpdate,
                    MsgBoxStyle.Information, My.Application.Info.Title)
            End If
        End If

    End Sub

End Module
