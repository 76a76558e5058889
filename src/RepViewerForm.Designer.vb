<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RepViewerForm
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RepViewerForm))
    Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
    Me.SplitContainerStartView = New System.Windows.Forms.SplitContainer()
    Me.SplitContainerViews = New System.Windows.Forms.SplitContainer()
    Me.SplitContainerLeft = New System.Windows.Forms.SplitContainer()
    Me.SplitContainerRight = New System.Windows.Forms.SplitContainer()
    Me.tsbtnStart = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnListPanel = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnTabsPanel = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnOpen = New System.Windows.Forms.ToolStripButton()
    Me.tsSep1 = New System.Windows.Forms.ToolStripSeparator()
    Me.tsbtnNew = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnDuplicate = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnClearAll = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnDelete = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnSaved = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnApply = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.tsbtnExportToExcel = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnParamsShow = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnParamsHide = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnChartsPane = New System.Windows.Forms.ToolStripButton()
    Me.tsbtnSidePanel = New System.Windows.Forms.ToolStripButton()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerMain.Panel2.SuspendLayout()
    Me.SplitContainerMain.SuspendLayout()
    CType(Me.SplitContainerStartView, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerStartView.Panel2.SuspendLayout()
    Me.SplitContainerStartView.SuspendLayout()
    CType(Me.SplitContainerViews, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerViews.Panel1.SuspendLayout()
    Me.SplitContainerViews.Panel2.SuspendLayout()
    Me.SplitContainerViews.SuspendLayout()
    CType(Me.SplitContainerLeft, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerLeft.SuspendLayout()
    CType(Me.SplitContainerRight, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainerRight.SuspendLayout()
    Me.SuspendLayout()
    '
    'SplitContainerMain
    '
    Me.SplitContainerMain.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.SplitContainerMain, "SplitContainerMain")
    Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainerMain.Name = "SplitContainerMain"
    '
    'SplitContainerMain.Panel1
    '
    Me.SplitContainerMain.Panel1.BackColor = System.Drawing.Color.White
    '
    'SplitContainerMain.Panel2
    '
    Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerStartView)
    resources.ApplyResources(Me.SplitContainerMain.Panel2, "SplitContainerMain.Panel2")
    '
    'SplitContainerStartView
    '
    resources.ApplyResources(Me.SplitContainerStartView, "SplitContainerStartView")
    Me.SplitContainerStartView.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainerStartView.Name = "SplitContainerStartView"
    '
    'SplitContainerStartView.Panel1
    '
    Me.SplitContainerStartView.Panel1.BackColor = System.Drawing.Color.Gainsboro
    '
    'SplitContainerStartView.Panel2
    '
    Me.SplitContainerStartView.Panel2.Controls.Add(Me.SplitContainerViews)
    '
    'SplitContainerViews
    '
    Me.SplitContainerViews.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.SplitContainerViews, "SplitContainerViews")
    Me.SplitContainerViews.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainerViews.Name = "SplitContainerViews"
    '
    'SplitContainerViews.Panel1
    '
    Me.SplitContainerViews.Panel1.Controls.Add(Me.SplitContainerLeft)
    '
    'SplitContainerViews.Panel2
    '
    Me.SplitContainerViews.Panel2.Controls.Add(Me.SplitContainerRight)
    Me.SplitContainerViews.TabStop = False
    '
    'SplitContainerLeft
    '
    resources.ApplyResources(Me.SplitContainerLeft, "SplitContainerLeft")
    Me.SplitContainerLeft.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
    Me.SplitContainerLeft.Name = "SplitContainerLeft"
    '
    'SplitContainerLeft.Panel1
    '
    Me.SplitContainerLeft.Panel1.BackColor = System.Drawing.Color.Gainsboro
    '
    'SplitContainerLeft.Panel2
    '
    Me.SplitContainerLeft.Panel2.BackColor = System.Drawing.Color.LightGray
    resources.ApplyResources(Me.SplitContainerLeft.Panel2, "SplitContainerLeft.Panel2")
    Me.SplitContainerLeft.Panel2Collapsed = True
    '
    'SplitContainerRight
    '
    Me.SplitContainerRight.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.SplitContainerRight, "SplitContainerRight")
    Me.SplitContainerRight.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainerRight.Name = "SplitContainerRight"
    '
    'SplitContainerRight.Panel1
    '
    Me.SplitContainerRight.Panel1.BackColor = System.Drawing.Color.Silver
    resources.ApplyResources(Me.SplitContainerRight.Panel1, "SplitContainerRight.Panel1")
    '
    'SplitContainerRight.Panel2
    '
    Me.SplitContainerRight.Panel2.BackColor = System.Drawing.Color.Silver
    resources.ApplyResources(Me.SplitContainerRight.Panel2, "SplitContainerRight.Panel2")
    '
    'tsbtnStart
    '
    Me.tsbtnStart.CheckOnClick = True
    Me.tsbtnStart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    resources.ApplyResources(Me.tsbtnStart, "tsbtnStart")
    Me.tsbtnStart.Margin = New System.Windows.Forms.Padding(0)
    Me.tsbtnStart.Name = "tsbtnStart"
    Me.tsbtnStart.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
    Me.tsbtnStart.Tag = "2"
    '
    'tsbtnListPanel
    '
    Me.tsbtnListPanel.BackColor = System.Drawing.Color.GhostWhite
    Me.tsbtnListPanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    resources.ApplyResources(Me.tsbtnListPanel, "tsbtnListPanel")
    Me.tsbtnListPanel.Name = "tsbtnListPanel"
    Me.tsbtnListPanel.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
    Me.tsbtnListPanel.Tag = "L"
    '
    'tsbtnTabsPanel
    '
    Me.tsbtnTabsPanel.BackColor = System.Drawing.Color.GhostWhite
    Me.tsbtnTabsPanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tsbtnTabsPanel.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
    Me.tsbtnTabsPanel.Name = "tsbtnTabsPanel"
    Me.tsbtnTabsPanel.Padding = New System.Windows.Forms.Padding(12, 0, 12, 0)
    resources.ApplyResources(Me.tsbtnTabsPanel, "tsbtnTabsPanel")
    Me.tsbtnTabsPanel.Tag = "R"
    '
    'tsbtnOpen
    '
    resources.ApplyResources(Me.tsbtnOpen, "tsbtnOpen")
    Me.tsbtnOpen.Margin = New System.Windows.Forms.Padding(12, 1, 0, 2)
    Me.tsbtnOpen.Name = "tsbtnOpen"
    Me.tsbtnOpen.Padding = New System.Windows.Forms.Padding(3, 1, 1, 1)
    '
    'tsSep1
    '
    Me.tsSep1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
    Me.tsSep1.Name = "tsSep1"
    resources.ApplyResources(Me.tsSep1, "tsSep1")
    '
    'tsbtnNew
    '
    resources.ApplyResources(Me.tsbtnNew, "tsbtnNew")
    Me.tsbtnNew.Name = "tsbtnNew"
    Me.tsbtnNew.Padding = New System.Windows.Forms.Padding(3, 1, 1, 1)
    '
    'tsbtnDuplicate
    '
    resources.ApplyResources(Me.tsbtnDuplicate, "tsbtnDuplicate")
    Me.tsbtnDuplicate.Name = "tsbtnDuplicate"
    Me.tsbtnDuplicate.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
    Me.tsbtnDuplicate.Padding = New System.Windows.Forms.Padding(3, 1, 1, 1)
    '
    'tsbtnClearAll
    '
    resources.ApplyResources(Me.tsbtnClearAll, "tsbtnClearAll")
    Me.tsbtnClearAll.Name = "tsbtnClearAll"
    Me.tsbtnClearAll.Padding = New System.Windows.Forms.Padding(3, 1, 1, 1)
    '
    'tsbtnDelete
    '
    resources.ApplyResources(Me.tsbtnDelete, "tsbtnDelete")
    Me.tsbtnDelete.Name = "tsbtnDelete"
    Me.tsbtnDelete.Padding = New System.Windows.Forms.Padding(3, 1, 1, 1)
    '
    'tsbtnSaved
    '
    resources.ApplyResources(Me.tsbtnSaved, "tsbtnSaved")
    Me.tsbtnSaved.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
    Me.tsbtnSaved.Name = "tsbtnSaved"
    Me.tsbtnSaved.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
    '
    'tsbtnApply
    '
    resources.ApplyResources(Me.tsbtnApply, "tsbtnApply")
    Me.tsbtnApply.Name = "tsbtnApply"
    Me.tsbtnApply.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
    '
    'tsbtnExportToExcel
    '
    resources.ApplyResources(Me.tsbtnExportToExcel, "tsbtnExportToExcel")
    Me.tsbtnExportToExcel.Name = "tsbtnExportToExcel"
    Me.tsbtnExportToExcel.Padding = New System.Windows.Forms.Padding(3, 1, 1, 1)
    '
    'tsbtnParamsShow
    '
    Me.tsbtnParamsShow.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.tsbtnParamsShow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    resources.ApplyResources(Me.tsbtnParamsShow, "tsbtnParamsShow")
    Me.tsbtnParamsShow.ForeColor = System.Drawing.Color.White
    Me.tsbtnParamsShow.Name = "tsbtnParamsShow"
    Me.tsbtnParamsShow.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
    '
    'tsbtnParamsHide
    '
    Me.tsbtnParamsHide.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.tsbtnParamsHide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    resources.ApplyResources(Me.tsbtnParamsHide, "tsbtnParamsHide")
    Me.tsbtnParamsHide.ForeColor = System.Drawing.Color.White
    Me.tsbtnParamsHide.Name = "tsbtnParamsHide"
    Me.tsbtnParamsHide.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
    '
    'tsbtnChartsPane
    '
    Me.tsbtnChartsPane.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.tsbtnChartsPane.BackColor = System.Drawing.Color.GhostWhite
    Me.tsbtnChartsPane.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    resources.ApplyResources(Me.tsbtnChartsPane, "tsbtnChartsPane")
    Me.tsbtnChartsPane.Margin = New System.Windows.Forms.Padding(-1, 1, 1, 2)
    Me.tsbtnChartsPane.Name = "tsbtnChartsPane"
    Me.tsbtnChartsPane.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
    Me.tsbtnChartsPane.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
    Me.tsbtnChartsPane.Tag = "R"
    '
    'tsbtnSidePanel
    '
    Me.tsbtnSidePanel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.tsbtnSidePanel.BackColor = System.Drawing.Color.GhostWhite
    Me.tsbtnSidePanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    resources.ApplyResources(Me.tsbtnSidePanel, "tsbtnSidePanel")
    Me.tsbtnSidePanel.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
    Me.tsbtnSidePanel.Name = "tsbtnSidePanel"
    Me.tsbtnSidePanel.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
    Me.tsbtnSidePanel.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
    Me.tsbtnSidePanel.Tag = "L"
    '
    'RepViewerForm
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    resources.ApplyResources(Me, "$this")
    Me.Controls.Add(Me.SplitContainerMain)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
    Me.KeyPreview = True
    Me.Name = "RepViewerForm"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.SplitContainerMain.Panel2.ResumeLayout(False)
    CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerMain.ResumeLayout(False)
    Me.SplitContainerStartView.Panel2.ResumeLayout(False)
    CType(Me.SplitContainerStartView, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerStartView.ResumeLayout(False)
    Me.SplitContainerViews.Panel1.ResumeLayout(False)
    Me.SplitContainerViews.Panel2.ResumeLayout(False)
    CType(Me.SplitContainerViews, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerViews.ResumeLayout(False)
    CType(Me.SplitContainerLeft, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerLeft.ResumeLayout(False)
    CType(Me.SplitContainerRight, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainerRight.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents tsbtnNew As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbtnClearAll As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbtnDuplicate As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbtnSaved As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsSep1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tsbtnApply As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbtnParamsShow As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbtnParamsHide As System.Windows.Forms.ToolStripButton
  Friend WithEvents SplitContainerViews As System.Windows.Forms.SplitContainer
  Friend WithEvents SplitContainerRight As System.Windows.Forms.SplitContainer
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tsbtnExportToExcel As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbtnChartsPane As System.Windows.Forms.ToolStripButton
  Friend WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
  Friend WithEvents tsbtnSidePanel As System.Windows.Forms.ToolStripButton
  Friend WithEvents SplitContainerLeft As System.Windows.Forms.SplitContainer
  Friend WithEvents tsbtnDelete As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbtnOpen As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents tsbtnStart As System.Windows.Forms.ToolStripButton
  Friend WithEvents SplitContainerStartView As System.Windows.Forms.SplitContainer
  Friend WithEvents tsbtnListPanel As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbtnTabsPanel As System.Windows.Forms.ToolStripButton

End Class
