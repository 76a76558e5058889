''' <summary>
''' Hub for project database actions: on load it disables the main window's zoom slider and enables
''' the database-dependent buttons only while a project database is loaded. Each button or link
''' hands off to a shared routine or opens another dialog modally.
''' </summary>
Public Class ProjectForm

    Private Sub FileForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        MainWindow.ZoomSlider.Enabled = False
        FullMode(ProjectDbLoaded)
    End Sub

    ''' <summary>
    ''' Only the buttons that need an open database are toggled; New and Open stay enabled so a
    ''' database can always be created or opened.
    ''' </summary>
    Sub FullMode(OnOff As Boolean)
        btnCloseDb.Enabled = OnOff
        btnImportExport.Enabled = OnOff
        btnSettings.Enabled = OnOff
    End Sub

#Region "Upper panel"

    Private Sub btnNewDb_Click(sender As Object, e As EventArgs) Handles btnNewDb.Click
        NewProjectWizard.ShowDialog()
    End Sub
    Private Sub btnOpenDb_Click(sender As Object, e As EventArgs) Handles btnOpenDb.Click
        OpenEntityDb()
    End Sub
    Private Sub btnCloseDb_Click(sender As Object, e As EventArgs) Handles btnCloseDb.Click
        CloseEntityDb()
    End Sub

#End Region

#Region "Lower panel"

    Private Sub btnImportExport_Click(sender As Object, e As EventArgs) Handles btnImportExport.Click
        ImportExportWizard.ShowDialog()
    End Sub
    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        SettingsForm.ShowDialog()
    End Sub

    Private Sub LinkLabelRegister_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelRegister.LinkClicked
        RegistrationInfoForm.ShowDialog()
    End Sub

    Private Sub FileForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing on close frees the form's resources, so a later use works with a fresh form
        ' that runs Load and the FullMode check again.
        Dispose()
    End Sub

#End Region

    Private Sub LinkLabelSupport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelSupport.LinkClicked
        OpenWebPageProcess(My.Resources.wwwSupport)
    End Sub

    Private Sub LinkLabelCheckForUpdates_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelCheckForUpdates.LinkClicked
        CheckForNewVersion(False, False)
    End Sub

    Private Sub LinkLabelAbout_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelAbout.LinkClicked
        ' Passing Me makes this form the About box's owner.
        AboutBox.ShowDialog(Me)
    End Sub

End Class
