<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScannerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScannerForm))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ModelIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Use = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ModelID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Folder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Workbook = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sheet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modified = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scanned = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PeriodsCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntriesCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeadersCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErrorCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Available = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStripMain = New System.Windows.Forms.ToolStrip()
        Me.tsbtnNewSheet = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnAddSheets = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnRemoveSheet = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnOpenWbk = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnOpenFolder = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnScanNow = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnUseModule = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnAutoScan = New System.Windows.Forms.ToolStripButton()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel3)
        Me.SplitContainer1.TabStop = False
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.DataGridView1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'DataGridView1
        '
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(1, 2, 1, 2)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ModelIcon, Me.Use, Me.ModelID, Me.Folder, Me.Workbook, Me.Sheet, Me.Modified, Me.Scanned, Me.PeriodsCount, Me.EntriesCount, Me.HeadersCount, Me.ErrorCode, Me.Available, Me.Status})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ModelIcon
        '
        Me.ModelIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = CType(resources.GetObject("DataGridViewCellStyle3.NullValue"), Object)
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.ModelIcon.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.ModelIcon, "ModelIcon")
        Me.ModelIcon.Image = My.Resources.Resources.excel_table_16
        Me.ModelIcon.Name = "ModelIcon"
        Me.ModelIcon.ReadOnly = True
        '
        'Use
        '
        Me.Use.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Use.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.Use, "Use")
        Me.Use.Name = "Use"
        Me.Use.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Use.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ModelID
        '
        resources.ApplyResources(Me.ModelID, "ModelID")
        Me.ModelID.Name = "ModelID"
        Me.ModelID.ReadOnly = True
        '
        'Folder
        '
        resources.ApplyResources(Me.Folder, "Folder")
        Me.Folder.Name = "Folder"
        Me.Folder.ReadOnly = True
        Me.Folder.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Workbook
        '
        resources.ApplyResources(Me.Workbook, "Workbook")
        Me.Workbook.Name = "Workbook"
        Me.Workbook.ReadOnly = True
        Me.Workbook.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Sheet
        '
        resources.ApplyResources(Me.Sheet, "Sheet")
        Me.Sheet.Name = "Sheet"
        Me.Sheet.ReadOnly = True
        Me.Sheet.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Modified
        '
        resources.ApplyResources(Me.Modified, "Modified")
        Me.Modified.Name = "Modified"
        Me.Modified.ReadOnly = True
        Me.Modified.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Scanned
        '
        resources.ApplyResources(Me.Scanned, "Scanned")
        Me.Scanned.Name = "Scanned"
        Me.Scanned.ReadOnly = True
        Me.Scanned.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'PeriodsCount
        '
        resources.ApplyResources(Me.PeriodsCount, "PeriodsCount")
        Me.PeriodsCount.Name = "PeriodsCount"
        Me.PeriodsCount.ReadOnly = True
        Me.PeriodsCount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PeriodsCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'EntriesCount
        '
        resources.ApplyResources(Me.EntriesCount, "EntriesCount")
        Me.EntriesCount.Name = "EntriesCount"
        Me.EntriesCount.ReadOnly = True
        Me.EntriesCount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EntriesCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'HeadersCount
        '
        resources.ApplyResources(Me.HeadersCount, "HeadersCount")
        Me.HeadersCount.Name = "HeadersCount"
        Me.HeadersCount.ReadOnly = True
        Me.HeadersCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ErrorCode
        '
        resources.ApplyResources(Me.ErrorCode, "ErrorCode")
        Me.ErrorCode.Name = "ErrorCode"
        Me.ErrorCode.ReadOnly = True
        '
        'Available
        '
        resources.ApplyResources(Me.Available, "Available")
        Me.Available.Name = "Available"
        Me.Available.ReadOnly = True
        Me.Available.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Status
        '
        Me.Status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        resources.ApplyResources(Me.Status, "Status")
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.DataGridView2, 0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'DataGridView2
        '
        resources.ApplyResources(Me.DataGridView2, "DataGridView2")
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStripMain, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ToolStripMain
        '
        resources.ApplyResources(Me.ToolStripMain, "ToolStripMain")
        Me.ToolStripMain.BackColor = System.Drawing.Color.White
        Me.ToolStripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnNewSheet, Me.tsbtnAddSheets, Me.tsbtnRemoveSheet, Me.ToolStripSeparator1, Me.tsbtnOpenWbk, Me.tsbtnOpenFolder, Me.tsbtnScanNow, Me.tsbtnUseModule, Me.tsbtnAutoScan})
        Me.ToolStripMain.Name = "ToolStripMain"
        Me.ToolStripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'tsbtnNewSheet
        '
        resources.ApplyResources(Me.tsbtnNewSheet, "tsbtnNewSheet")
        Me.tsbtnNewSheet.Name = "tsbtnNewSheet"
        Me.tsbtnNewSheet.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnAddSheets
        '
        resources.ApplyResources(Me.tsbtnAddSheets, "tsbtnAddSheets")
        Me.tsbtnAddSheets.Name = "tsbtnAddSheets"
        Me.tsbtnAddSheets.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnRemoveSheet
        '
        resources.ApplyResources(Me.tsbtnRemoveSheet, "tsbtnRemoveSheet")
        Me.tsbtnRemoveSheet.Name = "tsbtnRemoveSheet"
        Me.tsbtnRemoveSheet.Padding = New System.Windows.Forms.Padding(1)
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'tsbtnOpenWbk
        '
        resources.ApplyResources(Me.tsbtnOpenWbk, "tsbtnOpenWbk")
        Me.tsbtnOpenWbk.Name = "tsbtnOpenWbk"
        Me.tsbtnOpenWbk.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnOpenFolder
        '
        resources.ApplyResources(Me.tsbtnOpenFolder, "tsbtnOpenFolder")
        Me.tsbtnOpenFolder.Name = "tsbtnOpenFolder"
        Me.tsbtnOpenFolder.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnScanNow
        '
        resources.ApplyResources(Me.tsbtnScanNow, "tsbtnScanNow")
        Me.tsbtnScanNow.Name = "tsbtnScanNow"
        '
        'tsbtnUseModule
        '
        resources.ApplyResources(Me.tsbtnUseModule, "tsbtnUseModule")
        Me.tsbtnUseModule.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnUseModule.CheckOnClick = True
        Me.tsbtnUseModule.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnUseModule.Margin = New System.Windows.Forms.Padding(3, 1, 6, 2)
        Me.tsbtnUseModule.Name = "tsbtnUseModule"
        '
        'tsbtnAutoScan
        '
        resources.ApplyResources(Me.tsbtnAutoScan, "tsbtnAutoScan")
        Me.tsbtnAutoScan.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnAutoScan.CheckOnClick = True
        Me.tsbtnAutoScan.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.tsbtnAutoScan.Name = "tsbtnAutoScan"
        '
        'ScannerForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "ScannerForm"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStripMain.ResumeLayout(False)
        Me.ToolStripMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnOpenWbk As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnOpenFolder As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnAddSheets As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnRemoveSheet As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnScanNow As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnAutoScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnUseModule As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnNewSheet As System.Windows.Forms.ToolStripButton
    Friend WithEvents ModelIcon As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Use As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ModelID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Folder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Workbook As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sheet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modified As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Scanned As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PeriodsCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntriesCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HeadersCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErrorCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Available As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
