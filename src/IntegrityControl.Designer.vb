<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntegrityControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IntegrityControl))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStripIntegrity = New System.Windows.Forms.ToolStrip()
        Me.tslblTitle = New System.Windows.Forms.ToolStripLabel()
        Me.tsbtnClose = New System.Windows.Forms.ToolStripButton()
        Me.dgvIntegrity = New System.Windows.Forms.DataGridView()
        Me.IssueIdCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IssueTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImgCol = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DescriptionCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModuleCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListBoxMessages = New System.Windows.Forms.ListBox()
        Me.TextBoxModuleNames = New System.Windows.Forms.TextBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStripIntegrity.SuspendLayout()
        CType(Me.dgvIntegrity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.BackColor = System.Drawing.Color.NavajoWhite
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Silver
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStripIntegrity)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvIntegrity)
        '
        'ToolStripIntegrity
        '
        resources.ApplyResources(Me.ToolStripIntegrity, "ToolStripIntegrity")
        Me.ToolStripIntegrity.BackColor = System.Drawing.Color.NavajoWhite
        Me.ToolStripIntegrity.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripIntegrity.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblTitle, Me.tsbtnClose})
        Me.ToolStripIntegrity.Name = "ToolStripIntegrity"
        Me.ToolStripIntegrity.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'tslblTitle
        '
        resources.ApplyResources(Me.tslblTitle, "tslblTitle")
        Me.tslblTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.tslblTitle.Name = "tslblTitle"
        '
        'tsbtnClose
        '
        resources.ApplyResources(Me.tsbtnClose, "tsbtnClose")
        Me.tsbtnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnClose.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbtnClose.Name = "tsbtnClose"
        '
        'dgvIntegrity
        '
        resources.ApplyResources(Me.dgvIntegrity, "dgvIntegrity")
        Me.dgvIntegrity.AllowUserToAddRows = False
        Me.dgvIntegrity.AllowUserToDeleteRows = False
        Me.dgvIntegrity.AllowUserToOrderColumns = True
        Me.dgvIntegrity.BackgroundColor = System.Drawing.Color.White
        Me.dgvIntegrity.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvIntegrity.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvIntegrity.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvIntegrity.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIntegrity.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IssueIdCol, Me.IssueTypeCol, Me.ImgCol, Me.DescriptionCol, Me.ModuleCol})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvIntegrity.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvIntegrity.EnableHeadersVisualStyles = False
        Me.dgvIntegrity.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvIntegrity.MultiSelect = False
        Me.dgvIntegrity.Name = "dgvIntegrity"
        Me.dgvIntegrity.ReadOnly = True
        Me.dgvIntegrity.RowHeadersVisible = False
        Me.dgvIntegrity.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvIntegrity.ShowEditingIcon = False
        '
        'IssueIdCol
        '
        resources.ApplyResources(Me.IssueIdCol, "IssueIdCol")
        Me.IssueIdCol.Name = "IssueIdCol"
        Me.IssueIdCol.ReadOnly = True
        '
        'IssueTypeCol
        '
        resources.ApplyResources(Me.IssueTypeCol, "IssueTypeCol")
        Me.IssueTypeCol.Name = "IssueTypeCol"
        Me.IssueTypeCol.ReadOnly = True
        '
        'ImgCol
        '
        Me.ImgCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        resources.ApplyResources(Me.ImgCol, "ImgCol")
        Me.ImgCol.Name = "ImgCol"
        Me.ImgCol.ReadOnly = True
        '
        'DescriptionCol
        '
        Me.DescriptionCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.DescriptionCol, "DescriptionCol")
        Me.DescriptionCol.Name = "DescriptionCol"
        Me.DescriptionCol.ReadOnly = True
        '
        'ModuleCol
        '
        Me.ModuleCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.ModuleCol, "ModuleCol")
        Me.ModuleCol.Name = "ModuleCol"
        Me.ModuleCol.ReadOnly = True
        '
        'ListBoxMessages
        '
        resources.ApplyResources(Me.ListBoxMessages, "ListBoxMessages")
        Me.ListBoxMessages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBoxMessages.FormattingEnabled = True
        Me.ListBoxMessages.Items.AddRange(New Object() {resources.GetString("ListBoxMessages.Items"), resources.GetString("ListBoxMessages.Items1"), resources.GetString("ListBoxMessages.Items2"), resources.GetString("ListBoxMessages.Items3"), resources.GetString("ListBoxMessages.Items4"), resources.GetString("ListBoxMessages.Items5"), resources.GetString("ListBoxMessages.Items6"), resources.GetString("ListBoxMessages.Items7"), resources.GetString("ListBoxMessages.Items8")})
        Me.ListBoxMessages.Name = "ListBoxMessages"
        '
        'TextBoxModuleNames
        '
        resources.ApplyResources(Me.TextBoxModuleNames, "TextBoxModuleNames")
        Me.TextBoxModuleNames.Name = "TextBoxModuleNames"
        '
        'IntegrityControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TextBoxModuleNames)
        Me.Controls.Add(Me.ListBoxMessages)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "IntegrityControl"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStripIntegrity.ResumeLayout(False)
        Me.ToolStripIntegrity.PerformLayout()
        CType(Me.dgvIntegrity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvIntegrity As System.Windows.Forms.DataGridView
    Friend WithEvents ListBoxMessages As System.Windows.Forms.ListBox
    Friend WithEvents TextBoxModuleNames As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripIntegrity As System.Windows.Forms.ToolStrip
    Friend WithEvents tslblTitle As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbtnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents IssueIdCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IssueTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImgCol As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DescriptionCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModuleCol As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
