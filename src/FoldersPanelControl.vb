''' <summary>
''' Keeps the form passed to the constructor; nothing here sets it again.
''' </summary>
Public Class FoldersPanelControl
    Private MyParentForm As RepViewerForm

    ' CTOR
    '-----
    Public Sub New(ByVal ParentForm As RepViewerForm)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MyParentForm = ParentForm

    End Sub

    Private Sub FoldersPanelControl_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
