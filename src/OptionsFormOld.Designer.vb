Partial Class OptionsFormOld
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsFormOld))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TabControlOptions = New System.Windows.Forms.TabControl()
        Me.TabPageScanner = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxScanTag = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel29 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridViewScanHdrs = New System.Windows.Forms.DataGridView()
        Me.ScanHeaderID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScanHeaderName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScanHeaderCustom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel30 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnBrowseScanFolder = New System.Windows.Forms.Button()
        Me.TextBoxScanFolder = New System.Windows.Forms.TextBox()
        Me.TabPageThresholds = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel32 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow16 = New System.Windows.Forms.Panel()
        Me.tbLow16 = New System.Windows.Forms.TextBox()
        Me.PanelZero6 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.PanelHigh16 = New System.Windows.Forms.Panel()
        Me.tbHigh16 = New System.Windows.Forms.TextBox()
        Me.PanelHigh26 = New System.Windows.Forms.Panel()
        Me.tbHigh26 = New System.Windows.Forms.TextBox()
        Me.PanelLow26 = New System.Windows.Forms.Panel()
        Me.tbLow26 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow15 = New System.Windows.Forms.Panel()
        Me.tbLow15 = New System.Windows.Forms.TextBox()
        Me.PanelZero5 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.PanelHigh15 = New System.Windows.Forms.Panel()
        Me.tbHigh15 = New System.Windows.Forms.TextBox()
        Me.PanelHigh25 = New System.Windows.Forms.Panel()
        Me.tbHigh25 = New System.Windows.Forms.TextBox()
        Me.PanelLow25 = New System.Windows.Forms.Panel()
        Me.tbLow25 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow14 = New System.Windows.Forms.Panel()
        Me.tbLow14 = New System.Windows.Forms.TextBox()
        Me.PanelZero4 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.PanelHigh14 = New System.Windows.Forms.Panel()
        Me.tbHigh14 = New System.Windows.Forms.TextBox()
        Me.PanelHigh24 = New System.Windows.Forms.Panel()
        Me.tbHigh24 = New System.Windows.Forms.TextBox()
        Me.PanelLow24 = New System.Windows.Forms.Panel()
        Me.tbLow24 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow13 = New System.Windows.Forms.Panel()
        Me.tbLow13 = New System.Windows.Forms.TextBox()
        Me.PanelZero3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.PanelHigh13 = New System.Windows.Forms.Panel()
        Me.tbHigh13 = New System.Windows.Forms.TextBox()
        Me.PanelHigh23 = New System.Windows.Forms.Panel()
        Me.tbHigh23 = New System.Windows.Forms.TextBox()
        Me.PanelLow23 = New System.Windows.Forms.Panel()
        Me.tbLow23 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow12 = New System.Windows.Forms.Panel()
        Me.tbLow12 = New System.Windows.Forms.TextBox()
        Me.PanelZero2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.PanelHigh12 = New System.Windows.Forms.Panel()
        Me.tbHigh12 = New System.Windows.Forms.TextBox()
        Me.PanelHigh22 = New System.Windows.Forms.Panel()
        Me.tbHigh22 = New System.Windows.Forms.TextBox()
        Me.PanelLow22 = New System.Windows.Forms.Panel()
        Me.tbLow22 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow11 = New System.Windows.Forms.Panel()
        Me.tbLow11 = New System.Windows.Forms.TextBox()
        Me.PanelZero1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.PanelHigh11 = New System.Windows.Forms.Panel()
        Me.tbHigh11 = New System.Windows.Forms.TextBox()
        Me.PanelHigh21 = New System.Windows.Forms.Panel()
        Me.tbHigh21 = New System.Windows.Forms.TextBox()
        Me.PanelLow21 = New System.Windows.Forms.Panel()
        Me.tbLow21 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnColour2 = New System.Windows.Forms.Button()
        Me.btnColour1 = New System.Windows.Forms.Button()
        Me.btnColour0 = New System.Windows.Forms.Button()
        Me.TabPageLineColours = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel33 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnColourLevel9 = New System.Windows.Forms.Button()
        Me.btnColourLevel8 = New System.Windows.Forms.Button()
        Me.btnColourLevel7 = New System.Windows.Forms.Button()
        Me.btnColourLevel6 = New System.Windows.Forms.Button()
        Me.btnColourLevel5 = New System.Windows.Forms.Button()
        Me.lblColour7 = New System.Windows.Forms.Label()
        Me.lblColour6 = New System.Windows.Forms.Label()
        Me.lblColour5 = New System.Windows.Forms.Label()
        Me.lblColorLevel5 = New System.Windows.Forms.Label()
        Me.lblColorLevel6 = New System.Windows.Forms.Label()
        Me.lblColorLevel7 = New System.Windows.Forms.Label()
        Me.lblColorLevel8 = New System.Windows.Forms.Label()
        Me.lblColorLevel9 = New System.Windows.Forms.Label()
        Me.lblColour9 = New System.Windows.Forms.Label()
        Me.lblColour8 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnColourLevel4 = New System.Windows.Forms.Button()
        Me.btnColourLevel3 = New System.Windows.Forms.Button()
        Me.btnColourLevel2 = New System.Windows.Forms.Button()
        Me.btnColourLevel1 = New System.Windows.Forms.Button()
        Me.btnColourLevel0 = New System.Windows.Forms.Button()
        Me.lblColour2 = New System.Windows.Forms.Label()
        Me.lblColour1 = New System.Windows.Forms.Label()
        Me.lblColour0 = New System.Windows.Forms.Label()
        Me.lblColorLevel0 = New System.Windows.Forms.Label()
        Me.lblColorLevel1 = New System.Windows.Forms.Label()
        Me.lblColorLevel2 = New System.Windows.Forms.Label()
        Me.lblColorLevel3 = New System.Windows.Forms.Label()
        Me.lblColorLevel4 = New System.Windows.Forms.Label()
        Me.lblColour4 = New System.Windows.Forms.Label()
        Me.lblColour3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPageExcel = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.tbSubFolder = New System.Windows.Forms.TextBox()
        Me.btnOpenFolder2 = New System.Windows.Forms.Button()
        Me.btnOpenFolder1 = New System.Windows.Forms.Button()
        Me.rbAskFolder = New System.Windows.Forms.RadioButton()
        Me.rbCustomFolder = New System.Windows.Forms.RadioButton()
        Me.lblDefExcelFolder = New System.Windows.Forms.Label()
        Me.rbCurrentProjectFolder = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel31 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnBrowseExcelFolder = New System.Windows.Forms.Button()
        Me.tbExcelFolder = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbOutlining = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbXlsx = New System.Windows.Forms.RadioButton()
        Me.rbXls = New System.Windows.Forms.RadioButton()
        Me.GroupBoxRepVersions = New System.Windows.Forms.GroupBox()
        Me.rbUseDateTimeStamp = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numUpDownRepCounter = New System.Windows.Forms.NumericUpDown()
        Me.rbUseNumbers = New System.Windows.Forms.RadioButton()
        Me.TabPageGUI = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblFontGrid = New System.Windows.Forms.Label()
        Me.lblFontUI = New System.Windows.Forms.Label()
        Me.btnFontGrid = New System.Windows.Forms.Button()
        Me.btnFontUI = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxTheme = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxLang = New System.Windows.Forms.ComboBox()
        Me.TabPageAdvanced = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnForceRecalculateAll = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TabControlOptions.SuspendLayout()
        Me.TabPageScanner.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.TableLayoutPanel29.SuspendLayout()
        CType(Me.DataGridViewScanHdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel30.SuspendLayout()
        Me.TabPageThresholds.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel32.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.PanelLow16.SuspendLayout()
        Me.PanelZero6.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.PanelHigh16.SuspendLayout()
        Me.PanelHigh26.SuspendLayout()
        Me.PanelLow26.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.PanelLow15.SuspendLayout()
        Me.PanelZero5.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.PanelHigh15.SuspendLayout()
        Me.PanelHigh25.SuspendLayout()
        Me.PanelLow25.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.PanelLow14.SuspendLayout()
        Me.PanelZero4.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.PanelHigh14.SuspendLayout()
        Me.PanelHigh24.SuspendLayout()
        Me.PanelLow24.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.PanelLow13.SuspendLayout()
        Me.PanelZero3.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.PanelHigh13.SuspendLayout()
        Me.PanelHigh23.SuspendLayout()
        Me.PanelLow23.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.PanelLow12.SuspendLayout()
        Me.PanelZero2.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.PanelHigh12.SuspendLayout()
        Me.PanelHigh22.SuspendLayout()
        Me.PanelLow22.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.PanelLow11.SuspendLayout()
        Me.PanelZero1.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.PanelHigh11.SuspendLayout()
        Me.PanelHigh21.SuspendLayout()
        Me.PanelLow21.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.TabPageLineColours.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel33.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.TabPageExcel.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TableLayoutPanel31.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBoxRepVersions.SuspendLayout()
        CType(Me.numUpDownRepCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageGUI.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageAdvanced.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControlOptions, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TabControlOptions
        '
        Me.TabControlOptions.Controls.Add(Me.TabPageScanner)
        Me.TabControlOptions.Controls.Add(Me.TabPageThresholds)
        Me.TabControlOptions.Controls.Add(Me.TabPageLineColours)
        Me.TabControlOptions.Controls.Add(Me.TabPageExcel)
        Me.TabControlOptions.Controls.Add(Me.TabPageGUI)
        Me.TabControlOptions.Controls.Add(Me.TabPageAdvanced)
        resources.ApplyResources(Me.TabControlOptions, "TabControlOptions")
        Me.TabControlOptions.Name = "TabControlOptions"
        Me.TabControlOptions.SelectedIndex = 0
        '
        'TabPageScanner
        '
        Me.TabPageScanner.Controls.Add(Me.TableLayoutPanel6)
        resources.ApplyResources(Me.TabPageScanner, "TabPageScanner")
        Me.TabPageScanner.Name = "TabPageScanner"
        Me.TabPageScanner.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        resources.ApplyResources(Me.TableLayoutPanel6, "TableLayoutPanel6")
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox6, 0, 1)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel5)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'TableLayoutPanel5
        '
        resources.ApplyResources(Me.TableLayoutPanel5, "TableLayoutPanel5")
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel28, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel29, 0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        '
        'TableLayoutPanel28
        '
        resources.ApplyResources(Me.TableLayoutPanel28, "TableLayoutPanel28")
        Me.TableLayoutPanel28.Controls.Add(Me.btnReset, 0, 3)
        Me.TableLayoutPanel28.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.TextBoxScanTag, 0, 1)
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.Name = "btnReset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TextBoxScanTag
        '
        resources.ApplyResources(Me.TextBoxScanTag, "TextBoxScanTag")
        Me.TextBoxScanTag.Name = "TextBoxScanTag"
        '
        'TableLayoutPanel29
        '
        resources.ApplyResources(Me.TableLayoutPanel29, "TableLayoutPanel29")
        Me.TableLayoutPanel29.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.DataGridViewScanHdrs, 0, 1)
        Me.TableLayoutPanel29.Name = "TableLayoutPanel29"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'DataGridViewScanHdrs
        '
        Me.DataGridViewScanHdrs.AllowUserToAddRows = False
        Me.DataGridViewScanHdrs.AllowUserToDeleteRows = False
        Me.DataGridViewScanHdrs.AllowUserToResizeRows = False
        Me.DataGridViewScanHdrs.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewScanHdrs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewScanHdrs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ScanHeaderID, Me.ScanHeaderName, Me.ScanHeaderCustom})
        resources.ApplyResources(Me.DataGridViewScanHdrs, "DataGridViewScanHdrs")
        Me.DataGridViewScanHdrs.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewScanHdrs.MultiSelect = False
        Me.DataGridViewScanHdrs.Name = "DataGridViewScanHdrs"
        Me.DataGridViewScanHdrs.RowHeadersVisible = False
        Me.DataGridViewScanHdrs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ScanHeaderID
        '
        resources.ApplyResources(Me.ScanHeaderID, "ScanHeaderID")
        Me.ScanHeaderID.Name = "ScanHeaderID"
        Me.ScanHeaderID.ReadOnly = True
        '
        'ScanHeaderName
        '
        Me.ScanHeaderName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.ScanHeaderName, "ScanHeaderName")
        Me.ScanHeaderName.Name = "ScanHeaderName"
        Me.ScanHeaderName.ReadOnly = True
        '
        'ScanHeaderCustom
        '
        Me.ScanHeaderCustom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.ScanHeaderCustom, "ScanHeaderCustom")
        Me.ScanHeaderCustom.Name = "ScanHeaderCustom"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel30)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'TableLayoutPanel30
        '
        resources.ApplyResources(Me.TableLayoutPanel30, "TableLayoutPanel30")
        Me.TableLayoutPanel30.Controls.Add(Me.btnBrowseScanFolder, 1, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.TextBoxScanFolder, 0, 0)
        Me.TableLayoutPanel30.Name = "TableLayoutPanel30"
        '
        'btnBrowseScanFolder
        '
        resources.ApplyResources(Me.btnBrowseScanFolder, "btnBrowseScanFolder")
        Me.btnBrowseScanFolder.Name = "btnBrowseScanFolder"
        Me.btnBrowseScanFolder.UseVisualStyleBackColor = True
        '
        'TextBoxScanFolder
        '
        Me.TextBoxScanFolder.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TextBoxScanFolder, "TextBoxScanFolder")
        Me.TextBoxScanFolder.Name = "TextBoxScanFolder"
        Me.TextBoxScanFolder.ReadOnly = True
        '
        'TabPageThresholds
        '
        Me.TabPageThresholds.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.TabPageThresholds, "TabPageThresholds")
        Me.TabPageThresholds.Name = "TabPageThresholds"
        Me.TabPageThresholds.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.TableLayoutPanel32)
        Me.Panel1.Name = "Panel1"
        '
        'TableLayoutPanel32
        '
        resources.ApplyResources(Me.TableLayoutPanel32, "TableLayoutPanel32")
        Me.TableLayoutPanel32.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.GroupBox8, 0, 1)
        Me.TableLayoutPanel32.Name = "TableLayoutPanel32"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Name = "Label6"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.TableLayoutPanel7)
        Me.Panel3.Name = "Panel3"
        '
        'TableLayoutPanel7
        '
        resources.ApplyResources(Me.TableLayoutPanel7, "TableLayoutPanel7")
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel25, 5, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel22, 4, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel17, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel14, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel11, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel8, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel20, 6, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel25, "TableLayoutPanel25")
        Me.TableLayoutPanel25.Controls.Add(Me.TableLayoutPanel26, 0, 1)
        Me.TableLayoutPanel25.Controls.Add(Me.lblBarTitle6, 0, 0)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel26, "TableLayoutPanel26")
        Me.TableLayoutPanel26.Controls.Add(Me.PanelLow16, 0, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.PanelZero6, 0, 2)
        Me.TableLayoutPanel26.Controls.Add(Me.PanelHigh16, 0, 1)
        Me.TableLayoutPanel26.Controls.Add(Me.PanelHigh26, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.PanelLow26, 0, 4)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        '
        'PanelLow16
        '
        Me.PanelLow16.BackColor = System.Drawing.Color.Orange
        Me.PanelLow16.Controls.Add(Me.tbLow16)
        resources.ApplyResources(Me.PanelLow16, "PanelLow16")
        Me.PanelLow16.Name = "PanelLow16"
        '
        'tbLow16
        '
        Me.tbLow16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow16, "tbLow16")
        Me.tbLow16.Name = "tbLow16"
        '
        'PanelZero6
        '
        Me.PanelZero6.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero6.Controls.Add(Me.TableLayoutPanel27)
        resources.ApplyResources(Me.PanelZero6, "PanelZero6")
        Me.PanelZero6.Name = "PanelZero6"
        '
        'TableLayoutPanel27
        '
        resources.ApplyResources(Me.TableLayoutPanel27, "TableLayoutPanel27")
        Me.TableLayoutPanel27.Controls.Add(Me.TextBox7, 0, 1)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        '
        'PanelHigh16
        '
        Me.PanelHigh16.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh16.Controls.Add(Me.tbHigh16)
        resources.ApplyResources(Me.PanelHigh16, "PanelHigh16")
        Me.PanelHigh16.Name = "PanelHigh16"
        '
        'tbHigh16
        '
        Me.tbHigh16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh16, "tbHigh16")
        Me.tbHigh16.Name = "tbHigh16"
        '
        'PanelHigh26
        '
        Me.PanelHigh26.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh26.Controls.Add(Me.tbHigh26)
        resources.ApplyResources(Me.PanelHigh26, "PanelHigh26")
        Me.PanelHigh26.Name = "PanelHigh26"
        '
        'tbHigh26
        '
        Me.tbHigh26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh26, "tbHigh26")
        Me.tbHigh26.Name = "tbHigh26"
        '
        'PanelLow26
        '
        Me.PanelLow26.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow26.Controls.Add(Me.tbLow26)
        resources.ApplyResources(Me.PanelLow26, "PanelLow26")
        Me.PanelLow26.Name = "PanelLow26"
        '
        'tbLow26
        '
        Me.tbLow26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow26, "tbLow26")
        Me.tbLow26.Name = "tbLow26"
        '
        'lblBarTitle6
        '
        Me.lblBarTitle6.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle6, "lblBarTitle6")
        Me.lblBarTitle6.ForeColor = System.Drawing.Color.White
        Me.lblBarTitle6.Name = "lblBarTitle6"
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel22, "TableLayoutPanel22")
        Me.TableLayoutPanel22.Controls.Add(Me.TableLayoutPanel23, 0, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.lblBarTitle5, 0, 0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel23, "TableLayoutPanel23")
        Me.TableLayoutPanel23.Controls.Add(Me.PanelLow15, 0, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.PanelZero5, 0, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.PanelHigh15, 0, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.PanelHigh25, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.PanelLow25, 0, 4)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        '
        'PanelLow15
        '
        Me.PanelLow15.BackColor = System.Drawing.Color.Orange
        Me.PanelLow15.Controls.Add(Me.tbLow15)
        resources.ApplyResources(Me.PanelLow15, "PanelLow15")
        Me.PanelLow15.Name = "PanelLow15"
        '
        'tbLow15
        '
        Me.tbLow15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow15, "tbLow15")
        Me.tbLow15.Name = "tbLow15"
        '
        'PanelZero5
        '
        Me.PanelZero5.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero5.Controls.Add(Me.TableLayoutPanel24)
        resources.ApplyResources(Me.PanelZero5, "PanelZero5")
        Me.PanelZero5.Name = "PanelZero5"
        '
        'TableLayoutPanel24
        '
        resources.ApplyResources(Me.TableLayoutPanel24, "TableLayoutPanel24")
        Me.TableLayoutPanel24.Controls.Add(Me.TextBox2, 0, 1)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        '
        'PanelHigh15
        '
        Me.PanelHigh15.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh15.Controls.Add(Me.tbHigh15)
        resources.ApplyResources(Me.PanelHigh15, "PanelHigh15")
        Me.PanelHigh15.Name = "PanelHigh15"
        '
        'tbHigh15
        '
        Me.tbHigh15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh15, "tbHigh15")
        Me.tbHigh15.Name = "tbHigh15"
        '
        'PanelHigh25
        '
        Me.PanelHigh25.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh25.Controls.Add(Me.tbHigh25)
        resources.ApplyResources(Me.PanelHigh25, "PanelHigh25")
        Me.PanelHigh25.Name = "PanelHigh25"
        '
        'tbHigh25
        '
        Me.tbHigh25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh25, "tbHigh25")
        Me.tbHigh25.Name = "tbHigh25"
        '
        'PanelLow25
        '
        Me.PanelLow25.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow25.Controls.Add(Me.tbLow25)
        resources.ApplyResources(Me.PanelLow25, "PanelLow25")
        Me.PanelLow25.Name = "PanelLow25"
        '
        'tbLow25
        '
        Me.tbLow25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow25, "tbLow25")
        Me.tbLow25.Name = "tbLow25"
        '
        'lblBarTitle5
        '
        Me.lblBarTitle5.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle5, "lblBarTitle5")
        Me.lblBarTitle5.ForeColor = System.Drawing.Color.White
        Me.lblBarTitle5.Name = "lblBarTitle5"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel17, "TableLayoutPanel17")
        Me.TableLayoutPanel17.Controls.Add(Me.TableLayoutPanel18, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.lblBarTitle4, 0, 0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel18, "TableLayoutPanel18")
        Me.TableLayoutPanel18.Controls.Add(Me.PanelLow14, 0, 3)
        Me.TableLayoutPanel18.Controls.Add(Me.PanelZero4, 0, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.PanelHigh14, 0, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.PanelHigh24, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.PanelLow24, 0, 4)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        '
        'PanelLow14
        '
        Me.PanelLow14.BackColor = System.Drawing.Color.Orange
        Me.PanelLow14.Controls.Add(Me.tbLow14)
        resources.ApplyResources(Me.PanelLow14, "PanelLow14")
        Me.PanelLow14.Name = "PanelLow14"
        '
        'tbLow14
        '
        Me.tbLow14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow14, "tbLow14")
        Me.tbLow14.Name = "tbLow14"
        '
        'PanelZero4
        '
        Me.PanelZero4.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero4.Controls.Add(Me.TableLayoutPanel19)
        resources.ApplyResources(Me.PanelZero4, "PanelZero4")
        Me.PanelZero4.Name = "PanelZero4"
        '
        'TableLayoutPanel19
        '
        resources.ApplyResources(Me.TableLayoutPanel19, "TableLayoutPanel19")
        Me.TableLayoutPanel19.Controls.Add(Me.TextBox11, 0, 1)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        '
        'PanelHigh14
        '
        Me.PanelHigh14.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh14.Controls.Add(Me.tbHigh14)
        resources.ApplyResources(Me.PanelHigh14, "PanelHigh14")
        Me.PanelHigh14.Name = "PanelHigh14"
        '
        'tbHigh14
        '
        Me.tbHigh14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh14, "tbHigh14")
        Me.tbHigh14.Name = "tbHigh14"
        '
        'PanelHigh24
        '
        Me.PanelHigh24.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh24.Controls.Add(Me.tbHigh24)
        resources.ApplyResources(Me.PanelHigh24, "PanelHigh24")
        Me.PanelHigh24.Name = "PanelHigh24"
        '
        'tbHigh24
        '
        Me.tbHigh24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh24, "tbHigh24")
        Me.tbHigh24.Name = "tbHigh24"
        '
        'PanelLow24
        '
        Me.PanelLow24.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow24.Controls.Add(Me.tbLow24)
        resources.ApplyResources(Me.PanelLow24, "PanelLow24")
        Me.PanelLow24.Name = "PanelLow24"
        '
        'tbLow24
        '
        Me.tbLow24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow24, "tbLow24")
        Me.tbLow24.Name = "tbLow24"
        '
        'lblBarTitle4
        '
        Me.lblBarTitle4.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle4, "lblBarTitle4")
        Me.lblBarTitle4.ForeColor = System.Drawing.Color.White
        Me.lblBarTitle4.Name = "lblBarTitle4"
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel14, "TableLayoutPanel14")
        Me.TableLayoutPanel14.Controls.Add(Me.TableLayoutPanel15, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.lblBarTitle3, 0, 0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel15, "TableLayoutPanel15")
        Me.TableLayoutPanel15.Controls.Add(Me.PanelLow13, 0, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.PanelZero3, 0, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.PanelHigh13, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.PanelHigh23, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.PanelLow23, 0, 4)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        '
        'PanelLow13
        '
        Me.PanelLow13.BackColor = System.Drawing.Color.Orange
        Me.PanelLow13.Controls.Add(Me.tbLow13)
        resources.ApplyResources(Me.PanelLow13, "PanelLow13")
        Me.PanelLow13.Name = "PanelLow13"
        '
        'tbLow13
        '
        Me.tbLow13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow13, "tbLow13")
        Me.tbLow13.Name = "tbLow13"
        '
        'PanelZero3
        '
        Me.PanelZero3.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero3.Controls.Add(Me.TableLayoutPanel16)
        resources.ApplyResources(Me.PanelZero3, "PanelZero3")
        Me.PanelZero3.Name = "PanelZero3"
        '
        'TableLayoutPanel16
        '
        resources.ApplyResources(Me.TableLayoutPanel16, "TableLayoutPanel16")
        Me.TableLayoutPanel16.Controls.Add(Me.TextBox10, 0, 1)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        '
        'PanelHigh13
        '
        Me.PanelHigh13.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh13.Controls.Add(Me.tbHigh13)
        resources.ApplyResources(Me.PanelHigh13, "PanelHigh13")
        Me.PanelHigh13.Name = "PanelHigh13"
        '
        'tbHigh13
        '
        Me.tbHigh13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh13, "tbHigh13")
        Me.tbHigh13.Name = "tbHigh13"
        '
        'PanelHigh23
        '
        Me.PanelHigh23.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh23.Controls.Add(Me.tbHigh23)
        resources.ApplyResources(Me.PanelHigh23, "PanelHigh23")
        Me.PanelHigh23.Name = "PanelHigh23"
        '
        'tbHigh23
        '
        Me.tbHigh23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh23, "tbHigh23")
        Me.tbHigh23.Name = "tbHigh23"
        '
        'PanelLow23
        '
        Me.PanelLow23.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow23.Controls.Add(Me.tbLow23)
        resources.ApplyResources(Me.PanelLow23, "PanelLow23")
        Me.PanelLow23.Name = "PanelLow23"
        '
        'tbLow23
        '
        Me.tbLow23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow23, "tbLow23")
        Me.tbLow23.Name = "tbLow23"
        '
        'lblBarTitle3
        '
        Me.lblBarTitle3.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle3, "lblBarTitle3")
        Me.lblBarTitle3.ForeColor = System.Drawing.Color.White
        Me.lblBarTitle3.Name = "lblBarTitle3"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel11, "TableLayoutPanel11")
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel12, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.lblBarTitle2, 0, 0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel12, "TableLayoutPanel12")
        Me.TableLayoutPanel12.Controls.Add(Me.PanelLow12, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.PanelZero2, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.PanelHigh12, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.PanelHigh22, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.PanelLow22, 0, 4)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        '
        'PanelLow12
        '
        Me.PanelLow12.BackColor = System.Drawing.Color.Orange
        Me.PanelLow12.Controls.Add(Me.tbLow12)
        resources.ApplyResources(Me.PanelLow12, "PanelLow12")
        Me.PanelLow12.Name = "PanelLow12"
        '
        'tbLow12
        '
        Me.tbLow12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow12, "tbLow12")
        Me.tbLow12.Name = "tbLow12"
        '
        'PanelZero2
        '
        Me.PanelZero2.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero2.Controls.Add(Me.TableLayoutPanel13)
        resources.ApplyResources(Me.PanelZero2, "PanelZero2")
        Me.PanelZero2.Name = "PanelZero2"
        '
        'TableLayoutPanel13
        '
        resources.ApplyResources(Me.TableLayoutPanel13, "TableLayoutPanel13")
        Me.TableLayoutPanel13.Controls.Add(Me.TextBox9, 0, 1)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        '
        'PanelHigh12
        '
        Me.PanelHigh12.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh12.Controls.Add(Me.tbHigh12)
        resources.ApplyResources(Me.PanelHigh12, "PanelHigh12")
        Me.PanelHigh12.Name = "PanelHigh12"
        '
        'tbHigh12
        '
        Me.tbHigh12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh12, "tbHigh12")
        Me.tbHigh12.Name = "tbHigh12"
        '
        'PanelHigh22
        '
        Me.PanelHigh22.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh22.Controls.Add(Me.tbHigh22)
        resources.ApplyResources(Me.PanelHigh22, "PanelHigh22")
        Me.PanelHigh22.Name = "PanelHigh22"
        '
        'tbHigh22
        '
        Me.tbHigh22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh22, "tbHigh22")
        Me.tbHigh22.Name = "tbHigh22"
        '
        'PanelLow22
        '
        Me.PanelLow22.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow22.Controls.Add(Me.tbLow22)
        resources.ApplyResources(Me.PanelLow22, "PanelLow22")
        Me.PanelLow22.Name = "PanelLow22"
        '
        'tbLow22
        '
        Me.tbLow22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow22, "tbLow22")
        Me.tbLow22.Name = "tbLow22"
        '
        'lblBarTitle2
        '
        Me.lblBarTitle2.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle2, "lblBarTitle2")
        Me.lblBarTitle2.ForeColor = System.Drawing.Color.White
        Me.lblBarTitle2.Name = "lblBarTitle2"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel8, "TableLayoutPanel8")
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel9, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.lblBarTitle1, 0, 0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel9, "TableLayoutPanel9")
        Me.TableLayoutPanel9.Controls.Add(Me.PanelLow11, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.PanelZero1, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.PanelHigh11, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.PanelHigh21, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.PanelLow21, 0, 4)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        '
        'PanelLow11
        '
        Me.PanelLow11.BackColor = System.Drawing.Color.Orange
        Me.PanelLow11.Controls.Add(Me.tbLow11)
        resources.ApplyResources(Me.PanelLow11, "PanelLow11")
        Me.PanelLow11.Name = "PanelLow11"
        '
        'tbLow11
        '
        Me.tbLow11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow11, "tbLow11")
        Me.tbLow11.Name = "tbLow11"
        '
        'PanelZero1
        '
        Me.PanelZero1.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero1.Controls.Add(Me.TableLayoutPanel10)
        resources.ApplyResources(Me.PanelZero1, "PanelZero1")
        Me.PanelZero1.Name = "PanelZero1"
        '
        'TableLayoutPanel10
        '
        resources.ApplyResources(Me.TableLayoutPanel10, "TableLayoutPanel10")
        Me.TableLayoutPanel10.Controls.Add(Me.TextBox8, 0, 1)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        '
        'PanelHigh11
        '
        Me.PanelHigh11.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh11.Controls.Add(Me.tbHigh11)
        resources.ApplyResources(Me.PanelHigh11, "PanelHigh11")
        Me.PanelHigh11.Name = "PanelHigh11"
        '
        'tbHigh11
        '
        Me.tbHigh11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh11, "tbHigh11")
        Me.tbHigh11.Name = "tbHigh11"
        '
        'PanelHigh21
        '
        Me.PanelHigh21.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh21.Controls.Add(Me.tbHigh21)
        resources.ApplyResources(Me.PanelHigh21, "PanelHigh21")
        Me.PanelHigh21.Name = "PanelHigh21"
        '
        'tbHigh21
        '
        Me.tbHigh21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh21, "tbHigh21")
        Me.tbHigh21.Name = "tbHigh21"
        '
        'PanelLow21
        '
        Me.PanelLow21.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow21.Controls.Add(Me.tbLow21)
        resources.ApplyResources(Me.PanelLow21, "PanelLow21")
        Me.PanelLow21.Name = "PanelLow21"
        '
        'tbLow21
        '
        Me.tbLow21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow21, "tbLow21")
        Me.tbLow21.Name = "tbLow21"
        '
        'lblBarTitle1
        '
        Me.lblBarTitle1.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle1, "lblBarTitle1")
        Me.lblBarTitle1.ForeColor = System.Drawing.Color.White
        Me.lblBarTitle1.Name = "lblBarTitle1"
        '
        'TableLayoutPanel20
        '
        resources.ApplyResources(Me.TableLayoutPanel20, "TableLayoutPanel20")
        Me.TableLayoutPanel20.Controls.Add(Me.btnColour2, 0, 1)
        Me.TableLayoutPanel20.Controls.Add(Me.btnColour1, 0, 2)
        Me.TableLayoutPanel20.Controls.Add(Me.btnColour0, 0, 3)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        '
        'btnColour2
        '
        resources.ApplyResources(Me.btnColour2, "btnColour2")
        Me.btnColour2.Name = "btnColour2"
        Me.btnColour2.UseVisualStyleBackColor = True
        '
        'btnColour1
        '
        resources.ApplyResources(Me.btnColour1, "btnColour1")
        Me.btnColour1.Name = "btnColour1"
        Me.btnColour1.UseVisualStyleBackColor = True
        '
        'btnColour0
        '
        resources.ApplyResources(Me.btnColour0, "btnColour0")
        Me.btnColour0.Name = "btnColour0"
        Me.btnColour0.UseVisualStyleBackColor = True
        '
        'TabPageLineColours
        '
        Me.TabPageLineColours.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me.TabPageLineColours, "TabPageLineColours")
        Me.TabPageLineColours.Name = "TabPageLineColours"
        Me.TabPageLineColours.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.GroupBox7)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel33)
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel21)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'TableLayoutPanel33
        '
        resources.ApplyResources(Me.TableLayoutPanel33, "TableLayoutPanel33")
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel9, 2, 4)
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel8, 2, 3)
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel7, 2, 2)
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel6, 2, 1)
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel5, 2, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour7, 1, 2)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour6, 1, 1)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour5, 1, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel5, 0, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel6, 0, 1)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel7, 0, 2)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel8, 0, 3)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel9, 0, 4)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour9, 1, 4)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour8, 1, 3)
        Me.TableLayoutPanel33.Name = "TableLayoutPanel33"
        '
        'btnColourLevel9
        '
        resources.ApplyResources(Me.btnColourLevel9, "btnColourLevel9")
        Me.btnColourLevel9.Name = "btnColourLevel9"
        Me.btnColourLevel9.UseVisualStyleBackColor = True
        '
        'btnColourLevel8
        '
        resources.ApplyResources(Me.btnColourLevel8, "btnColourLevel8")
        Me.btnColourLevel8.Name = "btnColourLevel8"
        Me.btnColourLevel8.UseVisualStyleBackColor = True
        '
        'btnColourLevel7
        '
        resources.ApplyResources(Me.btnColourLevel7, "btnColourLevel7")
        Me.btnColourLevel7.Name = "btnColourLevel7"
        Me.btnColourLevel7.UseVisualStyleBackColor = True
        '
        'btnColourLevel6
        '
        resources.ApplyResources(Me.btnColourLevel6, "btnColourLevel6")
        Me.btnColourLevel6.Name = "btnColourLevel6"
        Me.btnColourLevel6.UseVisualStyleBackColor = True
        '
        'btnColourLevel5
        '
        resources.ApplyResources(Me.btnColourLevel5, "btnColourLevel5")
        Me.btnColourLevel5.Name = "btnColourLevel5"
        Me.btnColourLevel5.UseVisualStyleBackColor = True
        '
        'lblColour7
        '
        resources.ApplyResources(Me.lblColour7, "lblColour7")
        Me.lblColour7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour7.Name = "lblColour7"
        '
        'lblColour6
        '
        resources.ApplyResources(Me.lblColour6, "lblColour6")
        Me.lblColour6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour6.Name = "lblColour6"
        '
        'lblColour5
        '
        resources.ApplyResources(Me.lblColour5, "lblColour5")
        Me.lblColour5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour5.Name = "lblColour5"
        '
        'lblColorLevel5
        '
        resources.ApplyResources(Me.lblColorLevel5, "lblColorLevel5")
        Me.lblColorLevel5.Name = "lblColorLevel5"
        '
        'lblColorLevel6
        '
        resources.ApplyResources(Me.lblColorLevel6, "lblColorLevel6")
        Me.lblColorLevel6.Name = "lblColorLevel6"
        '
        'lblColorLevel7
        '
        resources.ApplyResources(Me.lblColorLevel7, "lblColorLevel7")
        Me.lblColorLevel7.Name = "lblColorLevel7"
        '
        'lblColorLevel8
        '
        resources.ApplyResources(Me.lblColorLevel8, "lblColorLevel8")
        Me.lblColorLevel8.Name = "lblColorLevel8"
        '
        'lblColorLevel9
        '
        resources.ApplyResources(Me.lblColorLevel9, "lblColorLevel9")
        Me.lblColorLevel9.Name = "lblColorLevel9"
        '
        'lblColour9
        '
        resources.ApplyResources(Me.lblColour9, "lblColour9")
        Me.lblColour9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour9.Name = "lblColour9"
        '
        'lblColour8
        '
        resources.ApplyResources(Me.lblColour8, "lblColour8")
        Me.lblColour8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour8.Name = "lblColour8"
        '
        'TableLayoutPanel21
        '
        resources.ApplyResources(Me.TableLayoutPanel21, "TableLayoutPanel21")
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel4, 2, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel3, 2, 3)
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel2, 2, 2)
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel1, 2, 1)
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel0, 2, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour2, 1, 2)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour1, 1, 1)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour0, 1, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel0, 0, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel1, 0, 1)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel2, 0, 2)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel3, 0, 3)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel4, 0, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour4, 1, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour3, 1, 3)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        '
        'btnColourLevel4
        '
        resources.ApplyResources(Me.btnColourLevel4, "btnColourLevel4")
        Me.btnColourLevel4.Name = "btnColourLevel4"
        Me.btnColourLevel4.UseVisualStyleBackColor = True
        '
        'btnColourLevel3
        '
        resources.ApplyResources(Me.btnColourLevel3, "btnColourLevel3")
        Me.btnColourLevel3.Name = "btnColourLevel3"
        Me.btnColourLevel3.UseVisualStyleBackColor = True
        '
        'btnColourLevel2
        '
        resources.ApplyResources(Me.btnColourLevel2, "btnColourLevel2")
        Me.btnColourLevel2.Name = "btnColourLevel2"
        Me.btnColourLevel2.UseVisualStyleBackColor = True
        '
        'btnColourLevel1
        '
        resources.ApplyResources(Me.btnColourLevel1, "btnColourLevel1")
        Me.btnColourLevel1.Name = "btnColourLevel1"
        Me.btnColourLevel1.UseVisualStyleBackColor = True
        '
        'btnColourLevel0
        '
        resources.ApplyResources(Me.btnColourLevel0, "btnColourLevel0")
        Me.btnColourLevel0.Name = "btnColourLevel0"
        Me.btnColourLevel0.UseVisualStyleBackColor = True
        '
        'lblColour2
        '
        resources.ApplyResources(Me.lblColour2, "lblColour2")
        Me.lblColour2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour2.Name = "lblColour2"
        '
        'lblColour1
        '
        resources.ApplyResources(Me.lblColour1, "lblColour1")
        Me.lblColour1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour1.Name = "lblColour1"
        '
        'lblColour0
        '
        resources.ApplyResources(Me.lblColour0, "lblColour0")
        Me.lblColour0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour0.Name = "lblColour0"
        '
        'lblColorLevel0
        '
        resources.ApplyResources(Me.lblColorLevel0, "lblColorLevel0")
        Me.lblColorLevel0.Name = "lblColorLevel0"
        '
        'lblColorLevel1
        '
        resources.ApplyResources(Me.lblColorLevel1, "lblColorLevel1")
        Me.lblColorLevel1.Name = "lblColorLevel1"
        '
        'lblColorLevel2
        '
        resources.ApplyResources(Me.lblColorLevel2, "lblColorLevel2")
        Me.lblColorLevel2.Name = "lblColorLevel2"
        '
        'lblColorLevel3
        '
        resources.ApplyResources(Me.lblColorLevel3, "lblColorLevel3")
        Me.lblColorLevel3.Name = "lblColorLevel3"
        '
        'lblColorLevel4
        '
        resources.ApplyResources(Me.lblColorLevel4, "lblColorLevel4")
        Me.lblColorLevel4.Name = "lblColorLevel4"
        '
        'lblColour4
        '
        resources.ApplyResources(Me.lblColour4, "lblColour4")
        Me.lblColour4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour4.Name = "lblColour4"
        '
        'lblColour3
        '
        resources.ApplyResources(Me.lblColour3, "lblColour3")
        Me.lblColour3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour3.Name = "lblColour3"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Name = "Label7"
        '
        'TabPageExcel
        '
        resources.ApplyResources(Me.TabPageExcel, "TabPageExcel")
        Me.TabPageExcel.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPageExcel.Name = "TabPageExcel"
        Me.TabPageExcel.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox9, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox5, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBoxRepVersions, 0, 2)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.tbSubFolder)
        Me.GroupBox9.Controls.Add(Me.btnOpenFolder2)
        Me.GroupBox9.Controls.Add(Me.btnOpenFolder1)
        Me.GroupBox9.Controls.Add(Me.rbAskFolder)
        Me.GroupBox9.Controls.Add(Me.rbCustomFolder)
        Me.GroupBox9.Controls.Add(Me.lblDefExcelFolder)
        Me.GroupBox9.Controls.Add(Me.rbCurrentProjectFolder)
        Me.GroupBox9.Controls.Add(Me.TableLayoutPanel31)
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'tbSubFolder
        '
        Me.tbSubFolder.BackColor = System.Drawing.Color.White
        Me.tbSubFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbSubFolder, "tbSubFolder")
        Me.tbSubFolder.Name = "tbSubFolder"
        '
        'btnOpenFolder2
        '
        resources.ApplyResources(Me.btnOpenFolder2, "btnOpenFolder2")
        Me.btnOpenFolder2.Name = "btnOpenFolder2"
        Me.btnOpenFolder2.UseVisualStyleBackColor = True
        '
        'btnOpenFolder1
        '
        resources.ApplyResources(Me.btnOpenFolder1, "btnOpenFolder1")
        Me.btnOpenFolder1.Name = "btnOpenFolder1"
        Me.btnOpenFolder1.UseVisualStyleBackColor = True
        '
        'rbAskFolder
        '
        resources.ApplyResources(Me.rbAskFolder, "rbAskFolder")
        Me.rbAskFolder.Name = "rbAskFolder"
        Me.rbAskFolder.UseVisualStyleBackColor = True
        '
        'rbCustomFolder
        '
        resources.ApplyResources(Me.rbCustomFolder, "rbCustomFolder")
        Me.rbCustomFolder.Name = "rbCustomFolder"
        Me.rbCustomFolder.UseVisualStyleBackColor = True
        '
        'lblDefExcelFolder
        '
        Me.lblDefExcelFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblDefExcelFolder, "lblDefExcelFolder")
        Me.lblDefExcelFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDefExcelFolder.Name = "lblDefExcelFolder"
        '
        'rbCurrentProjectFolder
        '
        resources.ApplyResources(Me.rbCurrentProjectFolder, "rbCurrentProjectFolder")
        Me.rbCurrentProjectFolder.Checked = True
        Me.rbCurrentProjectFolder.Name = "rbCurrentProjectFolder"
        Me.rbCurrentProjectFolder.TabStop = True
        Me.rbCurrentProjectFolder.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel31
        '
        resources.ApplyResources(Me.TableLayoutPanel31, "TableLayoutPanel31")
        Me.TableLayoutPanel31.Controls.Add(Me.btnBrowseExcelFolder, 1, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.tbExcelFolder, 0, 0)
        Me.TableLayoutPanel31.Name = "TableLayoutPanel31"
        '
        'btnBrowseExcelFolder
        '
        resources.ApplyResources(Me.btnBrowseExcelFolder, "btnBrowseExcelFolder")
        Me.btnBrowseExcelFolder.Name = "btnBrowseExcelFolder"
        Me.btnBrowseExcelFolder.UseVisualStyleBackColor = True
        '
        'tbExcelFolder
        '
        Me.tbExcelFolder.BackColor = System.Drawing.Color.White
        Me.tbExcelFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbExcelFolder, "tbExcelFolder")
        Me.tbExcelFolder.Name = "tbExcelFolder"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbOutlining)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.rbXlsx)
        Me.GroupBox5.Controls.Add(Me.rbXls)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'cbOutlining
        '
        resources.ApplyResources(Me.cbOutlining, "cbOutlining")
        Me.cbOutlining.Name = "cbOutlining"
        Me.cbOutlining.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'rbXlsx
        '
        resources.ApplyResources(Me.rbXlsx, "rbXlsx")
        Me.rbXlsx.Checked = True
        Me.rbXlsx.Name = "rbXlsx"
        Me.rbXlsx.TabStop = True
        Me.rbXlsx.UseVisualStyleBackColor = True
        '
        'rbXls
        '
        resources.ApplyResources(Me.rbXls, "rbXls")
        Me.rbXls.Name = "rbXls"
        Me.rbXls.UseVisualStyleBackColor = True
        '
        'GroupBoxRepVersions
        '
        Me.GroupBoxRepVersions.Controls.Add(Me.rbUseDateTimeStamp)
        Me.GroupBoxRepVersions.Controls.Add(Me.Label9)
        Me.GroupBoxRepVersions.Controls.Add(Me.numUpDownRepCounter)
        Me.GroupBoxRepVersions.Controls.Add(Me.rbUseNumbers)
        resources.ApplyResources(Me.GroupBoxRepVersions, "GroupBoxRepVersions")
        Me.GroupBoxRepVersions.Name = "GroupBoxRepVersions"
        Me.GroupBoxRepVersions.TabStop = False
        '
        'rbUseDateTimeStamp
        '
        resources.ApplyResources(Me.rbUseDateTimeStamp, "rbUseDateTimeStamp")
        Me.rbUseDateTimeStamp.Name = "rbUseDateTimeStamp"
        Me.rbUseDateTimeStamp.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'numUpDownRepCounter
        '
        resources.ApplyResources(Me.numUpDownRepCounter, "numUpDownRepCounter")
        Me.numUpDownRepCounter.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.numUpDownRepCounter.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUpDownRepCounter.Name = "numUpDownRepCounter"
        Me.numUpDownRepCounter.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rbUseNumbers
        '
        resources.ApplyResources(Me.rbUseNumbers, "rbUseNumbers")
        Me.rbUseNumbers.Checked = True
        Me.rbUseNumbers.Name = "rbUseNumbers"
        Me.rbUseNumbers.TabStop = True
        Me.rbUseNumbers.UseVisualStyleBackColor = True
        '
        'TabPageGUI
        '
        Me.TabPageGUI.BackColor = System.Drawing.SystemColors.Window
        Me.TabPageGUI.Controls.Add(Me.TableLayoutPanel2)
        resources.ApplyResources(Me.TabPageGUI, "TabPageGUI")
        Me.TabPageGUI.Name = "TabPageGUI"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox3, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblFontGrid)
        Me.GroupBox3.Controls.Add(Me.lblFontUI)
        Me.GroupBox3.Controls.Add(Me.btnFontGrid)
        Me.GroupBox3.Controls.Add(Me.btnFontUI)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.ComboBoxTheme)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'lblFontGrid
        '
        Me.lblFontGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblFontGrid, "lblFontGrid")
        Me.lblFontGrid.Name = "lblFontGrid"
        '
        'lblFontUI
        '
        Me.lblFontUI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontUI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.lblFontUI, "lblFontUI")
        Me.lblFontUI.Name = "lblFontUI"
        '
        'btnFontGrid
        '
        resources.ApplyResources(Me.btnFontGrid, "btnFontGrid")
        Me.btnFontGrid.Name = "btnFontGrid"
        Me.btnFontGrid.UseVisualStyleBackColor = True
        '
        'btnFontUI
        '
        resources.ApplyResources(Me.btnFontUI, "btnFontUI")
        Me.btnFontUI.Name = "btnFontUI"
        Me.btnFontUI.UseVisualStyleBackColor = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'ComboBoxTheme
        '
        Me.ComboBoxTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBoxTheme, "ComboBoxTheme")
        Me.ComboBoxTheme.FormattingEnabled = True
        Me.ComboBoxTheme.Items.AddRange(New Object() {resources.GetString("ComboBoxTheme.Items"), resources.GetString("ComboBoxTheme.Items1"), resources.GetString("ComboBoxTheme.Items2")})
        Me.ComboBoxTheme.Name = "ComboBoxTheme"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxLang)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ComboBoxLang
        '
        Me.ComboBoxLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLang.FormattingEnabled = True
        Me.ComboBoxLang.Items.AddRange(New Object() {resources.GetString("ComboBoxLang.Items"), resources.GetString("ComboBoxLang.Items1")})
        resources.ApplyResources(Me.ComboBoxLang, "ComboBoxLang")
        Me.ComboBoxLang.Name = "ComboBoxLang"
        '
        'TabPageAdvanced
        '
        Me.TabPageAdvanced.Controls.Add(Me.TableLayoutPanel4)
        resources.ApplyResources(Me.TabPageAdvanced, "TabPageAdvanced")
        Me.TabPageAdvanced.Name = "TabPageAdvanced"
        Me.TabPageAdvanced.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
        Me.TableLayoutPanel4.Controls.Add(Me.GroupBox4, 0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnForceRecalculateAll)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'btnForceRecalculateAll
        '
        resources.ApplyResources(Me.btnForceRecalculateAll, "btnForceRecalculateAll")
        Me.btnForceRecalculateAll.Name = "btnForceRecalculateAll"
        Me.btnForceRecalculateAll.UseVisualStyleBackColor = True
        '
        'OptionsFormOld
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsFormOld"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.TabControlOptions.ResumeLayout(False)
        Me.TabPageScanner.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.TableLayoutPanel28.PerformLayout()
        Me.TableLayoutPanel29.ResumeLayout(False)
        Me.TableLayoutPanel29.PerformLayout()
        CType(Me.DataGridViewScanHdrs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.TableLayoutPanel30.ResumeLayout(False)
        Me.TableLayoutPanel30.PerformLayout()
        Me.TabPageThresholds.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel32.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.PanelLow16.ResumeLayout(False)
        Me.PanelLow16.PerformLayout()
        Me.PanelZero6.ResumeLayout(False)
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.PanelHigh16.ResumeLayout(False)
        Me.PanelHigh16.PerformLayout()
        Me.PanelHigh26.ResumeLayout(False)
        Me.PanelHigh26.PerformLayout()
        Me.PanelLow26.ResumeLayout(False)
        Me.PanelLow26.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.PanelLow15.ResumeLayout(False)
        Me.PanelLow15.PerformLayout()
        Me.PanelZero5.ResumeLayout(False)
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.PanelHigh15.ResumeLayout(False)
        Me.PanelHigh15.PerformLayout()
        Me.PanelHigh25.ResumeLayout(False)
        Me.PanelHigh25.PerformLayout()
        Me.PanelLow25.ResumeLayout(False)
        Me.PanelLow25.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.PanelLow14.ResumeLayout(False)
        Me.PanelLow14.PerformLayout()
        Me.PanelZero4.ResumeLayout(False)
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.PanelHigh14.ResumeLayout(False)
        Me.PanelHigh14.PerformLayout()
        Me.PanelHigh24.ResumeLayout(False)
        Me.PanelHigh24.PerformLayout()
        Me.PanelLow24.ResumeLayout(False)
        Me.PanelLow24.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.PanelLow13.ResumeLayout(False)
        Me.PanelLow13.PerformLayout()
        Me.PanelZero3.ResumeLayout(False)
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.PanelHigh13.ResumeLayout(False)
        Me.PanelHigh13.PerformLayout()
        Me.PanelHigh23.ResumeLayout(False)
        Me.PanelHigh23.PerformLayout()
        Me.PanelLow23.ResumeLayout(False)
        Me.PanelLow23.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.PanelLow12.ResumeLayout(False)
        Me.PanelLow12.PerformLayout()
        Me.PanelZero2.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.PanelHigh12.ResumeLayout(False)
        Me.PanelHigh12.PerformLayout()
        Me.PanelHigh22.ResumeLayout(False)
        Me.PanelHigh22.PerformLayout()
        Me.PanelLow22.ResumeLayout(False)
        Me.PanelLow22.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.PanelLow11.ResumeLayout(False)
        Me.PanelLow11.PerformLayout()
        Me.PanelZero1.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.PanelHigh11.ResumeLayout(False)
        Me.PanelHigh11.PerformLayout()
        Me.PanelHigh21.ResumeLayout(False)
        Me.PanelHigh21.PerformLayout()
        Me.PanelLow21.ResumeLayout(False)
        Me.PanelLow21.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TabPageLineColours.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.TableLayoutPanel33.ResumeLayout(False)
        Me.TableLayoutPanel33.PerformLayout()
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.TabPageExcel.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TableLayoutPanel31.ResumeLayout(False)
        Me.TableLayoutPanel31.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBoxRepVersions.ResumeLayout(False)
        Me.GroupBoxRepVersions.PerformLayout()
        CType(Me.numUpDownRepCounter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageGUI.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPageAdvanced.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
