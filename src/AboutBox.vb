''' <summary>
''' Help ▸ About (MainWindow) and the File page link (ProjectForm): the application's name,
''' version and copyright from the assembly information.
''' </summary>
Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(sender As System.Object, e As System.EventArgs) _
            Handles MyBase.Load

        With My.Application.Info
            Me.Text = "About " & .Title
            lblProductName.Text = .ProductName
            lblVersion.Text = "Version " & .Version.ToString
            lblCopyright.Text = .Copyright
            lblCompanyName.Text = .CompanyName
        End With

    End Sub

End Class
