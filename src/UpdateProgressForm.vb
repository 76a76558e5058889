' Window that shows ClickOnce download progress and lets the user cancel it; UpdateEngine fills
' its bar and label and closes it when the download ends.
Imports System.Deployment.Application

Public Class UpdateProgressForm

    Private Sub UpdateProgressForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LabelProgress.Tag = LabelProgress.Text
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If ApplicationDeployment.IsNetworkDeployed Then
            'get the ClickOnce deployment information
            Dim AD As ApplicationDeployment = ApplicationDeployment.CurrentDeployment
            ' Cancelling reaches AD_UpdateCompleted as a cancelled result.
            AD.UpdateAsyncCancel()
        End If
    End Sub

    Private Sub UpdateProgressForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
