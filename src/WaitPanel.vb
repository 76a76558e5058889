''' <summary>
''' Shows this panel centred over a chosen parent control. TurnOn adds it to the parent while
''' hidden, positions it, then shows and repaints it; TurnOff removes it from its parent and hides
''' it. A resize of the parent re-centres it.
''' </summary>
Public Class WaitPanel
    Private WithEvents ParentCtrl As Control
    Public Sub TurnOn(ByVal ctrl As Control)
        ParentCtrl = ctrl
        Me.Visible = False
        ParentCtrl.Controls.Add(Me)
        Me.Dock = DockStyle.None
        Me.BringToFront()
        AdjustLocation()
        Me.Visible = True
        Me.Refresh()
    End Sub
    Public Sub TurnOff()
        If Me.Parent IsNot Nothing Then
            Me.Parent.Controls.Remove(Me)
        End If
        Me.Visible = False
    End Sub
    Private Sub parentCtrl_SizeChanged(ByVal sender As System.Object,
                                       ByVal e As System.EventArgs) Handles ParentCtrl.SizeChanged
        AdjustLocation()
    End Sub
    Private Sub AdjustLocation()
        ' When the parent is not larger than the panel in both dimensions, centring is skipped and
        ' the panel keeps its last location.
        If ParentCtrl.Width < Me.Width + 1 Or ParentCtrl.Height < Me.Height + 1 Then Exit Sub
        Me.Location = New Point(CInt((ParentCtrl.Width / 2) - (Me.Width / 2)),
                                CInt((ParentCtrl.Height / 2) - (Me.Height / 2)))
    End Sub
End Class
