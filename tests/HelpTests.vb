''' <summary>
''' Drives the Help menu and the update reminder: the About box must show the product name with the
''' assembly version, Online Help must open the help page resource, and Later on the update form
''' must put AppUpdateLastCheck between 23 hours and one day ahead.
''' </summary>
Public Class HelpTests

    <Fact>
    Public Sub AboutShowsTheProgramNameAndVersion()
        Dim Version As String = Nothing
        AnswerDialog(Of AboutBox)(DialogResult.OK, Sub(f) Version = f.lblProductName.Text & " " & f.lblVersion.Text)
        My.Forms.MainWindow.AboutToolStripMenuItem.PerformClick()
        Assert.Equal("SolnoLix Version " & GetType(AboutBox).Assembly.GetName().Version.ToString, Version)
    End Sub

    <Fact>
    Public Sub OnlineHelpOpensTheHelpPage()
        Assert.Equal(My.Resources.wwwHelp, XdgOpened(Sub() My.Forms.MainWindow.OnLineHelpToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub LaterPostponesTheNextReminderByADay()
        Dim v As Version = GetType(AboutBox).Assembly.GetName().Version
        AnswerDialog(Of UpdateAvailableForm)(DialogResult.Cancel, Sub(f) f.btnLater.PerformClick())
        My.Forms.UpdateAvailableForm.ShowDialog(New Version(v.Major, v.Minor, v.Build, v.Revision + 1), False)
        Assert.InRange(My.Settings.AppUpdateLastCheck, Now.AddHours(23), Now.AddDays(1))
    End Sub

End Class
