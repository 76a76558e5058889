''' <summary>
''' One docker per open report tab. It owns the tab's UniViewControl, keeps the view's state and
''' runs the refresh timer that rebuilds (NeedsReset) or recalculates (NeedsRecalc) the view.
''' N is the docker's index in RepViewerForm.RVD and the Name of its tab.
''' </summary>
Public Class RepViewDocker

  Public Enum StateEnum
    StateNull
    StateNew
    StateCheckNeedsReset
    StateChangedNeedsPersist
    StateChangedParamsAreBad
    StateEdit
    StateBusy
    StateOK
    StateError
  End Enum

  Public Class StateEventArgs
    Inherits EventArgs
    Public DockerState As StateEnum
  End Class

  Public Event StateChanged(ByRef sender As Object, ByRef e As StateEventArgs)

  Public ReadOnly N As Integer
  Public RepViewID As String
  Public UVC As UniViewControl
  Public WithEvents Tmr As New Timer
  Public NeedsReset As Boolean = True
  Public NeedsRecalc As Boolean = False

  Dim b_State As StateEnum = StateEnum.StateNull
  Dim b_OldState As StateEnum = StateEnum.StateNull
  Dim b_ZoomFactor As Double = 1
  Dim b_RefreshProgress As Integer = 0

  Public Sub New(N As Integer, RepViewID As String)
    Me.N = N
    Me.RepViewID = RepViewID
    UVC = New UniViewControl(Me)
    Tmr.Interval = 5000
    Tmr.Start()
  End Sub

  Public Property State As StateEnum
    Get
      Return b_State
    End Get
    Set(value As StateEnum)
      ' Edit mode shows the view's status panel instead of the grid until it ends.
      If value = StateEnum.StateEdit Then
        UVC.ShowEditScreen(True)
      ElseIf b_State = StateEnum.StateEdit Then
        UVC.ShowEditScreen(False)
      End If
      b_State = value
      OnStateChanged()
    End Set
  End Property

  ''' <summary>
  ''' The state to return to when edit mode ends. The params panel stores the current state on
  ''' every change it sees, also while already in edit mode, so StateEdit itself is not kept.
  ''' </summary>
  Public Property OldState As StateEnum
    Get
      Return b_OldState
    End Get
    Set(value As StateEnum)
      If value <> StateEnum.StateEdit Then b_OldState = value
    End Set
  End Property

  ''' <summary>
  ''' Refresh progress 0-100. While busy, every change is passed on so the progress bar follows it.
  ''' </summary>
  Public Property RefreshProgress As Integer
    Get
      Return b_RefreshProgress
    End Get
    Set(value As Integer)
      b_RefreshProgress = Math.Max(0, Math.Min(100, value))
      If b_State = StateEnum.StateBusy Then OnStateChanged()
    End Set
  End Property

  Private Sub OnStateChanged()
    Dim Sender As Object = Me
    Dim e As New StateEventArgs With {.DockerState = b_State}
    RaiseEvent StateChanged(Sender, e)
  End Sub

  ''' <summary>
  ''' The tab named N in RepViewerForm.Tabs; Nothing once the tab is gone.
  ''' </summary>
  Public ReadOnly Property Tab As ToolStripItem
    Get
      If RepViewerForm.Tabs Is Nothing Then Return Nothing
      Return RepViewerForm.Tabs.Items(CStr(N))
    End Get
  End Property

  Public ReadOnly Property RepViewType As Integer
    Get
      Return UVC.RepViewType
    End Get
  End Property

  Public ReadOnly Property ErrorTxt As String
    Get
      Return UVC.ErrorTxt
    End Get
  End Property

  ''' <summary>
  ''' Like RepTemplatesEditor.ZoomFactor: the slider follows only for the active view.
  ''' </summary>
  Public Property ZoomFactor As Double
    Get
      Return b_ZoomFactor
    End Get
    Set(value As Double)
      If Not value = b_ZoomFactor Then
        b_ZoomFactor = value
        If RepViewerForm.ActiveViewDocker Is Me AndAlso MainWindow.ZoomSlider.ZoomFactor <> value Then
          MainWindow.ZoomSlider.ZoomFactor = value
        End If
        UVC.SetZoomFactorTo(value)
      End If
    End Set
  End Property

  Public Sub BringViewToFront()
    With RepViewerForm.SplitContainerRight.Panel1
      If Not .Contains(UVC) Then
        UVC.Dock = DockStyle.Fill
        .Controls.Add(UVC)
      End If
    End With
    UVC.BringToFront()
  End Sub

  Public Sub CancelProcessing()
    If UVC.ViewerCtrlBW.IsBusy Then UVC.ViewerCtrlBW.CancelAsync()
  End Sub

  Private Sub Tmr_Tick(sender As Object, e As EventArgs) Handles Tmr.Tick
    ' A closed tab leaves the docker detached: it stops and frees its view.
    If Tab Is Nothing Then
      Tmr.Stop()
      CancelProcessing()
      UVC.Dispose()
      Exit Sub
    End If
    If b_State = StateEnum.StateBusy OrElse b_State = StateEnum.StateEdit Then Exit Sub
    If NeedsReset OrElse (NeedsRecalc AndAlso b_State <> StateEnum.StateOK) Then
      NeedsReset = False
      NeedsRecalc = False
      State = StateEnum.StateCheckNeedsReset
      UVC.CreateReport(RepViewID)
    ElseIf NeedsRecalc Then
      NeedsRecalc = False
      UVC.RefreshEngine()
    End If
  End Sub

End Class
