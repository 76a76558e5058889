<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UniViewParamsPanelControl
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UniViewParamsPanelControl))
        Me.ColumnsSectionToolStrip = New BizControls.SectionToolStrip()
        Me.tsbtnHdrColumns = New System.Windows.Forms.ToolStripButton()
        Me.tslblFrom = New System.Windows.Forms.ToolStripLabel()
        Me.tscbFromYr = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblTo = New System.Windows.Forms.ToolStripLabel()
        Me.tscbToYr = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblColumns = New System.Windows.Forms.ToolStripLabel()
        Me.tscbColumns = New System.Windows.Forms.ToolStripComboBox()
        Me.RowsSectionToolStrip = New BizControls.SectionToolStrip()
        Me.tsbtnHdrRows = New System.Windows.Forms.ToolStripButton()
        Me.tslblTemplate = New System.Windows.Forms.ToolStripLabel()
        Me.tscbRepTemp = New System.Windows.Forms.ToolStripComboBox()
        Me.tscbShowHiddenLines = New System.Windows.Forms.ToolStripComboBox()
        Me.ContentSectionToolStrip = New BizControls.SectionToolStrip()
        Me.tsbtnHdrContent = New System.Windows.Forms.ToolStripButton()
        Me.tslblSourceA = New System.Windows.Forms.ToolStripLabel()
        Me.tscbSavedPlanA = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblSourceB = New System.Windows.Forms.ToolStripLabel()
        Me.tscbSavedPlanB = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblScenario = New System.Windows.Forms.ToolStripLabel()
        Me.tscbScen = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblCostCentre = New System.Windows.Forms.ToolStripLabel()
        Me.tscbCC = New System.Windows.Forms.ToolStripComboBox()
        Me.FormatSectionToolStrip = New BizControls.SectionToolStrip()
        Me.tsbtnHdrFormat = New System.Windows.Forms.ToolStripButton()
        Me.tslblMultiple = New System.Windows.Forms.ToolStripLabel()
        Me.tscbMultiple = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblCurrency = New System.Windows.Forms.ToolStripLabel()
        Me.tscbCurrency = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblCum = New System.Windows.Forms.ToolStripLabel()
        Me.tscbCum = New System.Windows.Forms.ToolStripComboBox()
        Me.RepTypeDropDownToolStrip = New BizControls.DropDownToolStrip()
        Me.tsbtnHdrRepType = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnSimple = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnCompare = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDashboard = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnAcctBal = New System.Windows.Forms.ToolStripButton()
        Me.GeneralSectionToolStrip = New BizControls.SectionToolStrip()
        Me.tsbtnHdrGeneral = New System.Windows.Forms.ToolStripButton()
        Me.tslblCategory = New System.Windows.Forms.ToolStripLabel()
        Me.tscbGroup = New System.Windows.Forms.ToolStripComboBox()
        Me.tslblFolder = New System.Windows.Forms.ToolStripLabel()
        Me.tslblDescription = New System.Windows.Forms.ToolStripLabel()
        Me.ParamsTopMenuToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbtnCollapse = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnExpand = New System.Windows.Forms.ToolStripButton()
        Me.tslblEditMode = New System.Windows.Forms.ToolStripLabel()
        Me.tslblSaved = New System.Windows.Forms.ToolStripLabel()
        Me.ColumnsSectionToolStrip.SuspendLayout()
        Me.RowsSectionToolStrip.SuspendLayout()
        Me.ContentSectionToolStrip.SuspendLayout()
        Me.FormatSectionToolStrip.SuspendLayout()
        Me.RepTypeDropDownToolStrip.SuspendLayout()
        Me.GeneralSectionToolStrip.SuspendLayout()
        Me.ParamsTopMenuToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnsSectionToolStrip
        '
        Me.ColumnsSectionToolStrip.AnimationSpeed = 10
        Me.ColumnsSectionToolStrip.BackColorBottom = System.Drawing.Color.Gainsboro
        Me.ColumnsSectionToolStrip.BackColorTop = System.Drawing.Color.WhiteSmoke
        Me.ColumnsSectionToolStrip.BorderColor = System.Drawing.Color.Silver
        Me.ColumnsSectionToolStrip.BorderOffsetBottom = 6
        Me.ColumnsSectionToolStrip.CanOverflow = False
        Me.ColumnsSectionToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ColumnsSectionToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnHdrColumns, Me.tslblFrom, Me.tscbFromYr, Me.tslblTo, Me.tscbToYr, Me.tslblColumns, Me.tscbColumns})
        Me.ColumnsSectionToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        resources.ApplyResources(Me.ColumnsSectionToolStrip, "ColumnsSectionToolStrip")
        Me.ColumnsSectionToolStrip.Name = "ColumnsSectionToolStrip"
        Me.ColumnsSectionToolStrip.UseItemBackColor = True
        '
        'tsbtnHdrColumns
        '
        Me.tsbtnHdrColumns.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsbtnHdrColumns.CheckOnClick = True
        Me.tsbtnHdrColumns.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnHdrColumns, "tsbtnHdrColumns")
        Me.tsbtnHdrColumns.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbtnHdrColumns.Name = "tsbtnHdrColumns"
        Me.tsbtnHdrColumns.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnHdrColumns.Padding = New System.Windows.Forms.Padding(6, 3, 3, 3)
        '
        'tslblFrom
        '
        Me.tslblFrom.BackColor = System.Drawing.Color.Transparent
        Me.tslblFrom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblFrom.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.tslblFrom.Name = "tslblFrom"
        Me.tslblFrom.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblFrom, "tslblFrom")
        '
        'tscbFromYr
        '
        Me.tscbFromYr.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tscbFromYr, "tscbFromYr")
        Me.tscbFromYr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 1)
        Me.tscbFromYr.Name = "tscbFromYr"
        Me.tscbFromYr.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tslblTo
        '
        Me.tslblTo.BackColor = System.Drawing.Color.Transparent
        Me.tslblTo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblTo.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblTo.Name = "tslblTo"
        Me.tslblTo.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblTo, "tslblTo")
        '
        'tscbToYr
        '
        Me.tscbToYr.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tscbToYr, "tscbToYr")
        Me.tscbToYr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 1)
        Me.tscbToYr.Name = "tscbToYr"
        Me.tscbToYr.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tslblColumns
        '
        Me.tslblColumns.BackColor = System.Drawing.Color.Transparent
        Me.tslblColumns.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblColumns.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblColumns.Name = "tslblColumns"
        Me.tslblColumns.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblColumns, "tslblColumns")
        '
        'tscbColumns
        '
        Me.tscbColumns.AutoToolTip = True
        Me.tscbColumns.BackColor = System.Drawing.Color.White
        Me.tscbColumns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbColumns, "tscbColumns")
        Me.tscbColumns.Items.AddRange(New Object() {resources.GetString("tscbColumns.Items"), resources.GetString("tscbColumns.Items1"), resources.GetString("tscbColumns.Items2"), resources.GetString("tscbColumns.Items3"), resources.GetString("tscbColumns.Items4")})
        Me.tscbColumns.Margin = New System.Windows.Forms.Padding(4, 0, 4, 6)
        Me.tscbColumns.Name = "tscbColumns"
        Me.tscbColumns.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'RowsSectionToolStrip
        '
        Me.RowsSectionToolStrip.AnimationSpeed = 10
        Me.RowsSectionToolStrip.BackColorBottom = System.Drawing.Color.Gainsboro
        Me.RowsSectionToolStrip.BackColorTop = System.Drawing.Color.WhiteSmoke
        Me.RowsSectionToolStrip.BorderColor = System.Drawing.Color.Silver
        Me.RowsSectionToolStrip.BorderOffsetBottom = 6
        Me.RowsSectionToolStrip.CanOverflow = False
        Me.RowsSectionToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.RowsSectionToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnHdrRows, Me.tslblTemplate, Me.tscbRepTemp, Me.tscbShowHiddenLines})
        Me.RowsSectionToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        resources.ApplyResources(Me.RowsSectionToolStrip, "RowsSectionToolStrip")
        Me.RowsSectionToolStrip.Name = "RowsSectionToolStrip"
        Me.RowsSectionToolStrip.UseItemBackColor = True
        '
        'tsbtnHdrRows
        '
        Me.tsbtnHdrRows.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsbtnHdrRows.CheckOnClick = True
        Me.tsbtnHdrRows.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnHdrRows, "tsbtnHdrRows")
        Me.tsbtnHdrRows.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbtnHdrRows.Name = "tsbtnHdrRows"
        Me.tsbtnHdrRows.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnHdrRows.Padding = New System.Windows.Forms.Padding(6, 3, 3, 3)
        '
        'tslblTemplate
        '
        Me.tslblTemplate.BackColor = System.Drawing.Color.Transparent
        Me.tslblTemplate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblTemplate.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.tslblTemplate.Name = "tslblTemplate"
        Me.tslblTemplate.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblTemplate, "tslblTemplate")
        '
        'tscbRepTemp
        '
        Me.tscbRepTemp.AutoToolTip = True
        Me.tscbRepTemp.BackColor = System.Drawing.Color.White
        Me.tscbRepTemp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbRepTemp, "tscbRepTemp")
        Me.tscbRepTemp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 1)
        Me.tscbRepTemp.Name = "tscbRepTemp"
        Me.tscbRepTemp.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tscbShowHiddenLines
        '
        Me.tscbShowHiddenLines.AutoToolTip = True
        Me.tscbShowHiddenLines.BackColor = System.Drawing.Color.White
        Me.tscbShowHiddenLines.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbShowHiddenLines, "tscbShowHiddenLines")
        Me.tscbShowHiddenLines.Items.AddRange(New Object() {resources.GetString("tscbShowHiddenLines.Items"), resources.GetString("tscbShowHiddenLines.Items1")})
        Me.tscbShowHiddenLines.Margin = New System.Windows.Forms.Padding(4, 0, 4, 6)
        Me.tscbShowHiddenLines.Name = "tscbShowHiddenLines"
        Me.tscbShowHiddenLines.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'ContentSectionToolStrip
        '
        Me.ContentSectionToolStrip.AnimationSpeed = 10
        Me.ContentSectionToolStrip.BackColorBottom = System.Drawing.Color.Gainsboro
        Me.ContentSectionToolStrip.BackColorTop = System.Drawing.Color.WhiteSmoke
        Me.ContentSectionToolStrip.BorderColor = System.Drawing.Color.Silver
        Me.ContentSectionToolStrip.BorderOffsetBottom = 6
        Me.ContentSectionToolStrip.CanOverflow = False
        Me.ContentSectionToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ContentSectionToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnHdrContent, Me.tslblSourceA, Me.tscbSavedPlanA, Me.tslblSourceB, Me.tscbSavedPlanB, Me.tslblScenario, Me.tscbScen, Me.tslblCostCentre, Me.tscbCC})
        Me.ContentSectionToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        resources.ApplyResources(Me.ContentSectionToolStrip, "ContentSectionToolStrip")
        Me.ContentSectionToolStrip.Name = "ContentSectionToolStrip"
        Me.ContentSectionToolStrip.UseItemBackColor = True
        '
        'tsbtnHdrContent
        '
        Me.tsbtnHdrContent.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsbtnHdrContent.CheckOnClick = True
        Me.tsbtnHdrContent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnHdrContent, "tsbtnHdrContent")
        Me.tsbtnHdrContent.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbtnHdrContent.Name = "tsbtnHdrContent"
        Me.tsbtnHdrContent.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnHdrContent.Padding = New System.Windows.Forms.Padding(6, 3, 3, 3)
        '
        'tslblSourceA
        '
        Me.tslblSourceA.BackColor = System.Drawing.Color.Transparent
        Me.tslblSourceA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblSourceA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.tslblSourceA.Name = "tslblSourceA"
        Me.tslblSourceA.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblSourceA, "tslblSourceA")
        '
        'tscbSavedPlanA
        '
        Me.tscbSavedPlanA.AutoToolTip = True
        Me.tscbSavedPlanA.BackColor = System.Drawing.Color.White
        Me.tscbSavedPlanA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbSavedPlanA, "tscbSavedPlanA")
        Me.tscbSavedPlanA.Items.AddRange(New Object() {resources.GetString("tscbSavedPlanA.Items")})
        Me.tscbSavedPlanA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 1)
        Me.tscbSavedPlanA.Name = "tscbSavedPlanA"
        Me.tscbSavedPlanA.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tslblSourceB
        '
        Me.tslblSourceB.BackColor = System.Drawing.Color.Transparent
        Me.tslblSourceB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblSourceB.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblSourceB.Name = "tslblSourceB"
        Me.tslblSourceB.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblSourceB, "tslblSourceB")
        '
        'tscbSavedPlanB
        '
        Me.tscbSavedPlanB.AutoToolTip = True
        Me.tscbSavedPlanB.BackColor = System.Drawing.Color.White
        Me.tscbSavedPlanB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbSavedPlanB, "tscbSavedPlanB")
        Me.tscbSavedPlanB.Items.AddRange(New Object() {resources.GetString("tscbSavedPlanB.Items")})
        Me.tscbSavedPlanB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 1)
        Me.tscbSavedPlanB.Name = "tscbSavedPlanB"
        Me.tscbSavedPlanB.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tslblScenario
        '
        Me.tslblScenario.BackColor = System.Drawing.Color.Transparent
        Me.tslblScenario.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblScenario.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblScenario.Name = "tslblScenario"
        Me.tslblScenario.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblScenario, "tslblScenario")
        '
        'tscbScen
        '
        Me.tscbScen.AutoToolTip = True
        Me.tscbScen.BackColor = System.Drawing.Color.White
        Me.tscbScen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbScen, "tscbScen")
        Me.tscbScen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 1)
        Me.tscbScen.Name = "tscbScen"
        Me.tscbScen.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tslblCostCentre
        '
        Me.tslblCostCentre.BackColor = System.Drawing.Color.Transparent
        Me.tslblCostCentre.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblCostCentre.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblCostCentre.Name = "tslblCostCentre"
        Me.tslblCostCentre.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblCostCentre, "tslblCostCentre")
        '
        'tscbCC
        '
        Me.tscbCC.AutoToolTip = True
        Me.tscbCC.BackColor = System.Drawing.Color.White
        Me.tscbCC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbCC, "tscbCC")
        Me.tscbCC.Items.AddRange(New Object() {resources.GetString("tscbCC.Items")})
        Me.tscbCC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 6)
        Me.tscbCC.Name = "tscbCC"
        Me.tscbCC.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'FormatSectionToolStrip
        '
        Me.FormatSectionToolStrip.AnimationSpeed = 10
        Me.FormatSectionToolStrip.BackColorBottom = System.Drawing.Color.Gainsboro
        Me.FormatSectionToolStrip.BackColorTop = System.Drawing.Color.WhiteSmoke
        Me.FormatSectionToolStrip.BorderColor = System.Drawing.Color.Silver
        Me.FormatSectionToolStrip.BorderOffsetBottom = 6
        Me.FormatSectionToolStrip.CanOverflow = False
        Me.FormatSectionToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.FormatSectionToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnHdrFormat, Me.tslblMultiple, Me.tscbMultiple, Me.tslblCurrency, Me.tscbCurrency, Me.tslblCum, Me.tscbCum})
        Me.FormatSectionToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        resources.ApplyResources(Me.FormatSectionToolStrip, "FormatSectionToolStrip")
        Me.FormatSectionToolStrip.Name = "FormatSectionToolStrip"
        Me.FormatSectionToolStrip.UseItemBackColor = True
        '
        'tsbtnHdrFormat
        '
        Me.tsbtnHdrFormat.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsbtnHdrFormat.CheckOnClick = True
        Me.tsbtnHdrFormat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnHdrFormat, "tsbtnHdrFormat")
        Me.tsbtnHdrFormat.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbtnHdrFormat.Name = "tsbtnHdrFormat"
        Me.tsbtnHdrFormat.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnHdrFormat.Padding = New System.Windows.Forms.Padding(6, 3, 3, 3)
        '
        'tslblMultiple
        '
        Me.tslblMultiple.BackColor = System.Drawing.Color.Transparent
        Me.tslblMultiple.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblMultiple.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.tslblMultiple.Name = "tslblMultiple"
        Me.tslblMultiple.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblMultiple, "tslblMultiple")
        '
        'tscbMultiple
        '
        Me.tscbMultiple.AutoToolTip = True
        Me.tscbMultiple.BackColor = System.Drawing.Color.White
        Me.tscbMultiple.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbMultiple, "tscbMultiple")
        Me.tscbMultiple.Items.AddRange(New Object() {resources.GetString("tscbMultiple.Items"), resources.GetString("tscbMultiple.Items1"), resources.GetString("tscbMultiple.Items2")})
        Me.tscbMultiple.Margin = New System.Windows.Forms.Padding(4, 0, 4, 1)
        Me.tscbMultiple.Name = "tscbMultiple"
        Me.tscbMultiple.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tslblCurrency
        '
        Me.tslblCurrency.BackColor = System.Drawing.Color.Transparent
        Me.tslblCurrency.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblCurrency.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblCurrency.Name = "tslblCurrency"
        Me.tslblCurrency.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblCurrency, "tslblCurrency")
        '
        'tscbCurrency
        '
        Me.tscbCurrency.AutoToolTip = True
        Me.tscbCurrency.BackColor = System.Drawing.Color.White
        Me.tscbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbCurrency, "tscbCurrency")
        Me.tscbCurrency.Items.AddRange(New Object() {resources.GetString("tscbCurrency.Items"), resources.GetString("tscbCurrency.Items1"), resources.GetString("tscbCurrency.Items2"), resources.GetString("tscbCurrency.Items3")})
        Me.tscbCurrency.Margin = New System.Windows.Forms.Padding(4, 0, 4, 1)
        Me.tscbCurrency.Name = "tscbCurrency"
        Me.tscbCurrency.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tslblCum
        '
        Me.tslblCum.BackColor = System.Drawing.Color.Transparent
        Me.tslblCum.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblCum.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblCum.Name = "tslblCum"
        Me.tslblCum.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblCum, "tslblCum")
        '
        'tscbCum
        '
        Me.tscbCum.AutoToolTip = True
        Me.tscbCum.BackColor = System.Drawing.Color.White
        Me.tscbCum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.tscbCum, "tscbCum")
        Me.tscbCum.Items.AddRange(New Object() {resources.GetString("tscbCum.Items"), resources.GetString("tscbCum.Items1")})
        Me.tscbCum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 6)
        Me.tscbCum.Name = "tscbCum"
        Me.tscbCum.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'RepTypeDropDownToolStrip
        '
        Me.RepTypeDropDownToolStrip.AnimationSpeed = 10
        Me.RepTypeDropDownToolStrip.AutoCollapse = True
        Me.RepTypeDropDownToolStrip.BackColorBottom = System.Drawing.Color.Gainsboro
        Me.RepTypeDropDownToolStrip.BackColorTop = System.Drawing.Color.WhiteSmoke
        Me.RepTypeDropDownToolStrip.BorderColor = System.Drawing.Color.Silver
        Me.RepTypeDropDownToolStrip.BorderOffsetBottom = 6
        Me.RepTypeDropDownToolStrip.CanOverflow = False
        Me.RepTypeDropDownToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.RepTypeDropDownToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnHdrRepType, Me.tsbtnSimple, Me.tsbtnCompare, Me.tsbtnDashboard, Me.tsbtnAcctBal})
        Me.RepTypeDropDownToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        resources.ApplyResources(Me.RepTypeDropDownToolStrip, "RepTypeDropDownToolStrip")
        Me.RepTypeDropDownToolStrip.Name = "RepTypeDropDownToolStrip"
        Me.RepTypeDropDownToolStrip.ShowColorBullets = True
        Me.RepTypeDropDownToolStrip.UseItemBackColor = True
        '
        'tsbtnHdrRepType
        '
        Me.tsbtnHdrRepType.BackColor = System.Drawing.Color.NavajoWhite
        Me.tsbtnHdrRepType.CheckOnClick = True
        Me.tsbtnHdrRepType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnHdrRepType, "tsbtnHdrRepType")
        Me.tsbtnHdrRepType.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbtnHdrRepType.Name = "tsbtnHdrRepType"
        Me.tsbtnHdrRepType.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnHdrRepType.Padding = New System.Windows.Forms.Padding(3)
        '
        'tsbtnSimple
        '
        Me.tsbtnSimple.BackColor = System.Drawing.Color.CornflowerBlue
        resources.ApplyResources(Me.tsbtnSimple, "tsbtnSimple")
        Me.tsbtnSimple.Margin = New System.Windows.Forms.Padding(4, 3, 4, 1)
        Me.tsbtnSimple.Name = "tsbtnSimple"
        Me.tsbtnSimple.Padding = New System.Windows.Forms.Padding(18, 0, 0, 0)
        '
        'tsbtnCompare
        '
        Me.tsbtnCompare.BackColor = System.Drawing.Color.Coral
        resources.ApplyResources(Me.tsbtnCompare, "tsbtnCompare")
        Me.tsbtnCompare.Margin = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.tsbtnCompare.Name = "tsbtnCompare"
        Me.tsbtnCompare.Padding = New System.Windows.Forms.Padding(18, 0, 0, 0)
        '
        'tsbtnDashboard
        '
        Me.tsbtnDashboard.BackColor = System.Drawing.Color.Gold
        resources.ApplyResources(Me.tsbtnDashboard, "tsbtnDashboard")
        Me.tsbtnDashboard.Margin = New System.Windows.Forms.Padding(4, 1, 4, 1)
        Me.tsbtnDashboard.Name = "tsbtnDashboard"
        Me.tsbtnDashboard.Padding = New System.Windows.Forms.Padding(18, 0, 0, 0)
        '
        'tsbtnAcctBal
        '
        Me.tsbtnAcctBal.BackColor = System.Drawing.Color.Violet
        resources.ApplyResources(Me.tsbtnAcctBal, "tsbtnAcctBal")
        Me.tsbtnAcctBal.Margin = New System.Windows.Forms.Padding(4, 1, 4, 6)
        Me.tsbtnAcctBal.Name = "tsbtnAcctBal"
        Me.tsbtnAcctBal.Padding = New System.Windows.Forms.Padding(18, 0, 0, 0)
        '
        'GeneralSectionToolStrip
        '
        Me.GeneralSectionToolStrip.AnimationSpeed = 10
        Me.GeneralSectionToolStrip.BackColorBottom = System.Drawing.Color.Gainsboro
        Me.GeneralSectionToolStrip.BackColorTop = System.Drawing.Color.WhiteSmoke
        Me.GeneralSectionToolStrip.BorderColor = System.Drawing.Color.Silver
        Me.GeneralSectionToolStrip.BorderOffsetBottom = 6
        Me.GeneralSectionToolStrip.CanOverflow = False
        Me.GeneralSectionToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.GeneralSectionToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnHdrGeneral, Me.tslblCategory, Me.tscbGroup, Me.tslblFolder, Me.tslblDescription})
        Me.GeneralSectionToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        resources.ApplyResources(Me.GeneralSectionToolStrip, "GeneralSectionToolStrip")
        Me.GeneralSectionToolStrip.Name = "GeneralSectionToolStrip"
        Me.GeneralSectionToolStrip.UseItemBackColor = True
        '
        'tsbtnHdrGeneral
        '
        Me.tsbtnHdrGeneral.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsbtnHdrGeneral.CheckOnClick = True
        Me.tsbtnHdrGeneral.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnHdrGeneral, "tsbtnHdrGeneral")
        Me.tsbtnHdrGeneral.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbtnHdrGeneral.Name = "tsbtnHdrGeneral"
        Me.tsbtnHdrGeneral.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbtnHdrGeneral.Padding = New System.Windows.Forms.Padding(6, 3, 3, 3)
        '
        'tslblCategory
        '
        Me.tslblCategory.BackColor = System.Drawing.Color.Transparent
        Me.tslblCategory.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblCategory.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.tslblCategory.Name = "tslblCategory"
        Me.tslblCategory.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblCategory, "tslblCategory")
        '
        'tscbGroup
        '
        Me.tscbGroup.AutoToolTip = True
        Me.tscbGroup.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tscbGroup, "tscbGroup")
        Me.tscbGroup.Items.AddRange(New Object() {resources.GetString("tscbGroup.Items")})
        Me.tscbGroup.Margin = New System.Windows.Forms.Padding(4, 3, 4, 6)
        Me.tscbGroup.Name = "tscbGroup"
        Me.tscbGroup.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        '
        'tslblFolder
        '
        Me.tslblFolder.BackColor = System.Drawing.Color.Transparent
        Me.tslblFolder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblFolder.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblFolder.Name = "tslblFolder"
        Me.tslblFolder.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblFolder, "tslblFolder")
        '
        'tslblDescription
        '
        Me.tslblDescription.BackColor = System.Drawing.Color.Transparent
        Me.tslblDescription.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslblDescription.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tslblDescription.Name = "tslblDescription"
        Me.tslblDescription.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        resources.ApplyResources(Me.tslblDescription, "tslblDescription")
        '
        'ParamsTopMenuToolStrip
        '
        resources.ApplyResources(Me.ParamsTopMenuToolStrip, "ParamsTopMenuToolStrip")
        Me.ParamsTopMenuToolStrip.BackColor = System.Drawing.Color.White
        Me.ParamsTopMenuToolStrip.CanOverflow = False
        Me.ParamsTopMenuToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ParamsTopMenuToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnCollapse, Me.tsbtnExpand, Me.tslblEditMode, Me.tslblSaved})
        Me.ParamsTopMenuToolStrip.Name = "ParamsTopMenuToolStrip"
        Me.ParamsTopMenuToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'tsbtnCollapse
        '
        Me.tsbtnCollapse.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.tsbtnCollapse, "tsbtnCollapse")
        Me.tsbtnCollapse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnCollapse.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbtnCollapse.Name = "tsbtnCollapse"
        Me.tsbtnCollapse.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        '
        'tsbtnExpand
        '
        Me.tsbtnExpand.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.tsbtnExpand, "tsbtnExpand")
        Me.tsbtnExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnExpand.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbtnExpand.Name = "tsbtnExpand"
        Me.tsbtnExpand.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        '
        'tslblEditMode
        '
        resources.ApplyResources(Me.tslblEditMode, "tslblEditMode")
        Me.tslblEditMode.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.tslblEditMode.Name = "tslblEditMode"
        Me.tslblEditMode.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        '
        'tslblSaved
        '
        Me.tslblSaved.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.tslblSaved, "tslblSaved")
        Me.tslblSaved.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.tslblSaved.Name = "tslblSaved"
        '
        'UniViewParamsPanelControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.FormatSectionToolStrip)
        Me.Controls.Add(Me.ContentSectionToolStrip)
        Me.Controls.Add(Me.RowsSectionToolStrip)
        Me.Controls.Add(Me.ColumnsSectionToolStrip)
        Me.Controls.Add(Me.GeneralSectionToolStrip)
        Me.Controls.Add(Me.RepTypeDropDownToolStrip)
        Me.Controls.Add(Me.ParamsTopMenuToolStrip)
        Me.Name = "UniViewParamsPanelControl"
        Me.ColumnsSectionToolStrip.ResumeLayout(False)
        Me.ColumnsSectionToolStrip.PerformLayout()
        Me.RowsSectionToolStrip.ResumeLayout(False)
        Me.RowsSectionToolStrip.PerformLayout()
        Me.ContentSectionToolStrip.ResumeLayout(False)
        Me.ContentSectionToolStrip.PerformLayout()
        Me.FormatSectionToolStrip.ResumeLayout(False)
        Me.FormatSectionToolStrip.PerformLayout()
        Me.RepTypeDropDownToolStrip.ResumeLayout(False)
        Me.RepTypeDropDownToolStrip.PerformLayout()
        Me.GeneralSectionToolStrip.ResumeLayout(False)
        Me.GeneralSectionToolStrip.PerformLayout()
        Me.ParamsTopMenuToolStrip.ResumeLayout(False)
        Me.ParamsTopMenuToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColumnsSectionToolStrip As BizControls.SectionToolStrip
    Friend WithEvents RowsSectionToolStrip As BizControls.SectionToolStrip
    Friend WithEvents ContentSectionToolStrip As BizControls.SectionToolStrip
    Friend WithEvents tsbtnHdrColumns As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblFrom As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbFromYr As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblTo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbToYr As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblColumns As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbColumns As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbtnHdrRows As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblTemplate As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbRepTemp As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbtnHdrContent As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblSourceA As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbSavedPlanA As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblSourceB As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbSavedPlanB As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblScenario As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbScen As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblCostCentre As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbCC As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FormatSectionToolStrip As BizControls.SectionToolStrip
    Friend WithEvents tsbtnHdrFormat As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblMultiple As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbMultiple As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblCurrency As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbCurrency As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblCum As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tscbCum As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tscbShowHiddenLines As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents RepTypeDropDownToolStrip As BizControls.DropDownToolStrip
    Friend WithEvents tsbtnHdrRepType As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnSimple As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnCompare As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDashboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnAcctBal As System.Windows.Forms.ToolStripButton
    Friend WithEvents GeneralSectionToolStrip As BizControls.SectionToolStrip
    Friend WithEvents tsbtnHdrGeneral As System.Windows.Forms.ToolStripButton
    Friend WithEvents tscbGroup As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tslblCategory As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblDescription As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblFolder As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ParamsTopMenuToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnCollapse As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnExpand As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblEditMode As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblSaved As System.Windows.Forms.ToolStripLabel

End Class
