''' <summary>
''' This class manages a ProgressBar, typically when there reading, writing, merging, purging or troubleshooting something going on.  
''' </summary>
Public Class ProgressPanel
    ''' <summary>
    ''' Its SizeChanged event recentres the panel, even while the panel is removed.
    ''' </summary>
    Private WithEvents ParentCtrl As Control

    Public Sub New(ByRef ParentControl As Control)
        InitializeComponent()
        Me.ParentCtrl = ParentControl
    End Sub
    Public Sub TurnOn()
        ' Kept hidden until added and centred, so it appears already in place.
        Me.Visible = False
        ParentCtrl.Controls.Add(Me)
        Me.Dock = DockStyle.None
        Me.BringToFront()
        AdjustLocation()
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Clamps to 0..100, e.g. 130 shows as 100.
    ''' </summary>
    Public Sub ProgressChanged(ByVal Progress As Integer)
        If Progress > 100 Then Progress = 100
        If Progress < 0 Then Progress = 0
        ProgressBar1.Value = Progress
        Me.Refresh()
    End Sub

    Public Sub TurnOff()
        If Not Me.Parent Is Nothing Then Me.Parent.Controls.Remove(Me)
        Me.Visible = False
    End Sub

    Private Sub ParentCtrl_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ParentCtrl.SizeChanged
        AdjustLocation()
    End Sub
    Private Sub AdjustLocation()
        ' Skips recentring unless the parent exceeds the panel in both dimensions.
        If ParentCtrl.Width < (Me.Width + 1) Or ParentCtrl.Height < (Me.Height + 1) Then Exit Sub
        ' E.g. a 400-wide parent and a 200-wide panel give X = 100.
        Me.Location = New Point(CInt(ParentCtrl.Width / 2 - Me.Width / 2), CInt(ParentCtrl.Height / 2 - Me.Height / 2))
    End Sub

End Class
