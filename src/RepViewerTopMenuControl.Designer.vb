<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RepViewerTopMenuControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RepViewerTopMenuControl))
        Me.RepTabStripControl = New BizControls.TabStripControl()
        Me.MainMenuToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbtnListPanel = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnTabsPanel = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDelView = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDuplicate = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSaveAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnCloseAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDelTab = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnPublishToExcel = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnFullScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnBottomPanel = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSidePanel = New System.Windows.Forms.ToolStripButton()
        Me.MainMenuToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'RepTabStripControl
        '
        Me.RepTabStripControl.BackColor = System.Drawing.Color.White
        Me.RepTabStripControl.BackColorBottom = System.Drawing.Color.WhiteSmoke
        Me.RepTabStripControl.BackColorTop = System.Drawing.Color.White
        resources.ApplyResources(Me.RepTabStripControl, "RepTabStripControl")
        Me.RepTabStripControl.Name = "RepTabStripControl"
        '
        'MainMenuToolStrip
        '
        Me.MainMenuToolStrip.BackColor = System.Drawing.Color.White
        Me.MainMenuToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainMenuToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnListPanel, Me.tsbtnTabsPanel, Me.tsbtnOpen, Me.tsbtnDelView, Me.tsbtnNew, Me.tsbtnDuplicate, Me.tsbtnSave, Me.tsbtnSaveAll, Me.tsbtnCloseAll, Me.tsbtnDelTab, Me.tsbtnPublishToExcel, Me.tsbtnFullScreen, Me.tsbtnBottomPanel, Me.tsbtnSidePanel})
        resources.ApplyResources(Me.MainMenuToolStrip, "MainMenuToolStrip")
        Me.MainMenuToolStrip.Name = "MainMenuToolStrip"
        '
        'tsbtnListPanel
        '
        Me.tsbtnListPanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnListPanel, "tsbtnListPanel")
        Me.tsbtnListPanel.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.tsbtnListPanel.Name = "tsbtnListPanel"
        Me.tsbtnListPanel.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnListPanel.Padding = New System.Windows.Forms.Padding(12, 1, 12, 1)
        Me.tsbtnListPanel.Tag = "L"
        '
        'tsbtnTabsPanel
        '
        Me.tsbtnTabsPanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnTabsPanel, "tsbtnTabsPanel")
        Me.tsbtnTabsPanel.Margin = New System.Windows.Forms.Padding(-1, 1, 12, 2)
        Me.tsbtnTabsPanel.Name = "tsbtnTabsPanel"
        Me.tsbtnTabsPanel.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnTabsPanel.Padding = New System.Windows.Forms.Padding(12, 1, 12, 1)
        Me.tsbtnTabsPanel.Tag = "R"
        '
        'tsbtnOpen
        '
        resources.ApplyResources(Me.tsbtnOpen, "tsbtnOpen")
        Me.tsbtnOpen.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.tsbtnOpen.Name = "tsbtnOpen"
        Me.tsbtnOpen.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnOpen.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnDelView
        '
        resources.ApplyResources(Me.tsbtnDelView, "tsbtnDelView")
        Me.tsbtnDelView.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.tsbtnDelView.Name = "tsbtnDelView"
        Me.tsbtnDelView.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnDelView.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnNew
        '
        resources.ApplyResources(Me.tsbtnNew, "tsbtnNew")
        Me.tsbtnNew.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.tsbtnNew.Name = "tsbtnNew"
        Me.tsbtnNew.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnNew.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnDuplicate
        '
        resources.ApplyResources(Me.tsbtnDuplicate, "tsbtnDuplicate")
        Me.tsbtnDuplicate.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.tsbtnDuplicate.Name = "tsbtnDuplicate"
        Me.tsbtnDuplicate.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnDuplicate.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnSave
        '
        resources.ApplyResources(Me.tsbtnSave, "tsbtnSave")
        Me.tsbtnSave.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.tsbtnSave.Name = "tsbtnSave"
        Me.tsbtnSave.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnSave.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnSaveAll
        '
        resources.ApplyResources(Me.tsbtnSaveAll, "tsbtnSaveAll")
        Me.tsbtnSaveAll.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.tsbtnSaveAll.Name = "tsbtnSaveAll"
        Me.tsbtnSaveAll.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnSaveAll.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnCloseAll
        '
        resources.ApplyResources(Me.tsbtnCloseAll, "tsbtnCloseAll")
        Me.tsbtnCloseAll.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.tsbtnCloseAll.Name = "tsbtnCloseAll"
        Me.tsbtnCloseAll.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnCloseAll.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnDelTab
        '
        resources.ApplyResources(Me.tsbtnDelTab, "tsbtnDelTab")
        Me.tsbtnDelTab.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.tsbtnDelTab.Name = "tsbtnDelTab"
        Me.tsbtnDelTab.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnDelTab.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnPublishToExcel
        '
        resources.ApplyResources(Me.tsbtnPublishToExcel, "tsbtnPublishToExcel")
        Me.tsbtnPublishToExcel.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.tsbtnPublishToExcel.Name = "tsbtnPublishToExcel"
        Me.tsbtnPublishToExcel.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnPublishToExcel.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tsbtnFullScreen
        '
        Me.tsbtnFullScreen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnFullScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnFullScreen, "tsbtnFullScreen")
        Me.tsbtnFullScreen.Margin = New System.Windows.Forms.Padding(-1, 1, 1, 2)
        Me.tsbtnFullScreen.Name = "tsbtnFullScreen"
        Me.tsbtnFullScreen.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnFullScreen.Padding = New System.Windows.Forms.Padding(6, 1, 6, 1)
        Me.tsbtnFullScreen.Tag = "R"
        '
        'tsbtnBottomPanel
        '
        Me.tsbtnBottomPanel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnBottomPanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnBottomPanel, "tsbtnBottomPanel")
        Me.tsbtnBottomPanel.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnBottomPanel.Name = "tsbtnBottomPanel"
        Me.tsbtnBottomPanel.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnBottomPanel.Padding = New System.Windows.Forms.Padding(6, 1, 6, 1)
        Me.tsbtnBottomPanel.Tag = "M"
        '
        'tsbtnSidePanel
        '
        Me.tsbtnSidePanel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnSidePanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnSidePanel, "tsbtnSidePanel")
        Me.tsbtnSidePanel.Margin = New System.Windows.Forms.Padding(12, 1, 0, 2)
        Me.tsbtnSidePanel.Name = "tsbtnSidePanel"
        Me.tsbtnSidePanel.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnSidePanel.Padding = New System.Windows.Forms.Padding(6, 1, 6, 1)
        Me.tsbtnSidePanel.Tag = "L"
        '
        'RepViewerTopMenuControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RepTabStripControl)
        Me.Controls.Add(Me.MainMenuToolStrip)
        Me.Name = "RepViewerTopMenuControl"
        Me.MainMenuToolStrip.ResumeLayout(False)
        Me.MainMenuToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RepTabStripControl As BizControls.TabStripControl
    Friend WithEvents MainMenuToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnListPanel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnTabsPanel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDelView As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDuplicate As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnSaveAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnCloseAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDelTab As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnPublishToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnBottomPanel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnSidePanel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnFullScreen As System.Windows.Forms.ToolStripButton
End Class
