<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuickSearchPanelControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuickSearchPanelControl))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SearchBoxRenderer1 As BizControls.SearchBoxRenderer = New BizControls.SearchBoxRenderer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.RepViewIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.RepViewDisplayText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RepViewAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RepViewID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RepViewName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RepViewUserGroupID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RepViewType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RepViewSaved = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.RepViewOpen = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OpenButton = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ToolStripCategory = New System.Windows.Forms.ToolStrip()
        Me.tscbCategory = New System.Windows.Forms.ToolStripComboBox()
        Me.tsSearchBox = New BizControls.SearchBoxToolStrip()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripCategory.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.DataGridView1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RepViewIcon, Me.RepViewDisplayText, Me.RepViewAutoID, Me.RepViewID, Me.RepViewName, Me.RepViewUserGroupID, Me.RepViewType, Me.RepViewSaved, Me.RepViewOpen, Me.OpenButton})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 30
        Me.DataGridView1.RowTemplate.ReadOnly = True
        Me.DataGridView1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'RepViewIcon
        '
        Me.RepViewIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = resources.GetObject("DataGridViewCellStyle1.NullValue")
        Me.RepViewIcon.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.RepViewIcon, "RepViewIcon")
        Me.RepViewIcon.Name = "RepViewIcon"
        Me.RepViewIcon.ReadOnly = True
        Me.RepViewIcon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'RepViewDisplayText
        '
        Me.RepViewDisplayText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RepViewDisplayText.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.RepViewDisplayText, "RepViewDisplayText")
        Me.RepViewDisplayText.Name = "RepViewDisplayText"
        Me.RepViewDisplayText.ReadOnly = True
        '
        'RepViewAutoID
        '
        resources.ApplyResources(Me.RepViewAutoID, "RepViewAutoID")
        Me.RepViewAutoID.Name = "RepViewAutoID"
        Me.RepViewAutoID.ReadOnly = True
        '
        'RepViewID
        '
        resources.ApplyResources(Me.RepViewID, "RepViewID")
        Me.RepViewID.Name = "RepViewID"
        Me.RepViewID.ReadOnly = True
        '
        'RepViewName
        '
        resources.ApplyResources(Me.RepViewName, "RepViewName")
        Me.RepViewName.Name = "RepViewName"
        Me.RepViewName.ReadOnly = True
        '
        'RepViewUserGroupID
        '
        resources.ApplyResources(Me.RepViewUserGroupID, "RepViewUserGroupID")
        Me.RepViewUserGroupID.Name = "RepViewUserGroupID"
        Me.RepViewUserGroupID.ReadOnly = True
        '
        'RepViewType
        '
        resources.ApplyResources(Me.RepViewType, "RepViewType")
        Me.RepViewType.Name = "RepViewType"
        Me.RepViewType.ReadOnly = True
        '
        'RepViewSaved
        '
        resources.ApplyResources(Me.RepViewSaved, "RepViewSaved")
        Me.RepViewSaved.Name = "RepViewSaved"
        Me.RepViewSaved.ReadOnly = True
        '
        'RepViewOpen
        '
        resources.ApplyResources(Me.RepViewOpen, "RepViewOpen")
        Me.RepViewOpen.Name = "RepViewOpen"
        Me.RepViewOpen.ReadOnly = True
        '
        'OpenButton
        '
        Me.OpenButton.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(2, 10, 3, 10)
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OpenButton.DefaultCellStyle = DataGridViewCellStyle4
        Me.OpenButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.OpenButton, "OpenButton")
        Me.OpenButton.Name = "OpenButton"
        Me.OpenButton.ReadOnly = True
        Me.OpenButton.Text = ">"
        Me.OpenButton.UseColumnTextForButtonValue = True
        '
        'ToolStripCategory
        '
        Me.ToolStripCategory.BackColor = System.Drawing.Color.White
        Me.ToolStripCategory.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripCategory.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tscbCategory})
        Me.ToolStripCategory.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        resources.ApplyResources(Me.ToolStripCategory, "ToolStripCategory")
        Me.ToolStripCategory.Name = "ToolStripCategory"
        Me.ToolStripCategory.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'tscbCategory
        '
        Me.tscbCategory.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tscbCategory, "tscbCategory")
        Me.tscbCategory.Items.AddRange(New Object() {resources.GetString("tscbCategory.Items")})
        Me.tscbCategory.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.tscbCategory.Name = "tscbCategory"
        Me.tscbCategory.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        '
        'tsSearchBox
        '
        resources.ApplyResources(Me.tsSearchBox, "tsSearchBox")
        Me.tsSearchBox.BackColor = System.Drawing.Color.White
        Me.tsSearchBox.CanOverflow = False
        Me.tsSearchBox.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        SearchBoxRenderer1.BackColorSearchBox = System.Drawing.Color.White
        SearchBoxRenderer1.BorderColor = System.Drawing.Color.DarkGray
        SearchBoxRenderer1.BorderHighlightColor = System.Drawing.Color.Orange
        SearchBoxRenderer1.CornerRounding = 2
        SearchBoxRenderer1.RoundedEdges = False
        SearchBoxRenderer1.StateSel = False
        Me.tsSearchBox.MyRenderer = SearchBoxRenderer1
        Me.tsSearchBox.Name = "tsSearchBox"
        Me.tsSearchBox.PromptTxt = "Search for reports..."
        '
        'QuickSearchPanelControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.tsSearchBox)
        Me.Controls.Add(Me.ToolStripCategory)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "QuickSearchPanelControl"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripCategory.ResumeLayout(False)
        Me.ToolStripCategory.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents RepViewIcon As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents RepViewDisplayText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RepViewAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RepViewID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RepViewName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RepViewUserGroupID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RepViewType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RepViewSaved As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents RepViewOpen As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OpenButton As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ToolStripCategory As System.Windows.Forms.ToolStrip
    Friend WithEvents tscbCategory As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsSearchBox As BizControls.SearchBoxToolStrip
End Class
