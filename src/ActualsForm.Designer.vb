<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActualsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActualsForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPagePeriods = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStripPeriods = New System.Windows.Forms.ToolStrip()
        Me.tslblFrom = New System.Windows.Forms.ToolStripLabel()
        Me.tsComboBoxFromYr = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblTo = New System.Windows.Forms.ToolStripLabel()
        Me.tsComboBoxToYr = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsddbtnCentres = New System.Windows.Forms.ToolStripDropDownButton()
        Me.EntityTotalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedCCOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsComboBoxCC = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblCur1 = New System.Windows.Forms.ToolStripLabel()
        Me.tslblMulti1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsddbtnFSI1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AllFSIToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedFSIToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsComboBoxFSI1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsddbtnAccountTypeFilter1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AllAccountsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssetsOnlyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiabilitiesOnlyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeOnlyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpensesOnlyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashOnlyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabPageCentres = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStripCC = New System.Windows.Forms.ToolStrip()
        Me.tslblCur2 = New System.Windows.Forms.ToolStripLabel()
        Me.tslblMulti2 = New System.Windows.Forms.ToolStripLabel()
        Me.tslblPeriod = New System.Windows.Forms.ToolStripLabel()
        Me.tsComboBoxYear = New System.Windows.Forms.ToolStripComboBox()
        Me.tsComboBoxMQ = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsddbtnFSI2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AllFSIToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedFSIToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsComboBoxFSI2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsddbtnAccountTypeFilter2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AllAccountsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AssetsOnlyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiabilitiesOnlyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeOnlyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpensesOnlyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashOnlyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.RowOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descr1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descr2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripMain = New System.Windows.Forms.ToolStrip()
        Me.tsbtnSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnUndo = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnPublishToExcel = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnUseModule = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnImportFromExcel = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDelete = New System.Windows.Forms.ToolStripButton()
        Me.tslblEdit = New System.Windows.Forms.ToolStripLabel()
        Me.tslblWait = New System.Windows.Forms.ToolStripLabel()
        Me.tslblError = New System.Windows.Forms.ToolStripLabel()
        Me.tslblRepTitle = New System.Windows.Forms.ToolStripLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPagePeriods.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.ToolStripPeriods.SuspendLayout()
        Me.TabPageCentres.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.ToolStripCC.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStripMain, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPagePeriods)
        Me.TabControl1.Controls.Add(Me.TabPageCentres)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPagePeriods
        '
        resources.ApplyResources(Me.TabPagePeriods, "TabPagePeriods")
        Me.TabPagePeriods.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPagePeriods.Name = "TabPagePeriods"
        Me.TabPagePeriods.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.Controls.Add(Me.ToolStripPeriods, 0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        '
        'ToolStripPeriods
        '
        resources.ApplyResources(Me.ToolStripPeriods, "ToolStripPeriods")
        Me.ToolStripPeriods.BackColor = System.Drawing.Color.White
        Me.ToolStripPeriods.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripPeriods.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblFrom, Me.tsComboBoxFromYr, Me.tslblTo, Me.tsComboBoxToYr, Me.ToolStripSeparator7, Me.tsddbtnCentres, Me.tsComboBoxCC, Me.tslblCur1, Me.tslblMulti1, Me.ToolStripSeparator1, Me.tsddbtnFSI1, Me.tsComboBoxFSI1, Me.ToolStripSeparator2, Me.tsddbtnAccountTypeFilter1, Me.ToolStripSeparator3})
        Me.ToolStripPeriods.Name = "ToolStripPeriods"
        Me.ToolStripPeriods.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'tslblFrom
        '
        resources.ApplyResources(Me.tslblFrom, "tslblFrom")
        Me.tslblFrom.Name = "tslblFrom"
        '
        'tsComboBoxFromYr
        '
        resources.ApplyResources(Me.tsComboBoxFromYr, "tsComboBoxFromYr")
        Me.tsComboBoxFromYr.Name = "tsComboBoxFromYr"
        '
        'tslblTo
        '
        resources.ApplyResources(Me.tslblTo, "tslblTo")
        Me.tslblTo.Name = "tslblTo"
        '
        'tsComboBoxToYr
        '
        resources.ApplyResources(Me.tsComboBoxToYr, "tsComboBoxToYr")
        Me.tsComboBoxToYr.Name = "tsComboBoxToYr"
        '
        'ToolStripSeparator7
        '
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'tsddbtnCentres
        '
        resources.ApplyResources(Me.tsddbtnCentres, "tsddbtnCentres")
        Me.tsddbtnCentres.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddbtnCentres.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntityTotalToolStripMenuItem, Me.SelectedCCOnlyToolStripMenuItem})
        Me.tsddbtnCentres.Name = "tsddbtnCentres"
        '
        'EntityTotalToolStripMenuItem
        '
        resources.ApplyResources(Me.EntityTotalToolStripMenuItem, "EntityTotalToolStripMenuItem")
        Me.EntityTotalToolStripMenuItem.Name = "EntityTotalToolStripMenuItem"
        '
        'SelectedCCOnlyToolStripMenuItem
        '
        resources.ApplyResources(Me.SelectedCCOnlyToolStripMenuItem, "SelectedCCOnlyToolStripMenuItem")
        Me.SelectedCCOnlyToolStripMenuItem.Name = "SelectedCCOnlyToolStripMenuItem"
        '
        'tsComboBoxCC
        '
        resources.ApplyResources(Me.tsComboBoxCC, "tsComboBoxCC")
        Me.tsComboBoxCC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsComboBoxCC.DropDownWidth = 300
        Me.tsComboBoxCC.Name = "tsComboBoxCC"
        '
        'tslblCur1
        '
        resources.ApplyResources(Me.tslblCur1, "tslblCur1")
        Me.tslblCur1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslblCur1.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.tslblCur1.Name = "tslblCur1"
        '
        'tslblMulti1
        '
        resources.ApplyResources(Me.tslblMulti1, "tslblMulti1")
        Me.tslblMulti1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslblMulti1.Name = "tslblMulti1"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'tsddbtnFSI1
        '
        resources.ApplyResources(Me.tsddbtnFSI1, "tsddbtnFSI1")
        Me.tsddbtnFSI1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddbtnFSI1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllFSIToolStripMenuItem1, Me.SelectedFSIToolStripMenuItem1})
        Me.tsddbtnFSI1.Name = "tsddbtnFSI1"
        '
        'AllFSIToolStripMenuItem1
        '
        resources.ApplyResources(Me.AllFSIToolStripMenuItem1, "AllFSIToolStripMenuItem1")
        Me.AllFSIToolStripMenuItem1.Name = "AllFSIToolStripMenuItem1"
        '
        'SelectedFSIToolStripMenuItem1
        '
        resources.ApplyResources(Me.SelectedFSIToolStripMenuItem1, "SelectedFSIToolStripMenuItem1")
        Me.SelectedFSIToolStripMenuItem1.Name = "SelectedFSIToolStripMenuItem1"
        '
        'tsComboBoxFSI1
        '
        resources.ApplyResources(Me.tsComboBoxFSI1, "tsComboBoxFSI1")
        Me.tsComboBoxFSI1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsComboBoxFSI1.DropDownWidth = 300
        Me.tsComboBoxFSI1.Name = "tsComboBoxFSI1"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'tsddbtnAccountTypeFilter1
        '
        resources.ApplyResources(Me.tsddbtnAccountTypeFilter1, "tsddbtnAccountTypeFilter1")
        Me.tsddbtnAccountTypeFilter1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddbtnAccountTypeFilter1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllAccountsToolStripMenuItem1, Me.AssetsOnlyToolStripMenuItem1, Me.LiabilitiesOnlyToolStripMenuItem1, Me.IncomeOnlyToolStripMenuItem1, Me.ExpensesOnlyToolStripMenuItem1, Me.CashOnlyToolStripMenuItem1})
        Me.tsddbtnAccountTypeFilter1.Name = "tsddbtnAccountTypeFilter1"
        '
        'AllAccountsToolStripMenuItem1
        '
        resources.ApplyResources(Me.AllAccountsToolStripMenuItem1, "AllAccountsToolStripMenuItem1")
        Me.AllAccountsToolStripMenuItem1.Name = "AllAccountsToolStripMenuItem1"
        '
        'AssetsOnlyToolStripMenuItem1
        '
        resources.ApplyResources(Me.AssetsOnlyToolStripMenuItem1, "AssetsOnlyToolStripMenuItem1")
        Me.AssetsOnlyToolStripMenuItem1.Name = "AssetsOnlyToolStripMenuItem1"
        '
        'LiabilitiesOnlyToolStripMenuItem1
        '
        resources.ApplyResources(Me.LiabilitiesOnlyToolStripMenuItem1, "LiabilitiesOnlyToolStripMenuItem1")
        Me.LiabilitiesOnlyToolStripMenuItem1.Name = "LiabilitiesOnlyToolStripMenuItem1"
        '
        'IncomeOnlyToolStripMenuItem1
        '
        resources.ApplyResources(Me.IncomeOnlyToolStripMenuItem1, "IncomeOnlyToolStripMenuItem1")
        Me.IncomeOnlyToolStripMenuItem1.Name = "IncomeOnlyToolStripMenuItem1"
        '
        'ExpensesOnlyToolStripMenuItem1
        '
        resources.ApplyResources(Me.ExpensesOnlyToolStripMenuItem1, "ExpensesOnlyToolStripMenuItem1")
        Me.ExpensesOnlyToolStripMenuItem1.Name = "ExpensesOnlyToolStripMenuItem1"
        '
        'CashOnlyToolStripMenuItem1
        '
        resources.ApplyResources(Me.CashOnlyToolStripMenuItem1, "CashOnlyToolStripMenuItem1")
        Me.CashOnlyToolStripMenuItem1.Name = "CashOnlyToolStripMenuItem1"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'TabPageCentres
        '
        resources.ApplyResources(Me.TabPageCentres, "TabPageCentres")
        Me.TabPageCentres.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPageCentres.Name = "TabPageCentres"
        Me.TabPageCentres.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        resources.ApplyResources(Me.TableLayoutPanel5, "TableLayoutPanel5")
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.Controls.Add(Me.ToolStripCC, 0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        '
        'ToolStripCC
        '
        resources.ApplyResources(Me.ToolStripCC, "ToolStripCC")
        Me.ToolStripCC.BackColor = System.Drawing.Color.White
        Me.ToolStripCC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripCC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblCur2, Me.tslblMulti2, Me.tslblPeriod, Me.tsComboBoxYear, Me.tsComboBoxMQ, Me.ToolStripSeparator4, Me.tsddbtnFSI2, Me.tsComboBoxFSI2, Me.ToolStripSeparator5, Me.tsddbtnAccountTypeFilter2, Me.ToolStripSeparator6})
        Me.ToolStripCC.Name = "ToolStripCC"
        Me.ToolStripCC.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'tslblCur2
        '
        resources.ApplyResources(Me.tslblCur2, "tslblCur2")
        Me.tslblCur2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslblCur2.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.tslblCur2.Name = "tslblCur2"
        '
        'tslblMulti2
        '
        resources.ApplyResources(Me.tslblMulti2, "tslblMulti2")
        Me.tslblMulti2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslblMulti2.Name = "tslblMulti2"
        '
        'tslblPeriod
        '
        resources.ApplyResources(Me.tslblPeriod, "tslblPeriod")
        Me.tslblPeriod.Name = "tslblPeriod"
        '
        'tsComboBoxYear
        '
        resources.ApplyResources(Me.tsComboBoxYear, "tsComboBoxYear")
        Me.tsComboBoxYear.Name = "tsComboBoxYear"
        '
        'tsComboBoxMQ
        '
        resources.ApplyResources(Me.tsComboBoxMQ, "tsComboBoxMQ")
        Me.tsComboBoxMQ.Name = "tsComboBoxMQ"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'tsddbtnFSI2
        '
        resources.ApplyResources(Me.tsddbtnFSI2, "tsddbtnFSI2")
        Me.tsddbtnFSI2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddbtnFSI2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllFSIToolStripMenuItem2, Me.SelectedFSIToolStripMenuItem2})
        Me.tsddbtnFSI2.Name = "tsddbtnFSI2"
        '
        'AllFSIToolStripMenuItem2
        '
        resources.ApplyResources(Me.AllFSIToolStripMenuItem2, "AllFSIToolStripMenuItem2")
        Me.AllFSIToolStripMenuItem2.Name = "AllFSIToolStripMenuItem2"
        '
        'SelectedFSIToolStripMenuItem2
        '
        resources.ApplyResources(Me.SelectedFSIToolStripMenuItem2, "SelectedFSIToolStripMenuItem2")
        Me.SelectedFSIToolStripMenuItem2.Name = "SelectedFSIToolStripMenuItem2"
        '
        'tsComboBoxFSI2
        '
        resources.ApplyResources(Me.tsComboBoxFSI2, "tsComboBoxFSI2")
        Me.tsComboBoxFSI2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsComboBoxFSI2.DropDownWidth = 300
        Me.tsComboBoxFSI2.Name = "tsComboBoxFSI2"
        '
        'ToolStripSeparator5
        '
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'tsddbtnAccountTypeFilter2
        '
        resources.ApplyResources(Me.tsddbtnAccountTypeFilter2, "tsddbtnAccountTypeFilter2")
        Me.tsddbtnAccountTypeFilter2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddbtnAccountTypeFilter2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllAccountsToolStripMenuItem2, Me.AssetsOnlyToolStripMenuItem2, Me.LiabilitiesOnlyToolStripMenuItem2, Me.IncomeOnlyToolStripMenuItem2, Me.ExpensesOnlyToolStripMenuItem2, Me.CashOnlyToolStripMenuItem2})
        Me.tsddbtnAccountTypeFilter2.Name = "tsddbtnAccountTypeFilter2"
        '
        'AllAccountsToolStripMenuItem2
        '
        resources.ApplyResources(Me.AllAccountsToolStripMenuItem2, "AllAccountsToolStripMenuItem2")
        Me.AllAccountsToolStripMenuItem2.Name = "AllAccountsToolStripMenuItem2"
        '
        'AssetsOnlyToolStripMenuItem2
        '
        resources.ApplyResources(Me.AssetsOnlyToolStripMenuItem2, "AssetsOnlyToolStripMenuItem2")
        Me.AssetsOnlyToolStripMenuItem2.Name = "AssetsOnlyToolStripMenuItem2"
        '
        'LiabilitiesOnlyToolStripMenuItem2
        '
        resources.ApplyResources(Me.LiabilitiesOnlyToolStripMenuItem2, "LiabilitiesOnlyToolStripMenuItem2")
        Me.LiabilitiesOnlyToolStripMenuItem2.Name = "LiabilitiesOnlyToolStripMenuItem2"
        '
        'IncomeOnlyToolStripMenuItem2
        '
        resources.ApplyResources(Me.IncomeOnlyToolStripMenuItem2, "IncomeOnlyToolStripMenuItem2")
        Me.IncomeOnlyToolStripMenuItem2.Name = "IncomeOnlyToolStripMenuItem2"
        '
        'ExpensesOnlyToolStripMenuItem2
        '
        resources.ApplyResources(Me.ExpensesOnlyToolStripMenuItem2, "ExpensesOnlyToolStripMenuItem2")
        Me.ExpensesOnlyToolStripMenuItem2.Name = "ExpensesOnlyToolStripMenuItem2"
        '
        'CashOnlyToolStripMenuItem2
        '
        resources.ApplyResources(Me.CashOnlyToolStripMenuItem2, "CashOnlyToolStripMenuItem2")
        Me.CashOnlyToolStripMenuItem2.Name = "CashOnlyToolStripMenuItem2"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        resources.ApplyResources(Me.ImageList1, "ImageList1")
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.DataGridView1, 0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'DataGridView1
        '
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.AllowDrop = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RowOrder, Me.ActID, Me.FSI, Me.Descr1, Me.Descr2, Me.ActType})
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.ControlLight
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'RowOrder
        '
        Me.RowOrder.Frozen = True
        resources.ApplyResources(Me.RowOrder, "RowOrder")
        Me.RowOrder.Name = "RowOrder"
        Me.RowOrder.ReadOnly = True
        '
        'ActID
        '
        Me.ActID.Frozen = True
        resources.ApplyResources(Me.ActID, "ActID")
        Me.ActID.Name = "ActID"
        Me.ActID.ReadOnly = True
        '
        'FSI
        '
        Me.FSI.Frozen = True
        resources.ApplyResources(Me.FSI, "FSI")
        Me.FSI.Name = "FSI"
        Me.FSI.ReadOnly = True
        '
        'Descr1
        '
        Me.Descr1.Frozen = True
        resources.ApplyResources(Me.Descr1, "Descr1")
        Me.Descr1.Name = "Descr1"
        Me.Descr1.ReadOnly = True
        '
        'Descr2
        '
        Me.Descr2.Frozen = True
        resources.ApplyResources(Me.Descr2, "Descr2")
        Me.Descr2.Name = "Descr2"
        Me.Descr2.ReadOnly = True
        '
        'ActType
        '
        Me.ActType.Frozen = True
        resources.ApplyResources(Me.ActType, "ActType")
        Me.ActType.Name = "ActType"
        Me.ActType.ReadOnly = True
        '
        'ToolStripMain
        '
        resources.ApplyResources(Me.ToolStripMain, "ToolStripMain")
        Me.ToolStripMain.BackColor = System.Drawing.Color.White
        Me.ToolStripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnSave, Me.tsbtnUndo, Me.tsbtnPublishToExcel, Me.tsbtnUseModule, Me.tsbtnImportFromExcel, Me.tsbtnDelete, Me.tslblEdit, Me.tslblWait, Me.tslblError, Me.tslblRepTitle})
        Me.ToolStripMain.Name = "ToolStripMain"
        '
        'tsbtnSave
        '
        resources.ApplyResources(Me.tsbtnSave, "tsbtnSave")
        Me.tsbtnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnSave.Name = "tsbtnSave"
        '
        'tsbtnUndo
        '
        resources.ApplyResources(Me.tsbtnUndo, "tsbtnUndo")
        Me.tsbtnUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnUndo.Name = "tsbtnUndo"
        '
        'tsbtnPublishToExcel
        '
        resources.ApplyResources(Me.tsbtnPublishToExcel, "tsbtnPublishToExcel")
        Me.tsbtnPublishToExcel.Name = "tsbtnPublishToExcel"
        '
        'tsbtnUseModule
        '
        resources.ApplyResources(Me.tsbtnUseModule, "tsbtnUseModule")
        Me.tsbtnUseModule.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnUseModule.CheckOnClick = True
        Me.tsbtnUseModule.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnUseModule.Margin = New System.Windows.Forms.Padding(3, 1, 6, 2)
        Me.tsbtnUseModule.Name = "tsbtnUseModule"
        Me.tsbtnUseModule.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        '
        'tsbtnImportFromExcel
        '
        resources.ApplyResources(Me.tsbtnImportFromExcel, "tsbtnImportFromExcel")
        Me.tsbtnImportFromExcel.Name = "tsbtnImportFromExcel"
        '
        'tsbtnDelete
        '
        resources.ApplyResources(Me.tsbtnDelete, "tsbtnDelete")
        Me.tsbtnDelete.Name = "tsbtnDelete"
        '
        'tslblEdit
        '
        resources.ApplyResources(Me.tslblEdit, "tslblEdit")
        Me.tslblEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslblEdit.Name = "tslblEdit"
        '
        'tslblWait
        '
        resources.ApplyResources(Me.tslblWait, "tslblWait")
        Me.tslblWait.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslblWait.Name = "tslblWait"
        '
        'tslblError
        '
        resources.ApplyResources(Me.tslblError, "tslblError")
        Me.tslblError.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslblError.Name = "tslblError"
        '
        'tslblRepTitle
        '
        resources.ApplyResources(Me.tslblRepTitle, "tslblRepTitle")
        Me.tslblRepTitle.Name = "tslblRepTitle"
        '
        'ActualsForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "ActualsForm"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPagePeriods.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ToolStripPeriods.ResumeLayout(False)
        Me.ToolStripPeriods.PerformLayout()
        Me.TabPageCentres.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.ToolStripCC.ResumeLayout(False)
        Me.ToolStripCC.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripMain.ResumeLayout(False)
        Me.ToolStripMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePeriods As System.Windows.Forms.TabPage
    Friend WithEvents TabPageCentres As System.Windows.Forms.TabPage
    Friend WithEvents ToolStripPeriods As System.Windows.Forms.ToolStrip
    Friend WithEvents tsddbtnCentres As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EntityTotalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedCCOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsComboBoxCC As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblMulti1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblCur1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsddbtnFSI1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AllFSIToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedFSIToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsComboBoxFSI1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsddbtnAccountTypeFilter1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AllAccountsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssetsOnlyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiabilitiesOnlyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeOnlyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpensesOnlyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStripCC As System.Windows.Forms.ToolStrip
    Friend WithEvents tslblCur2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblMulti2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsddbtnFSI2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AllFSIToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedFSIToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsComboBoxFSI2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsddbtnAccountTypeFilter2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AllAccountsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssetsOnlyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiabilitiesOnlyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeOnlyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpensesOnlyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslblPeriod As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsComboBoxYear As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsComboBoxMQ As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblFrom As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsComboBoxFromYr As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblTo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsComboBoxToYr As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents CashOnlyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashOnlyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents RowOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descr1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tsbtnUseModule As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tsbtnPublishToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnImportFromExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblEdit As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblWait As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblError As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblRepTitle As System.Windows.Forms.ToolStripLabel

End Class
