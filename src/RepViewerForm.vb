' Hosts a tabbed report viewer. Each open report view gets a tab in Tabs and a RepViewDocker in
' RVD, stored at the index given by the tab's numeric Name, and most lookups convert between tab,
' docker index and RepViewID. Load wires up references and restores splitter sizes, then Shown
' opens the rows marked open through CreatePages and CreateNewTab. Activating a tab sets
' ActiveViewDocker, which speeds up that docker's timer and drives the status bar, zoom slider and
' refresh panel through SetViewDockerState, while docker StateChanged events update the tab icons.
' Closing runs TerminateService, which cancels the close and retries each second while any docker
' is still busy.
Imports GemBox.Spreadsheet

Imports BizCtrlsLib

Public Class RepViewerForm

  ''' <summary>
  ''' Assigned in Load from the top panel's tab strip, so the Handles Tabs.* handlers below only
  ''' start receiving events after that assignment.
  ''' </summary>
  Public WithEvents Tabs As BizControls.TabToolStrip
  Public WithEvents TabEditBox As BizControls.xTextBox
  ''' <summary>
  ''' Taken from MainWindow in Load, so this form drives a slider it shares with the main window
  ''' rather than one it owns.
  ''' </summary>
  Friend WithEvents ZoomSlider As BizControls.ZoomSliderToolStripControlHost

#Region "Private Constants"
  ''' <summary>
  ''' Fraction of the available size used when the saved splitter position is out of range, e.g. a
  ''' SplitContainerViews width of 1000 gives a sidebar of 200.
  ''' </summary>
  Private Const SidePanelDefWidth As Single = 0.2
  Private Const ChartsPanelDefHeight As Single = 0.7
  ''' <summary>
  ''' Timer intervals in seconds, multiplied by 1000 in the ActiveViewDocker setter: the selected
  ''' tab's docker ticks every 1000 ms and the others every 5000 ms.
  ''' </summary>
  Private Const TmrIntervalSelTab As Integer = 1
  Private Const TmrIntervalOtherTabs As Integer = 5
#End Region

#Region "Public Fields"
  ''' <summary>
  ''' Starts True so handlers can tell the form is still loading; Load clears it at the end, and
  ''' FormClosing sets it again around the final save.
  ''' </summary>
  Public EventLock As Boolean = True
  Public EventLockStartUp As Boolean = True
  ''' <summary>
  ''' Set by the first TerminateService call so the shutdown steps run only once while close retries
  ''' are pending; FormClosed clears it.
  ''' </summary>
  Public EventLockClosing As Boolean = False
  Public InFullScreenMode As Boolean = False
  Public SVD As RepViewDocker
  ''' <summary>
  ''' Indexed by the numeric Name of each view tab and grown with ReDim Preserve, so it can have
  ''' gaps: closed tabs leave Nothing in their slot, and loops over it skip Nothing entries.
  ''' </summary>
  Public RVD() As RepViewDocker
  ''' <summary>
  ''' Started by TerminateService while a docker is busy; each tick calls Close again so the close
  ''' is retried.
  ''' </summary>
  Public WithEvents TerminatorTimer As New Timer
  Private WaitPanel As New WaitPanel
  
#End Region

#Region "Private Fields"
  Public RefreshViewPanelCtrl As New RefreshViewControl
  Public ParamsPanelCtrl As New UniViewParamsPanelControl(Me)
  Public Params As ParamsEngine
  Public FoldersPanelCtrl As New FoldersPanelControl(Me)
  Public MultipleViewsControl As New MultipleViewsControl
  Public OpenScreen As New OpenViewWorkAreaControl
  Public QuickSearchPanel As New QuickSearchPanelControl
  Public WithEvents RepViewerTopPanel As New RepViewerTopMenuControl(Me)
  Private dtViewsSorted As DataTable
  Public IconNew As Image = My.Resources.state_new_16
  Public IconEdit As Image = My.Resources.state_edit_16
  Public IconError As Image = My.Resources.state_error_16
  ''' <summary>
  ''' Small coloured squares whose images serve as tab icons, one per view type, coloured in Load to
  ''' match the parameter panel's buttons.
  ''' </summary>
  Friend IconSimple As New BizBullet
  Friend IconVSplit As New BizBullet
  Friend IconDashboard As New BizBullet
  Friend IconAccts As New BizBullet
#End Region

#Region "Private Properties"
  Dim b_ActiveViewDocker As RepViewDocker = Nothing
#End Region

#Region "Public Properties"
  ''' <summary>
  ''' Setting this property moves the fast timer interval from the old docker to the new one and
  ''' applies the new docker's state to the shared status bar, zoom slider and refresh panel.
  ''' </summary>
  Public Property ActiveViewDocker As RepViewDocker
    Get
      Return b_ActiveViewDocker
    End Get
    Set(ByVal NewTmr As RepViewDocker)
      ' Re-selecting the same docker returns early, so its timer and the shared UI are not reset
      ' again.
      If NewTmr Is b_ActiveViewDocker Then Exit Property
      If b_ActiveViewDocker IsNot Nothing Then
        ' The docker that loses focus drops back to the slower refresh interval.
        b_ActiveViewDocker.Tmr.Interval = TmrIntervalOtherTabs * 1000
      End If
      b_ActiveViewDocker = NewTmr
      If NewTmr Is Nothing Then
        ' With no docker, SetViewDockerState resets the zoom to 1 and disables the slider.
        SetViewDockerState(Nothing)
      Else
        NewTmr.Tmr.Interval = TmrIntervalSelTab * 1000
        ' Applies the docker's current State immediately, so the screen matches a view that
        ' finished or failed while its tab was in the background.
        SetViewDockerState(NewTmr, NewTmr.State)
      End If
    End Set
  End Property
#End Region

