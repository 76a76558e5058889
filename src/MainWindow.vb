''' <summary>
''' Hosts the application's main shell: a navigation tool strip, an inner split container whose
''' first panel holds one module form at a time and whose second panel holds the integrity control,
''' and a status strip with period, integrity and zoom items. Load applies user settings. With a
''' project database loaded, it also docks the integrity control, runs the integrity engine over all
''' modules, creates the transactions manager and fills in the period button, then enables
''' navigation. Shown clicks the Reports or File button, so each module change goes through
''' NaviToolStrip_ItemClicked, which highlights the button and calls SwitchModule.
''' ReloadActiveModule closes the docked module and docks the same module again, and both paths
''' share BusySwitchingModules as a guard because their wait loops pump messages.
''' </summary>
Public Class MainWindow

    Public MainSelectorIsLoaded As Boolean = False
    ''' <summary>
    ''' Created in Load only when a project database is loaded, and stays Nothing otherwise.
    ''' </summary>
    Public TrMan As TransactionsManager
    ''' <summary>
    ''' Created and docked into the second inner panel by DockIntegrityCtrl; SwitchNaviToolStrip
    ''' checks it for Nothing before calling UpdateFinished.
    ''' </summary>
    Public IntegrityCtrl As IntegrityControl
    Public IntegrityEng As IntegrityEngine
    ''' <summary>
    ''' Module form chosen by the last navigation click; set to Nothing when the clicked item maps
    ''' to no module.
    ''' </summary>
    Private Form1 As Form = Nothing
    Private Form2 As Form = Nothing
    ''' <summary>
    ''' Name of the navigation button whose module was last switched in; it is set only when a
    ''' module form was found for the click.
    ''' </summary>
    Public ActiveToolStripItem As String
    ''' <summary>
    ''' Re-entry guard: the wait loops in SwitchModule and ReloadActiveModule call DoEvents, which
    ''' can deliver another navigation click or reload request before the current switch has
    ''' finished.
    ''' </summary>
    Private BusySwitchingModules As Boolean = False

#Region " Common MDI Event Handlers (Cut, Paste, Tile etc.) "

    ' These items would be replaced and enabled/disabled by the active child form
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' These layout commands arrange MDI child windows; the module forms are added to a panel as
    ''' child controls instead of being MDI children.
    ''' </summary>
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub
    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub
    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub
    Private m_ChildFormNumber As Integer

#End Region

#Region " Constructor "
    Public Sub New()
        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()
    End Sub
#End Region

#Region " Main window event handlers in Event order"

    Private Sub MainWindow_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Theme colour and the period check mark come from user settings before any setup that
        ' depends on a project.
        With My.Settings
            Me.BackColor = .UIThemeMainWindowBackColor

            ' Show Period
            tsmiShowPeriod.Checked = .StatusBarShowPeriod

        End With


        NaviToolStrip.AlwaysFullyTabbed = False

        ' The zoom slider host exists from construction but is attached to the status strip only
        ' here, with tool tips turned off on both the host and its inner strip.
        MainStatusStrip.Items.Add(ZoomSlider)
        With ZoomSlider
            .Margin = New Padding(0)
            .AutoToolTip = False
            .ChildToolStrip.ShowItemToolTips = False
        End With
        ' Keeps the designer text and tooltip as a two-element array so the period button can
        ' later be rebuilt from the original wording: element 0 is the text prefix and element 1
        ' is a format string for the start and end years.
        tsddbtnPeriod.Tag = {tsddbtnPeriod.Text, tsddbtnPeriod.ToolTipText}

        ' Integrity items start hidden and the integrity panel collapsed; SwitchNaviToolStrip
        ' shows them again when a project database is loaded.
        tsddbtnIntegrity.Visible = False
        tsslblBarIntegrity.Visible = False
        InnerSplitContainer.Panel2Collapsed = True

        ' Makes the first outer panel exactly as tall as the navigation strip.
        MainSplitContainer.SplitterDistance = NaviToolStrip.Height

        MainStatusLabel.Text = ""

        ' The integrity control is docked first, so the later SwitchNaviToolStrip(True) call finds
        ' it and calls UpdateFinished on it.
        If ProjectDbLoaded Then

            DockIntegrityCtrl()

            IntegrityEng = New IntegrityEngine
            IntegrityEng.TestAllModules()

            TrMan = New TransactionsManager

            ' Show Period after finishing init
            With tsddbtnPeriod
                ' Built from the stored Tag rather than the current Text, so the original prefix
                ' is kept even after Text has been changed.
                .Text = CType(.Tag, String())(0) & " " & ToPerStr(My.Settings.p_PeriodYearPlan, My.Settings.p_PeriodMQPlan)
                .ToolTipText = String.Format(CType(.Tag, String())(1), My.Settings.p_PeriodYearStart, My.Settings.p_PeriodYearEnd)
            End With

            ' AppStarted is one of the conditions for the cleanup in FormClosing, so settings are
            ' persisted on close only after this point was reached.
            AppStarted = True

        End If
        ' Called in both cases so that without a project database the project-only buttons, menu
        ' items and status items end up disabled or hidden.
        SwitchNaviToolStrip(ProjectDbLoaded)

    End Sub

    Private Sub MainWindow_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        UpdateTitleBar()
        ' A simulated click raises NaviToolStrip_ItemClicked, which loads the first module:
        ' Reports with a project database, File without one.
        If ProjectDbLoaded Then
            tsbtnReports.PerformClick()
        Else
            tsbtnFile.PerformClick()
        End If
    End Sub

    Public Sub UpdateTitleBar()
        'Show the Project Name
        ' Title binding
        Me.Text = My.Application.Info.Title & " " & AppEdition.ToString

        ' Without a short entity name the title is just the application title and edition;
        ' otherwise the name and the main storage path in folder\file form are appended.
        If My.Settings.p_EntityNameShort = "" Then Exit Sub
        Me.Text = Me.Text & " - " & My.Settings.p_EntityNameShort & " (" & My.Settings.AppDbFolder & "\" & My.Settings.AppDbFileMainStorage & ")"

    End Sub

    Public Sub SwitchNaviToolStrip(ByVal SwitchOn As Boolean)
        ' Switch menu items incase no project DB loaded
        tsbtnReports.Enabled = SwitchOn
        tsbtnTemplates.Enabled = SwitchOn
        tsbtnVersions.Enabled = SwitchOn
        tsbtnActuals.Enabled = SwitchOn
        tsbtnXLSync.Enabled = SwitchOn
        tsbtnFYClose.Enabled = SwitchOn
        tsbtnMasterData.Enabled = SwitchOn
        tsbtnSettings.Enabled = SwitchOn

        CloseDbToolStripMenuItem.Enabled = SwitchOn
        BackupDbToolStripMenuItem.Enabled = SwitchOn
        ImportAndExportToolStripMenuItem.Enabled = SwitchOn
        SettingsToolStripMenuItem.Enabled = SwitchOn
        PlanSettingsToolStripMenuItem.Enabled = SwitchOn

        ' The period button and its label need both a loaded project and the StatusBarShowPeriod
        ' setting; with SwitchOn False they are hidden whatever the setting says.
        tsddbtnPeriod.Visible = SwitchOn And My.Settings.StatusBarShowPeriod
        tsslblBarPeriod.Visible = SwitchOn And My.Settings.StatusBarShowPeriod
        tsddbtnIntegrity.Visible = SwitchOn
        tsslblBarIntegrity.Visible = SwitchOn
        If SwitchOn Then
            ' If on, check updates
            If Not IntegrityCtrl Is Nothing Then IntegrityCtrl.UpdateFinished()
        End If

        ContextMenuStripStatusBar.Enabled = SwitchOn

    End Sub


    Private Sub MainWindow_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is cancelled whenever AppTerminating or AppInEditMode is set. Otherwise the
        ' window is minimised, and cleanup runs only if the app started, a main storage connection
        ' string exists and no database switch is in progress; settings are persisted before model
        ' changes, and TerminateApp runs last.
        If Not AppTerminating AndAlso Not AppInEditMode Then
            MainStatusLabel.Text = My.Resources.MainStatusLblAppClosing
            Me.WindowState = FormWindowState.Minimized

            ' Cleanup logic
            If AppStarted AndAlso (My.Settings.AppDbMainStorageConnString <> "") AndAlso Not AppSwitchingDb Then
                ' Persist user settings
                PersistProjectSettings()

                ' Save changes DB
                ServiceMasterData.PersistChangesInLiveScanModels(False)

                ' Apply logic before termination
                Call TerminateApp()
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub MainWindow_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' The restart comes after the closing handler has finished, so any cleanup it did has
        ' already run.
        If AppRestarting Then Application.Restart()

    End Sub

    Private Sub NewDbToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewDbToolStripMenuItem.Click
        ' Show the wizard form as a modal 
        NewProjectWizard.ShowDialog()
    End Sub

    Private Sub OpenDbToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenDbToolStripMenuItem.Click
        OpenEntityDb()
    End Sub

    Private Sub CloseDbToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseDbToolStripMenuItem.Click
        CloseEntityDb()
    End Sub

    Private Sub BackupDbToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BackupDbToolStripMenuItem.Click
        BackupEntityDb()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.ShowDialog(Me)
    End Sub

    Private Sub ImportAndExportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImportAndExportToolStripMenuItem.Click
        ImportExportWizard.ShowDialog()
    End Sub

    Private Sub PlanSettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PlanSettingsToolStripMenuItem.Click
        SettingsFormOld.ShowDialog()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        SettingsForm.ShowDialog()
    End Sub

    Private Sub RegistrationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        RegistrationInfoForm.ShowDialog()
    End Sub

    Private Sub SupportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        OpenWebPageProcess(My.Resources.NaviMenuSupportURL)
    End Sub

    ''' <summary>
    ''' Returns focus to the module panel after the splitter is released.
    ''' </summary>
    Private Sub BottomSplitContainer_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles InnerSplitContainer.MouseUp
        InnerSplitContainer.Panel1.Focus()
    End Sub

    Private Sub MainStatusLabel_TextChanged(sender As Object, e As System.EventArgs) Handles MainStatusLabel.TextChanged
        ' Only the ready text hides the progress bar; any other status text leaves it as it is.
        ' Refresh repaints at once so status changes show during long work on the UI thread.
        If MainStatusLabel.Text = My.Resources.MainStatusLblReady Then
            MainProgressBar.Visible = False
        End If
        Me.Refresh()
    End Sub

    Private Sub NaviToolStrip_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles NaviToolStrip.ItemClicked
        ' Clicks during a switch or while editing are ignored; the strip stays disabled for the
        ' whole switch and is re-enabled at the end whether or not a module was found.
        If BusySwitchingModules OrElse AppInEditMode Then Exit Sub
        BusySwitchingModules = True
        NaviToolStrip.Enabled = False

        ' switch the container's module depending on the pressed button's name
        Select Case e.ClickedItem.Name
            ' Each module button maps to a form by its Name; any other item falls to Case Else and
            ' changes nothing.
            Case tsbtnFile.Name : Form1 = ProjectForm
            Case tsbtnReports.Name : Form1 = RepViewerForm
            Case tsbtnTemplates.Name : Form1 = RepTemplatesEditor
            Case tsbtnVersions.Name : Form1 = VersionsForm
            Case tsbtnMasterData.Name : Form1 = BaseStructureForm
            Case tsbtnActuals.Name : Form1 = ActualsForm
            Case tsbtnXLSync.Name : Form1 = ScannerForm
            Case tsbtnFYClose.Name : Form1 = PeriodCloseForm
            Case Else : Form1 = Nothing
        End Select
        ' Example: clicking Reports while Reports is already docked still reaches SwitchModule,
        ' which leaves that form where it is because it is already in the panel.
        If Not Form1 Is Nothing Then
            HighlightNaviMenuItem(e.ClickedItem)
            SwitchModule(Form1)

            ActiveToolStripItem = e.ClickedItem.Name
        End If
        BusySwitchingModules = False
        NaviToolStrip.Enabled = True
    End Sub

    Private Sub HighlightNaviMenuItem(ByVal ActiveItem As ToolStripItem)
        ' Only tool strip buttons with a numeric Tag equal to 1 take part in the radio-style
        ' highlight; a string Tag of 1 passes IsNumeric and converts. Any other active item
        ' returns without unchecking anything.
        If Not TypeOf ActiveItem Is ToolStripButton Then Exit Sub
        If Not IsNumeric(ActiveItem.Tag) Then Exit Sub
        If CType(ActiveItem.Tag, Integer) <> 1 Then Exit Sub

        ' Unchecks every other Tag-1 button and then checks the active one, so at most one of them
        ' stays checked.
        For Each Item As ToolStripItem In NaviToolStrip.Items
            If Item IsNot ActiveItem Then
                If TypeOf Item Is ToolStripButton Then
                    If IsNumeric(Item.Tag) Then
                        If CType(Item.Tag, Integer) = 1 Then CType(Item, ToolStripButton).Checked = False
                    End If
                End If
            End If
        Next
        CType(ActiveItem, ToolStripButton).Checked = True

    End Sub

    Private Sub SwitchModule(ByVal ActiveForm As Form)
        Dim InnerContainer As SplitterPanel
        Dim ModuleLoaded As Boolean = False   ' Workaround for binding error in Shell
        InnerContainer = InnerSplitContainer.Panel1

        ' Closes the first form found docked in the module panel unless it is the requested one;
        ' leaving the loop straight after that also stops enumerating OpenForms once Close has
        ' changed it.
        For Each NaviForm As Form In Application.OpenForms()
            If NaviForm.Parent Is InnerContainer Then
                ' Skip active Form1 is still present
                If Not NaviForm Is ActiveForm Then NaviForm.Close()
                Exit For
            End If
        Next

        ' Waits in 100 ms steps, pumping messages, while the panel still holds something other
        ' than the requested form; it ends when the panel is empty or already contains that form.
        Do
            ModuleLoaded = False
            If InnerContainer.Controls.Count > 0 Then
                If InnerContainer.Contains(ActiveForm) Then
                    ModuleLoaded = False
                Else
                    ModuleLoaded = True
                End If
            End If
            System.Threading.Thread.Sleep(100)
            System.Windows.Forms.Application.DoEvents()
        Loop While ModuleLoaded

        ' Loaded all controls are removed, so the container is empty now
        ' Add the new Form1
        ' Allow adding a Form1 by controls to the container
        ZoomSlider.Enabled = False
        ' Hidden on every switch, which also hides tsslblBarStatus through
        ' ZoomSlider_VisibleChanged.
        ZoomSlider.Visible = False

        With ActiveForm
            ' A form already in the panel is left untouched, so choosing the active module again
            ' neither re-docks nor re-activates it; otherwise the form becomes a borderless child
            ' control filling the panel.
            If .Parent IsNot InnerContainer Then
                .TopLevel = False
                .FormBorderStyle = FormBorderStyle.None
                ' The 50-pixel minimum gives the form a usable size even when the panel is
                ' collapsed or tiny, before Dock Fill takes over.
                .Width = Math.Max(InnerContainer.Width, 50)
                .Height = Math.Max(InnerContainer.Height, 50)
                .Dock = DockStyle.Fill
                .Text = ""
                .ControlBox = False
                'Lines below arenot allowed in runtime but work here - control creation
                'lines above work in runtime but not here - control append

                InnerContainer.Controls.Add(ActiveForm)

                .Show()

                ' Present Form1
                .Activate()
            End If
        End With


    End Sub

    ''' <summary>
    ''' Uses the same guard and strip disabling as a navigation switch; if the panel holds no form,
    ''' nothing is closed or reopened and only the guard is reset.
    ''' </summary>
    Public Sub ReloadActiveModule()
        Dim InnerContainer As SplitterPanel
        Dim ActiveForm As Form
        Dim ActiveFormName As String
        Dim ModuleLoaded As Boolean = False   ' Workaround for binding error in Shell

        If BusySwitchingModules Then Exit Sub
        BusySwitchingModules = True
        NaviToolStrip.Enabled = False
        InnerContainer = InnerSplitContainer.Panel1
        ActiveForm = Nothing
        ActiveFormName = ""
        If InnerContainer.Controls.Count > 0 Then
            ' Only the first control is examined; in this code, module forms are the only controls
            ' added to this panel.
            If TypeOf InnerContainer.Controls.Item(0) Is Form Then
                ActiveForm = CType(InnerContainer.Controls.Item(0), Form)
                ActiveFormName = ActiveForm.Name
            End If
        End If

        If Not ActiveForm Is Nothing Then

            ' Swap Form1s
            ' Settings pages reload from inside their modal dialog; Mono disables the main window and
            ' its module then, and ignores Close on a disabled form.
            Me.Enabled = True : ActiveForm.Enabled = True
            ActiveForm.Close()

            ' Waits in 100 ms steps with message pumping until the closed form has left the panel.
            Do
                ModuleLoaded = False
                If InnerContainer.Controls.Count > 0 Then
                    If InnerContainer.Contains(ActiveForm) Then
                        ModuleLoaded = True
                    End If
                End If
                System.Threading.Thread.Sleep(100)
                System.Windows.Forms.Application.DoEvents()
            Loop While ModuleLoaded

        End If

        ' Loaded all controls are removed, so the container is empty now
        ' Now reopen a new instance of the old active form

        Select Case ActiveFormName
            Case ProjectForm.Name : ActiveForm = ProjectForm
            Case RepViewerForm.Name : ActiveForm = RepViewerForm
            Case RepTemplatesEditor.Name : ActiveForm = RepTemplatesEditor
            Case VersionsForm.Name : ActiveForm = VersionsForm
            Case BaseStructureForm.Name : ActiveForm = BaseStructureForm
            Case ActualsForm.Name : ActiveForm = ActualsForm
            Case ScannerForm.Name : ActiveForm = ScannerForm
            Case PeriodCloseForm.Name : ActiveForm = PeriodCloseForm

            Case Else : ActiveForm = Nothing
        End Select

        ' The name lookup goes through the default form instances, and after Close has disposed
        ' the old form, the default instance reference yields a new form, which is docked the same
        ' way as in SwitchModule. A name matching no module leaves ActiveForm Nothing.
        If ActiveForm IsNot Nothing Then
            With ActiveForm
                If .Parent IsNot InnerContainer Then
                    .TopLevel = False
                    .FormBorderStyle = FormBorderStyle.None
                    .Width = Math.Max(InnerContainer.Width, 50)
                    .Height = Math.Max(InnerContainer.Height, 50)
                    .Dock = DockStyle.Fill
                    .Text = ""
                    .ControlBox = False

                    'Lines below arenot allowed in runtime but work here - control creation
                    'lines above work in runtime but not here - control append

                    InnerContainer.Controls.Add(ActiveForm)

                    .Show()

                    ' Present Form1
                    .Activate()
                End If
            End With
        End If

        BusySwitchingModules = False
        NaviToolStrip.Enabled = True

    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        CheckForNewVersion(False, False)
    End Sub

    Private Sub tsddbtnIntegrity_Click(sender As System.Object, e As System.EventArgs) Handles tsddbtnIntegrity.Click
        ' Each click toggles the integrity panel.
        InnerSplitContainer.Panel2Collapsed = Not InnerSplitContainer.Panel2Collapsed
    End Sub

    Private Sub tsddbtnIntegrity_VisibleChanged(sender As Object, e As System.EventArgs) Handles tsddbtnIntegrity.VisibleChanged
        ' Keeps the integrity label and panel in step with the button: hiding the button also
        ' collapses the panel, and showing it opens the panel.
        tsslblBarIntegrity.Visible = tsddbtnIntegrity.Visible
        InnerSplitContainer.Panel2Collapsed = Not tsddbtnIntegrity.Visible
    End Sub

    ''' <summary>
    ''' Makes a new IntegrityControl on each call and fills the second inner panel with it; Load
    ''' calls it once, before the engine test and SwitchNaviToolStrip.
    ''' </summary>
    Private Sub DockIntegrityCtrl()
        Dim InnerContainer As SplitterPanel
        InnerContainer = InnerSplitContainer.Panel2
        IntegrityCtrl = New IntegrityControl()
        ' Allow adding a toolstrip by controls to the container
        With IntegrityCtrl
            .BorderStyle = BorderStyle.None
            .Width = Math.Max(InnerContainer.Width, 50)
            .Height = Math.Max(InnerContainer.Height, 50)
            .Dock = DockStyle.Fill
            'Lines below arenot allowed in runtime but work here - control creation
            'lines above work in runtime but not here - control append

            InnerContainer.Controls.Add(IntegrityCtrl)
        End With
    End Sub

    Private Sub tsddbtnPeriod_Click(sender As System.Object, e As System.EventArgs) Handles tsddbtnPeriod.Click
        ' Start editing the Period
        SettingsForm.ShowDialog("Period")

    End Sub

    Private Sub tsmiRecalculate_Click(sender As System.Object, e As System.EventArgs) Handles tsmiRecalculate.Click
        ' Execute Trancsaction 0 to recalculat everything
        ExecRqTrRecalcAll = True
        tsbtnReports.PerformClick()
    End Sub

    Private Sub tsmiShowPeriod_Click(sender As System.Object, e As System.EventArgs) Handles tsmiShowPeriod.Click
        ' Persisted in settings, which SwitchNaviToolStrip also reads, so the choice holds across
        ' project loads.
        My.Settings.StatusBarShowPeriod = tsmiShowPeriod.Checked
        tsddbtnPeriod.Visible = tsmiShowPeriod.Checked
        tsslblBarPeriod.Visible = tsmiShowPeriod.Checked
    End Sub

    Private Sub tsbtnSettings_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnSettings.Click
        SettingsForm.ShowDialog()
    End Sub

    Private Sub ZoomSlider_VisibleChanged(sender As Object, e As System.EventArgs) Handles ZoomSlider.VisibleChanged
        ' The status label is shown and hidden together with the zoom slider.
        tsslblBarStatus.Visible = ZoomSlider.Visible
    End Sub

    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only Ctrl+Shift+H is handled, opening the power settings dialog and marking the key
        ' handled; other keys pass through.
        e.SuppressKeyPress = False
        Select Case e.KeyCode
            Case Keys.H
                If e.Control AndAlso e.Shift Then
                    ' Power Settings Dlg
                    e.Handled = True
                    PowerSettings.ShowDialog()
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Created with the window and added to the main status strip in Load; WithEvents lets
    ''' ZoomSlider_VisibleChanged follow its visibility.
    ''' </summary>
    Friend WithEvents ZoomSlider As New BizControls.ZoomSliderToolStripControlHost

    Private Sub tsbtnHelp_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnHelp.Click, OnLineHelpToolStripMenuItem.Click
        OpenWebPageProcess(My.Resources.wwwHelp)
    End Sub

#End Region

End Class
