' Checks for and installs ClickOnce updates of the running application, either silently at startup
' or when the user asks. CheckForNewVersion limits startup checks through saved settings, then
' either starts an asynchronous check whose result arrives in AD_CheckForUpdateCompleted, or runs
' CheckForUpdateSync. Both paths ask the user through UpdateAvailableForm and start the download
' with AD.UpdateAsync, whose events drive UpdateProgressForm and AD_UpdateCompleted. The
' module-level OnStartup flag, set on each call, decides whether code touches MainWindow and shows
' messages or only logs.
Imports System.Deployment.Application
Imports System.ComponentModel
Imports SolnoLix.AppLog

Module UpdateEngine
    ''' <summary>
    ''' Size in bytes of the update found by the last asynchronous check; it is only stored here.
    ''' </summary>
    Dim sizeOfUpdate As Long
    ''' <summary>
    ''' Set by every CheckForNewVersion call and read by all the handlers and the sync routines to
    ''' choose silent or interactive behaviour.
    ''' </summary>
    Dim OnStartup As Boolean
    ''' <summary>
    ''' Cleared by BeginUpdateSync and set at the end of AD_UpdateCompleted; the startup wait loop
    ''' polls it.
    ''' </summary>
    Dim UpdateAsyncCompleted As Boolean
    Dim UpdateAsyncSuccess As Boolean
    'ClickOnce instance
    Private WithEvents AD As ApplicationDeployment = Nothing

    ''' <summary>
    ''' Returns True only on the synchronous path after a successful update; the asynchronous path
    ''' and every early exit return False, so callers learn the outcome from the event handlers.
    ''' </summary>
    Public Function CheckForNewVersion(ByVal OnAppStartup As Boolean, Async As Boolean) As Boolean
        OnStartup = OnAppStartup

        If OnStartup Then
            'Load application settings and check if app updates can run on startup
            With My.Settings
                If Not .AppUpdateCheckOnStartupYN Then Return False
                ' With a frequency of 3 days and a last check 2 days ago, the sum is still in the
                ' future, so the check is skipped without touching the timestamp.
                If .AppUpdateLastCheck.AddDays(.AppUpdateCheckFrequency) > Date.Now Then Return False
                'Update the variable that stores last check
                .AppUpdateLastCheck = Date.Now
                ' Saving before any network access means a failed or cancelled check still
                ' restarts the interval.
                .Save()
            End With
        End If

        If ApplicationDeployment.IsNetworkDeployed Then
            'get the ClickOnce deployment information
            AD = ApplicationDeployment.CurrentDeployment

            ' On the first run after installation or an update the startup check is skipped; a
            ' manual check still proceeds.
            If AD.IsFirstRun And OnStartup Then Return False

            If MainWindow IsNot Nothing AndAlso Not OnStartup _
                Then MainWindow.MainStatusLabel.Text =
                My.Resources.MainStatusLblCheckingForUpdates

            If Async Then
                If MainWindow IsNot Nothing AndAlso Not OnStartup Then MainWindow.MainProgressBar.Visible = True
                ' The call returns at once, so False here says nothing about whether an update
                ' exists.
                AD.CheckForUpdateAsync()
                Return False
            Else
                CheckForUpdateSync()
                ' UpdateAsyncSuccess is set only by AD_UpdateCompleted; on startup BeginUpdateSync
                ' waits for it, otherwise the download may still be running when this returns.
                Return UpdateAsyncSuccess
            End If

        Else
            Return False
        End If
    End Function

    Private Sub AD_CheckForUpdateProgressChanged(sender As Object, e As System.Deployment.Application.DeploymentProgressChangedEventArgs) Handles AD.CheckForUpdateProgressChanged
        If OnStartup Then Exit Sub
        If MainWindow.IsDisposed Then Exit Sub

        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblCheckingForUpdates

        ' Both counts must be positive so the division never divides by zero; And evaluates both
        ' sides. For 512000 of 2048000 bytes the bar shows 25.
        If e.BytesCompleted > 0 And e.BytesTotal > 0 Then
            MainWindow.MainProgressBar.Value =
                Math.Min(CInt(e.BytesCompleted / e.BytesTotal * 100), 100)
        End If

    End Sub

    Private Sub AD_CheckForUpdateCompleted(sender As Object, e As System.Deployment.Application.CheckForUpdateCompletedEventArgs) Handles AD.CheckForUpdateCompleted
        If Not OnStartup Then
            If MainWindow.IsDisposed Then Exit Sub

            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
        End If

        ' Check errors and the no-update result are shown only interactively, while cancellation
        ' is always reported.
        If Not e.Error Is Nothing Then
            If Not OnStartup Then MsgBox(My.Resources.AppUpdatesMsgNetworkError &
                    vbLf & vbLf & e.Error.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        ElseIf e.Cancelled Then
            MsgBox(My.Resources.AppUpdatesMsgCancelled,
                MsgBoxStyle.Information, My.Application.Info.Title)
        ElseIf e.UpdateAvailable Then
            Dim bUpdate As Boolean

            sizeOfUpdate = e.UpdateSizeBytes

            If e.IsUpdateRequired Then
                ' A required update ignores the dialog's result and always starts downloading.
                UpdateAvailableForm.ShowDialog(e.AvailableVersion, True)
                BeginUpdateAsync()
            Else
                bUpdate = UpdateAvailableForm.ShowDialog(e.AvailableVersion, False) =
                    Windows.Forms.DialogResult.Yes
                If bUpdate Then BeginUpdateAsync()
            End If

        Else
            If Not OnStartup Then MsgBox(My.Resources.AppUpdatesMsgNoNeedForUpdate,
                MsgBoxStyle.Information, My.Application.Info.Title)
        End If

    End Sub

#Region "Sync version"
    Public Sub CheckForUpdateSync()
        Try
            ' CheckForDetailedUpdate blocks this thread until the server answers; network failures
            ' arrive as DeploymentDownloadException, caught below.
            Dim info As UpdateCheckInfo = AD.CheckForDetailedUpdate(False)

            If info.UpdateAvailable Then
                If OnStartup Then CloseSplash()
                Dim bUpdate As Boolean

                If info.IsUpdateRequired Then
                    UpdateAvailableForm.ShowDialog(info.AvailableVersion, True)
                    BeginUpdateSync()
                Else
                    bUpdate = UpdateAvailableForm.ShowDialog(info.AvailableVersion, False) =
                        Windows.Forms.DialogResult.Yes
                    If bUpdate Then BeginUpdateSync()
                End If
            Else
                If OnStartup Then
                    WriteAppLog(LogCatEnum.Info, "UpdateEngine", "SyncCheck", "Silent check completed.")
                Else
                    MsgBox(My.Resources.AppUpdatesMsgNoNeedForUpdate,
                    MsgBoxStyle.Information, My.Application.Info.Title)
                End If
            End If
        Catch dde As DeploymentDownloadException
            If OnStartup Then
                WriteAppLog(LogCatEnum.Err, "UpdateEngine", "SyncCheck", "Silent check network connection failure.")
            Else
                MsgBox(My.Resources.AppUpdatesMsgNetworkError &
                    vbLf & vbLf & dde.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            End If
        Catch ex As Exception
            If OnStartup Then
                WriteAppLog(LogCatEnum.Err, "UpdateEngine", "SyncCheck", "Silent check unknown error.")
            Else
                System.Windows.Forms.MessageBox.Show(My.Resources.AppUpdatesMsgUnknownError & vbLf & ex.Message)
            End If
        Finally
            ' Runs for every outcome, restoring the status text set by CheckForNewVersion.
            If MainWindow IsNot Nothing AndAlso Not OnStartup Then MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
        End Try
    End Sub

    Private Sub BeginUpdateSync()
        WriteAppLog(LogCatEnum.Info, "UpdateEngine", "BeginUpdateSync", "Starting update download.")
        UpdateProgressForm.Show()

        UpdateAsyncCompleted = False
        UpdateAsyncSuccess = False

        ' UpdateAsync returns immediately; progress and completion arrive through
        ' AD_UpdateProgressChanged and AD_UpdateCompleted.
        AD.UpdateAsync()

        If OnStartup Then
            ' At startup the call blocks here: each second DoEvents processes pending messages so
            ' the update events can run, until AD_UpdateCompleted sets UpdateAsyncCompleted.
            Do
                Threading.Thread.Sleep(1000)
                Windows.Forms.Application.DoEvents()
            Loop While Not UpdateAsyncCompleted
        Else
            ' Interactively the method returns at once and the main window stays disabled until
            ' AD_UpdateCompleted re-enables it.
            MainWindow.Enabled = False
        End If

    End Sub
#End Region

#Region "Async version"
    Private Sub BeginUpdateAsync()
        WriteAppLog(LogCatEnum.Info, "UpdateEngine", "BeginUpdateAsync", "Starting update download.")
        UpdateProgressForm.Show()
        AD.UpdateAsync()
        If MainWindow IsNot Nothing Then MainWindow.Enabled = False
    End Sub

    Private Sub AD_UpdateProgressChanged(sender As Object, e As System.Deployment.Application.DeploymentProgressChangedEventArgs) Handles AD.UpdateProgressChanged
        If Not OnStartup AndAlso MainWindow.IsDisposed Then Exit Sub

        If e.BytesCompleted > 0 And e.BytesTotal > 0 Then
            UpdateProgressForm.ProgressBar1.Value =
                Math.Min(CInt(e.BytesCompleted / e.BytesTotal * 100), 100)
            ' LabelProgress.Tag holds the label's original text, used as the format: 512000 of
            ' 2048000 bytes fills it with 500, 2000 and the reported percentage.
            UpdateProgressForm.LabelProgress.Text = String.Format(CStr(UpdateProgressForm.LabelProgress.Tag),
                CInt(e.BytesCompleted / 1024), CInt(e.BytesTotal / 1024), e.ProgressPercentage)
        End If

    End Sub

    Private Sub AD_UpdateCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles AD.UpdateCompleted
        If Not OnStartup Then
            If MainWindow IsNot Nothing AndAlso MainWindow.IsDisposed Then Exit Sub
        End If
        If MainWindow IsNot Nothing AndAlso Not MainWindow.IsDisposed Then MainWindow.Enabled = True

        ' The progress form is closed before any message so the result box is not left behind it.
        UpdateProgressForm.Close()

        ' Cancellation is tested before Error, so a cancelled download is reported as cancelled.
        If e.Cancelled Then
            MsgBox(My.Resources.AppUpdatesMsgCancelled,
                MsgBoxStyle.Information, My.Application.Info.Title)
            WriteAppLog(LogCatEnum.Warn, "UpdateEngine", "AsyncUpdateCompleted", "Update cancelled by user.")
        ElseIf Not e.Error Is Nothing Then
            MsgBox(My.Resources.AppUpdatesMsgNetworkError &
                    vbLf & vbLf & e.Error.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            WriteAppLog(LogCatEnum.Err, "UpdateEngine", "AsyncUpdateCompleted", "Download failure.")
        Else
            MsgBox(My.Resources.AppUpdatesMsgSuccess,
            MsgBoxStyle.Information, My.Application.Info.Title)
            WriteAppLog(LogCatEnum.Info, "UpdateEngine", "AsyncUpdateCompleted", "Update completed successfully.")
            UpdateAsyncSuccess = True
            ' On success the app restarts directly at startup; otherwise AppRestarting is set
            ' before MainWindow is closed.
            OpenWebPageProcess(My.Resources.wwwUpdated)
            If OnStartup Then
                Application.Restart()
            Else
                ServiceGlobalVariables.AppRestarting = True
                MainWindow.Close()
            End If
        End If

        ' Set in every branch, this ends the startup wait loop in BeginUpdateSync.
        UpdateAsyncCompleted = True
    End Sub
#End Region

End Module