#Region "Private Sub RepsViewerForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load"
  ''' <summary>
  ''' Order matters here: the Tabs, EditBox and ZoomSlider references are set before they are
  ''' configured, and LoadViews runs before the event locks are cleared so that loading raises no
  ''' user-level reactions.
  ''' </summary>
  Private Sub RepsViewerForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    'Panels
    SplitContainerStartView.Panel1Collapsed = True
    SplitContainerViews.Panel1Collapsed = True

    'Flags
    ServiceGlobalVariables.RepViewerFormIsLoaded = True

    'References
    Params = ParamsPanelCtrl.Params
    Tabs = RepViewerTopPanel.RepTabStripControl.Tabs
    TabEditBox = Tabs.EditBox
    ZoomSlider = MainWindow.ZoomSlider
    ZoomSlider.Visible = True

    'Bullets
    For Each B As BizBullet In {IconSimple, IconVSplit, IconDashboard, IconAccts}
      With B
        .Width = 10
        .Height = 10
        .CornerRounding = 0
      End With
    Next
    ' Copies each view-type button colour into both the fill and the border, so the tab icon shows
    ' a solid square of that colour.
    With IconSimple : .BackColor = ParamsPanelCtrl.tsbtnSimple.BackColor : .BorderColor = .BackColor : .Refresh() : End With
    With IconVSplit : .BackColor = ParamsPanelCtrl.tsbtnCompare.BackColor : .BorderColor = .BackColor : .Refresh() : End With
    With IconDashboard : .BackColor = ParamsPanelCtrl.tsbtnDashboard.BackColor : .BorderColor = .BackColor : .Refresh() : End With
    With IconAccts : .BackColor = ParamsPanelCtrl.tsbtnAcctBal.BackColor : .BorderColor = .BackColor : .Refresh() : End With

    'Form Layout
    If Me.Parent IsNot MainWindow.InnerSplitContainer.Panel1 Then Me.Text = My.Application.Info.Title

    'Saved Toolbar Button
    With tsbtnSaved
      ' The full caption is kept in Tag and only the part before the first "|" is shown, e.g. a
      ' Text of "A|B" displays "A".
      .Tag = .Text
      .Text = .Tag.ToString.Split("|"c)(0)
      .Checked = True
    End With

    'The Main Panel
    With RepViewerTopPanel
      .Dock = DockStyle.Top
      .AutoSize = True
      .AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
      SplitContainerMain.Panel1.Controls.Add(RepViewerTopPanel)
    End With

    'Tabs
    With Tabs
      .AllowTabReorder = True
      .AllowTabClose = True
      .AllowTabRename = True
      .AutoActivateTabs = True
      .ShowItemToolTips = True
      .TabsOverlap = True
      .Padding = New Padding(0, 3, 0, 0)
      .Margin = New Padding(0)
    End With

    With RepViewerTopPanel.RepTabStripControl.ToolStripRight
      .Padding = New Padding(.Padding.Left, 0, .Padding.Right, 0)
      .Margin = New Padding(0)
    End With

    'Name Input Box
    With Tabs.EditBox
      .Tag = My.Resources.RepViewerDefRepId
      .Text = ""
      .MinLength = 1
      ' Limits a typed name to the length of the RepViewID column, so a renamed view always fits
      ' in its row.
      .MaxLength = dtFinRepViews.RepViewIDColumn.MaxLength
      .AllowLeadingDigit = True
      .AllowWhiteSpace = True
      .DisallowedStr = "#$%&*~{}|,;"
    End With

    'The Divider
    With My.Settings
      ' A saved width below 1, or within 5 pixels of the full width, is replaced by the default
      ' fraction; e.g. with a width of 800 a saved 900 becomes 160. Or evaluates both sides.
      If .RepViewerSidebarWidth < 1 Or .RepViewerSidebarWidth > SplitContainerViews.Width - 5 Then
        .RepViewerSidebarWidth = SidePanelDefWidth * SplitContainerViews.Width
      End If
      If .RepViewerChartsHeight < 1 Or .RepViewerChartsHeight > SplitContainerRight.Height - 5 Then
        .RepViewerChartsHeight = ChartsPanelDefHeight * SplitContainerRight.Height
      End If
      SplitContainerViews.SplitterDistance = .RepViewerSidebarWidth
      SplitContainerRight.SplitterDistance = .RepViewerChartsHeight
      ' The charts panel's on/off setting is applied after both splitter distances are set.
      SwitchChartsPanel(.RepViewerCharts)
    End With

    'Load Repview Data
    LoadViews()

    'Event Lock
    EventLock = False
    EventLockStartUp = False

    'Traffic Manager
    If MainWindow.TrMan IsNot Nothing Then MainWindow.TrMan.TurnOn()

  End Sub
#End Region

  ''' <summary>
  ''' Adds the refresh panel to the right-hand area only on the first call; later calls just make it
  ''' visible again.
  ''' </summary>
  Private Sub ShowRefreshViewPanelCtrl()

    'Make the Panel visible
    With SplitContainerRight.Panel1
      If Not .Contains(RefreshViewPanelCtrl) Then
        RefreshViewPanelCtrl.Dock = DockStyle.Fill
        .Controls.Add(RefreshViewPanelCtrl)
      End If
    End With

    With RefreshViewPanelCtrl
      .IsVisible = True
    End With

  End Sub

#Region "Private Sub RepViewerForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown"
  Private Sub RepViewerForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

    ShowRefreshViewPanelCtrl()
    ShowParamsPanelCtrl()
    ' The setting decides at startup whether to reopen the saved views, selecting the last active
    ' one, or to show the quick search.
    If My.Settings.MainToolStripAutoOpenReps Then
      CreatePages(My.Settings.RepViewerSelRepViewID)
    Else
      PrepareDesk(DeskSetupEnum.QuickSearch)
    End If

    ' Cleared only after the first layout, so that from then on both panels resize with the
    ' window.
    SplitContainerRight.FixedPanel = FixedPanel.None

  End Sub
#End Region

  ''' <summary>
  ''' Adds a tab for each row with RepViewOpen = 1 that has no tab yet, ordered by Order then
  ''' RepViewID. It then activates SelRepViewID if that view is open, otherwise the previously
  ''' active tab, otherwise the first tab. With no tabs it falls back to the quick search.
  ''' </summary>
  Public Sub CreatePages(Optional SelRepViewID As String = "")

    Dim NewTabColor As Color
    Dim ActiveDvrRepViewID As String = ""
    Dim dwViews As New DataView
    Dim dvrRepView As DataRowView, RepViewID As String, SearchTab As ToolStripItem,
        vFocusTab As ToolStripItem

    'Find out which View was active
    'This is to restore the active tab before what was saved
    'in the config file is activated
    RepViewerTopPanel.tsbtnCloseAll.Enabled = False

    'Prepare To Create Pages
    With dtFinRepViews
      ' Resets the table's shared default view to an unfiltered, ID-sorted state; the ordered and
      ' filtered work happens on the separate dwViews.
      .DefaultView.Sort = "RepViewID ASC"
      .DefaultView.RowFilter = ""
    End With

    'Temporary DvrRepView ordered and Filtered
    With dwViews
      .Table = dtFinRepViews
      .Sort = "Order, RepViewID ASC"
      .RowFilter = "RepViewOpen = 1"
    End With
    ' Captured before new tabs are added, so the previously active view can be reactivated if
    ' SelRepViewID has no tab.
    If GetActiveTabDockID() > -1 Then ActiveDvrRepViewID = RVD(GetActiveTabDockID()).RepViewID

    MainWindow.SuspendLayout()
    ' Tabs are created with Activate set to False, so only one activation happens, after the loop.
    For Each dvrRepView In dwViews
      RepViewID = dvrRepView(dtFinRepViews.RepViewIDColumn.ColumnName)
      If GetTabByViewID(RepViewID) Is Nothing Then
        ' Stops at the first non-empty ID that fails, such as when the tab limit is reached, so
        ' the limit message is shown once. Empty IDs are skipped without ending the loop.
        If Not CreateNewTab(RepViewID, NewTabColor, False) AndAlso RepViewID <> "" Then Exit For
      End If
    Next
    MainWindow.ResumeLayout()

    'Activate relevant Tab
    If Tabs.Count = 0 Then
      RepViewerTopPanel.tsbtnCloseAll.Enabled = False
      'Launch the QuickSearchForm
      PrepareDesk(DeskSetupEnum.QuickSearch)
    Else
      RepViewerTopPanel.tsbtnCloseAll.Enabled = True
      ' Lookup order: the requested view first, then the tab active before the call, then index 0.
      SearchTab = GetTabByViewID(SelRepViewID)
      If SearchTab Is Nothing Then
        vFocusTab = GetTabByViewID(ActiveDvrRepViewID)
        If vFocusTab Is Nothing Then
          Tabs.ActivateTab(0)
        Else
          Tabs.ActivateTab(vFocusTab)
        End If
      Else
        Tabs.ActivateTab(SearchTab)
      End If
      RepViewerTopPanel.RepTabStripControl.ScrollActiveTabToView()
    End If
  End Sub

