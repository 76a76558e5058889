<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AssumptionSheetWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AssumptionSheetWizard))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SearchBoxRenderer1 As BizControls.SearchBoxRenderer = New BizControls.SearchBoxRenderer()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SearchBoxRenderer2 As BizControls.SearchBoxRenderer = New BizControls.SearchBoxRenderer()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SearchBoxRenderer3 As BizControls.SearchBoxRenderer = New BizControls.SearchBoxRenderer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgvPreview = New System.Windows.Forms.DataGridView()
        Me.AccountID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccountDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostCentreID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostCentreDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScenarioID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScenarioDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TrSide = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TrDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageAcct = New System.Windows.Forms.TabPage()
        Me.tsAcct = New System.Windows.Forms.ToolStrip()
        Me.tsbtnAddAllAcct = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDescrAcct = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnCommAcct = New System.Windows.Forms.ToolStripButton()
        Me.dgvAcct = New System.Windows.Forms.DataGridView()
        Me.AcctID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AcctFSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AcctDescr1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AcctDescr2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AcctType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AcctButtonAdd = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SearchBoxToolStripAcct = New BizControls.SearchBoxToolStrip()
        Me.TabPageCC = New System.Windows.Forms.TabPage()
        Me.tsCC = New System.Windows.Forms.ToolStrip()
        Me.tsbtnAddAllCC = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDescrCC = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnCommCC = New System.Windows.Forms.ToolStripButton()
        Me.dgvCC = New System.Windows.Forms.DataGridView()
        Me.CentreID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreParentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreManager = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreBusinessUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CentreButtonAdd = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SearchBoxToolStripCC = New BizControls.SearchBoxToolStrip()
        Me.TabPageScen = New System.Windows.Forms.TabPage()
        Me.tsScen = New System.Windows.Forms.ToolStrip()
        Me.tsbtnScenIDAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnAddAllScen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDescrScen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnCommScen = New System.Windows.Forms.ToolStripButton()
        Me.dgvScen = New System.Windows.Forms.DataGridView()
        Me.ScenID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScenDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScenButtonAdd = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SearchBoxToolStripScen = New BizControls.SearchBoxToolStrip()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStripMainMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbtnBrowse = New System.Windows.Forms.ToolStripButton()
        Me.tslblSheet = New System.Windows.Forms.ToolStripLabel()
        Me.tscbSheet = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslblOrigin = New System.Windows.Forms.ToolStripLabel()
        Me.tstbOrigin = New System.Windows.Forms.ToolStripTextBox()
        Me.tsbtnGrid = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnClearRows = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslblFromYr = New System.Windows.Forms.ToolStripLabel()
        Me.tscbFromYr = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblToYr = New System.Windows.Forms.ToolStripLabel()
        Me.tscbToYr = New System.Windows.Forms.ToolStripComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblInfoOpen = New System.Windows.Forms.Label()
        Me.CheckBoxClose = New System.Windows.Forms.CheckBox()
        Me.CheckBoxOpen = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRegister = New System.Windows.Forms.CheckBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsslblFilePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CreateFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgvPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageAcct.SuspendLayout()
        Me.tsAcct.SuspendLayout()
        CType(Me.dgvAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCC.SuspendLayout()
        Me.tsCC.SuspendLayout()
        CType(Me.dgvCC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageScen.SuspendLayout()
        Me.tsScen.SuspendLayout()
        CType(Me.dgvScen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStripMainMenu.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel3)
        Me.SplitContainer1.TabStop = False
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.dgvPreview, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'dgvPreview
        '
        Me.dgvPreview.AllowUserToAddRows = False
        Me.dgvPreview.AllowUserToDeleteRows = False
        Me.dgvPreview.AllowUserToOrderColumns = True
        Me.dgvPreview.AllowUserToResizeRows = False
        Me.dgvPreview.BackgroundColor = System.Drawing.Color.White
        Me.dgvPreview.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPreview.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(1)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPreview.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPreview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPreview.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AccountID, Me.AccountDescr, Me.CostCentreID, Me.CostCentreDescr, Me.ScenarioID, Me.ScenarioDescr, Me.TrSide, Me.TrDescr})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPreview.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.dgvPreview, "dgvPreview")
        Me.dgvPreview.EnableHeadersVisualStyles = False
        Me.dgvPreview.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvPreview.Name = "dgvPreview"
        Me.dgvPreview.ReadOnly = True
        Me.dgvPreview.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvPreview.RowHeadersVisible = False
        Me.dgvPreview.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dgvPreview.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'AccountID
        '
        resources.ApplyResources(Me.AccountID, "AccountID")
        Me.AccountID.Name = "AccountID"
        Me.AccountID.ReadOnly = True
        '
        'AccountDescr
        '
        resources.ApplyResources(Me.AccountDescr, "AccountDescr")
        Me.AccountDescr.Name = "AccountDescr"
        Me.AccountDescr.ReadOnly = True
        '
        'CostCentreID
        '
        resources.ApplyResources(Me.CostCentreID, "CostCentreID")
        Me.CostCentreID.Name = "CostCentreID"
        Me.CostCentreID.ReadOnly = True
        '
        'CostCentreDescr
        '
        resources.ApplyResources(Me.CostCentreDescr, "CostCentreDescr")
        Me.CostCentreDescr.Name = "CostCentreDescr"
        Me.CostCentreDescr.ReadOnly = True
        '
        'ScenarioID
        '
        resources.ApplyResources(Me.ScenarioID, "ScenarioID")
        Me.ScenarioID.Name = "ScenarioID"
        Me.ScenarioID.ReadOnly = True
        '
        'ScenarioDescr
        '
        resources.ApplyResources(Me.ScenarioDescr, "ScenarioDescr")
        Me.ScenarioDescr.Name = "ScenarioDescr"
        Me.ScenarioDescr.ReadOnly = True
        '
        'TrSide
        '
        resources.ApplyResources(Me.TrSide, "TrSide")
        Me.TrSide.Name = "TrSide"
        Me.TrSide.ReadOnly = True
        '
        'TrDescr
        '
        resources.ApplyResources(Me.TrDescr, "TrDescr")
        Me.TrDescr.Name = "TrDescr"
        Me.TrDescr.ReadOnly = True
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.TabControl1, 0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageAcct)
        Me.TabControl1.Controls.Add(Me.TabPageCC)
        Me.TabControl1.Controls.Add(Me.TabPageScen)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPageAcct
        '
        Me.TabPageAcct.Controls.Add(Me.tsAcct)
        Me.TabPageAcct.Controls.Add(Me.dgvAcct)
        Me.TabPageAcct.Controls.Add(Me.SearchBoxToolStripAcct)
        resources.ApplyResources(Me.TabPageAcct, "TabPageAcct")
        Me.TabPageAcct.Name = "TabPageAcct"
        Me.TabPageAcct.UseVisualStyleBackColor = True
        '
        'tsAcct
        '
        resources.ApplyResources(Me.tsAcct, "tsAcct")
        Me.tsAcct.CanOverflow = False
        Me.tsAcct.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsAcct.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddAllAcct, Me.tsbtnDescrAcct, Me.tsbtnCommAcct})
        Me.tsAcct.Name = "tsAcct"
        '
        'tsbtnAddAllAcct
        '
        Me.tsbtnAddAllAcct.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnAddAllAcct.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnAddAllAcct, "tsbtnAddAllAcct")
        Me.tsbtnAddAllAcct.Name = "tsbtnAddAllAcct"
        Me.tsbtnAddAllAcct.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnAddAllAcct.Tag = "L"
        '
        'tsbtnDescrAcct
        '
        Me.tsbtnDescrAcct.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnDescrAcct.Checked = True
        Me.tsbtnDescrAcct.CheckOnClick = True
        Me.tsbtnDescrAcct.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtnDescrAcct.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnDescrAcct, "tsbtnDescrAcct")
        Me.tsbtnDescrAcct.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnDescrAcct.Name = "tsbtnDescrAcct"
        Me.tsbtnDescrAcct.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnDescrAcct.Tag = "M"
        '
        'tsbtnCommAcct
        '
        Me.tsbtnCommAcct.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnCommAcct.CheckOnClick = True
        Me.tsbtnCommAcct.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnCommAcct, "tsbtnCommAcct")
        Me.tsbtnCommAcct.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnCommAcct.Name = "tsbtnCommAcct"
        Me.tsbtnCommAcct.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnCommAcct.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnCommAcct.Tag = "R"
        '
        'dgvAcct
        '
        Me.dgvAcct.AllowUserToAddRows = False
        Me.dgvAcct.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.dgvAcct, "dgvAcct")
        Me.dgvAcct.BackgroundColor = System.Drawing.Color.White
        Me.dgvAcct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAcct.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAcct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAcct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAcct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AcctID, Me.AcctFSI, Me.AcctDescr1, Me.AcctDescr2, Me.AcctType, Me.AcctButtonAdd})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.PapayaWhip
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAcct.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAcct.EnableHeadersVisualStyles = False
        Me.dgvAcct.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvAcct.MultiSelect = False
        Me.dgvAcct.Name = "dgvAcct"
        Me.dgvAcct.ReadOnly = True
        Me.dgvAcct.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAcct.RowHeadersVisible = False
        Me.dgvAcct.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAcct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAcct.TabStop = False
        '
        'AcctID
        '
        Me.AcctID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AcctID.Frozen = True
        resources.ApplyResources(Me.AcctID, "AcctID")
        Me.AcctID.Name = "AcctID"
        Me.AcctID.ReadOnly = True
        '
        'AcctFSI
        '
        Me.AcctFSI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AcctFSI.Frozen = True
        resources.ApplyResources(Me.AcctFSI, "AcctFSI")
        Me.AcctFSI.Name = "AcctFSI"
        Me.AcctFSI.ReadOnly = True
        '
        'AcctDescr1
        '
        Me.AcctDescr1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.AcctDescr1, "AcctDescr1")
        Me.AcctDescr1.Name = "AcctDescr1"
        Me.AcctDescr1.ReadOnly = True
        '
        'AcctDescr2
        '
        resources.ApplyResources(Me.AcctDescr2, "AcctDescr2")
        Me.AcctDescr2.Name = "AcctDescr2"
        Me.AcctDescr2.ReadOnly = True
        '
        'AcctType
        '
        Me.AcctType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.AcctType, "AcctType")
        Me.AcctType.Name = "AcctType"
        Me.AcctType.ReadOnly = True
        '
        'AcctButtonAdd
        '
        Me.AcctButtonAdd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.AcctButtonAdd, "AcctButtonAdd")
        Me.AcctButtonAdd.Name = "AcctButtonAdd"
        Me.AcctButtonAdd.ReadOnly = True
        Me.AcctButtonAdd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'SearchBoxToolStripAcct
        '
        resources.ApplyResources(Me.SearchBoxToolStripAcct, "SearchBoxToolStripAcct")
        Me.SearchBoxToolStripAcct.BackColor = System.Drawing.Color.White
        Me.SearchBoxToolStripAcct.CanOverflow = False
        Me.SearchBoxToolStripAcct.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        SearchBoxRenderer1.BackColorSearchBox = System.Drawing.Color.White
        SearchBoxRenderer1.BorderColor = System.Drawing.Color.DarkGray
        SearchBoxRenderer1.BorderHighlightColor = System.Drawing.Color.Orange
        SearchBoxRenderer1.CornerRounding = 2
        SearchBoxRenderer1.RoundedEdges = False
        SearchBoxRenderer1.StateSel = False
        Me.SearchBoxToolStripAcct.MyRenderer = SearchBoxRenderer1
        Me.SearchBoxToolStripAcct.Name = "SearchBoxToolStripAcct"
        Me.SearchBoxToolStripAcct.PromptTxt = "Search for Accounts"
        '
        'TabPageCC
        '
        Me.TabPageCC.Controls.Add(Me.tsCC)
        Me.TabPageCC.Controls.Add(Me.dgvCC)
        Me.TabPageCC.Controls.Add(Me.SearchBoxToolStripCC)
        resources.ApplyResources(Me.TabPageCC, "TabPageCC")
        Me.TabPageCC.Name = "TabPageCC"
        Me.TabPageCC.UseVisualStyleBackColor = True
        '
        'tsCC
        '
        resources.ApplyResources(Me.tsCC, "tsCC")
        Me.tsCC.CanOverflow = False
        Me.tsCC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddAllCC, Me.tsbtnDescrCC, Me.tsbtnCommCC})
        Me.tsCC.Name = "tsCC"
        '
        'tsbtnAddAllCC
        '
        Me.tsbtnAddAllCC.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnAddAllCC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnAddAllCC, "tsbtnAddAllCC")
        Me.tsbtnAddAllCC.Name = "tsbtnAddAllCC"
        Me.tsbtnAddAllCC.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnAddAllCC.Tag = "L"
        '
        'tsbtnDescrCC
        '
        Me.tsbtnDescrCC.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnDescrCC.Checked = True
        Me.tsbtnDescrCC.CheckOnClick = True
        Me.tsbtnDescrCC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtnDescrCC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnDescrCC, "tsbtnDescrCC")
        Me.tsbtnDescrCC.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnDescrCC.Name = "tsbtnDescrCC"
        Me.tsbtnDescrCC.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnDescrCC.Tag = "M"
        '
        'tsbtnCommCC
        '
        Me.tsbtnCommCC.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnCommCC.CheckOnClick = True
        Me.tsbtnCommCC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnCommCC, "tsbtnCommCC")
        Me.tsbtnCommCC.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnCommCC.Name = "tsbtnCommCC"
        Me.tsbtnCommCC.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnCommCC.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnCommCC.Tag = "R"
        '
        'dgvCC
        '
        Me.dgvCC.AllowUserToAddRows = False
        Me.dgvCC.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.dgvCC, "dgvCC")
        Me.dgvCC.BackgroundColor = System.Drawing.Color.White
        Me.dgvCC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCC.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvCC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CentreID, Me.CentreParentID, Me.CentreDescr, Me.CentreManager, Me.CentreBusinessUnit, Me.CentreButtonAdd})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.PapayaWhip
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCC.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvCC.EnableHeadersVisualStyles = False
        Me.dgvCC.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvCC.MultiSelect = False
        Me.dgvCC.Name = "dgvCC"
        Me.dgvCC.ReadOnly = True
        Me.dgvCC.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvCC.RowHeadersVisible = False
        Me.dgvCC.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCC.TabStop = False
        '
        'CentreID
        '
        Me.CentreID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.CentreID, "CentreID")
        Me.CentreID.Name = "CentreID"
        Me.CentreID.ReadOnly = True
        '
        'CentreParentID
        '
        Me.CentreParentID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.CentreParentID, "CentreParentID")
        Me.CentreParentID.Name = "CentreParentID"
        Me.CentreParentID.ReadOnly = True
        '
        'CentreDescr
        '
        Me.CentreDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.CentreDescr, "CentreDescr")
        Me.CentreDescr.Name = "CentreDescr"
        Me.CentreDescr.ReadOnly = True
        '
        'CentreManager
        '
        resources.ApplyResources(Me.CentreManager, "CentreManager")
        Me.CentreManager.Name = "CentreManager"
        Me.CentreManager.ReadOnly = True
        '
        'CentreBusinessUnit
        '
        resources.ApplyResources(Me.CentreBusinessUnit, "CentreBusinessUnit")
        Me.CentreBusinessUnit.Name = "CentreBusinessUnit"
        Me.CentreBusinessUnit.ReadOnly = True
        '
        'CentreButtonAdd
        '
        Me.CentreButtonAdd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.CentreButtonAdd, "CentreButtonAdd")
        Me.CentreButtonAdd.Name = "CentreButtonAdd"
        Me.CentreButtonAdd.ReadOnly = True
        Me.CentreButtonAdd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'SearchBoxToolStripCC
        '
        resources.ApplyResources(Me.SearchBoxToolStripCC, "SearchBoxToolStripCC")
        Me.SearchBoxToolStripCC.BackColor = System.Drawing.Color.White
        Me.SearchBoxToolStripCC.CanOverflow = False
        Me.SearchBoxToolStripCC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        SearchBoxRenderer2.BackColorSearchBox = System.Drawing.Color.White
        SearchBoxRenderer2.BorderColor = System.Drawing.Color.DarkGray
        SearchBoxRenderer2.BorderHighlightColor = System.Drawing.Color.Orange
        SearchBoxRenderer2.CornerRounding = 2
        SearchBoxRenderer2.RoundedEdges = False
        SearchBoxRenderer2.StateSel = False
        Me.SearchBoxToolStripCC.MyRenderer = SearchBoxRenderer2
        Me.SearchBoxToolStripCC.Name = "SearchBoxToolStripCC"
        Me.SearchBoxToolStripCC.PromptTxt = "Search for Cost Centres"
        '
        'TabPageScen
        '
        Me.TabPageScen.Controls.Add(Me.tsScen)
        Me.TabPageScen.Controls.Add(Me.dgvScen)
        Me.TabPageScen.Controls.Add(Me.SearchBoxToolStripScen)
        resources.ApplyResources(Me.TabPageScen, "TabPageScen")
        Me.TabPageScen.Name = "TabPageScen"
        Me.TabPageScen.UseVisualStyleBackColor = True
        '
        'tsScen
        '
        resources.ApplyResources(Me.tsScen, "tsScen")
        Me.tsScen.CanOverflow = False
        Me.tsScen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsScen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnScenIDAll, Me.tsbtnAddAllScen, Me.tsbtnDescrScen, Me.tsbtnCommScen})
        Me.tsScen.Name = "tsScen"
        '
        'tsbtnScenIDAll
        '
        resources.ApplyResources(Me.tsbtnScenIDAll, "tsbtnScenIDAll")
        Me.tsbtnScenIDAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnScenIDAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnScenIDAll.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.tsbtnScenIDAll.Name = "tsbtnScenIDAll"
        Me.tsbtnScenIDAll.Tag = "L"
        '
        'tsbtnAddAllScen
        '
        Me.tsbtnAddAllScen.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnAddAllScen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnAddAllScen, "tsbtnAddAllScen")
        Me.tsbtnAddAllScen.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnAddAllScen.Name = "tsbtnAddAllScen"
        Me.tsbtnAddAllScen.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnAddAllScen.Tag = "M"
        '
        'tsbtnDescrScen
        '
        Me.tsbtnDescrScen.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnDescrScen.Checked = True
        Me.tsbtnDescrScen.CheckOnClick = True
        Me.tsbtnDescrScen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtnDescrScen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnDescrScen, "tsbtnDescrScen")
        Me.tsbtnDescrScen.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnDescrScen.Name = "tsbtnDescrScen"
        Me.tsbtnDescrScen.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnDescrScen.Tag = "M"
        '
        'tsbtnCommScen
        '
        Me.tsbtnCommScen.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnCommScen.CheckOnClick = True
        Me.tsbtnCommScen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnCommScen, "tsbtnCommScen")
        Me.tsbtnCommScen.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnCommScen.Name = "tsbtnCommScen"
        Me.tsbtnCommScen.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnCommScen.Padding = New System.Windows.Forms.Padding(1)
        Me.tsbtnCommScen.Tag = "R"
        '
        'dgvScen
        '
        Me.dgvScen.AllowUserToAddRows = False
        Me.dgvScen.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.dgvScen, "dgvScen")
        Me.dgvScen.BackgroundColor = System.Drawing.Color.White
        Me.dgvScen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvScen.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvScen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvScen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvScen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ScenID, Me.ScenDescr, Me.ScenButtonAdd})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.PapayaWhip
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvScen.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvScen.EnableHeadersVisualStyles = False
        Me.dgvScen.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvScen.MultiSelect = False
        Me.dgvScen.Name = "dgvScen"
        Me.dgvScen.ReadOnly = True
        Me.dgvScen.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvScen.RowHeadersVisible = False
        Me.dgvScen.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvScen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvScen.TabStop = False
        '
        'ScenID
        '
        Me.ScenID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        resources.ApplyResources(Me.ScenID, "ScenID")
        Me.ScenID.Name = "ScenID"
        Me.ScenID.ReadOnly = True
        '
        'ScenDescr
        '
        Me.ScenDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.ScenDescr, "ScenDescr")
        Me.ScenDescr.Name = "ScenDescr"
        Me.ScenDescr.ReadOnly = True
        '
        'ScenButtonAdd
        '
        Me.ScenButtonAdd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        resources.ApplyResources(Me.ScenButtonAdd, "ScenButtonAdd")
        Me.ScenButtonAdd.Name = "ScenButtonAdd"
        Me.ScenButtonAdd.ReadOnly = True
        Me.ScenButtonAdd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'SearchBoxToolStripScen
        '
        resources.ApplyResources(Me.SearchBoxToolStripScen, "SearchBoxToolStripScen")
        Me.SearchBoxToolStripScen.BackColor = System.Drawing.Color.White
        Me.SearchBoxToolStripScen.CanOverflow = False
        Me.SearchBoxToolStripScen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        SearchBoxRenderer3.BackColorSearchBox = System.Drawing.Color.White
        SearchBoxRenderer3.BorderColor = System.Drawing.Color.DarkGray
        SearchBoxRenderer3.BorderHighlightColor = System.Drawing.Color.Orange
        SearchBoxRenderer3.CornerRounding = 2
        SearchBoxRenderer3.RoundedEdges = False
        SearchBoxRenderer3.StateSel = False
        Me.SearchBoxToolStripScen.MyRenderer = SearchBoxRenderer3
        Me.SearchBoxToolStripScen.Name = "SearchBoxToolStripScen"
        Me.SearchBoxToolStripScen.PromptTxt = "Search for Scenarios"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStripMainMenu, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ToolStripMainMenu
        '
        Me.ToolStripMainMenu.BackColor = System.Drawing.Color.White
        Me.ToolStripMainMenu.CanOverflow = False
        Me.ToolStripMainMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnBrowse, Me.tslblSheet, Me.tscbSheet, Me.ToolStripSeparator1, Me.tslblOrigin, Me.tstbOrigin, Me.tsbtnGrid, Me.tsbtnClearRows, Me.ToolStripSeparator2, Me.tslblFromYr, Me.tscbFromYr, Me.tslblToYr, Me.tscbToYr})
        resources.ApplyResources(Me.ToolStripMainMenu, "ToolStripMainMenu")
        Me.ToolStripMainMenu.Name = "ToolStripMainMenu"
        '
        'tsbtnBrowse
        '
        Me.tsbtnBrowse.BackColor = System.Drawing.Color.GhostWhite
        resources.ApplyResources(Me.tsbtnBrowse, "tsbtnBrowse")
        Me.tsbtnBrowse.Margin = New System.Windows.Forms.Padding(0, 1, 12, 2)
        Me.tsbtnBrowse.Name = "tsbtnBrowse"
        Me.tsbtnBrowse.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.tsbtnBrowse.Tag = "M"
        '
        'tslblSheet
        '
        Me.tslblSheet.Name = "tslblSheet"
        Me.tslblSheet.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblSheet, "tslblSheet")
        '
        'tscbSheet
        '
        resources.ApplyResources(Me.tscbSheet, "tscbSheet")
        Me.tscbSheet.DropDownWidth = 250
        Me.tscbSheet.Name = "tscbSheet"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tslblOrigin
        '
        Me.tslblOrigin.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.tslblOrigin.Name = "tslblOrigin"
        resources.ApplyResources(Me.tslblOrigin, "tslblOrigin")
        '
        'tstbOrigin
        '
        Me.tstbOrigin.Name = "tstbOrigin"
        resources.ApplyResources(Me.tstbOrigin, "tstbOrigin")
        '
        'tsbtnGrid
        '
        Me.tsbtnGrid.Checked = True
        Me.tsbtnGrid.CheckOnClick = True
        Me.tsbtnGrid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtnGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnGrid, "tsbtnGrid")
        Me.tsbtnGrid.Name = "tsbtnGrid"
        Me.tsbtnGrid.Tag = "M"
        '
        'tsbtnClearRows
        '
        Me.tsbtnClearRows.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnClearRows, "tsbtnClearRows")
        Me.tsbtnClearRows.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnClearRows.Name = "tsbtnClearRows"
        Me.tsbtnClearRows.Tag = "M"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tslblFromYr
        '
        Me.tslblFromYr.Margin = New System.Windows.Forms.Padding(6, 1, 0, 2)
        Me.tslblFromYr.Name = "tslblFromYr"
        resources.ApplyResources(Me.tslblFromYr, "tslblFromYr")
        '
        'tscbFromYr
        '
        resources.ApplyResources(Me.tscbFromYr, "tscbFromYr")
        Me.tscbFromYr.Name = "tscbFromYr"
        '
        'tslblToYr
        '
        Me.tslblToYr.Name = "tslblToYr"
        resources.ApplyResources(Me.tslblToYr, "tslblToYr")
        '
        'tscbToYr
        '
        resources.ApplyResources(Me.tscbToYr, "tscbToYr")
        Me.tscbToYr.Name = "tscbToYr"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblInfoOpen)
        Me.Panel2.Controls.Add(Me.CheckBoxClose)
        Me.Panel2.Controls.Add(Me.CheckBoxOpen)
        Me.Panel2.Controls.Add(Me.CheckBoxRegister)
        Me.Panel2.Controls.Add(Me.btnCancel)
        Me.Panel2.Controls.Add(Me.btnCreate)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'lblInfoOpen
        '
        resources.ApplyResources(Me.lblInfoOpen, "lblInfoOpen")
        Me.lblInfoOpen.Name = "lblInfoOpen"
        Me.ToolTip1.SetToolTip(Me.lblInfoOpen, resources.GetString("lblInfoOpen.ToolTip"))
        '
        'CheckBoxClose
        '
        resources.ApplyResources(Me.CheckBoxClose, "CheckBoxClose")
        Me.CheckBoxClose.Checked = True
        Me.CheckBoxClose.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxClose.Name = "CheckBoxClose"
        Me.CheckBoxClose.UseVisualStyleBackColor = True
        '
        'CheckBoxOpen
        '
        resources.ApplyResources(Me.CheckBoxOpen, "CheckBoxOpen")
        Me.CheckBoxOpen.Checked = True
        Me.CheckBoxOpen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxOpen.Name = "CheckBoxOpen"
        Me.CheckBoxOpen.UseVisualStyleBackColor = True
        '
        'CheckBoxRegister
        '
        resources.ApplyResources(Me.CheckBoxRegister, "CheckBoxRegister")
        Me.CheckBoxRegister.Checked = True
        Me.CheckBoxRegister.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxRegister.Name = "CheckBoxRegister"
        Me.CheckBoxRegister.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnCreate
        '
        resources.ApplyResources(Me.btnCreate, "btnCreate")
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.White
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslblFilePath})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.SizingGrip = False
        '
        'tsslblFilePath
        '
        Me.tsslblFilePath.Margin = New System.Windows.Forms.Padding(12, 0, 6, 0)
        Me.tsslblFilePath.Name = "tsslblFilePath"
        resources.ApplyResources(Me.tsslblFilePath, "tsslblFilePath")
        Me.tsslblFilePath.Spring = True
        '
        'CreateFileDialog
        '
        Me.CreateFileDialog.FileName = "Plik założeń 1.xlsx"
        resources.ApplyResources(Me.CreateFileDialog, "CreateFileDialog")
        '
        'AssumptionSheetWizard
        '
        Me.AcceptButton = Me.btnCreate
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.KeyPreview = True
        Me.Name = "AssumptionSheetWizard"
        Me.ShowInTaskbar = False
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dgvPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageAcct.ResumeLayout(False)
        Me.TabPageAcct.PerformLayout()
        Me.tsAcct.ResumeLayout(False)
        Me.tsAcct.PerformLayout()
        CType(Me.dgvAcct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCC.ResumeLayout(False)
        Me.TabPageCC.PerformLayout()
        Me.tsCC.ResumeLayout(False)
        Me.tsCC.PerformLayout()
        CType(Me.dgvCC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageScen.ResumeLayout(False)
        Me.TabPageScen.PerformLayout()
        Me.tsScen.ResumeLayout(False)
        Me.tsScen.PerformLayout()
        CType(Me.dgvScen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStripMainMenu.ResumeLayout(False)
        Me.ToolStripMainMenu.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dgvPreview As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SearchBoxToolStripAcct As BizControls.SearchBoxToolStrip
    Friend WithEvents SearchBoxToolStripCC As BizControls.SearchBoxToolStrip
    Friend WithEvents SearchBoxToolStripScen As BizControls.SearchBoxToolStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageAcct As System.Windows.Forms.TabPage
    Friend WithEvents dgvAcct As System.Windows.Forms.DataGridView
    Friend WithEvents TabPageCC As System.Windows.Forms.TabPage
    Friend WithEvents TabPageScen As System.Windows.Forms.TabPage
    Friend WithEvents dgvCC As System.Windows.Forms.DataGridView
    Friend WithEvents dgvScen As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripMainMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnBrowse As System.Windows.Forms.ToolStripButton
    Friend WithEvents tscbSheet As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblOrigin As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblFromYr As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbFromYr As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblToYr As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbToYr As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxOpen As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRegister As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents tsAcct As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnAddAllAcct As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDescrAcct As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnCommAcct As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsCC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnAddAllCC As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDescrCC As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnCommCC As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsScen As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnAddAllScen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDescrScen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnCommScen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblSheet As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstbOrigin As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbtnGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnScenIDAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslblFilePath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CreateFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents AccountID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccountDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScenarioID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScenarioDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TrSide As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TrDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AcctID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AcctFSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AcctDescr1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AcctDescr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AcctType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AcctButtonAdd As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CentreID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentreParentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentreDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentreManager As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentreBusinessUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentreButtonAdd As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ScenID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScenDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScenButtonAdd As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CheckBoxClose As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfoOpen As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsbtnClearRows As System.Windows.Forms.ToolStripButton
End Class
