<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VersionsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VersionsForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnClear = New System.Windows.Forms.ToolStripButton()
        Me.tsTextBoxFind = New System.Windows.Forms.ToolStripTextBox()
        Me.tsbtnNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDelete = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.PlanID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlanName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeSaved = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinYrStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FinYrEnd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlanStartPerDec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PeriodType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PeriodMQEnd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitMultiple = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitCurrency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UseCentresYN = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UseScenariosYN = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UseProjectsYN = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EntityID = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnClear, Me.tsTextBoxFind, Me.tsbtnNew, Me.tsbtnDelete})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.ShowItemToolTips = False
        '
        'tsbtnClear
        '
        Me.tsbtnClear.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnClear.BackColor = System.Drawing.Color.White
        Me.tsbtnClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnClear, "tsbtnClear")
        Me.tsbtnClear.ForeColor = System.Drawing.Color.DimGray
        Me.tsbtnClear.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.tsbtnClear.Name = "tsbtnClear"
        Me.tsbtnClear.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.tsbtnClear.Tag = ""
        '
        'tsTextBoxFind
        '
        Me.tsTextBoxFind.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.tsTextBoxFind, "tsTextBoxFind")
        Me.tsTextBoxFind.BackColor = System.Drawing.Color.GhostWhite
        Me.tsTextBoxFind.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tsTextBoxFind.Margin = New System.Windows.Forms.Padding(3, 2, 0, 2)
        Me.tsTextBoxFind.Name = "tsTextBoxFind"
        Me.tsTextBoxFind.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        '
        'tsbtnNew
        '
        Me.tsbtnNew.Image = Global.SolnoLix.My.Resources.Resources.versions_add_16
        resources.ApplyResources(Me.tsbtnNew, "tsbtnNew")
        Me.tsbtnNew.Name = "tsbtnNew"
        '
        'tsbtnDelete
        '
        Me.tsbtnDelete.Image = Global.SolnoLix.My.Resources.Resources.versions_remove_16
        resources.ApplyResources(Me.tsbtnDelete, "tsbtnDelete")
        Me.tsbtnDelete.Name = "tsbtnDelete"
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
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(1, 2, 1, 2)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PlanID, Me.PlanName, Me.TimeSaved, Me.FinYrStart, Me.FinYrEnd, Me.PlanStartPerDec, Me.PeriodType, Me.PeriodMQEnd, Me.UnitMultiple, Me.UnitCurrency, Me.UseCentresYN, Me.UseScenariosYN, Me.UseProjectsYN, Me.EntityID})
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'PlanID
        '
        Me.PlanID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.PlanID, "PlanID")
        Me.PlanID.Name = "PlanID"
        Me.PlanID.ReadOnly = True
        '
        'PlanName
        '
        Me.PlanName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.PlanName, "PlanName")
        Me.PlanName.Name = "PlanName"
        '
        'TimeSaved
        '
        Me.TimeSaved.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TimeSaved.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.TimeSaved, "TimeSaved")
        Me.TimeSaved.Name = "TimeSaved"
        Me.TimeSaved.ReadOnly = True
        '
        'FinYrStart
        '
        Me.FinYrStart.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FinYrStart.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.FinYrStart, "FinYrStart")
        Me.FinYrStart.Name = "FinYrStart"
        Me.FinYrStart.ReadOnly = True
        '
        'FinYrEnd
        '
        Me.FinYrEnd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FinYrEnd.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.FinYrEnd, "FinYrEnd")
        Me.FinYrEnd.Name = "FinYrEnd"
        Me.FinYrEnd.ReadOnly = True
        '
        'PlanStartPerDec
        '
        Me.PlanStartPerDec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PlanStartPerDec.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.PlanStartPerDec, "PlanStartPerDec")
        Me.PlanStartPerDec.Name = "PlanStartPerDec"
        Me.PlanStartPerDec.ReadOnly = True
        '
        'PeriodType
        '
        Me.PeriodType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PeriodType.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.PeriodType, "PeriodType")
        Me.PeriodType.Name = "PeriodType"
        Me.PeriodType.ReadOnly = True
        '
        'PeriodMQEnd
        '
        Me.PeriodMQEnd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PeriodMQEnd.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.PeriodMQEnd, "PeriodMQEnd")
        Me.PeriodMQEnd.Name = "PeriodMQEnd"
        Me.PeriodMQEnd.ReadOnly = True
        '
        'UnitMultiple
        '
        Me.UnitMultiple.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UnitMultiple.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.UnitMultiple, "UnitMultiple")
        Me.UnitMultiple.Name = "UnitMultiple"
        Me.UnitMultiple.ReadOnly = True
        '
        'UnitCurrency
        '
        Me.UnitCurrency.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UnitCurrency.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.UnitCurrency, "UnitCurrency")
        Me.UnitCurrency.Name = "UnitCurrency"
        Me.UnitCurrency.ReadOnly = True
        '
        'UseCentresYN
        '
        Me.UseCentresYN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.UseCentresYN, "UseCentresYN")
        Me.UseCentresYN.Name = "UseCentresYN"
        Me.UseCentresYN.ReadOnly = True
        Me.UseCentresYN.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'UseScenariosYN
        '
        Me.UseScenariosYN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.UseScenariosYN, "UseScenariosYN")
        Me.UseScenariosYN.Name = "UseScenariosYN"
        Me.UseScenariosYN.ReadOnly = True
        Me.UseScenariosYN.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'UseProjectsYN
        '
        Me.UseProjectsYN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.UseProjectsYN, "UseProjectsYN")
        Me.UseProjectsYN.Name = "UseProjectsYN"
        Me.UseProjectsYN.ReadOnly = True
        Me.UseProjectsYN.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'EntityID
        '
        Me.EntityID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.EntityID, "EntityID")
        Me.EntityID.Name = "EntityID"
        Me.EntityID.ReadOnly = True
        '
        'VersionsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "VersionsForm"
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
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsTextBoxFind As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PlanID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlanName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeSaved As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FinYrStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FinYrEnd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlanStartPerDec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PeriodType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PeriodMQEnd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitMultiple As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitCurrency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UseCentresYN As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UseScenariosYN As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UseProjectsYN As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents EntityID As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