#Region "Public Function GetTabDockID(ByVal ViewTab As ToolStripItem) As Integer"
  ''' <summary>
  ''' An item counts as a view tab only when both Name and Tag are numeric and Tag is positive; for
  ''' such a tab the Name is its RVD index, and any other item returns -1.
  ''' </summary>
  Public Function GetTabDockID(ByVal ViewTab As ToolStripItem) As Integer
    If IsNumeric(ViewTab.Name) AndAlso IsNumeric(ViewTab.Tag) AndAlso CInt(ViewTab.Tag) > 0 Then
      Return Val(ViewTab.Name)
    End If
    Return -1
  End Function
#End Region

#Region "Public Function GetTabDockID(ByVal ViewID As String) As Integer"
  ''' <summary>
  ''' Scans RVD for the first docker whose RepViewID matches exactly, skipping closed slots, and
  ''' returns its N; returns -1 when nothing matches.
  ''' </summary>
  Public Function GetTabDockID(ByVal ViewID As String) As Integer
    For Each RVDock As RepViewDocker In RVD
      If RVDock IsNot Nothing Then
        If RVDock.RepViewID = ViewID Then Return RVDock.N
      End If
    Next
    Return -1
  End Function
#End Region

#Region "Public Function GetActiveTabDockID() As Integer"
  ''' <summary>
  ''' Applies the same view-tab test as GetTabDockID to the active tab, and also requires that the
  ''' tab still belongs to Tabs.
  ''' </summary>
  Public Function GetActiveTabDockID() As Integer
    If Tabs.ActiveTab IsNot Nothing AndAlso Tabs.ActiveTab.Owner Is Tabs AndAlso
       IsNumeric(Tabs.ActiveTab.Name) AndAlso IsNumeric(Tabs.ActiveTab.Tag) AndAlso CInt(Tabs.ActiveTab.Tag) > 0 Then
      Return Val(Tabs.ActiveTab.Name)
    End If
    Return -1
  End Function
#End Region

