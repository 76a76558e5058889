<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.NaviToolStrip = New BizControls.NaviToolStripVer2()
        Me.tsddbtnFile = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NewDbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseDbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupDbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportAndExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.PlanSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbtnFile = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnReports = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnTemplates = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnVersions = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnActuals = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnXLSync = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnFYClose = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnMasterData = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnHelp = New System.Windows.Forms.ToolStripButton()
        Me.tsddbtnHelp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OnLineHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbtnSettings = New System.Windows.Forms.ToolStripButton()
        Me.InnerSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.MainStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ContextMenuStripStatusBar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiRecalculate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiShowPeriod = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsddbtnPeriod = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsslblBarPeriod = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsddbtnIntegrity = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsslblBarIntegrity = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsslblBarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.NaviToolStrip.SuspendLayout()
        CType(Me.InnerSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InnerSplitContainer.SuspendLayout()
        Me.MainStatusStrip.SuspendLayout()
        Me.ContextMenuStripStatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.MainSplitContainer, "MainSplitContainer")
        Me.MainSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitContainer.Name = "MainSplitContainer"
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.MainSplitContainer.Panel1.Controls.Add(Me.NaviToolStrip)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.BackColor = System.Drawing.Color.Silver
        Me.MainSplitContainer.Panel2.Controls.Add(Me.InnerSplitContainer)
        resources.ApplyResources(Me.MainSplitContainer.Panel2, "MainSplitContainer.Panel2")
        Me.MainSplitContainer.TabStop = False
        '
        'NaviToolStrip
        '
        Me.NaviToolStrip.ActiveTabTextInBold = True
        Me.NaviToolStrip.AllowMerge = False
        Me.NaviToolStrip.AlwaysFullyTabbed = False
        Me.NaviToolStrip.BackColor = System.Drawing.Color.White
        Me.NaviToolStrip.BackColorBottom = System.Drawing.Color.GhostWhite
        Me.NaviToolStrip.BackColorTop = System.Drawing.Color.Gainsboro
        Me.NaviToolStrip.CanOverflow = False
        Me.NaviToolStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.NaviToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.NaviToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddbtnFile, Me.tsbtnFile, Me.tsbtnReports, Me.tsbtnTemplates, Me.tsbtnVersions, Me.tsbtnActuals, Me.tsbtnXLSync, Me.tsbtnFYClose, Me.tsbtnMasterData, Me.tsbtnHelp, Me.tsddbtnHelp, Me.tsbtnSettings})
        resources.ApplyResources(Me.NaviToolStrip, "NaviToolStrip")
        Me.NaviToolStrip.Name = "NaviToolStrip"
        Me.NaviToolStrip.TabStop = True
        Me.NaviToolStrip.UseOverflowMenu = True
        Me.NaviToolStrip.UseScaledTabs = True
        '
        'tsddbtnFile
        '
        Me.tsddbtnFile.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsddbtnFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddbtnFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewDbToolStripMenuItem, Me.OpenDbToolStripMenuItem, Me.CloseDbToolStripMenuItem, Me.ToolStripSeparator6, Me.BackupDbToolStripMenuItem, Me.ToolStripSeparator7, Me.ImportAndExportToolStripMenuItem, Me.ToolStripSeparator8, Me.PlanSettingsToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ToolStripSeparator9, Me.ExitToolStripMenuItem})
        Me.tsddbtnFile.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.tsddbtnFile.Margin = New System.Windows.Forms.Padding(1, 0, 6, 0)
        Me.tsddbtnFile.Name = "tsddbtnFile"
        Me.tsddbtnFile.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tsddbtnFile, "tsddbtnFile")
        Me.tsddbtnFile.Tag = "1"
        '
        'NewDbToolStripMenuItem
        '
        Me.NewDbToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.NewDbToolStripMenuItem.Image = Global.SolnoLix.My.Resources.Resources.database_simple_add_16
        Me.NewDbToolStripMenuItem.Name = "NewDbToolStripMenuItem"
        resources.ApplyResources(Me.NewDbToolStripMenuItem, "NewDbToolStripMenuItem")
        '
        'OpenDbToolStripMenuItem
        '
        Me.OpenDbToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.OpenDbToolStripMenuItem.Image = Global.SolnoLix.My.Resources.Resources.folder_database
        Me.OpenDbToolStripMenuItem.Name = "OpenDbToolStripMenuItem"
        resources.ApplyResources(Me.OpenDbToolStripMenuItem, "OpenDbToolStripMenuItem")
        '
        'CloseDbToolStripMenuItem
        '
        Me.CloseDbToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CloseDbToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CloseDbToolStripMenuItem.Image = Global.SolnoLix.My.Resources.Resources.database_simple_del_16
        Me.CloseDbToolStripMenuItem.Name = "CloseDbToolStripMenuItem"
        resources.ApplyResources(Me.CloseDbToolStripMenuItem, "CloseDbToolStripMenuItem")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'BackupDbToolStripMenuItem
        '
        Me.BackupDbToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.BackupDbToolStripMenuItem.Image = Global.SolnoLix.My.Resources.Resources.database_save
        Me.BackupDbToolStripMenuItem.Name = "BackupDbToolStripMenuItem"
        resources.ApplyResources(Me.BackupDbToolStripMenuItem, "BackupDbToolStripMenuItem")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ImportAndExportToolStripMenuItem
        '
        Me.ImportAndExportToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ImportAndExportToolStripMenuItem.Image = Global.SolnoLix.My.Resources.Resources.folder_table
        Me.ImportAndExportToolStripMenuItem.Name = "ImportAndExportToolStripMenuItem"
        resources.ApplyResources(Me.ImportAndExportToolStripMenuItem, "ImportAndExportToolStripMenuItem")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'PlanSettingsToolStripMenuItem
        '
        Me.PlanSettingsToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.PlanSettingsToolStripMenuItem.Name = "PlanSettingsToolStripMenuItem"
        resources.ApplyResources(Me.PlanSettingsToolStripMenuItem, "PlanSettingsToolStripMenuItem")
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        resources.ApplyResources(Me.SettingsToolStripMenuItem, "SettingsToolStripMenuItem")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ExitToolStripMenuItem.Image = Global.SolnoLix.My.Resources.Resources.cross_16
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        'tsbtnFile
        '
        Me.tsbtnFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnFile.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnFile, "tsbtnFile")
        Me.tsbtnFile.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.tsbtnFile.Name = "tsbtnFile"
        Me.tsbtnFile.Tag = "1"
        '
        'tsbtnReports
        '
        Me.tsbtnReports.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnReports.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.tsbtnReports.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.tsbtnReports.Name = "tsbtnReports"
        resources.ApplyResources(Me.tsbtnReports, "tsbtnReports")
        Me.tsbtnReports.Tag = "1"
        '
        'tsbtnTemplates
        '
        Me.tsbtnTemplates.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnTemplates.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnTemplates, "tsbtnTemplates")
        Me.tsbtnTemplates.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.tsbtnTemplates.Name = "tsbtnTemplates"
        Me.tsbtnTemplates.Tag = "1"
        '
        'tsbtnVersions
        '
        Me.tsbtnVersions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnVersions.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnVersions, "tsbtnVersions")
        Me.tsbtnVersions.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.tsbtnVersions.Name = "tsbtnVersions"
        Me.tsbtnVersions.Tag = "1"
        '
        'tsbtnActuals
        '
        Me.tsbtnActuals.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnActuals.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnActuals, "tsbtnActuals")
        Me.tsbtnActuals.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.tsbtnActuals.Name = "tsbtnActuals"
        Me.tsbtnActuals.Tag = "1"
        '
        'tsbtnXLSync
        '
        Me.tsbtnXLSync.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnXLSync.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnXLSync, "tsbtnXLSync")
        Me.tsbtnXLSync.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.tsbtnXLSync.Name = "tsbtnXLSync"
        Me.tsbtnXLSync.Tag = "1"
        '
        'tsbtnFYClose
        '
        Me.tsbtnFYClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnFYClose.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnFYClose, "tsbtnFYClose")
        Me.tsbtnFYClose.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.tsbtnFYClose.Name = "tsbtnFYClose"
        Me.tsbtnFYClose.Tag = "1"
        '
        'tsbtnMasterData
        '
        Me.tsbtnMasterData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnMasterData.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnMasterData, "tsbtnMasterData")
        Me.tsbtnMasterData.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.tsbtnMasterData.Name = "tsbtnMasterData"
        Me.tsbtnMasterData.Tag = "1"
        '
        'tsbtnHelp
        '
        Me.tsbtnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnHelp.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnHelp, "tsbtnHelp")
        Me.tsbtnHelp.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.tsbtnHelp.Name = "tsbtnHelp"
        Me.tsbtnHelp.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnHelp.Padding = New System.Windows.Forms.Padding(3, 0, 5, 0)
        '
        'tsddbtnHelp
        '
        Me.tsddbtnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsddbtnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddbtnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnLineHelpToolStripMenuItem, Me.SupportToolStripMenuItem, Me.ToolStripSeparator12, Me.RegistrationToolStripMenuItem, Me.CheckForUpdateToolStripMenuItem, Me.ToolStripSeparator13, Me.AboutToolStripMenuItem})
        resources.ApplyResources(Me.tsddbtnHelp, "tsddbtnHelp")
        Me.tsddbtnHelp.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.tsddbtnHelp.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.tsddbtnHelp.Name = "tsddbtnHelp"
        Me.tsddbtnHelp.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsddbtnHelp.Padding = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.tsddbtnHelp.ShowDropDownArrow = False
        '
        'OnLineHelpToolStripMenuItem
        '
        resources.ApplyResources(Me.OnLineHelpToolStripMenuItem, "OnLineHelpToolStripMenuItem")
        Me.OnLineHelpToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.OnLineHelpToolStripMenuItem.Name = "OnLineHelpToolStripMenuItem"
        '
        'SupportToolStripMenuItem
        '
        resources.ApplyResources(Me.SupportToolStripMenuItem, "SupportToolStripMenuItem")
        Me.SupportToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'RegistrationToolStripMenuItem
        '
        resources.ApplyResources(Me.RegistrationToolStripMenuItem, "RegistrationToolStripMenuItem")
        Me.RegistrationToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        '
        'CheckForUpdateToolStripMenuItem
        '
        resources.ApplyResources(Me.CheckForUpdateToolStripMenuItem, "CheckForUpdateToolStripMenuItem")
        Me.CheckForUpdateToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'AboutToolStripMenuItem
        '
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        Me.AboutToolStripMenuItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        '
        'tsbtnSettings
        '
        Me.tsbtnSettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSettings.ForeColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.tsbtnSettings, "tsbtnSettings")
        Me.tsbtnSettings.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.tsbtnSettings.Name = "tsbtnSettings"
        Me.tsbtnSettings.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnSettings.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        '
        'InnerSplitContainer
        '
        Me.InnerSplitContainer.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.InnerSplitContainer, "InnerSplitContainer")
        Me.InnerSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.InnerSplitContainer.Name = "InnerSplitContainer"
        '
        'InnerSplitContainer.Panel1
        '
        Me.InnerSplitContainer.Panel1.BackColor = System.Drawing.Color.LightGray
        '
        'InnerSplitContainer.Panel2
        '
        Me.InnerSplitContainer.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.InnerSplitContainer.TabStop = False
        '
        'MainStatusStrip
        '
        Me.MainStatusStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.MainStatusStrip.ContextMenuStrip = Me.ContextMenuStripStatusBar
        Me.MainStatusStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.MainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddbtnPeriod, Me.tsslblBarPeriod, Me.tsddbtnIntegrity, Me.tsslblBarIntegrity, Me.MainStatusLabel, Me.MainProgressBar, Me.tsslblBarStatus})
        resources.ApplyResources(Me.MainStatusStrip, "MainStatusStrip")
        Me.MainStatusStrip.Name = "MainStatusStrip"
        '
        'ContextMenuStripStatusBar
        '
        Me.ContextMenuStripStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRecalculate, Me.ToolStripSeparator5, Me.tsmiShowPeriod})
        Me.ContextMenuStripStatusBar.Name = "ContextMenuStripStatusBar"
        resources.ApplyResources(Me.ContextMenuStripStatusBar, "ContextMenuStripStatusBar")
        '
        'tsmiRecalculate
        '
        Me.tsmiRecalculate.Name = "tsmiRecalculate"
        resources.ApplyResources(Me.tsmiRecalculate, "tsmiRecalculate")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'tsmiShowPeriod
        '
        Me.tsmiShowPeriod.Checked = True
        Me.tsmiShowPeriod.CheckOnClick = True
        Me.tsmiShowPeriod.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiShowPeriod.Name = "tsmiShowPeriod"
        resources.ApplyResources(Me.tsmiShowPeriod, "tsmiShowPeriod")
        '
        'tsddbtnPeriod
        '
        Me.tsddbtnPeriod.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsddbtnPeriod, "tsddbtnPeriod")
        Me.tsddbtnPeriod.Margin = New System.Windows.Forms.Padding(9, 1, 3, 1)
        Me.tsddbtnPeriod.Name = "tsddbtnPeriod"
        Me.tsddbtnPeriod.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsddbtnPeriod.ShowDropDownArrow = False
        '
        'tsslblBarPeriod
        '
        Me.tsslblBarPeriod.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.tsslblBarPeriod.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsslblBarPeriod.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tsslblBarPeriod.Name = "tsslblBarPeriod"
        resources.ApplyResources(Me.tsslblBarPeriod, "tsslblBarPeriod")
        '
        'tsddbtnIntegrity
        '
        resources.ApplyResources(Me.tsddbtnIntegrity, "tsddbtnIntegrity")
        Me.tsddbtnIntegrity.Margin = New System.Windows.Forms.Padding(6, 1, 6, 1)
        Me.tsddbtnIntegrity.Name = "tsddbtnIntegrity"
        Me.tsddbtnIntegrity.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsddbtnIntegrity.ShowDropDownArrow = False
        '
        'tsslblBarIntegrity
        '
        Me.tsslblBarIntegrity.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.tsslblBarIntegrity.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsslblBarIntegrity.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tsslblBarIntegrity.Name = "tsslblBarIntegrity"
        resources.ApplyResources(Me.tsslblBarIntegrity, "tsslblBarIntegrity")
        '
        'MainStatusLabel
        '
        Me.MainStatusLabel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MainStatusLabel.Name = "MainStatusLabel"
        Me.MainStatusLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        resources.ApplyResources(Me.MainStatusLabel, "MainStatusLabel")
        Me.MainStatusLabel.Spring = True
        '
        'MainProgressBar
        '
        Me.MainProgressBar.Margin = New System.Windows.Forms.Padding(12, 2, 12, 2)
        Me.MainProgressBar.Name = "MainProgressBar"
        Me.MainProgressBar.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.MainProgressBar, "MainProgressBar")
        Me.MainProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'tsslblBarStatus
        '
        Me.tsslblBarStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.tsslblBarStatus.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsslblBarStatus.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.tsslblBarStatus.Name = "tsslblBarStatus"
        resources.ApplyResources(Me.tsslblBarStatus, "tsslblBarStatus")
        '
        'MainWindow
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Controls.Add(Me.MainStatusStrip)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "MainWindow"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.PerformLayout()
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        Me.NaviToolStrip.ResumeLayout(False)
        Me.NaviToolStrip.PerformLayout()
        CType(Me.InnerSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InnerSplitContainer.ResumeLayout(False)
        Me.MainStatusStrip.ResumeLayout(False)
        Me.MainStatusStrip.PerformLayout()
        Me.ContextMenuStripStatusBar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents MainStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MainStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MainProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents InnerSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents tsddbtnIntegrity As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsslblBarIntegrity As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsddbtnPeriod As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsslblBarPeriod As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslblBarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenuStripStatusBar As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiRecalculate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiShowPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NaviToolStrip As BizControls.NaviToolStripVer2
    Friend WithEvents tsddbtnFile As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsbtnReports As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnTemplates As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnVersions As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnActuals As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnXLSync As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnFYClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnMasterData As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsddbtnHelp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NewDbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseDbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackupDbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportAndExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlanSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnLineHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnHelp As System.Windows.Forms.ToolStripButton
End Class
