''' <summary>
''' Reports an unhandled exception: it is written to the error log (AppLog.WriteErrorLog) and shown
''' with the log file's path. It must be opened through the ShowDialog(ex, CanContinue) overload.
''' Returns Ignore when the user chooses to continue, Abort otherwise.
''' </summary>
Public Class FatalErrorDialog

    Private ErrorException As Exception
    Private ErrorCanContinue As Boolean
    Private ErrorLogFile As String

    ''' <summary>
    ''' CanContinue False (the application ends after the dialog) offers only the Close button.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ex As Exception, ByVal CanContinue As Boolean) As System.Windows.Forms.DialogResult
        ErrorException = ex
        ErrorCanContinue = CanContinue
        ' Written before the dialog opens, so the error is kept even if it cannot be shown.
        ErrorLogFile = AppLog.WriteErrorLog(ex.ToString)
        Return ShowDialog()
    End Function

    Private Sub FatalErrorDialog_Load(sender As System.Object, e As System.EventArgs) _
            Handles Me.Load

        Me.Text = My.Application.Info.Title

        lblMessage.Text = "An unexpected error has occurred: " & ErrorException.Message
        tbDetails.Text = ErrorException.ToString

        If ErrorLogFile = "" Then
            lblLogFile.Text = "The error could not be written to the error log."
        Else
            lblLogFile.Text = "The error has been written to: " & ErrorLogFile
        End If

        btnContinue.Visible = ErrorCanContinue
        If Not ErrorCanContinue Then btnClose.Text = "Close"
    End Sub

End Class