#Region "Public Function CreateNewTab(ByVal RepViewID As String, Optional ByVal Color As Color = Nothing, Optional ByVal Activate As Boolean = True) As Boolean"
  ''' <summary>
  ''' Returns False for an empty ID, or after showing a message when the RepViewerMaxTabs limit is
  ''' reached; otherwise it adds the tab and its docker and returns True.
  ''' </summary>
  Public Function CreateNewTab(ByVal RepViewID As String, Optional ByVal Color As Color = Nothing,
                                Optional ByVal Activate As Boolean = True) As Boolean
    If RepViewID = "" Then Return False
    If Tabs.Count < My.Settings.RepViewerMaxTabs Then
      Dim NewTabIndex As Integer = Tabs.AddNewTab(RepViewID, "", Color, False)
      Tabs.Items(NewTabIndex).ImageScaling = ToolStripItemImageScaling.None
      ' The tab strip assigns the new tab's Name, which becomes its RVD index. ReDim Preserve
      ' sizes the array to that index and keeps the existing dockers, e.g. a new tab named "4"
      ' leaves RVD with 5 slots.
      Dim NewRVDid As Integer = CInt(Tabs.Items(NewTabIndex).Name)
      ReDim Preserve RVD(NewRVDid)

      RVD(NewRVDid) = New RepViewDocker(NewRVDid, RepViewID)
      ' Each docker reports its state changes to RVD_StateChanged, which keeps the tab icon and,
      ' for the active docker, the shared UI in step.
      AddHandler RVD(NewRVDid).StateChanged, AddressOf RVD_StateChanged

      RepViewerTopPanel.tsbtnCloseAll.Enabled = True

      If Activate Then
        Tabs.ActivateTab(NewTabIndex)
        ' Only an activated new tab brings the parameter panel forward.
        ShowParamsPanelCtrl()
      End If
      Return True
    Else
      Dim StrEr As String = String.Format(My.Resources.RepViewerMsgMaxTabs, My.Settings.RepViewerMaxTabs)
      MsgBox(StrEr, Microsoft.VisualBasic.MsgBoxStyle.Information, My.Application.Info.Title)
      Return False
    End If
  End Function
#End Region

#Region "Public Sub RefreshView()"
  ''' <summary>
  ''' When the parameters changed, or ForceYN is set, they are saved first. Only a successful save
  ''' clears the changed flag and marks the active docker as NeedsReset; a failed save leaves both
  ''' as they were. The desk layout is then chosen in either case.
  ''' </summary>
  Public Sub RefreshView(Optional ForceYN As Boolean = False)

    If ParamsPanelCtrl.ParamsChanged Or ForceYN Then
      If ParamsPanelCtrl.PersistInDb() Then
        ParamsPanelCtrl.SwitchParamsChangedStatus(False)
        If ActiveViewDocker IsNot Nothing Then
          ActiveViewDocker.NeedsReset = True
        End If
      End If
    End If

    With RepViewerTopPanel
      ' An ErrorTxt of "New" marks a view whose parameters were never set, which gets the
      ' ParamsNew layout instead of the normal sidebar.
      If ParamsPanelCtrl.Params.ErrorTxt = "New" Then

        'No Params. Ready Disabled
        .PrepareDesk(DeskSetupEnum.ParamsNew)

      Else

        ' The sidebar is shown only when the setting allows it and full-screen mode is off.
        If My.Settings.RepViewerSidebar AndAlso Not InFullScreenMode Then
          .PrepareDesk(DeskSetupEnum.Params)
        Else
          .PrepareDesk(DeskSetupEnum.HideSidePanel)
        End If

      End If
    End With
  End Sub
#End Region

#Region "Private Sub Tabs_TabActivating(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.TabCancelEventArgs) Handles Tabs.TabActivating"
  ''' <summary>
  ''' While a tab name is being edited, switching tabs is cancelled so the edit box stays on its own
  ''' tab until validation finishes.
  ''' </summary>
  Private Sub Tabs_TabActivating(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.TabCancelEventArgs) Handles Tabs.TabActivating
    If AppInEditMode Then
      e.Cancel = True
    Else
      'Params Changed?
      ParamsPanelCtrl.SwitchParamsChangedStatus(False)
    End If
  End Sub
#End Region

#Region "Private Sub Tabs_TabsActiveIndexChanged(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.ActiveTabEventArgs) Handles Tabs.TabsActiveIndexChanged"
  Private Sub Tabs_TabsActiveIndexChanged(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.ActiveTabEventArgs) Handles Tabs.TabsActiveIndexChanged
    If e.ActiveTabIndex = -1 Then
      'No Tab is Active
      ActiveViewDocker = Nothing
    Else
      ' ActiveViewDocker is set here, and ChangeCurrentView reads it when TabActivated fires.
      ActiveViewDocker = RVD(GetActiveTabDockID)
    End If
  End Sub
#End Region

#Region "Private Sub Tabs_TabActivated(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.TabEventArgs) Handles Tabs.TabActivated"
  Private Sub Tabs_TabActivated(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.TabEventArgs) Handles Tabs.TabActivated
    ChangeCurrentView()
    'Select the Repview on the QuickSearch Panel
    QuickSearchPanel.SelectView(RVD(GetActiveTabDockID()).RepViewID)
  End Sub
#End Region

#Region "Public Sub ChangeCurrentView()"
  ''' <summary>
  ''' Loads the parameter panel from the database for the active view, refreshes its selector, and
  ''' redraws the chart if the charts form is open. It then picks the desk layout with the same
  ''' rules as RefreshView.
  ''' </summary>
  Public Sub ChangeCurrentView()

    'The Active RepView has now changed
    'This Sub sets all things up accordingly
    ParamsPanelCtrl.FeedFromDb(ActiveViewDocker.RepViewID)

    'UniView - Update relevant stuff
    If ActiveViewDocker.UVC IsNot Nothing Then
      ActiveViewDocker.UVC.UpdateSelector(True)
      ' FormIsLoaded returning more than 0 means the charts form is open; only then is it told to
      ' chart the new view.
      If FormIsLoaded(ChartsForm.Name) > 0 Then ChartsForm.CreateChart(ActiveViewDocker.UVC)
    End If

    'Update the Screen
    If ActiveViewDocker Is Nothing Then
      PrepareDesk(DeskSetupEnum.QuickSearch)

    ElseIf ParamsPanelCtrl.Params.ErrorTxt = "New" Then
      PrepareDesk(DeskSetupEnum.ParamsNew)

    ElseIf My.Settings.RepViewerSidebar AndAlso Not InFullScreenMode Then
      PrepareDesk(DeskSetupEnum.Params)

    Else
      PrepareDesk(DeskSetupEnum.HideSidePanel)
    End If
  End Sub
#End Region

