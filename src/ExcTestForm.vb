''' <summary>
''' Raises deliberate exceptions, one from a button click on the UI thread and one on a newly
''' started background thread, to exercise how unhandled exceptions are handled in each case.
''' </summary>
Public Class ExcTestForm
    Dim newThread As Threading.Thread
    Private Sub ExcTestForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Throw New ArgumentException("My ui error handling works")
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim start As New Threading.ThreadStart(AddressOf newThread_Execute)
        newThread = New Threading.Thread(start)
        newThread.Start()
    End Sub

    Sub newThread_Execute()
        ' Nothing in this method catches it, so it escapes as an unhandled exception on the
        ' background thread.
        Throw New Exception("The method or operation is not implemented on this non-ui thread.")
    End Sub
End Class
