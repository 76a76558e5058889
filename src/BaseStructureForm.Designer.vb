<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BaseStructureForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BaseStructureForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbtnUseModule = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnClear = New System.Windows.Forms.ToolStripButton()
        Me.tsTextBoxFind = New System.Windows.Forms.ToolStripTextBox()
        Me.tsbtnNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnPublishToExcel = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnImportFromExcel = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageAccounts = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView1 = New MonoDataGridView()
        Me.AccountID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccountType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AccountStatusCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccountStatusDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelInfoAccounts = New System.Windows.Forms.Label()
        Me.LabelInfoIconAccounts = New System.Windows.Forms.Label()
        Me.TabPageCentres = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelInfoCentres = New System.Windows.Forms.Label()
        Me.LabelInfoIconCentres = New System.Windows.Forms.Label()
        Me.DataGridView2 = New MonoDataGridView()
        Me.CentreID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreParentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Manager = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BusinessUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreStatusCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreStatusDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageScenarios = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelInfoScenarios = New System.Windows.Forms.Label()
        Me.LabelInfoIconScenarios = New System.Windows.Forms.Label()
        Me.DataGridView3 = New MonoDataGridView()
        Me.ScenarioID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScenarioDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScenarioStatusCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScenarioStatusDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageAccounts.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TabPageCentres.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageScenarios.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnUseModule, Me.ToolStripSeparator1, Me.tsbtnClear, Me.tsTextBoxFind, Me.tsbtnNew, Me.tsbtnDelete, Me.tsbtnPublishToExcel, Me.tsbtnImportFromExcel})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.ShowItemToolTips = False
        '
        'tsbtnUseModule
        '
        Me.tsbtnUseModule.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnUseModule.CheckOnClick = True
        Me.tsbtnUseModule.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnUseModule, "tsbtnUseModule")
        Me.tsbtnUseModule.Margin = New System.Windows.Forms.Padding(3, 1, 1, 2)
        Me.tsbtnUseModule.Name = "tsbtnUseModule"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tsbtnClear
        '
        Me.tsbtnClear.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnClear.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.tsbtnClear, "tsbtnClear")
        Me.tsbtnClear.Name = "tsbtnClear"
        '
        'tsTextBoxFind
        '
        Me.tsTextBoxFind.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.tsTextBoxFind, "tsTextBoxFind")
        Me.tsTextBoxFind.BackColor = System.Drawing.Color.GhostWhite
        Me.tsTextBoxFind.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tsTextBoxFind.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tsTextBoxFind.Name = "tsTextBoxFind"
        Me.tsTextBoxFind.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        '
        'tsbtnNew
        '
        Me.tsbtnNew.Image = My.Resources.Resources.table_add
        resources.ApplyResources(Me.tsbtnNew, "tsbtnNew")
        Me.tsbtnNew.Name = "tsbtnNew"
        '
        'tsbtnDelete
        '
        Me.tsbtnDelete.Image = My.Resources.Resources.cross_16
        resources.ApplyResources(Me.tsbtnDelete, "tsbtnDelete")
        Me.tsbtnDelete.Name = "tsbtnDelete"
        '
        'tsbtnPublishToExcel
        '
        Me.tsbtnPublishToExcel.Image = My.Resources.Resources.excel_small_14
        resources.ApplyResources(Me.tsbtnPublishToExcel, "tsbtnPublishToExcel")
        Me.tsbtnPublishToExcel.Name = "tsbtnPublishToExcel"
        '
        'tsbtnImportFromExcel
        '
        Me.tsbtnImportFromExcel.Image = My.Resources.Resources.excel_table_16
        resources.ApplyResources(Me.tsbtnImportFromExcel, "tsbtnImportFromExcel")
        Me.tsbtnImportFromExcel.Name = "tsbtnImportFromExcel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageAccounts)
        Me.TabControl1.Controls.Add(Me.TabPageCentres)
        Me.TabControl1.Controls.Add(Me.TabPageScenarios)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPageAccounts
        '
        Me.TabPageAccounts.Controls.Add(Me.TableLayoutPanel2)
        resources.ApplyResources(Me.TabPageAccounts, "TabPageAccounts")
        Me.TabPageAccounts.Name = "TabPageAccounts"
        Me.TabPageAccounts.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.DataGridView1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel5, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(1, 2, 1, 2)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AccountID, Me.FSI, Me.Description1, Me.Description2, Me.AccountType, Me.AccountStatusCode, Me.AccountStatusDescription})
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowCellToolTips = False
        '
        'AccountID
        '
        Me.AccountID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.AccountID, "AccountID")
        Me.AccountID.Name = "AccountID"
        '
        'FSI
        '
        Me.FSI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.FSI, "FSI")
        Me.FSI.Name = "FSI"
        '
        'Description1
        '
        resources.ApplyResources(Me.Description1, "Description1")
        Me.Description1.Name = "Description1"
        '
        'Description2
        '
        resources.ApplyResources(Me.Description2, "Description2")
        Me.Description2.Name = "Description2"
        '
        'AccountType
        '
        Me.AccountType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AccountType.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.AccountType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.AccountType, "AccountType")
        Me.AccountType.Name = "AccountType"
        Me.AccountType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AccountType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'AccountStatusCode
        '
        Me.AccountStatusCode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.AccountStatusCode, "AccountStatusCode")
        Me.AccountStatusCode.Name = "AccountStatusCode"
        Me.AccountStatusCode.ReadOnly = True
        '
        'AccountStatusDescription
        '
        Me.AccountStatusDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.AccountStatusDescription, "AccountStatusDescription")
        Me.AccountStatusDescription.Name = "AccountStatusDescription"
        Me.AccountStatusDescription.ReadOnly = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.PapayaWhip
        resources.ApplyResources(Me.TableLayoutPanel5, "TableLayoutPanel5")
        Me.TableLayoutPanel5.Controls.Add(Me.LabelInfoAccounts, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.LabelInfoIconAccounts, 0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        '
        'LabelInfoAccounts
        '
        Me.LabelInfoAccounts.AutoEllipsis = True
        resources.ApplyResources(Me.LabelInfoAccounts, "LabelInfoAccounts")
        Me.LabelInfoAccounts.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelInfoAccounts.Name = "LabelInfoAccounts"
        '
        'LabelInfoIconAccounts
        '
        resources.ApplyResources(Me.LabelInfoIconAccounts, "LabelInfoIconAccounts")
        Me.LabelInfoIconAccounts.Image = My.Resources.Resources.info_16
        Me.LabelInfoIconAccounts.Name = "LabelInfoIconAccounts"
        '
        'TabPageCentres
        '
        Me.TabPageCentres.Controls.Add(Me.TableLayoutPanel3)
        resources.ApplyResources(Me.TabPageCentres, "TabPageCentres")
        Me.TabPageCentres.Name = "TabPageCentres"
        Me.TabPageCentres.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel6, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.DataGridView2, 0, 1)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.PapayaWhip
        resources.ApplyResources(Me.TableLayoutPanel6, "TableLayoutPanel6")
        Me.TableLayoutPanel6.Controls.Add(Me.LabelInfoCentres, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.LabelInfoIconCentres, 0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        '
        'LabelInfoCentres
        '
        Me.LabelInfoCentres.AutoEllipsis = True
        resources.ApplyResources(Me.LabelInfoCentres, "LabelInfoCentres")
        Me.LabelInfoCentres.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelInfoCentres.Name = "LabelInfoCentres"
        '
        'LabelInfoIconCentres
        '
        resources.ApplyResources(Me.LabelInfoIconCentres, "LabelInfoIconCentres")
        Me.LabelInfoIconCentres.Image = My.Resources.Resources.info_16
        Me.LabelInfoIconCentres.Name = "LabelInfoIconCentres"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(1, 2, 1, 2)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CentreID, Me.CentreParentID, Me.CentreDescription, Me.Manager, Me.BusinessUnit, Me.CentreStatusCode, Me.CentreStatusDescription})
        resources.ApplyResources(Me.DataGridView2, "DataGridView2")
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.ShowCellToolTips = False
        '
        'CentreID
        '
        Me.CentreID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.CentreID, "CentreID")
        Me.CentreID.Name = "CentreID"
        '
        'CentreParentID
        '
        Me.CentreParentID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.CentreParentID, "CentreParentID")
        Me.CentreParentID.Name = "CentreParentID"
        '
        'CentreDescription
        '
        resources.ApplyResources(Me.CentreDescription, "CentreDescription")
        Me.CentreDescription.Name = "CentreDescription"
        '
        'Manager
        '
        resources.ApplyResources(Me.Manager, "Manager")
        Me.Manager.Name = "Manager"
        '
        'BusinessUnit
        '
        Me.BusinessUnit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.BusinessUnit, "BusinessUnit")
        Me.BusinessUnit.Name = "BusinessUnit"
        '
        'CentreStatusCode
        '
        Me.CentreStatusCode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.CentreStatusCode, "CentreStatusCode")
        Me.CentreStatusCode.Name = "CentreStatusCode"
        Me.CentreStatusCode.ReadOnly = True
        '
        'CentreStatusDescription
        '
        Me.CentreStatusDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.CentreStatusDescription, "CentreStatusDescription")
        Me.CentreStatusDescription.Name = "CentreStatusDescription"
        Me.CentreStatusDescription.ReadOnly = True
        '
        'TabPageScenarios
        '
        Me.TabPageScenarios.Controls.Add(Me.TableLayoutPanel4)
        resources.ApplyResources(Me.TabPageScenarios, "TabPageScenarios")
        Me.TabPageScenarios.Name = "TabPageScenarios"
        Me.TabPageScenarios.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel7, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.DataGridView3, 0, 1)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.PapayaWhip
        resources.ApplyResources(Me.TableLayoutPanel7, "TableLayoutPanel7")
        Me.TableLayoutPanel7.Controls.Add(Me.LabelInfoScenarios, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.LabelInfoIconScenarios, 0, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        '
        'LabelInfoScenarios
        '
        Me.LabelInfoScenarios.AutoEllipsis = True
        resources.ApplyResources(Me.LabelInfoScenarios, "LabelInfoScenarios")
        Me.LabelInfoScenarios.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelInfoScenarios.Name = "LabelInfoScenarios"
        '
        'LabelInfoIconScenarios
        '
        resources.ApplyResources(Me.LabelInfoIconScenarios, "LabelInfoIconScenarios")
        Me.LabelInfoIconScenarios.Image = My.Resources.Resources.info_16
        Me.LabelInfoIconScenarios.Name = "LabelInfoIconScenarios"
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(1, 2, 1, 2)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ScenarioID, Me.ScenarioDescription, Me.ScenarioStatusCode, Me.ScenarioStatusDescription})
        resources.ApplyResources(Me.DataGridView3, "DataGridView3")
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.ShowCellToolTips = False
        '
        'ScenarioID
        '
        Me.ScenarioID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.ScenarioID, "ScenarioID")
        Me.ScenarioID.Name = "ScenarioID"
        '
        'ScenarioDescription
        '
        resources.ApplyResources(Me.ScenarioDescription, "ScenarioDescription")
        Me.ScenarioDescription.Name = "ScenarioDescription"
        '
        'ScenarioStatusCode
        '
        Me.ScenarioStatusCode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.ScenarioStatusCode, "ScenarioStatusCode")
        Me.ScenarioStatusCode.Name = "ScenarioStatusCode"
        Me.ScenarioStatusCode.ReadOnly = True
        '
        'ScenarioStatusDescription
        '
        Me.ScenarioStatusDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.ScenarioStatusDescription, "ScenarioStatusDescription")
        Me.ScenarioStatusDescription.Name = "ScenarioStatusDescription"
        Me.ScenarioStatusDescription.ReadOnly = True
        '
        'BaseStructureForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "BaseStructureForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageAccounts.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TabPageCentres.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageScenarios.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbtnClear As ToolStripButton
    Friend WithEvents tsTextBoxFind As ToolStripTextBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPageAccounts As TabPage
    Friend WithEvents TabPageCentres As TabPage
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TabPageScenarios As TabPage
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents DataGridView3 As DataGridView
    Friend WithEvents tsbtnNew As ToolStripButton
    Friend WithEvents tsbtnDelete As ToolStripButton
    Friend WithEvents CentreID As DataGridViewTextBoxColumn
    Friend WithEvents CentreParentID As DataGridViewTextBoxColumn
    Friend WithEvents CentreDescription As DataGridViewTextBoxColumn
    Friend WithEvents Manager As DataGridViewTextBoxColumn
    Friend WithEvents BusinessUnit As DataGridViewTextBoxColumn
    Friend WithEvents CentreStatusCode As DataGridViewTextBoxColumn
    Friend WithEvents CentreStatusDescription As DataGridViewTextBoxColumn
    Friend WithEvents ScenarioID As DataGridViewTextBoxColumn
    Friend WithEvents ScenarioDescription As DataGridViewTextBoxColumn
    Friend WithEvents ScenarioStatusCode As DataGridViewTextBoxColumn
    Friend WithEvents ScenarioStatusDescription As DataGridViewTextBoxColumn
    Friend WithEvents AccountID As DataGridViewTextBoxColumn
    Friend WithEvents FSI As DataGridViewTextBoxColumn
    Friend WithEvents Description1 As DataGridViewTextBoxColumn
    Friend WithEvents Description2 As DataGridViewTextBoxColumn
    Friend WithEvents AccountType As DataGridViewComboBoxColumn
    Friend WithEvents AccountStatusCode As DataGridViewTextBoxColumn
    Friend WithEvents AccountStatusDescription As DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbtnUseModule As ToolStripButton
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents LabelInfoAccounts As Label
    Friend WithEvents LabelInfoIconAccounts As Label
    Friend WithEvents TableLayoutPanel6 As TableLayoutPanel
    Friend WithEvents LabelInfoCentres As Label
    Friend WithEvents LabelInfoIconCentres As Label
    Friend WithEvents TableLayoutPanel7 As TableLayoutPanel
    Friend WithEvents LabelInfoScenarios As Label
    Friend WithEvents LabelInfoIconScenarios As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents tsbtnPublishToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnImportFromExcel As System.Windows.Forms.ToolStripButton
End Class