#Region "Public Function GetTabByViewID(ViewID As String) As ToolStripItem"
  ''' <summary>
  ''' Walks every item in the strip, skipping items that are not view tabs, and returns the first
  ''' tab whose docker has the given ID, or Nothing.
  ''' </summary>
  Public Function GetTabByViewID(ViewID As String) As ToolStripItem
    For Each Tab As ToolStripItem In Tabs.Items
      If IsNumeric(Tab.Name) AndAlso IsNumeric(Tab.Tag) AndAlso CInt(Tab.Tag) > 0 Then
        If RVD(CInt(Tab.Name)).RepViewID = ViewID Then Return Tab
      End If
    Next
    Return Nothing
  End Function
#End Region

#Region "Private Sub RepsViewerForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing"
  ''' <summary>
  ''' The splitter sizes are captured before shutdown begins. If TerminateService reports busy
  ''' dockers the close is cancelled and the wait panel stays up; the page order and views are saved
  ''' only on the pass that succeeds.
  ''' </summary>
  Private Sub RepsViewerForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    'Close helper forms
    ParamsPopUp.Close()

    'No more changes to the Page
    QuickSearchPanel.Enabled = False
    ' Disabling the form stops user input while busy dockers finish and the close is retried.
    Me.Enabled = False

    'Remember the Repview Sidebar Width
    With My.Settings
      .RepViewerSidebarWidth = SplitContainerViews.SplitterDistance
      .RepViewerChartsHeight = SplitContainerRight.SplitterDistance
    End With

    WaitPanel.TurnOn(SplitContainerRight.Panel1)
    If Not TerminateService() Then
      e.Cancel = True
    Else
      WaitPanel.TurnOff()

      'Save the Defs to the Db
      EventLock = True
      UpdatePageOrder()
      SaveViews(False)
      EventLock = False
    End If

  End Sub
#End Region

#Region "Public Function TerminateService() As Boolean"
  ''' <summary>
  ''' Returns True when no docker is busy. The first call also turns off the traffic manager,
  ''' records the active view for the next start, and stops and cancels every docker; later calls
  ''' only recheck for busy dockers.
  ''' </summary>
  Public Function TerminateService() As Boolean

    Dim RVActive As Boolean
    If Not EventLockClosing Then
      'Stop any moves in progress
      EventLockClosing = True

      'Cancel Traffic Manager
      If MainWindow.TrMan IsNot Nothing Then MainWindow.TrMan.TurnOff()

      'Save active tab for initialization
      If Tabs.ActiveTab IsNot Nothing Then My.Settings.RepViewerSelRepViewID = RVD(GetActiveTabDockID).RepViewID

      'Close all Repviews
      If RVD IsNot Nothing Then
        For Each RepViewD As RepViewDocker In RVD
          If RepViewD IsNot Nothing Then
            ' Each docker's timer is stopped before its processing is cancelled, so no new refresh
            ' starts after the cancel.
            RepViewD.Tmr.Stop()
            RepViewD.CancelProcessing()
          End If
        Next
      End If

    End If

    'Does the Form need to be closed?
    RVActive = False
    ' Any docker still in StateBusy keeps the form open.
    If RVD IsNot Nothing Then
      For Each RepViewD As RepViewDocker In RVD
        If RepViewD IsNot Nothing Then
          If RepViewD.State = RepViewDocker.StateEnum.StateBusy Then
            RVActive = True
            Exit For
          End If
        End If
        If RVD Is Nothing Then Exit For
      Next
    End If

    ' While busy, the 1-second timer calls Close again and FormClosing comes back here, repeating
    ' until every docker has stopped.
    If RVActive Then
      TerminatorTimer.Interval = 1000
      TerminatorTimer.Start()
      Return False
    Else
      TerminatorTimer.Stop()
      Return True
    End If

  End Function
#End Region

#Region "Private Sub TerminatorTimer_Tick()"
  ''' <summary>
  ''' Re-enters FormClosing, which calls TerminateService again.
  ''' </summary>
  Private Sub TerminatorTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminatorTimer.Tick
    Me.Close()
  End Sub
#End Region

#Region "Private Sub RepViewerForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed"
  Private Sub RepViewerForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    ' Clearing the flag lets a later close of a new instance run the full shutdown again.
    EventLockClosing = False
    QuickSearchPanel.Close()
    QuickSearchPanel.DataGridView1.DataSource = Nothing ' Mono's grid keeps listening to its list once disposed, and then the open grids on the same table miss removed rows

    MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady

    ' Persists the values gathered during closing, including the splitter sizes and the last
    ' active view ID.
    My.Settings.Save()
    ServiceGlobalVariables.RepViewerFormIsLoaded = False
    Me.Dispose()

  End Sub
#End Region

#Region "Public Sub UpdatePageOrder"
  ''' <summary>
  ''' Writes each view tab's position in Tabs.Items into its row's Order. Items that are not view
  ''' tabs are skipped but still counted, so if item 0 is not a view tab the first view tab gets
  ''' Order 1. Only the rows in memory change; SaveViews writes them to the database.
  ''' </summary>
  Public Sub UpdatePageOrder()
    Dim FinRepRow As MainStorageDataSet.FinRepViewsRow
    For Each V As ToolStripItem In Tabs.Items
      If GetTabDockID(V) > -1 Then
        FinRepRow = GetFinRepViewRow(RVD(GetTabDockID(V)).RepViewID)
        If FinRepRow IsNot Nothing Then
          FinRepRow.Order = Tabs.Items.IndexOf(V)
        End If
      End If
    Next V
  End Sub
#End Region

#Region "Public Sub ClosePages"
  ''' <summary>
  ''' Removes the tabs whose row no longer exists or is no longer marked open. It walks backwards so
  ''' each removal does not shift the indexes still to be visited.
  ''' </summary>
  Public Sub ClosePages()

    Dim FinRepRow As MainStorageDataSet.FinRepViewsRow, ViewID As String

    If Tabs.Count = 0 Then
      Exit Sub
    End If
    For VTabIndex As Integer = Tabs.Count - 1 To 0 Step -1
      Dim CurTab As ToolStripItem = Tabs.Items(VTabIndex)
      ViewID = RVD(GetTabDockID(CurTab)).RepViewID
      FinRepRow = GetFinRepViewRow(ViewID)
      If FinRepRow Is Nothing Then
        'Doesn't Exist. Remove Tab
        Tabs.RemoveTab(CurTab)
      Else
        If Not FinRepRow.RepViewOpen Then
          'Tab is Closed
          Tabs.RemoveTab(CurTab)
        End If
      End If
    Next
  End Sub
