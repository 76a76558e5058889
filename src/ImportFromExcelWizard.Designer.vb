<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportFromExcelWizard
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportFromExcelWizard))
      Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
      Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
      Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
      Me.GroupBox1 = New System.Windows.Forms.GroupBox()
      Me.ComboBoxLayout = New System.Windows.Forms.ComboBox()
      Me.PanelActuals = New System.Windows.Forms.Panel()
      Me.PanelPeriod = New System.Windows.Forms.Panel()
      Me.NumericUpDownYear = New System.Windows.Forms.NumericUpDown()
      Me.LabelMQ = New System.Windows.Forms.Label()
      Me.NumericUpDownMQ = New System.Windows.Forms.NumericUpDown()
      Me.LabelPeriod = New System.Windows.Forms.Label()
      Me.ComboBoxMultiple = New System.Windows.Forms.ComboBox()
      Me.Label3 = New System.Windows.Forms.Label()
      Me.Label4 = New System.Windows.Forms.Label()
      Me.GroupBox2 = New System.Windows.Forms.GroupBox()
      Me.NumericUpDownHdrRow = New System.Windows.Forms.NumericUpDown()
      Me.Label5 = New System.Windows.Forms.Label()
      Me.tbFilePath = New System.Windows.Forms.TextBox()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.btnOpen = New System.Windows.Forms.Button()
      Me.ComboBoxSheet = New System.Windows.Forms.ComboBox()
      Me.GroupBox3 = New System.Windows.Forms.GroupBox()
      Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
      Me.TableLayoutPanelHost = New System.Windows.Forms.TableLayoutPanel()
      Me.Label6 = New System.Windows.Forms.Label()
      Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
      Me.LabelTitle = New System.Windows.Forms.Label()
      Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
      Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
      Me.btnClose = New System.Windows.Forms.Button()
      Me.btnCancel = New System.Windows.Forms.Button()
      Me.btnImport = New System.Windows.Forms.Button()
      Me.btnPreview = New System.Windows.Forms.Button()
      Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
      Me.ListBoxMessages = New System.Windows.Forms.ListBox()
      Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
      Me.LabelInfo = New System.Windows.Forms.Label()
      Me.TabControl1 = New System.Windows.Forms.TabControl()
      Me.TabPageSettings = New System.Windows.Forms.TabPage()
      Me.TabPagePreview = New System.Windows.Forms.TabPage()
      Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
      Me.dgvPreview = New System.Windows.Forms.DataGridView()
      Me.TabPageIssues = New System.Windows.Forms.TabPage()
      Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
      Me.dgvIssues = New System.Windows.Forms.DataGridView()
      Me.IconColumn = New System.Windows.Forms.DataGridViewImageColumn()
      Me.MsgIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.CellColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.MsgTextColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.ExcelRowColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.ExcelColColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.PreviewRowColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.PreviewColColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
      Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
      CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SplitContainer1.Panel1.SuspendLayout()
      Me.SplitContainer1.Panel2.SuspendLayout()
      Me.SplitContainer1.SuspendLayout()
      Me.TableLayoutPanel2.SuspendLayout()
      Me.GroupBox1.SuspendLayout()
      Me.PanelActuals.SuspendLayout()
      Me.PanelPeriod.SuspendLayout()
      CType(Me.NumericUpDownYear, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.NumericUpDownMQ, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.GroupBox2.SuspendLayout()
      CType(Me.NumericUpDownHdrRow, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.GroupBox3.SuspendLayout()
      Me.TableLayoutPanel5.SuspendLayout()
      Me.TableLayoutPanel1.SuspendLayout()
      Me.TableLayoutPanel4.SuspendLayout()
      Me.FlowLayoutPanel1.SuspendLayout()
      Me.FlowLayoutPanel2.SuspendLayout()
      Me.TabControl1.SuspendLayout()
      Me.TabPageSettings.SuspendLayout()
      Me.TabPagePreview.SuspendLayout()
      Me.TableLayoutPanel3.SuspendLayout()
      CType(Me.dgvPreview, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabPageIssues.SuspendLayout()
      Me.TableLayoutPanel6.SuspendLayout()
      CType(Me.dgvIssues, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'SplitContainer1
      '
      Me.SplitContainer1.BackColor = System.Drawing.Color.White
      resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
      Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
      Me.SplitContainer1.Name = "SplitContainer1"
      '
      'SplitContainer1.Panel1
      '
      Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
      '
      'SplitContainer1.Panel2
      '
      Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox3)
      resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
      Me.SplitContainer1.TabStop = False
      '
      'TableLayoutPanel2
      '
      Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
      resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
      Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 0, 1)
      Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 0, 0)
      Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
      '
      'GroupBox1
      '
      Me.GroupBox1.Controls.Add(Me.ComboBoxLayout)
      Me.GroupBox1.Controls.Add(Me.PanelActuals)
      Me.GroupBox1.Controls.Add(Me.Label4)
      resources.ApplyResources(Me.GroupBox1, "GroupBox1")
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.TabStop = False
      '
      'ComboBoxLayout
      '
      Me.ComboBoxLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.ComboBoxLayout.FormattingEnabled = True
      Me.ComboBoxLayout.Items.AddRange(New Object() {resources.GetString("ComboBoxLayout.Items"), resources.GetString("ComboBoxLayout.Items1"), resources.GetString("ComboBoxLayout.Items2")})
      resources.ApplyResources(Me.ComboBoxLayout, "ComboBoxLayout")
      Me.ComboBoxLayout.Name = "ComboBoxLayout"
      '
      'PanelActuals
      '
      Me.PanelActuals.Controls.Add(Me.PanelPeriod)
      Me.PanelActuals.Controls.Add(Me.ComboBoxMultiple)
      Me.PanelActuals.Controls.Add(Me.Label3)
      resources.ApplyResources(Me.PanelActuals, "PanelActuals")
      Me.PanelActuals.Name = "PanelActuals"
      '
      'PanelPeriod
      '
      Me.PanelPeriod.Controls.Add(Me.NumericUpDownYear)
      Me.PanelPeriod.Controls.Add(Me.LabelMQ)
      Me.PanelPeriod.Controls.Add(Me.NumericUpDownMQ)
      Me.PanelPeriod.Controls.Add(Me.LabelPeriod)
      resources.ApplyResources(Me.PanelPeriod, "PanelPeriod")
      Me.PanelPeriod.Name = "PanelPeriod"
      '
      'NumericUpDownYear
      '
      resources.ApplyResources(Me.NumericUpDownYear, "NumericUpDownYear")
      Me.NumericUpDownYear.Maximum = New Decimal(New Integer() {2999, 0, 0, 0})
      Me.NumericUpDownYear.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
      Me.NumericUpDownYear.Name = "NumericUpDownYear"
      Me.NumericUpDownYear.Value = New Decimal(New Integer() {2000, 0, 0, 0})
      '
      'LabelMQ
      '
      Me.LabelMQ.BackColor = System.Drawing.Color.Transparent
      resources.ApplyResources(Me.LabelMQ, "LabelMQ")
      Me.LabelMQ.Name = "LabelMQ"
      '
      'NumericUpDownMQ
      '
      resources.ApplyResources(Me.NumericUpDownMQ, "NumericUpDownMQ")
      Me.NumericUpDownMQ.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
      Me.NumericUpDownMQ.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
      Me.NumericUpDownMQ.Name = "NumericUpDownMQ"
      Me.NumericUpDownMQ.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'LabelPeriod
      '
      resources.ApplyResources(Me.LabelPeriod, "LabelPeriod")
      Me.LabelPeriod.Name = "LabelPeriod"
      '
      'ComboBoxMultiple
      '
      Me.ComboBoxMultiple.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.ComboBoxMultiple.FormattingEnabled = True
      Me.ComboBoxMultiple.Items.AddRange(New Object() {resources.GetString("ComboBoxMultiple.Items"), resources.GetString("ComboBoxMultiple.Items1"), resources.GetString("ComboBoxMultiple.Items2")})
      resources.ApplyResources(Me.ComboBoxMultiple, "ComboBoxMultiple")
      Me.ComboBoxMultiple.Name = "ComboBoxMultiple"
      '
      'Label3
      '
      resources.ApplyResources(Me.Label3, "Label3")
      Me.Label3.Name = "Label3"
      '
      'Label4
      '
      resources.ApplyResources(Me.Label4, "Label4")
      Me.Label4.Name = "Label4"
      '
      'GroupBox2
      '
      Me.GroupBox2.Controls.Add(Me.NumericUpDownHdrRow)
      Me.GroupBox2.Controls.Add(Me.Label5)
      Me.GroupBox2.Controls.Add(Me.tbFilePath)
      Me.GroupBox2.Controls.Add(Me.Label2)
      Me.GroupBox2.Controls.Add(Me.Label1)
      Me.GroupBox2.Controls.Add(Me.btnOpen)
      Me.GroupBox2.Controls.Add(Me.ComboBoxSheet)
      resources.ApplyResources(Me.GroupBox2, "GroupBox2")
      Me.GroupBox2.Name = "GroupBox2"
      Me.GroupBox2.TabStop = False
      '
      'NumericUpDownHdrRow
      '
      resources.ApplyResources(Me.NumericUpDownHdrRow, "NumericUpDownHdrRow")
      Me.NumericUpDownHdrRow.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
      Me.NumericUpDownHdrRow.Name = "NumericUpDownHdrRow"
      Me.NumericUpDownHdrRow.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'Label5
      '
      resources.ApplyResources(Me.Label5, "Label5")
      Me.Label5.Name = "Label5"
      '
      'tbFilePath
      '
      Me.tbFilePath.BackColor = System.Drawing.Color.White
      Me.tbFilePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      resources.ApplyResources(Me.tbFilePath, "tbFilePath")
      Me.tbFilePath.Name = "tbFilePath"
      Me.tbFilePath.ReadOnly = True
      '
      'Label2
      '
      resources.ApplyResources(Me.Label2, "Label2")
      Me.Label2.Name = "Label2"
      '
      'Label1
      '
      resources.ApplyResources(Me.Label1, "Label1")
      Me.Label1.Name = "Label1"
      '
      'btnOpen
      '
      resources.ApplyResources(Me.btnOpen, "btnOpen")
      Me.btnOpen.Name = "btnOpen"
      Me.btnOpen.UseVisualStyleBackColor = True
      '
      'ComboBoxSheet
      '
      Me.ComboBoxSheet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.ComboBoxSheet.FormattingEnabled = True
      resources.ApplyResources(Me.ComboBoxSheet, "ComboBoxSheet")
      Me.ComboBoxSheet.Name = "ComboBoxSheet"
      '
      'GroupBox3
      '
      Me.GroupBox3.Controls.Add(Me.TableLayoutPanel5)
      resources.ApplyResources(Me.GroupBox3, "GroupBox3")
      Me.GroupBox3.Name = "GroupBox3"
      Me.GroupBox3.TabStop = False
      '
      'TableLayoutPanel5
      '
      resources.ApplyResources(Me.TableLayoutPanel5, "TableLayoutPanel5")
      Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanelHost, 0, 1)
      Me.TableLayoutPanel5.Controls.Add(Me.Label6, 0, 0)
      Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
      '
      'TableLayoutPanelHost
      '
      resources.ApplyResources(Me.TableLayoutPanelHost, "TableLayoutPanelHost")
      Me.TableLayoutPanelHost.Name = "TableLayoutPanelHost"
      '
      'Label6
      '
      resources.ApplyResources(Me.Label6, "Label6")
      Me.Label6.Name = "Label6"
      '
      'TableLayoutPanel1
      '
      resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
      Me.TableLayoutPanel1.Controls.Add(Me.LabelTitle, 0, 0)
      Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 2)
      Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 1)
      Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
      '
      'LabelTitle
      '
      resources.ApplyResources(Me.LabelTitle, "LabelTitle")
      Me.LabelTitle.BackColor = System.Drawing.Color.LightSlateGray
      Me.LabelTitle.ForeColor = System.Drawing.Color.White
      Me.LabelTitle.Name = "LabelTitle"
      '
      'TableLayoutPanel4
      '
      Me.TableLayoutPanel4.BackColor = System.Drawing.SystemColors.Control
      resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
      Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel1, 1, 0)
      Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel2, 0, 0)
      Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
      '
      'FlowLayoutPanel1
      '
      Me.FlowLayoutPanel1.Controls.Add(Me.btnClose)
      Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
      Me.FlowLayoutPanel1.Controls.Add(Me.btnImport)
      Me.FlowLayoutPanel1.Controls.Add(Me.btnPreview)
      resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
      Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
      '
      'btnClose
      '
      Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
      resources.ApplyResources(Me.btnClose, "btnClose")
      Me.btnClose.Name = "btnClose"
      Me.btnClose.UseVisualStyleBackColor = True
      '
      'btnCancel
      '
      Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
      resources.ApplyResources(Me.btnCancel, "btnCancel")
      Me.btnCancel.Name = "btnCancel"
      Me.btnCancel.UseVisualStyleBackColor = True
      '
      'btnImport
      '
      resources.ApplyResources(Me.btnImport, "btnImport")
      Me.btnImport.Name = "btnImport"
      Me.btnImport.UseVisualStyleBackColor = True
      '
      'btnPreview
      '
      resources.ApplyResources(Me.btnPreview, "btnPreview")
      Me.btnPreview.Name = "btnPreview"
      Me.btnPreview.UseVisualStyleBackColor = True
      '
      'FlowLayoutPanel2
      '
      Me.FlowLayoutPanel2.Controls.Add(Me.ListBoxMessages)
      Me.FlowLayoutPanel2.Controls.Add(Me.ProgressBar1)
      Me.FlowLayoutPanel2.Controls.Add(Me.LabelInfo)
      resources.ApplyResources(Me.FlowLayoutPanel2, "FlowLayoutPanel2")
      Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
      '
      'ListBoxMessages
      '
      Me.ListBoxMessages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.ListBoxMessages.FormattingEnabled = True
      resources.ApplyResources(Me.ListBoxMessages, "ListBoxMessages")
      Me.ListBoxMessages.Items.AddRange(New Object() {resources.GetString("ListBoxMessages.Items"), resources.GetString("ListBoxMessages.Items1"), resources.GetString("ListBoxMessages.Items2"), resources.GetString("ListBoxMessages.Items3"), resources.GetString("ListBoxMessages.Items4"), resources.GetString("ListBoxMessages.Items5"), resources.GetString("ListBoxMessages.Items6"), resources.GetString("ListBoxMessages.Items7"), resources.GetString("ListBoxMessages.Items8"), resources.GetString("ListBoxMessages.Items9"), resources.GetString("ListBoxMessages.Items10"), resources.GetString("ListBoxMessages.Items11"), resources.GetString("ListBoxMessages.Items12"), resources.GetString("ListBoxMessages.Items13"), resources.GetString("ListBoxMessages.Items14"), resources.GetString("ListBoxMessages.Items15"), resources.GetString("ListBoxMessages.Items16"), resources.GetString("ListBoxMessages.Items17"), resources.GetString("ListBoxMessages.Items18"), resources.GetString("ListBoxMessages.Items19"), resources.GetString("ListBoxMessages.Items20")})
      Me.ListBoxMessages.Name = "ListBoxMessages"
      '
      'ProgressBar1
      '
      resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
      Me.ProgressBar1.Name = "ProgressBar1"
      '
      'LabelInfo
      '
      Me.LabelInfo.AutoEllipsis = True
      resources.ApplyResources(Me.LabelInfo, "LabelInfo")
      Me.LabelInfo.Name = "LabelInfo"
      '
      'TabControl1
      '
      Me.TabControl1.Controls.Add(Me.TabPageSettings)
      Me.TabControl1.Controls.Add(Me.TabPagePreview)
      Me.TabControl1.Controls.Add(Me.TabPageIssues)
      resources.ApplyResources(Me.TabControl1, "TabControl1")
      Me.TabControl1.HotTrack = True
      Me.TabControl1.Name = "TabControl1"
      Me.TabControl1.SelectedIndex = 0
      '
      'TabPageSettings
      '
      Me.TabPageSettings.Controls.Add(Me.SplitContainer1)
      resources.ApplyResources(Me.TabPageSettings, "TabPageSettings")
      Me.TabPageSettings.Name = "TabPageSettings"
      Me.TabPageSettings.UseVisualStyleBackColor = True
      '
      'TabPagePreview
      '
      Me.TabPagePreview.Controls.Add(Me.TableLayoutPanel3)
      resources.ApplyResources(Me.TabPagePreview, "TabPagePreview")
      Me.TabPagePreview.Name = "TabPagePreview"
      Me.TabPagePreview.UseVisualStyleBackColor = True
      '
      'TableLayoutPanel3
      '
      Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
      resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
      Me.TableLayoutPanel3.Controls.Add(Me.dgvPreview, 0, 0)
      Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
      '
      'dgvPreview
      '
      Me.dgvPreview.AllowUserToAddRows = False
      Me.dgvPreview.AllowUserToDeleteRows = False
      Me.dgvPreview.BackgroundColor = System.Drawing.Color.White
      Me.dgvPreview.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.dgvPreview.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
      Me.dgvPreview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
      DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
      DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
      DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
      DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
      DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvPreview.DefaultCellStyle = DataGridViewCellStyle8
      resources.ApplyResources(Me.dgvPreview, "dgvPreview")
      Me.dgvPreview.GridColor = System.Drawing.Color.Gainsboro
      Me.dgvPreview.MultiSelect = False
      Me.dgvPreview.Name = "dgvPreview"
      Me.dgvPreview.ReadOnly = True
      Me.dgvPreview.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
      DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
      DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
      DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvPreview.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
      Me.dgvPreview.RowHeadersVisible = False
      Me.dgvPreview.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
      Me.dgvPreview.RowTemplate.ReadOnly = True
      Me.dgvPreview.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.dgvPreview.ShowEditingIcon = False
      '
      'TabPageIssues
      '
      Me.TabPageIssues.Controls.Add(Me.TableLayoutPanel6)
      resources.ApplyResources(Me.TabPageIssues, "TabPageIssues")
      Me.TabPageIssues.Name = "TabPageIssues"
      Me.TabPageIssues.UseVisualStyleBackColor = True
      '
      'TableLayoutPanel6
      '
      Me.TableLayoutPanel6.BackColor = System.Drawing.Color.White
      resources.ApplyResources(Me.TableLayoutPanel6, "TableLayoutPanel6")
      Me.TableLayoutPanel6.Controls.Add(Me.dgvIssues, 0, 0)
      Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
      '
      'dgvIssues
      '
      Me.dgvIssues.AllowUserToAddRows = False
      Me.dgvIssues.AllowUserToDeleteRows = False
      Me.dgvIssues.BackgroundColor = System.Drawing.Color.White
      Me.dgvIssues.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.dgvIssues.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
      DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
      DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgvIssues.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
      Me.dgvIssues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
      Me.dgvIssues.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IconColumn, Me.MsgIdColumn, Me.CellColumn, Me.MsgTextColumn, Me.ExcelRowColumn, Me.ExcelColColumn, Me.PreviewRowColumn, Me.PreviewColColumn})
      DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
      DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
      DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
      DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(1)
      DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvIssues.DefaultCellStyle = DataGridViewCellStyle12
      resources.ApplyResources(Me.dgvIssues, "dgvIssues")
      Me.dgvIssues.GridColor = System.Drawing.Color.WhiteSmoke
      Me.dgvIssues.Name = "dgvIssues"
      Me.dgvIssues.ReadOnly = True
      Me.dgvIssues.RowHeadersVisible = False
      '
      'IconColumn
      '
      Me.IconColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
      resources.ApplyResources(Me.IconColumn, "IconColumn")
      Me.IconColumn.Name = "IconColumn"
      Me.IconColumn.ReadOnly = True
      '
      'MsgIdColumn
      '
      Me.MsgIdColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      resources.ApplyResources(Me.MsgIdColumn, "MsgIdColumn")
      Me.MsgIdColumn.Name = "MsgIdColumn"
      Me.MsgIdColumn.ReadOnly = True
      '
      'CellColumn
      '
      Me.CellColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
      DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.CellColumn.DefaultCellStyle = DataGridViewCellStyle11
      resources.ApplyResources(Me.CellColumn, "CellColumn")
      Me.CellColumn.Name = "CellColumn"
      Me.CellColumn.ReadOnly = True
      '
      'MsgTextColumn
      '
      Me.MsgTextColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
      DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
      Me.MsgTextColumn.DefaultCellStyle = DataGridViewCellStyle14
      resources.ApplyResources(Me.MsgTextColumn, "MsgTextColumn")
      Me.MsgTextColumn.Name = "MsgTextColumn"
      Me.MsgTextColumn.ReadOnly = True
      '
      'ExcelRowColumn
      '
      resources.ApplyResources(Me.ExcelRowColumn, "ExcelRowColumn")
      Me.ExcelRowColumn.Name = "ExcelRowColumn"
      Me.ExcelRowColumn.ReadOnly = True
      '
      'ExcelColColumn
      '
      resources.ApplyResources(Me.ExcelColColumn, "ExcelColColumn")
      Me.ExcelColColumn.Name = "ExcelColColumn"
      Me.ExcelColColumn.ReadOnly = True
      '
      'PreviewRowColumn
      '
      resources.ApplyResources(Me.PreviewRowColumn, "PreviewRowColumn")
      Me.PreviewRowColumn.Name = "PreviewRowColumn"
      Me.PreviewRowColumn.ReadOnly = True
      '
      'PreviewColColumn
      '
      resources.ApplyResources(Me.PreviewColColumn, "PreviewColColumn")
      Me.PreviewColColumn.Name = "PreviewColColumn"
      Me.PreviewColColumn.ReadOnly = True
      '
      'OpenFileDialog1
      '
      resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
      '
      'ImportFromExcelWizard
      '
      Me.AcceptButton = Me.btnImport
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
      Me.CancelButton = Me.btnCancel
      resources.ApplyResources(Me, "$this")
      Me.Controls.Add(Me.TableLayoutPanel1)
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "ImportFromExcelWizard"
      Me.ShowIcon = False
      Me.ShowInTaskbar = False
      Me.SplitContainer1.Panel1.ResumeLayout(False)
      Me.SplitContainer1.Panel2.ResumeLayout(False)
      CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.SplitContainer1.ResumeLayout(False)
      Me.TableLayoutPanel2.ResumeLayout(False)
      Me.GroupBox1.ResumeLayout(False)
      Me.GroupBox1.PerformLayout()
      Me.PanelActuals.ResumeLayout(False)
      Me.PanelActuals.PerformLayout()
      Me.PanelPeriod.ResumeLayout(False)
      Me.PanelPeriod.PerformLayout()
      CType(Me.NumericUpDownYear, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.NumericUpDownMQ, System.ComponentModel.ISupportInitialize).EndInit()
      Me.GroupBox2.ResumeLayout(False)
      Me.GroupBox2.PerformLayout()
      CType(Me.NumericUpDownHdrRow, System.ComponentModel.ISupportInitialize).EndInit()
      Me.GroupBox3.ResumeLayout(False)
      Me.TableLayoutPanel5.ResumeLayout(False)
      Me.TableLayoutPanel5.PerformLayout()
      Me.TableLayoutPanel1.ResumeLayout(False)
      Me.TableLayoutPanel1.PerformLayout()
      Me.TableLayoutPanel4.ResumeLayout(False)
      Me.FlowLayoutPanel1.ResumeLayout(False)
      Me.FlowLayoutPanel2.ResumeLayout(False)
      Me.FlowLayoutPanel2.PerformLayout()
      Me.TabControl1.ResumeLayout(False)
      Me.TabPageSettings.ResumeLayout(False)
      Me.TabPagePreview.ResumeLayout(False)
      Me.TableLayoutPanel3.ResumeLayout(False)
      CType(Me.dgvPreview, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabPageIssues.ResumeLayout(False)
      Me.TableLayoutPanel6.ResumeLayout(False)
      CType(Me.dgvIssues, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
   Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
   Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents btnOpen As System.Windows.Forms.Button
   Friend WithEvents ComboBoxSheet As System.Windows.Forms.ComboBox
   Friend WithEvents tbFilePath As System.Windows.Forms.TextBox
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents ComboBoxMultiple As System.Windows.Forms.ComboBox
   Friend WithEvents btnCancel As System.Windows.Forms.Button
   Friend WithEvents btnImport As System.Windows.Forms.Button
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents LabelPeriod As System.Windows.Forms.Label
   Friend WithEvents ComboBoxLayout As System.Windows.Forms.ComboBox
   Friend WithEvents LabelMQ As System.Windows.Forms.Label
   Friend WithEvents NumericUpDownYear As System.Windows.Forms.NumericUpDown
   Friend WithEvents NumericUpDownMQ As System.Windows.Forms.NumericUpDown
   Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
   Friend WithEvents LabelTitle As System.Windows.Forms.Label
   Friend WithEvents LabelInfo As System.Windows.Forms.Label
   Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
   Friend WithEvents PanelActuals As System.Windows.Forms.Panel
   Friend WithEvents PanelPeriod As System.Windows.Forms.Panel
   Friend WithEvents NumericUpDownHdrRow As System.Windows.Forms.NumericUpDown
   Friend WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
   Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
   Friend WithEvents TabPageSettings As System.Windows.Forms.TabPage
   Friend WithEvents TabPagePreview As System.Windows.Forms.TabPage
   Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
   Friend WithEvents dgvPreview As System.Windows.Forms.DataGridView
   Friend WithEvents TabPageIssues As System.Windows.Forms.TabPage
   Friend WithEvents TableLayoutPanelHost As System.Windows.Forms.TableLayoutPanel
   Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
   Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
   Friend WithEvents btnClose As System.Windows.Forms.Button
   Friend WithEvents btnPreview As System.Windows.Forms.Button
   Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
   Friend WithEvents Label6 As System.Windows.Forms.Label
   Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
   Friend WithEvents ListBoxMessages As System.Windows.Forms.ListBox
   Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
   Friend WithEvents dgvIssues As System.Windows.Forms.DataGridView
   Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
   Friend WithEvents IconColumn As System.Windows.Forms.DataGridViewImageColumn
   Friend WithEvents MsgIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents CellColumn As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents MsgTextColumn As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents ExcelRowColumn As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents ExcelColColumn As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents PreviewRowColumn As System.Windows.Forms.DataGridViewTextBoxColumn
   Friend WithEvents PreviewColColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
