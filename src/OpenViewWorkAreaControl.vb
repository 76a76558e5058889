''' <summary>
''' The report area shown while the quick search desk is open and no view is shown.
''' </summary>
Public Class OpenViewWorkAreaControl
  Inherits UserControl

  Public Sub New()
    BackColor = SystemColors.Window
    Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                 .ForeColor = SystemColors.GrayText,
                                 .Text = "Open a view from the list, or create a new one."})
  End Sub

End Class