#End Region

#Region "Private Sub Tabs_TabClosing(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.TabCancelEventArgs) Handles Tabs.TabClosing"
  Private Sub Tabs_TabClosing(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.TabCancelEventArgs) Handles Tabs.TabClosing

  End Sub
#End Region

#Region "Private Sub Tabs_ItemRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemEventArgs) Handles Tabs.ItemRemoved"
  ''' <summary>
  ''' Each item taken off the strip is disposed here.
  ''' </summary>
  Private Sub Tabs_ItemRemoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemEventArgs) Handles Tabs.ItemRemoved
    Dim VT As ToolStripItem = e.Item
    If VT IsNot Nothing Then
      VT.Dispose()
      VT = Nothing
    End If
  End Sub
#End Region

#Region "Private Sub Tabs_TabClosed(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.TabEventArgs) Handles Tabs.TabClosed"
  ''' <summary>
  ''' Clears the closed tab's docker slot and marks its row as closed. A view that was never saved
  ''' is deleted, then the remaining tab order and the views are saved.
  ''' </summary>
  Private Sub Tabs_TabClosed(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.TabEventArgs) Handles Tabs.TabClosed
    Dim tsiTab As ToolStripItem = e.TabItem
    Dim RVDid As Integer = GetTabDockID(tsiTab)
    Dim RepViewID As String = RVD(RVDid).RepViewID
    Dim FinRepRow As MainStorageDataSet.FinRepViewsRow

    'Detach
    RVD(RVDid) = Nothing

    'Delete Tab Page
    tsiTab.Dispose()
    tsiTab = Nothing

    'Remove Row from FinRepViews
    FinRepRow = GetFinRepViewRow(RepViewID)
    If FinRepRow IsNot Nothing Then
      With FinRepRow
        .RepViewOpen = False
        ' A high Order value sorts the closed view after every open one in the Order sort.
        .Order = 99999999
      End With
      ' Views never saved by the user are discarded when their tab closes; saved views keep their
      ' row.
      If Not FinRepRow.RepViewSaved Then FinRepRow.Delete()

    End If

    'Persist
    Call UpdatePageOrder()
    Call SaveViews(False)

    'Are there no tabs Open?
    If Tabs.Count = 0 Then
      PrepareDesk(DeskSetupEnum.QuickSearch)
      QuickSearchPanel.SelectView(RepViewID)
    End If
  End Sub
#End Region

#Region "Private Sub Tabs_TabsReordered(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.ActiveTabEventArgs) Handles Tabs.TabsReordered"
  Private Sub Tabs_TabsReordered(ByRef sender As Object, ByRef e As BizControls.TabToolStrip.ActiveTabEventArgs) Handles Tabs.TabsReordered
    'Tab Order Changed. Save.
    Call UpdatePageOrder()
    Call SaveViews(False)
  End Sub
#End Region

  ''' <summary>
  ''' Starting a rename disables the main menu and sets AppInEditMode, which blocks tab switching
  ''' until Validated clears it.
  ''' </summary>
  Private Sub TabEditBox_Enter(sender As Object, e As EventArgs) Handles TabEditBox.Enter
    RepViewerTopPanel.MainMenuToolStrip.Enabled = False
    AppInEditMode = True
  End Sub

#Region "Private Sub TabEditBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabEditBox.Validating"
  ''' <summary>
  ''' On a failed check the box reverts to its previous text and the undo buffer is cleared.
  ''' Cancelling the event keeps focus in the box.
  ''' </summary>
  Private Sub TabEditBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabEditBox.Validating
    If ValidateRepViewID() Then
      e.Cancel = False
    Else
      e.Cancel = True
      With TabEditBox
        If .CanUndo Then .Undo() : .ClearUndo()
      End With
    End If

  End Sub
#End Region

#Region "Public Function ValidateRepViewID() As Boolean"
  ''' <summary>
  ''' An empty name shows a message and reselects the text. A name already used by another view
  ''' shows a message and returns at once; keeping the view's own current name passes. Returns False
  ''' when there is no active tab.
  ''' </summary>
  Public Function ValidateRepViewID() As Boolean
    Dim NewRepViewID As String
    Dim IsValid As Boolean = True

    If Tabs.ActiveTab Is Nothing Then Return False
    NewRepViewID = Trim(TabEditBox.Text)

    If Len(NewRepViewID) = 0 Then
      MsgBox(My.Resources.StructureFormMsgFieldObligatory, MsgBoxStyle.Exclamation, My.Application.Info.Title)
      IsValid = False
    End If
    If GetFinRepViewRow(NewRepViewID) IsNot Nothing AndAlso NewRepViewID <> RVD(GetActiveTabDockID).RepViewID Then
      MsgBox(My.Resources.RepViewerMsgRepAlreadyExists, MsgBoxStyle.Exclamation, My.Application.Info.Title)
      IsValid = False
      Return False
    End If
    If IsValid Then
      Return True
    Else
      'Force Validating
      TabEditBox.SelectAll()
      TabEditBox.Focus()
      Return False
    End If
  End Function
#End Region

#Region "Private Sub TabEditBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabEditBox.Validated"
  ''' <summary>
  ''' Runs only after Validating passed; it saves the new name and then releases the edit lock and
  ''' the main menu.
  ''' </summary>
  Private Sub TabEditBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabEditBox.Validated
    PersistViewIDChange()
    RepViewerTopPanel.MainMenuToolStrip.Enabled = True
    AppInEditMode = False
  End Sub
#End Region

