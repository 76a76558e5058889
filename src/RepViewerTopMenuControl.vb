' Provides the top toolbar of the report viewer form and switches that form's layout between a
' quick-search desk and a parameters-and-tabs desk. PrepareDesk is the central switch: click
' handlers and outside callers pass it a DeskSetupEnum value, and it collapses split panels,
' shows, hides and checks buttons, and stores the sidebar preference in My.Settings. The
' QuickSearch layout records the active tab in OldTabDockID and OldTabViewID so the tabs button
' can return to it later. The Load handler sums the toolbar item widths into RibbonThr, and
' SizeChanged compares the control width with it to show buttons as image only or as image and
' text.
Imports BizControls

Public Class RepViewerTopMenuControl

    ''' <summary>
    ''' Owner form passed to the constructor; every handler reads panels, tab helpers and the quick
    ''' search panel through it with no null check.
    ''' </summary>
    Private MyOwner As RepViewerForm
    Private MainMenuToolStripRenderer As New ToolStripBizRenderer
    ''' <summary>
    ''' Set only by the QuickSearch layout; -1 means no tab was active, and OldTabViewID is then the
    ''' empty string.
    ''' </summary>
    Private OldTabDockID As Integer
    Private OldTabViewID As String

    Sub New(ByVal MyOwner As RepViewerForm)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MyOwner = MyOwner
    End Sub

    ''' <summary>
    ''' Assigned in the Load handler from RepTabStripControl, so both are Nothing until Load has
    ''' run.
    ''' </summary>
    Public WithEvents Tabs As BizControls.TabToolStrip
    Public WithEvents TabEditBox As BizControls.xTextBox

    Private Sub RepViewerTopPanelControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        MainMenuToolStrip.Renderer = MainMenuToolStripRenderer
        With MainMenuToolStripRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With
        Tabs = Me.RepTabStripControl.Tabs
        TabEditBox = Tabs.EditBox
        ' Width threshold for the toolbar: each item's width plus its left and right margins,
        ' skipping Open and DelView. For example, three items 80 wide with margins of 2 and 2 give
        ' 252.
        RibbonThr = 0
        For Each ctl As ToolStripItem In MainMenuToolStrip.Items
            If ctl Is tsbtnOpen OrElse ctl Is tsbtnDelView Then
                Continue For
            End If
            RibbonThr += ctl.Width + ctl.Margin.Left + ctl.Margin.Right
        Next
    End Sub

    Private Sub tsbtnSidePanel_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnSidePanel.Click

        ' An active docker whose ErrorTxt is "New" gets the ParamsNew layout, which restores the
        ' charts panel. Otherwise the button's current Checked state picks between hiding the side
        ' panel and the Params layout.
        If MyOwner.ActiveViewDocker IsNot Nothing AndAlso MyOwner.ActiveViewDocker.ErrorTxt = "New" Then
            PrepareDesk(DeskSetupEnum.ParamsNew)
        ElseIf tsbtnSidePanel.Checked Then
            PrepareDesk(DeskSetupEnum.HideSidePanel)
        Else
            PrepareDesk(DeskSetupEnum.Params)
        End If
    End Sub

    ''' <summary>
    ''' The params popup is hidden before any change. FullTopMenu is False only for HideSidePanel,
    ''' and it drives the list and tabs buttons, the side panel check and the collapse of
    ''' SplitContainerViews.Panel1. The Params layout does not write RepViewerSidebar.
    ''' </summary>
    Public Sub PrepareDesk(ByVal DeskSetup As DeskSetupEnum)
        If ParamsPopUp.Visible Then ParamsPopUp.Hide()
        Dim FullTopMenu As Boolean
        Select Case DeskSetup
            Case DeskSetupEnum.QuickSearch
                FullTopMenu = True

                ' Full screen is left before the quick search desk is shown; False is passed to
                ' ToggleFullScreenMode.
                If MyOwner.InFullScreenMode Then MyOwner.ToggleFullScreenMode(False)
                ' The active tab is recorded before DeactivateTab, so that tsbtnTabsPanel_Click
                ' can reactivate it.
                OldTabDockID = MyOwner.GetActiveTabDockID
                If OldTabDockID = -1 Then
                    OldTabViewID = ""
                Else
                    OldTabViewID = MyOwner.RVD(OldTabDockID).RepViewID
                End If
                Tabs.DeactivateTab()

                ShowQuickSearchPanelCtrl(OldTabViewID)
                ShowOpenScreen()

                ' The charts panel is collapsed directly, without changing RepViewerCharts, so
                ' ParamsNew can later restore it from the setting.
                MyOwner.SplitContainerRight.Panel2Collapsed = True

                tsbtnSidePanel.Visible = False
                tsbtnBottomPanel.Visible = False
                tsbtnFullScreen.Visible = False

                tsbtnListPanel.Visible = FullTopMenu
                tsbtnTabsPanel.Visible = FullTopMenu

                tsbtnSidePanel.Checked = FullTopMenu
                tsbtnListPanel.Checked = True
                tsbtnTabsPanel.Checked = False

                ' Only this layout shows Open and DelView; it hides the per-view actions
                ' (duplicate, save, close, publish).
                tsbtnOpen.Visible = True
                tsbtnDelView.Visible = True
                tsbtnNew.Visible = True
                tsbtnDuplicate.Visible = False
                tsbtnSave.Visible = False
                tsbtnSaveAll.Visible = False
                tsbtnDelTab.Visible = False
                tsbtnCloseAll.Visible = False
                tsbtnPublishToExcel.Visible = False

                MyOwner.SplitContainerViews.Panel1Collapsed = Not FullTopMenu
                My.Settings.RepViewerSidebar = FullTopMenu
            Case DeskSetupEnum.Params
                FullTopMenu = True
                MyOwner.ParamsPanelCtrl.BringToFront()

                ' As in QuickSearch, the charts panel is collapsed without touching the stored
                ' charts setting.
                MyOwner.SplitContainerRight.Panel2Collapsed = True

                tsbtnSidePanel.Visible = False
                tsbtnBottomPanel.Visible = False
                tsbtnFullScreen.Visible = False

                tsbtnListPanel.Visible = FullTopMenu
                tsbtnTabsPanel.Visible = FullTopMenu

                tsbtnSidePanel.Checked = FullTopMenu
                tsbtnListPanel.Checked = False
                tsbtnTabsPanel.Checked = True

                tsbtnOpen.Visible = False
                tsbtnDelView.Visible = False
                tsbtnNew.Visible = True
                tsbtnDuplicate.Visible = True
                tsbtnSave.Visible = True
                tsbtnSaveAll.Visible = True
                tsbtnDelTab.Visible = True
                tsbtnCloseAll.Visible = True
                tsbtnPublishToExcel.Visible = True

                MyOwner.SplitContainerViews.Panel1Collapsed = Not FullTopMenu
            Case DeskSetupEnum.ParamsNew
                FullTopMenu = True
                MyOwner.ParamsPanelCtrl.BringToFront()

                ' The charts panel is reopened or kept closed according to the saved
                ' RepViewerCharts preference.
                SwitchChartsPanel(My.Settings.RepViewerCharts)
                tsbtnSidePanel.Visible = True
                tsbtnBottomPanel.Visible = True
                tsbtnFullScreen.Visible = True

                tsbtnListPanel.Visible = FullTopMenu
                tsbtnTabsPanel.Visible = FullTopMenu

                tsbtnSidePanel.Checked = FullTopMenu
                tsbtnListPanel.Checked = False
                tsbtnTabsPanel.Checked = True

                tsbtnOpen.Visible = False
                tsbtnDelView.Visible = False
                tsbtnNew.Visible = True
                tsbtnDuplicate.Visible = True
                tsbtnSave.Visible = True
                tsbtnSaveAll.Visible = True
                tsbtnDelTab.Visible = True
                tsbtnCloseAll.Visible = True
                tsbtnPublishToExcel.Visible = True

                MyOwner.SplitContainerViews.Panel1Collapsed = Not FullTopMenu
                My.Settings.RepViewerSidebar = FullTopMenu
            Case DeskSetupEnum.HideSidePanel
                FullTopMenu = False
                tsbtnSidePanel.Visible = True
                tsbtnBottomPanel.Visible = True
                tsbtnFullScreen.Visible = True

                tsbtnListPanel.Visible = FullTopMenu
                tsbtnTabsPanel.Visible = FullTopMenu

                tsbtnSidePanel.Checked = FullTopMenu
                tsbtnListPanel.Checked = False
                tsbtnTabsPanel.Checked = True

                tsbtnOpen.Visible = False
                tsbtnDelView.Visible = False
                tsbtnNew.Visible = True
                tsbtnDuplicate.Visible = True
                tsbtnSave.Visible = True
                tsbtnSaveAll.Visible = True
                tsbtnDelTab.Visible = True
                tsbtnCloseAll.Visible = True
                tsbtnPublishToExcel.Visible = True

                MyOwner.SplitContainerViews.Panel1Collapsed = Not FullTopMenu
                ' While in full screen, the stored sidebar preference is left unchanged.
                If Not MyOwner.InFullScreenMode Then My.Settings.RepViewerSidebar = FullTopMenu
        End Select
    End Sub

    ''' <summary>
    ''' Embeds the QuickSearchPanel form into the left split panel the first time it is needed, as a
    ''' borderless child that fills the panel. TopLevel must be False before a Form can be added to
    ''' another control's Controls collection. Later calls only bring it to the front and select
    ''' StartViewID, which is empty when no tab was active.
    ''' </summary>
    Private Sub ShowQuickSearchPanelCtrl(ByVal StartViewID As String)
        MyOwner.SplitContainerLeft.Panel1Collapsed = False
        Dim HostPanel As Panel = MyOwner.SplitContainerLeft.Panel1
        If Not HostPanel.Contains(MyOwner.QuickSearchPanel) Then
            With MyOwner.QuickSearchPanel
                .TopLevel = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .Width = HostPanel.Width
                .Height = HostPanel.Height
                .Dock = DockStyle.Fill
                .Text = ""
                .ControlBox = False
                HostPanel.Controls.Add(MyOwner.QuickSearchPanel)
                .Show()
            End With
        End If
        With MyOwner.QuickSearchPanel
            .BringToFront()
            .SelectView(StartViewID)
        End With
    End Sub

    ''' <summary>
    ''' Adds OpenScreen to the right upper panel only once; every call brings it to the front.
    ''' </summary>
    Private Sub ShowOpenScreen()
        Dim HostPanel As Panel = MyOwner.SplitContainerRight.Panel1
        With MyOwner.OpenScreen
            If Not HostPanel.Contains(MyOwner.OpenScreen) Then
                .Width = HostPanel.Width
                .Height = HostPanel.Height
                .Dock = DockStyle.Fill
                .Text = ""
                HostPanel.Controls.Add(MyOwner.OpenScreen)
                .Show()
            End If
            .BringToFront()
        End With
    End Sub

    Private Sub tsbtnBottomPanel_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnBottomPanel.Click
        SwitchChartsPanel(Not tsbtnBottomPanel.Checked)
    End Sub

    ''' <summary>
    ''' In full screen the panel is always forced off and the saved preference is not overwritten.
    ''' Otherwise the new state is stored. The button check and the Panel2 collapse then mirror
    ''' OnOff, and ChartsForm is docked only when the panel is shown.
    ''' </summary>
    Public Sub SwitchChartsPanel(ByVal OnOff As Boolean)
        If MyOwner.InFullScreenMode Then
            OnOff = False
        Else
            My.Settings.RepViewerCharts = OnOff
        End If
        tsbtnBottomPanel.Checked = OnOff
        MyOwner.SplitContainerRight.Panel2Collapsed = Not OnOff
        If OnOff Then
            DockBottomPanel(ChartsForm)
        End If
    End Sub

    ''' <summary>
    ''' At most one open form parented to Panel2 is examined, because the loop exits after the first
    ''' match. It is closed unless it is BottomForm itself. BottomForm is then embedded only if it
    ''' is not already there. Math.Max keeps its initial size at least 50: a collapsed panel 0 wide
    ''' gives 50.
    ''' </summary>
    Public Sub DockBottomPanel(ByVal BottomForm As Form)
        With MyOwner.SplitContainerRight.Panel2

            For Each frm As Form In Application.OpenForms
                If frm.Parent Is MyOwner.SplitContainerRight.Panel2 Then
                    If Not (frm Is BottomForm) Then frm.Close()
                    Exit For
                End If
            Next

            With BottomForm
                If Not (.Parent Is MyOwner.SplitContainerRight.Panel2) Then
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Width = Math.Max(MyOwner.SplitContainerRight.Panel2.Width, 50)
                    .Height = Math.Max(MyOwner.SplitContainerRight.Panel2.Height, 50)
                    .Dock = DockStyle.Fill
                    .Text = ""
                    .ControlBox = False
                    MyOwner.SplitContainerRight.Panel2.Controls.Add(BottomForm)
                    .Show()
                End If
            End With
        End With
    End Sub

    Private Sub tsbtnFullScreen_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnFullScreen.Click
        MyOwner.ToggleFullScreenMode(True)
    End Sub

    Private Sub tsbtnListPanel_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnListPanel.Click
        PrepareDesk(DeskSetupEnum.QuickSearch)
    End Sub

    Private Sub tsbtnTabsPanel_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnTabsPanel.Click
        ' Returns to the tab recorded by the QuickSearch layout. If that view has no tab, for
        ' example because the ID is empty or the tab was closed, the first tab is activated; with
        ' no tabs, nothing happens.
        Dim OldTab As ToolStripItem = MyOwner.GetTabByViewID(OldTabViewID)
        If OldTab Is Nothing Then
            If Tabs.Count > 0 Then Tabs.ActivateTab(0)
        Else
            Tabs.ActivateTab(OldTab)
        End If
    End Sub

    Private Sub tsbtnOpen_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnOpen.Click
        MyOwner.QuickSearchPanel.OpenSelectedViews()
    End Sub

    Private Sub tsbtnDelView_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnDelView.Click
        ' With no active tab, the views selected in quick search are deleted. Otherwise the active
        ' view's row is marked neither open nor saved and persisted, and then its tab is removed.
        If Tabs.ActiveTab Is Nothing Then
            MyOwner.QuickSearchPanel.DeleteSelectedViews()
        Else
            Dim ViewRow As MainStorageDataSet.FinRepViewsRow = _
                RepViewerCommon.GetFinRepViewRow(MyOwner.ActiveViewDocker.RepViewID)
            If ViewRow IsNot Nothing Then
                ViewRow.RepViewOpen = False
                ViewRow.RepViewSaved = False
            End If
            RepViewerCommon.SaveViews(False)
            Tabs.RemoveTab(Tabs.ActiveTab)
        End If
    End Sub

    Private Sub tsbtnNew_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnNew.Click
        Dim NewRepViewID As String = ""
        ' CreateNewEntry fills NewRepViewID by reference; the first argument is False here for a
        ' new entry and True in Duplicate. A tab is opened only when it returns True.
        If MyOwner.Params.CreateNewEntry(False, NewRepViewID) Then
            MyOwner.CreateNewTab(NewRepViewID, Nothing, True)
        End If
    End Sub

    Private Sub tsbtnDuplicate_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnDuplicate.Click
        Dim NewRepViewID As String = ""
        If MyOwner.Params.CreateNewEntry(True, NewRepViewID) Then
            MyOwner.CreateNewTab(NewRepViewID, Nothing, True)
        End If
    End Sub

    Private Sub tsbtnSave_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnSave.Click
        ' Saving applies only to the active tab's view, through the owner's Params object.
        If Tabs.ActiveTab Is Nothing Then Exit Sub
        MyOwner.Params.ViewSaved = True
        MyOwner.Params.UpdateViewGeneralDataEntry()
    End Sub

    Private Sub tsbtnSaveAll_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnSaveAll.Click
        If Not Tabs.ActiveTab Is Nothing Then
            MyOwner.Params.ViewSaved = True
            MyOwner.Params.UpdateViewGeneralDataEntry()
        End If
        Dim ViewRow As MainStorageDataSet.FinRepViewsRow
        ' Each tab's row is found through its dock ID and flagged saved, and then one SaveViews
        ' call persists all of them.
        For Each TabItem As ToolStripItem In Tabs.Items
            ViewRow = RepViewerCommon.GetFinRepViewRow(MyOwner.RVD(MyOwner.GetTabDockID(TabItem)).RepViewID)
            If Not ViewRow Is Nothing Then ViewRow.RepViewSaved = True
        Next
        RepViewerCommon.SaveViews(False)
    End Sub

    Private Sub tsbtnCloseAll_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnCloseAll.Click
        If Tabs.Count = 0 Then Exit Sub
        ' The active view ID is captured before PrepareDesk deactivates the tab, so it can be
        ' reselected in the quick search list afterwards.
        Dim ViewID As String = ""
        If Not MyOwner.ActiveViewDocker Is Nothing Then ViewID = MyOwner.ActiveViewDocker.RepViewID
        PrepareDesk(DeskSetupEnum.QuickSearch)
        MainWindow.SuspendLayout()
        ' Tabs are removed from last to first, so the remaining indices stay valid while items are
        ' taken out; layout on MainWindow is suspended meanwhile.
        For TabNr As Integer = Tabs.Count - 1 To 0 Step -1
            Dim CurrentTab As ToolStripItem = Tabs.Items(TabNr)
            Tabs.RemoveTab(CurrentTab)
        Next
        MainWindow.ResumeLayout()

        If Not MyOwner.QuickSearchPanel Is Nothing AndAlso ViewID <> "" Then
            MyOwner.QuickSearchPanel.SelectView(ViewID)
        End If
    End Sub

    Private Sub tsbtnDelTab_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnDelTab.Click
        If MyOwner.ActiveViewDocker Is Nothing Then Exit Sub

        Dim ViewRow As MainStorageDataSet.FinRepViewsRow = _
            RepViewerCommon.GetFinRepViewRow(MyOwner.ActiveViewDocker.RepViewID)
        If ViewRow IsNot Nothing Then
            ViewRow.RepViewOpen = False
            ViewRow.RepViewSaved = False
        End If
        RepViewerCommon.SaveViews(False)
        ' Same persistence as the tab branch of tsbtnDelView_Click: the row is marked closed and
        ' unsaved before the tab is removed.
        Tabs.RemoveTab(Tabs.ActiveTab)
    End Sub

    Private Sub tsbtnPublishToExcel_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnPublishToExcel.Click
        PublishUniViewToExcel.RepQuickToExcel()
    End Sub


    ''' <summary>
    ''' Computed once in the Load handler; it stays 0 until then.
    ''' </summary>
    Private RibbonThr As Integer

    Private Sub RepViewerTopMenuControl_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged
        ' A 25 pixel margin is added to the threshold. With RibbonThr at 600, a width of 624
        ' switches the buttons to image only, and 625 shows image and text.
        If Me.Width < RibbonThr + 25 Then
            For Each btn As ToolStripButton In {tsbtnOpen, tsbtnDelView,
                tsbtnNew, tsbtnDuplicate, tsbtnSave, tsbtnSaveAll,
                tsbtnCloseAll, tsbtnDelTab, tsbtnPublishToExcel}
                btn.DisplayStyle = ToolStripItemDisplayStyle.Image
                btn.ImageAlign = ContentAlignment.MiddleCenter
            Next
        Else
            For Each btn As ToolStripButton In {tsbtnOpen, tsbtnDelView,
                tsbtnNew, tsbtnDuplicate, tsbtnSave, tsbtnSaveAll,
                tsbtnCloseAll, tsbtnDelTab, tsbtnPublishToExcel}
                btn.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                btn.ImageAlign = ContentAlignment.MiddleRight
            Next
        End If
    End Sub

End Class
