''' <summary>
''' A settings dialog that fills its controls from My.Settings on load, lets the user type or browse
''' for a debug data folder, and on OK trims the path, writes back only the values that changed,
''' saves, and closes. The folder can be edited only when the app is not network deployed.
''' </summary>
Public Class PowerSettings
    ''' <summary>
    ''' Set once on load, so the open-folder button uses the load-time folder, not later edits or
    ''' browsing.
    ''' </summary>
    Private AppDataFolder As String

    Private Sub PowerSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When network deployed, the disabled text box makes the OK handler skip writing the debug
        ' folder.
        If Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            AppDataFolder = My.Application.Deployment.DataDirectory
            tbDebugDataFolder.Enabled = False
        Else
            AppDataFolder = My.Settings.AppDebugDataDirectory
            tbDebugDataFolder.Enabled = True
        End If

        tbDebugDataFolder.Text = AppDataFolder

        With My.Settings
            NumericUpDownAppUpdateFrequency.Value = .AppUpdateCheckFrequency
        End With

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Strips spaces from both ends and trailing backslashes, so " C:\Data\ " is stored as "C:\Data".
        ' A drive root keeps its backslash.
        tbDebugDataFolder.Text = tbDebugDataFolder.Text.Trim(" "c).TrimEnd("\"c)
        If tbDebugDataFolder.Text.EndsWith(":") Then tbDebugDataFolder.Text &= "\"

        With My.Settings
            If tbDebugDataFolder.Enabled AndAlso tbDebugDataFolder.Text <> .AppDebugDataDirectory Then
                .AppDebugDataDirectory = tbDebugDataFolder.Text
            End If

            ' Writes the frequency only when it differs, though Save runs either way.
            If Not CInt(.AppUpdateCheckFrequency) = Convert.ToInt32(NumericUpDownAppUpdateFrequency.Value) Then
                .AppUpdateCheckFrequency = Convert.ToInt32(NumericUpDownAppUpdateFrequency.Value)
            End If


            .Save()
        End With
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub


    Private Sub PowerSettings_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' A disposed form cannot be shown again, so each display needs a new instance.
        Dispose()

    End Sub

    Private Sub btnOpenDataFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDataFolder.Click
        CommonFunctions.OpenFolderProcess(AppDataFolder)
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog

        ' On cancel the text box keeps its previous path.
        If result = Windows.Forms.DialogResult.OK Then
            tbDebugDataFolder.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub
End Class
