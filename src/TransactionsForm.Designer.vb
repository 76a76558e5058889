<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransactionsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TransactionsForm))
        Dim _DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim _DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim _DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnShowRelatedTr = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnOpenWbk = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnPublishToExcel = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnExit = New System.Windows.Forms.ToolStripButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Descr1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccountID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScenarioID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModuleID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlanID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HistoricalYN = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Side = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnShowRelatedTr, Me.tsbtnOpenWbk, Me.tsbtnPublishToExcel, Me.tsbtnExit})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'tsbtnShowRelatedTr
        '
        resources.ApplyResources(Me.tsbtnShowRelatedTr, "tsbtnShowRelatedTr")
        Me.tsbtnShowRelatedTr.Name = "tsbtnShowRelatedTr"
        '
        'tsbtnOpenWbk
        '
        resources.ApplyResources(Me.tsbtnOpenWbk, "tsbtnOpenWbk")
        Me.tsbtnOpenWbk.Name = "tsbtnOpenWbk"
        '
        'tsbtnPublishToExcel
        '
        resources.ApplyResources(Me.tsbtnPublishToExcel, "tsbtnPublishToExcel")
        Me.tsbtnPublishToExcel.Name = "tsbtnPublishToExcel"
        '
        'tsbtnExit
        '
        Me.tsbtnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnExit, "tsbtnExit")
        Me.tsbtnExit.Name = "tsbtnExit"
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Name = "Label2"
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.DataGridView1, 0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        _DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = _DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        _DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        _DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        _DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!)
        _DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        _DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        _DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        _DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        _DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = _DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Descr1, Me.FSI, Me.AccountID, Me.CentreID, Me.ScenarioID, Me.ModuleID, Me.ModelID, Me.PlanID, Me.HistoricalYN, Me.Side})
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        _DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.NavajoWhite
        _DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridView1.RowsDefaultCellStyle = _DataGridViewCellStyle3
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Descr1
        '
        resources.ApplyResources(Me.Descr1, "Descr1")
        Me.Descr1.Name = "Descr1"
        Me.Descr1.ReadOnly = True
        '
        'FSI
        '
        resources.ApplyResources(Me.FSI, "FSI")
        Me.FSI.Name = "FSI"
        Me.FSI.ReadOnly = True
        '
        'AccountID
        '
        resources.ApplyResources(Me.AccountID, "AccountID")
        Me.AccountID.Name = "AccountID"
        Me.AccountID.ReadOnly = True
        '
        'CentreID
        '
        resources.ApplyResources(Me.CentreID, "CentreID")
        Me.CentreID.Name = "CentreID"
        Me.CentreID.ReadOnly = True
        '
        'ScenarioID
        '
        resources.ApplyResources(Me.ScenarioID, "ScenarioID")
        Me.ScenarioID.Name = "ScenarioID"
        Me.ScenarioID.ReadOnly = True
        '
        'ModuleID
        '
        resources.ApplyResources(Me.ModuleID, "ModuleID")
        Me.ModuleID.Name = "ModuleID"
        Me.ModuleID.ReadOnly = True
        '
        'ModelID
        '
        resources.ApplyResources(Me.ModelID, "ModelID")
        Me.ModelID.Name = "ModelID"
        Me.ModelID.ReadOnly = True
        '
        'PlanID
        '
        resources.ApplyResources(Me.PlanID, "PlanID")
        Me.PlanID.Name = "PlanID"
        Me.PlanID.ReadOnly = True
        '
        'HistoricalYN
        '
        Me.HistoricalYN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.HistoricalYN, "HistoricalYN")
        Me.HistoricalYN.Name = "HistoricalYN"
        Me.HistoricalYN.ReadOnly = True
        Me.HistoricalYN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Side
        '
        resources.ApplyResources(Me.Side, "Side")
        Me.Side.Name = "Side"
        Me.Side.ReadOnly = True
        Me.Side.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'TransactionsForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimizeBox = False
        Me.Name = "TransactionsForm"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnPublishToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnShowRelatedTr As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnOpenWbk As System.Windows.Forms.ToolStripButton
    Friend WithEvents Descr1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccountID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScenarioID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModuleID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModelID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlanID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HistoricalYN As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Side As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