#Region "Private Function PersistViewIDChange() As Boolean"
  ''' <summary>
  ''' Finds the row under the current name in Params, renames both Params and the row, and saves.
  ''' The active docker's RepViewID is updated only after a successful save, so if the save fails
  ''' the docker keeps the old ID.
  ''' </summary>
  Private Function PersistViewIDChange() As Boolean
    Dim FinRep As MainStorageDataSet.FinRepViewsRow
    FinRep = GetFinRepViewRow(Params.RepViewID)
    If FinRep Is Nothing Then Return False
    Params.RepViewID = Trim(TabEditBox.Text)
    FinRep.RepViewID = Params.RepViewID
    If Not SaveViews(False) Then Return False
    FinRep = Nothing
    ' Updating the docker keeps GetTabByViewID and GetTabDockID(String) matching the renamed view.
    If RVD(GetActiveTabDockID()) IsNot Nothing Then RVD(GetActiveTabDockID()).RepViewID = Params.RepViewID
    Return True
  End Function
#End Region

#Region "Public Sub Panels Maintenance"
  Public Sub SwitchChartsPanel(ByVal OnOff As Boolean)
    RepViewerTopPanel.SwitchChartsPanel(OnOff)
  End Sub
#End Region

#Region "Public Sub PrepareDesk(ByVal SidePanel As DeskSetupEnum)"
  ''' <summary>
  ''' All desk layouts are applied by the top panel; this form only forwards the request.
  ''' </summary>
  Public Sub PrepareDesk(ByVal SidePanel As DeskSetupEnum)
    RepViewerTopPanel.PrepareDesk(SidePanel)
  End Sub
#End Region

#Region "Private Sub SplitContainerViews_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainerViews.SplitterMoved"
  Private Sub SplitContainerViews_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainerViews.SplitterMoved
    SplitContainerViews.Panel1.Focus()
  End Sub
#End Region

  Private Sub SplitContainerStartView_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainerStartView.SplitterMoved
    SplitContainerViews.Panel1.Focus()
  End Sub

#Region "Private Sub SplitContainerRight_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainerRight.SplitterMoved"
  Private Sub SplitContainerRight_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainerRight.SplitterMoved
    SplitContainerRight.Panel1.Focus()
  End Sub
#End Region

#Region "Private Sub RepViewerTopPanel_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepViewerTopPanel.SizeChanged"
  Private Sub RepViewerTopPanel_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepViewerTopPanel.SizeChanged
    ' Keeps the top pane exactly as tall as the top panel, which auto-sizes to its contents.
    SplitContainerMain.SplitterDistance = RepViewerTopPanel.Height
  End Sub
#End Region

#Region "Private Sub RVD_StateChanged(ByRef sender As Object, ByRef e As RepViewDocker.StateEventArgs)"
  ''' <summary>
  ''' Raised by every docker. The tab icon is updated for any docker, but the shared status bar and
  ''' zoom are updated only when the sender is the active docker. Nothing is updated unless the form
  ''' is marked as loaded.
  ''' </summary>
  Private Sub RVD_StateChanged(ByRef sender As Object, ByRef e As RepViewDocker.StateEventArgs)

    Dim RepView As RepViewDocker = CType(sender, RepViewDocker)

    If RepViewerFormIsLoaded Then
      SetTabDockerState(RepView, e.DockerState)
      If ActiveViewDocker Is RepView Then
        SetViewDockerState(RepView, e.DockerState)
      End If
    End If
  End Sub
#End Region

#Region "Private Sub SetTabDockerState(ByVal rvd As RepViewDocker, ByVal S As RepViewDocker.StateEnum)"
  ''' <summary>
  ''' StateOK shows the icon for the view type, the New, changed and bad-parameter states show their
  ''' status icons, and StateNull, StateCheckNeedsReset and StateBusy show the tab's wait icon
  ''' instead.
  ''' </summary>
  Private Sub SetTabDockerState(ByVal rvd As RepViewDocker, ByVal S As RepViewDocker.StateEnum)

    Dim TabImage As Image = Nothing
    Dim T As ToolStripItem = rvd.Tab

    If T Is Nothing Then
      'Form has closed
    Else

      ' Maps the view type to its coloured square; a type not listed leaves TabImage as Nothing.
      Select Case rvd.RepViewType
        Case RepView.ViewTypeEnum.ViewSimple : TabImage = IconSimple.Image
        Case RepView.ViewTypeEnum.ViewCompare : TabImage = IconVSplit.Image
        Case RepView.ViewTypeEnum.ViewDshBrd : TabImage = IconDashboard.Image
        Case RepView.ViewTypeEnum.ViewAcctBal : TabImage = IconAccts.Image
      End Select

      With Tabs
        Select Case S

          Case RepViewDocker.StateEnum.StateNull
            'Right after Init
            .ShowWaitIcon(T.Name, True)

          Case RepViewDocker.StateEnum.StateCheckNeedsReset
            'Refresh
            .ShowWaitIcon(T.Name, True)

          Case RepViewDocker.StateEnum.StateNew
            'Unrefreshed New Report
            .ShowWaitIcon(T.Name, False)
            T.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            T.Image = IconNew

          Case RepViewDocker.StateEnum.StateChangedNeedsPersist
            'Unrefreshed Params Changed
            .ShowWaitIcon(T.Name, False)
            T.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            T.Image = IconEdit

          Case RepViewDocker.StateEnum.StateChangedParamsAreBad
            'Params Are Bad
            .ShowWaitIcon(T.Name, False)
            T.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            T.Image = IconError

          Case RepViewDocker.StateEnum.StateOK
            .ShowWaitIcon(T.Name, False)
            T.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            T.Image = TabImage

          Case RepViewDocker.StateEnum.StateBusy
            'RVD in Progress
            .ShowWaitIcon(T.Name, True)

        End Select
      End With
    End If

  End Sub
#End Region

