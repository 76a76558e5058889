<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RepTemplatesEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RepTemplatesEditor))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainerInner = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnShowList = New System.Windows.Forms.Button()
        Me.btnHideList = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tbRepTemplateID = New System.Windows.Forms.TextBox()
        Me.xtbRepTemplateName = New SolnoLix.xTextBox()
        Me.CheckBoxStyle = New System.Windows.Forms.CheckBox()
        Me.lblStyle = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.LineAutoID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RepTemplateID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UserLineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Level = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParentLineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineFunctionCol = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.LineType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Subtract = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Reverse = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Hidden = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ThrIsAmount = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ThrLow2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThrLow1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThrHigh1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThrHigh2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineColour = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineStyle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.MainMenuToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbtnNewTemplate = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDelTemplate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnUp = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDown = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnLeft = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnRight = New System.Windows.Forms.ToolStripButton()
        Me.tsTextBoxLevel = New System.Windows.Forms.ToolStripTextBox()
        Me.tsbtnColour = New System.Windows.Forms.ToolStripButton()
        Me.tsddbtnColourOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ResetLineColoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnInsertLine = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnInsertSep = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDelLine = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtnSidePanel = New System.Windows.Forms.ToolStripButton()
        Me.tslblIconAnglo = New System.Windows.Forms.ToolStripLabel()
        Me.tslblIconTree = New System.Windows.Forms.ToolStripLabel()
        CType(Me.SplitContainerInner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerInner.Panel2.SuspendLayout()
        Me.SplitContainerInner.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        Me.MainMenuToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainerInner
        '
        Me.SplitContainerInner.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.SplitContainerInner, "SplitContainerInner")
        Me.SplitContainerInner.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerInner.Name = "SplitContainerInner"
        '
        'SplitContainerInner.Panel1
        '
        Me.SplitContainerInner.Panel1.BackColor = System.Drawing.Color.Silver
        '
        'SplitContainerInner.Panel2
        '
        Me.SplitContainerInner.Panel2.BackColor = System.Drawing.Color.Silver
        Me.SplitContainerInner.Panel2.Controls.Add(Me.TableLayoutPanel1)
        resources.ApplyResources(Me.SplitContainerInner.Panel2, "SplitContainerInner.Panel2")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'TableLayoutPanel4
        '
        resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
        Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.SplitContainer1, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.CheckBoxStyle, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblStyle, 2, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnShowList)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnHideList)
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'btnShowList
        '
        Me.btnShowList.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnShowList, "btnShowList")
        Me.btnShowList.Image = My.Resources.Resources.panel_arrow_right_16
        Me.btnShowList.Name = "btnShowList"
        Me.btnShowList.UseVisualStyleBackColor = True
        '
        'btnHideList
        '
        Me.btnHideList.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.btnHideList, "btnHideList")
        Me.btnHideList.Image = My.Resources.Resources.panel_arrow_left_16
        Me.btnHideList.Name = "btnHideList"
        Me.btnHideList.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbRepTemplateID)
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.xtbRepTemplateName)
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        '
        'tbRepTemplateID
        '
        Me.tbRepTemplateID.BackColor = System.Drawing.Color.White
        Me.tbRepTemplateID.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tbRepTemplateID, "tbRepTemplateID")
        Me.tbRepTemplateID.ForeColor = System.Drawing.Color.SteelBlue
        Me.tbRepTemplateID.Name = "tbRepTemplateID"
        Me.tbRepTemplateID.ReadOnly = True
        '
        'xtbRepTemplateName
        '
        Me.xtbRepTemplateName.BackColor = System.Drawing.Color.White
        Me.xtbRepTemplateName.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.xtbRepTemplateName, "xtbRepTemplateName")
        Me.xtbRepTemplateName.ForeColor = System.Drawing.Color.SteelBlue
        Me.xtbRepTemplateName.Name = "xtbRepTemplateName"
        '
        'CheckBoxStyle
        '
        resources.ApplyResources(Me.CheckBoxStyle, "CheckBoxStyle")
        Me.CheckBoxStyle.AutoCheck = False
        Me.CheckBoxStyle.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.CheckBoxStyle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.CheckBoxStyle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.CheckBoxStyle.Name = "CheckBoxStyle"
        Me.CheckBoxStyle.TabStop = False
        Me.CheckBoxStyle.UseVisualStyleBackColor = True
        '
        'lblStyle
        '
        resources.ApplyResources(Me.lblStyle, "lblStyle")
        Me.lblStyle.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblStyle.Name = "lblStyle"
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
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LineAutoID, Me.RepTemplateID, Me.FSI, Me.UserLineID, Me.Description1, Me.Description2, Me.Level, Me.LineOrder, Me.ParentLineID, Me.LineFunctionCol, Me.LineType, Me.Subtract, Me.Reverse, Me.Hidden, Me.ThrIsAmount, Me.ThrLow2, Me.ThrLow1, Me.ThrHigh1, Me.ThrHigh2, Me.LineColour, Me.LineStyle, Me.StatusCode})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.ShowCellErrors = False
        '
        'LineAutoID
        '
        resources.ApplyResources(Me.LineAutoID, "LineAutoID")
        Me.LineAutoID.Name = "LineAutoID"
        Me.LineAutoID.ReadOnly = True
        '
        'RepTemplateID
        '
        resources.ApplyResources(Me.RepTemplateID, "RepTemplateID")
        Me.RepTemplateID.Name = "RepTemplateID"
        Me.RepTemplateID.ReadOnly = True
        '
        'FSI
        '
        resources.ApplyResources(Me.FSI, "FSI")
        Me.FSI.Name = "FSI"
        '
        'UserLineID
        '
        resources.ApplyResources(Me.UserLineID, "UserLineID")
        Me.UserLineID.Name = "UserLineID"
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
        'Level
        '
        resources.ApplyResources(Me.Level, "Level")
        Me.Level.Name = "Level"
        Me.Level.ReadOnly = True
        '
        'LineOrder
        '
        resources.ApplyResources(Me.LineOrder, "LineOrder")
        Me.LineOrder.Name = "LineOrder"
        Me.LineOrder.ReadOnly = True
        '
        'ParentLineID
        '
        resources.ApplyResources(Me.ParentLineID, "ParentLineID")
        Me.ParentLineID.Name = "ParentLineID"
        Me.ParentLineID.ReadOnly = True
        '
        'LineFunctionCol
        '
        Me.LineFunctionCol.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.LineFunctionCol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.LineFunctionCol, "LineFunctionCol")
        Me.LineFunctionCol.Name = "LineFunctionCol"
        '
        'LineType
        '
        Me.LineType.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.LineType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.LineType, "LineType")
        Me.LineType.Name = "LineType"
        Me.LineType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Subtract
        '
        Me.Subtract.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.Subtract, "Subtract")
        Me.Subtract.Name = "Subtract"
        Me.Subtract.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Subtract.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Reverse
        '
        Me.Reverse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.Reverse, "Reverse")
        Me.Reverse.Name = "Reverse"
        Me.Reverse.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Reverse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Hidden
        '
        Me.Hidden.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.Hidden, "Hidden")
        Me.Hidden.Name = "Hidden"
        '
        'ThrIsAmount
        '
        Me.ThrIsAmount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.ThrIsAmount, "ThrIsAmount")
        Me.ThrIsAmount.Name = "ThrIsAmount"
        '
        'ThrLow2
        '
        Me.ThrLow2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.ThrLow2, "ThrLow2")
        Me.ThrLow2.Name = "ThrLow2"
        Me.ThrLow2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ThrLow2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ThrLow1
        '
        Me.ThrLow1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.ThrLow1, "ThrLow1")
        Me.ThrLow1.Name = "ThrLow1"
        Me.ThrLow1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ThrLow1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ThrHigh1
        '
        Me.ThrHigh1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.ThrHigh1, "ThrHigh1")
        Me.ThrHigh1.Name = "ThrHigh1"
        Me.ThrHigh1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ThrHigh2
        '
        Me.ThrHigh2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.ThrHigh2, "ThrHigh2")
        Me.ThrHigh2.Name = "ThrHigh2"
        Me.ThrHigh2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LineColour
        '
        resources.ApplyResources(Me.LineColour, "LineColour")
        Me.LineColour.Name = "LineColour"
        Me.LineColour.ReadOnly = True
        '
        'LineStyle
        '
        resources.ApplyResources(Me.LineStyle, "LineStyle")
        Me.LineStyle.Name = "LineStyle"
        Me.LineStyle.ReadOnly = True
        '
        'StatusCode
        '
        Me.StatusCode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        resources.ApplyResources(Me.StatusCode, "StatusCode")
        Me.StatusCode.Name = "StatusCode"
        Me.StatusCode.ReadOnly = True
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.SplitContainerMain, "SplitContainerMain")
        Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerMain.Name = "SplitContainerMain"
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.MainMenuToolStrip)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerInner)
        resources.ApplyResources(Me.SplitContainerMain.Panel2, "SplitContainerMain.Panel2")
        '
        'MainMenuToolStrip
        '
        Me.MainMenuToolStrip.BackColor = System.Drawing.Color.White
        Me.MainMenuToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainMenuToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnNewTemplate, Me.tsbtnDelTemplate, Me.ToolStripSeparator1, Me.tsbtnUp, Me.tsbtnDown, Me.tsbtnLeft, Me.tsbtnRight, Me.tsTextBoxLevel, Me.tsbtnColour, Me.tsddbtnColourOptions, Me.ToolStripSeparator3, Me.tsbtnInsertLine, Me.tsbtnInsertSep, Me.tsbtnDelLine, Me.ToolStripSeparator2, Me.tsbtnSidePanel, Me.tslblIconAnglo, Me.tslblIconTree})
        resources.ApplyResources(Me.MainMenuToolStrip, "MainMenuToolStrip")
        Me.MainMenuToolStrip.Name = "MainMenuToolStrip"
        Me.MainMenuToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'tsbtnNewTemplate
        '
        resources.ApplyResources(Me.tsbtnNewTemplate, "tsbtnNewTemplate")
        Me.tsbtnNewTemplate.Name = "tsbtnNewTemplate"
        Me.tsbtnNewTemplate.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnDelTemplate
        '
        resources.ApplyResources(Me.tsbtnDelTemplate, "tsbtnDelTemplate")
        Me.tsbtnDelTemplate.Name = "tsbtnDelTemplate"
        Me.tsbtnDelTemplate.Padding = New System.Windows.Forms.Padding(1)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tsbtnUp
        '
        Me.tsbtnUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnUp, "tsbtnUp")
        Me.tsbtnUp.Name = "tsbtnUp"
        Me.tsbtnUp.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnDown
        '
        Me.tsbtnDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnDown, "tsbtnDown")
        Me.tsbtnDown.Name = "tsbtnDown"
        Me.tsbtnDown.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnLeft
        '
        Me.tsbtnLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnLeft, "tsbtnLeft")
        Me.tsbtnLeft.Name = "tsbtnLeft"
        Me.tsbtnLeft.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnRight
        '
        Me.tsbtnRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnRight, "tsbtnRight")
        Me.tsbtnRight.Name = "tsbtnRight"
        Me.tsbtnRight.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsTextBoxLevel
        '
        Me.tsTextBoxLevel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tsTextBoxLevel.Name = "tsTextBoxLevel"
        Me.tsTextBoxLevel.ReadOnly = True
        resources.ApplyResources(Me.tsTextBoxLevel, "tsTextBoxLevel")
        '
        'tsbtnColour
        '
        Me.tsbtnColour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnColour, "tsbtnColour")
        Me.tsbtnColour.Name = "tsbtnColour"
        Me.tsbtnColour.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsddbtnColourOptions
        '
        Me.tsddbtnColourOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.tsddbtnColourOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetLineColoursToolStripMenuItem})
        resources.ApplyResources(Me.tsddbtnColourOptions, "tsddbtnColourOptions")
        Me.tsddbtnColourOptions.Name = "tsddbtnColourOptions"
        '
        'ResetLineColoursToolStripMenuItem
        '
        Me.ResetLineColoursToolStripMenuItem.Name = "ResetLineColoursToolStripMenuItem"
        resources.ApplyResources(Me.ResetLineColoursToolStripMenuItem, "ResetLineColoursToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'tsbtnInsertLine
        '
        resources.ApplyResources(Me.tsbtnInsertLine, "tsbtnInsertLine")
        Me.tsbtnInsertLine.Name = "tsbtnInsertLine"
        Me.tsbtnInsertLine.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnInsertSep
        '
        resources.ApplyResources(Me.tsbtnInsertSep, "tsbtnInsertSep")
        Me.tsbtnInsertSep.Name = "tsbtnInsertSep"
        Me.tsbtnInsertSep.Padding = New System.Windows.Forms.Padding(1)
        '
        'tsbtnDelLine
        '
        resources.ApplyResources(Me.tsbtnDelLine, "tsbtnDelLine")
        Me.tsbtnDelLine.Name = "tsbtnDelLine"
        Me.tsbtnDelLine.Padding = New System.Windows.Forms.Padding(1)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tsbtnSidePanel
        '
        Me.tsbtnSidePanel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnSidePanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tsbtnSidePanel, "tsbtnSidePanel")
        Me.tsbtnSidePanel.Margin = New System.Windows.Forms.Padding(1, 1, 12, 2)
        Me.tsbtnSidePanel.Name = "tsbtnSidePanel"
        Me.tsbtnSidePanel.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        '
        'tslblIconAnglo
        '
        resources.ApplyResources(Me.tslblIconAnglo, "tslblIconAnglo")
        Me.tslblIconAnglo.Name = "tslblIconAnglo"
        '
        'tslblIconTree
        '
        resources.ApplyResources(Me.tslblIconTree, "tslblIconTree")
        Me.tslblIconTree.Name = "tslblIconTree"
        '
        'RepTemplatesEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.SplitContainerMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimizeBox = False
        Me.Name = "RepTemplatesEditor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SplitContainerInner.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerInner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerInner.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel1.PerformLayout()
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.ResumeLayout(False)
        Me.MainMenuToolStrip.ResumeLayout(False)
        Me.MainMenuToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbRepTemplateID As System.Windows.Forms.TextBox
    Friend WithEvents MainMenuToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnNewTemplate As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDelTemplate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnInsertLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnInsertSep As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDelLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsTextBoxLevel As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbtnColour As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsddbtnColourOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ResetLineColoursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainerInner As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
    Friend WithEvents tsbtnSidePanel As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents CheckBoxStyle As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnShowList As System.Windows.Forms.Button
    Friend WithEvents btnHideList As System.Windows.Forms.Button
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents xtbRepTemplateName As SolnoLix.xTextBox
    Friend WithEvents LineAutoID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RepTemplateID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserLineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParentLineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineFunctionCol As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents LineType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Subtract As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Reverse As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Hidden As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ThrIsAmount As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ThrLow2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThrLow1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThrHigh1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThrHigh2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineColour As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineStyle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tslblIconAnglo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblIconTree As System.Windows.Forms.ToolStripLabel
End Class
