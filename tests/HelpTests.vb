Public Class HelpTests

    <Fact>
    Public Sub AboutShowsTheProgramNameAndVersion()
        Dim Version As String = Nothing
        AnswerDialog(Of AboutBox)(DialogResult.OK, Sub(f) Version = f.lblProductName.Text & " " & f.lblVersion.Text)
        My.Forms.MainWindow.AboutToolStripMenuItem.PerformClick()
        Assert.Equal("SolnoLix Version " & My.Application.Info.Version.ToString, Version)
    End Sub

End Class