#Region "Private Sub SetViewDockerState(ByVal rvd As RepViewDocker, Optional S As RepViewDocker.StateEnum = RepViewDocker.StateEnum.StateOK)"
  ''' <summary>
  ''' Maps the active docker's state onto the shared controls: the refresh panel shows for new,
  ''' changed or bad views, and the view is brought forward for OK and busy ones. The zoom slider is
  ''' enabled only in StateOK. StateNull and StateCheckNeedsReset have no case and leave the screen
  ''' unchanged.
  ''' </summary>
  Private Sub SetViewDockerState(ByVal rvd As RepViewDocker, Optional S As RepViewDocker.StateEnum = RepViewDocker.StateEnum.StateOK)

    'Called whenever the DockState changes.

    If rvd Is Nothing Then
      'No Selected RepViewDocker
      ZoomSlider.ZoomFactor = 1
      ZoomSlider.Enabled = False
      Exit Sub
    End If

    Select Case S

      Case RepViewDocker.StateEnum.StateNew,
           RepViewDocker.StateEnum.StateChangedNeedsPersist

        RefreshViewPanelCtrl.IsVisible = True

        'In Launch Phase
        MainWindow.MainProgressBar.Visible = False
        ZoomSlider.ZoomFactor = 1
        ZoomSlider.Enabled = False

      Case RepViewDocker.StateEnum.StateChangedParamsAreBad

        RefreshViewPanelCtrl.IsVisible = True

        'In Launch Phase
        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblRepViewNeedsRecalc
        MainWindow.MainProgressBar.Visible = False
        ZoomSlider.ZoomFactor = 1
        ZoomSlider.Enabled = False

      Case RepViewDocker.StateEnum.StateOK
        RefreshViewPanelCtrl.IsVisible = False

        'Display RepViewer
        rvd.BringViewToFront()

        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
        MainWindow.MainProgressBar.Visible = False
        ZoomSlider.Enabled = True
        ' The slider takes the docker's own zoom, so each tab keeps its zoom level across tab
        ' switches.
        ZoomSlider.ZoomFactor = rvd.ZoomFactor

      Case RepViewDocker.StateEnum.StateBusy
        RefreshViewPanelCtrl.IsVisible = False

        'Display RepViewer
        rvd.BringViewToFront()

        MainWindow.MainStatusLabel.Text = My.Resources.WaitDialogLblRefreshingReport
        MainWindow.MainProgressBar.Visible = True
        ' The progress bar is set from the docker's RefreshProgress at the moment the state is
        ' applied.
        MainWindow.MainProgressBar.Value = rvd.RefreshProgress
        ZoomSlider.ZoomFactor = 1
        ZoomSlider.Enabled = False

    End Select

  End Sub
#End Region

#Region "Private Sub ZoomSlider_ZoomFactorChanged(ByRef sender As Object, ByRef e As BizControls.ZoomSliderToolStripControlHost.ZoomEventArgs) Handles ZoomSlider.ZoomFactorChanged"
  ''' <summary>
  ''' Slider moves are stored on the active docker only; with no active docker they are ignored.
  ''' </summary>
  Private Sub ZoomSlider_ZoomFactorChanged(ByRef sender As Object, ByRef e As BizControls.ZoomSliderToolStripControlHost.ZoomEventArgs) Handles ZoomSlider.ZoomFactorChanged
    'New Zoom value selected
    If ActiveViewDocker IsNot Nothing Then
      ActiveViewDocker.ZoomFactor = e.ZoomFactor
    End If
  End Sub
#End Region

#Region "Public Sub ShowParamsPanelCtrl"
  ''' <summary>
  ''' Expands both the left and the views sidebar panes, adds the parameter panel once, and brings
  ''' it in front of the other controls in that pane.
  ''' </summary>
  Public Sub ShowParamsPanelCtrl()
    '* Resize Window
    SplitContainerLeft.Panel1Collapsed = False
    SplitContainerViews.Panel1Collapsed = False

    'Make the Panel visible
    With SplitContainerLeft.Panel1
      If Not .Contains(ParamsPanelCtrl) Then
        ParamsPanelCtrl.Dock = DockStyle.Fill
        .Controls.Add(ParamsPanelCtrl)
      End If
    End With

    With ParamsPanelCtrl
      .BringToFront()
    End With

  End Sub
#End Region

#Region "Public Sub ToggleFullScreenMode()"
  ''' <summary>
  ''' The flag is set first because the sidebar rule below reads InFullScreenMode. Charts are turned
  ''' off in full screen and restored from the setting when leaving it, and the main window's side
  ''' pane and the main menu are hidden to match.
  ''' </summary>
  Public Sub ToggleFullScreenMode(ByVal OnOff As Boolean)

    'Change the Flag
    InFullScreenMode = OnOff

    With RepViewerTopPanel
      'Charts Control
      If OnOff Then .SwitchChartsPanel(False) Else .SwitchChartsPanel(My.Settings.RepViewerCharts)

      'Params Panel
      If ParamsPanelCtrl.Params.ErrorTxt = "New" Then
        'No Params. Ready Disabled
        .PrepareDesk(DeskSetupEnum.ParamsNew)

      ElseIf My.Settings.RepViewerSidebar AndAlso Not InFullScreenMode Then
        .PrepareDesk(DeskSetupEnum.Params)
      Else
        .PrepareDesk(DeskSetupEnum.HideSidePanel)
      End If

      'FullScreenMode Button
      .tsbtnFullScreen.Checked = OnOff
    End With

    'The frmMain - Hidden Container
    MainWindow.MainSplitContainer.Panel1Collapsed = OnOff

    'The Main Menu
    RepViewerTopPanel.MainMenuToolStrip.Visible = Not OnOff
  End Sub
#End Region

#Region "Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown"
  ''' <summary>
  ''' Escape leaves full-screen mode and is suppressed so the key goes no further; outside full
  ''' screen it passes through.
  ''' </summary>
  Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.Escape
        If InFullScreenMode Then
          ToggleFullScreenMode(False)
          e.SuppressKeyPress = True
        End If
    End Select
  End Sub
#End Region

End Class
