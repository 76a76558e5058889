''' <summary>
''' The report area shown while the quick search desk is open and no view is shown: a blank area.
''' </summary>
Public Class OpenViewWorkAreaControl
  Inherits UserControl

  Public Sub New()
    BackColor = SystemColors.Window
  End Sub

End Class
