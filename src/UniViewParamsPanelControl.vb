' Implements a panel of toolstrip sections where the user picks a report view type and its
' parameters, and loads and saves those parameters through a ParamsEngine. On Load it styles the
' sections, inserts the description box, and fills the combos from copies of the master data
' tables. It then applies defaults and only afterwards lifts the start-up lock. FeedFromDb copies
' stored parameters into the controls, while PersistInDb and PersistGeneralDataInDb read them
' back, validate them and write them. Control events share ParamsClicked, ParamsChanged and
' ExpandCollapseState to drive the edit mode of the parent form's active view docker and the
' expand or collapse state of the sections.
Imports BizControls

Public Class UniViewParamsPanelControl


#Region "Declarations"
    ''' <summary>
    ''' Declared WithEvents so that its Click, Enter and Validated handlers below fire; it is hosted
    ''' in the General section rather than placed on the panel directly.
    ''' </summary>
    Private WithEvents DescrBox As New RichTextBox               ' Set in sub InitializeDescrBoxHost()
    Private WithEvents DescrBoxHost As ToolStripControlHost
    ''' <summary>
    ''' Hosted only through InitializeFolderTreeHost, which inserts it at index 4 of the General
    ''' section.
    ''' </summary>
    Private WithEvents FolderTree As New TreeView()               ' Set in sub InitializeFolderTreeHost()
    Private WithEvents FolderTreeHost As ToolStripControlHost
    ''' <summary>
    ''' Used as the top colour of every section header, with Gainsboro as the bottom colour, in the
    ''' Load handler.
    ''' </summary>
    Private MyColorWashedOutBlue As Color = Color.FromArgb(239, 243, 247)
    Private ParamsMenuToolStripRenderer As New ToolStripBizRenderer
    ''' <summary>
    ''' Holds the parameter values of the view being edited and the copied lookup tables that the
    ''' combos are bound to; it receives this panel as its owner.
    ''' </summary>
    Friend Params As New ParamsEngine(Me)
    ''' <summary>
    ''' Stays True until Load has filled and defaulted every combo, so the SelectedIndexChanged
    ''' handler ignores the selections the code makes itself during start-up.
    ''' </summary>
    Private EventLockStartUp As Boolean = True
    ''' <summary>
    ''' Zero gives square header tabs; it is applied to both the report type strip and each section
    ''' renderer.
    ''' </summary>
    Private Const SectionCornerRounding As Integer = 0
    ''' <summary>
    ''' Backing field for ExpandCollapseState; it starts at -1 so the first assignment of 0 or 1
    ''' counts as a change and actually updates the sections.
    ''' </summary>
    Private b_ExpandCollapseState As Integer = -1
    ''' <summary>
    ''' Read for tsbtnStart and ActiveViewDocker, so it must be set before FeedFromDb or
    ''' SwitchParamsChangedStatus run.
    ''' </summary>
    Friend MyParentForm As RepViewerForm
    ' Public Members 
    Public ParamsChanged As Boolean
    ''' <summary>
    ''' Becomes True only through user interaction (a combo click or enter, or a click on a report
    ''' type item) and is cleared by SwitchParamsChangedStatus(False); edit mode is entered only
    ''' while it is True.
    ''' </summary>
    Public ParamsClicked As Boolean
#End Region

#Region "New"

    ''' <summary>
    ''' Takes the owning viewer form, which is dereferenced later without a null check.
    ''' </summary>
    Public Sub New(ByVal ParentForm As RepViewerForm)
        InitializeComponent()
        MyParentForm = ParentForm
    End Sub

#End Region

#Region "Events"

    Private Sub UniViewParamsControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Prepare params toolstrips
        InitializeDescrBoxHost()
        '--------------------------
        ' Param panel colors
        With ParamsTopMenuToolStrip
            ' ManagerRenderMode is set before the custom renderer is assigned, so the designer's
            ' render mode cannot override the renderer.
            .RenderMode = ToolStripRenderMode.ManagerRenderMode  ' in case of .Professional renderer will override settings in designer
            .Renderer = ParamsMenuToolStripRenderer
        End With
        With ParamsMenuToolStripRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With
        ' The report type strip uses the same square tabs and selected-header colours as the
        ' sections; its header bottom colour is taken from its first item, the header button.
        With RepTypeDropDownToolStrip.MyRenderer
            .TabRounding = SectionCornerRounding
            .HdrBackColorTop = Color.GhostWhite
            .HdrBackColorBottom = RepTypeDropDownToolStrip.Items(0).BackColor
            .HdrBorderColor = Color.GhostWhite
            .HdrSelBackColorTop = Color.NavajoWhite
            .HdrSelBackColorBottom = Color.PapayaWhip
            .ShowColorBullets = True
        End With
        ' Sections get a GhostWhite body with a header that fades from washed-out blue to
        ' Gainsboro.
        SetSectionColors(Color.GhostWhite, Color.GhostWhite, MyColorWashedOutBlue, Color.Gainsboro)
        ' Combo and hosted items become white, dark slate and bold, and labels are recoloured
        ' separately. Only toolstrips that are direct children of the panel are visited.
        SetChildrenColorsAndFont(Me, Color.White, Color.DarkSlateGray, True, Color.DarkSlateGray)

        ' Set the default UserGroupIDs
        With tscbGroup
            ' The first designer item of the group combo becomes the default user group that
            ' ResetParamControls restores.
            Params.DefUserGroupID = .Items(0).ToString
            ' Caps typed group names at the column length of the views table, so a typed name fits
            ' the stored field.
            .MaxLength = dtFinRepViews.RepViewUserGroupIDColumn.MaxLength  ' Add Maximum length
        End With

        ' Keeps the header button's designer caption in Tag, so ResetParamControls and the
        ' CheckedChanged handler can restore it after it shows a chosen type's name.
        tsbtnHdrRepType.Tag = tsbtnHdrRepType.Text

        ' The scenario and cost centre pickers are shown only when the settings enable those
        ' structures; ReadParamControls and FeedParamControls apply the same settings.
        With My.Settings
            ' Hide scenario and C/C unless user is using them
            tslblScenario.Visible = .p_UseStructureScenarios
            tscbScen.Visible = .p_UseStructureScenarios
            tslblCostCentre.Visible = .p_UseStructureCostCentres
            tscbCC.Visible = .p_UseStructureCostCentres
        End With

        ' Set the currency QuickLinks. If AdHoc, don't populate drop down, let user type. 
        With tscbCurrency.ComboBox
            ' clear existing
            .Items.Clear()
            ' Set the currency quicklinks symbols, populate combo with two valid currency symbols
            .Items.Add(My.Settings.p_CurrencyInternalSymbol)
            ' The currency combo keeps an editable text box, so any symbol can still be typed;
            ' these two are only quick picks.
            .Items.Add(My.Settings.p_CurrencyPresentationSymbol)
        End With

        ' LoadMasterData must run first because ResetParamControls reads the row counts of
        ' Params.dtScen and Params.dtRepTemp, which LoadMasterData creates.
        LoadMasterData()
        Me.ResetParamControls()  ' Feed master data relations based on LoadMasterData() results 
        RepTypeDropDownToolStrip.ResumeLayout()

        ' From here on, combo selection changes count as parameter changes.
        EventLockStartUp = False

    End Sub


    ''' <summary>
    ''' Reserves 4 pixels on the right while the vertical scrollbar is showing; without a scrollbar
    ''' every side of the padding, including left and top, is reset to zero.
    ''' </summary>
    Private Sub UniViewParamsControl_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.VScroll Then
            Me.Padding = New Padding(Me.Padding.Left, Me.Padding.Top, 4, Me.Padding.Bottom)
        Else
            Me.Padding = New Padding(0)
        End If
    End Sub

#End Region

#Region "Reset params"

    ''' <summary>
    ''' Visits only the direct children of ctrl. ToolStripComboBox derives from
    ''' ToolStripControlHost, so combos and hosted controls such as the description box share the
    ''' first branch. Bold is applied by building a new font from the old one with only the Bold
    ''' style, so any other style is replaced. Buttons and other items are left alone.
    ''' </summary>
    Private Sub SetChildrenColorsAndFont(ByVal ctrl As Control, ByVal itembackcolor As Color, ByVal itemforecolor As Color, ByVal itembold As Boolean, ByVal labelforecolor As Color)
        ' input: set forecolor of tslbl's  - bug in ToolStripBizRenderer.OnRenderToolStripBackground()
        For Each obj As Control In ctrl.Controls
            Dim ts As ToolStrip = TryCast(obj, ToolStrip)
            If ts IsNot Nothing Then
                For Each tsi As ToolStripItem In ts.Items
                    If TypeOf tsi Is ToolStripComboBox OrElse TypeOf tsi Is ToolStripControlHost Then
                        tsi.BackColor = itembackcolor
                        tsi.ForeColor = itemforecolor
                        If itembold Then
                            tsi.Font = New System.Drawing.Font(tsi.Font, FontStyle.Bold)
                        End If
                    ElseIf TypeOf tsi Is ToolStripLabel Then
                        tsi.ForeColor = labelforecolor
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only SectionToolStrip instances that are direct children of this panel are coloured; the
    ''' report type strip is styled separately in Load.
    ''' </summary>
    Private Sub SetSectionColors(ByVal BackColorTop As Color, ByVal BackColorBottom As Color, ByVal HdrBackColorTop As Color, ByVal HdrBackColorBottom As Color)
        For Each obj As Control In Me.Controls
            Dim section As SectionToolStrip = TryCast(obj, SectionToolStrip)
            If section IsNot Nothing Then
                section.BackColorTop = BackColorTop
                section.BackColorBottom = BackColorBottom
                ' Section Header color settings
                With section.MyRenderer
                    .TabRounding = SectionCornerRounding
                    .HdrBackColorTop = HdrBackColorTop
                    .HdrBackColorBottom = HdrBackColorBottom
                    .HdrBorderColor = Color.GhostWhite
                    .HdrSelBackColorTop = Color.NavajoWhite
                    .HdrSelBackColorBottom = Color.PapayaWhip
                End With
            End If
        Next
    End Sub


    ''' <summary>
    ''' Inserting at index 4 requires the General section to hold at least four items already. The
    ''' tree is given a fixed height of 20 and is not resized here.
    ''' </summary>
    Private Sub InitializeFolderTreeHost()
        ' Create the ToolStripControlHost to host the treeview.
        FolderTreeHost = New ToolStripControlHost(FolderTree)
        With FolderTreeHost
            .AutoSize = False
            .Dock = DockStyle.Top
            .Height = 20
            .DisplayStyle = ToolStripItemDisplayStyle.Text
            .Margin = New Padding(6, 3, 6, 3)
        End With
        With CType(FolderTreeHost.Control, TreeView)
            .Dock = DockStyle.Fill
            .BorderStyle = BorderStyle.None
            .Height = 20
        End With
        ' Insert it in the section tool strip, Description is now last item (Number 4)
        GeneralSectionToolStrip.Items.Insert(4, FolderTreeHost)
        ' nb. should only work with fixed number of folders as presently
    End Sub

    ''' <summary>
    ''' Wraps the rich text box in a toolstrip host so that it sits inside the General section. Its
    ''' width is kept in step by GeneralSectionToolStrip_SizeChanged.
    ''' </summary>
    Private Sub InitializeDescrBoxHost()
        ' Create the ToolStripControlHost to host the description box.
        DescrBoxHost = New ToolStripControlHost(DescrBox)
        With DescrBoxHost
            .AutoSize = False
            .Dock = DockStyle.Top
            .Height = 60
            .DisplayStyle = ToolStripItemDisplayStyle.Text
            .Margin = New Padding(6, 3, 6, 6)
        End With
        With CType(DescrBoxHost.Control, RichTextBox)
            .Dock = DockStyle.Fill
            .ScrollBars = RichTextBoxScrollBars.Vertical
            .WordWrap = True
            .BorderStyle = BorderStyle.None
            ' Copies the group combo's background as it stands now; Load calls this before
            ' SetChildrenColorsAndFont, which later repaints toolstrip items and hosted controls
            ' white.
            .BackColor = tscbGroup.BackColor
            .Height = 60
            .Multiline = True
            .MaxLength = dtFinRepViews.RepViewNameColumn.MaxLength
        End With
        ' Insert it in the section tool strip, Description is last item
        GeneralSectionToolStrip.Items.Insert(5, DescrBoxHost)
    End Sub

    ' Reset Params
    Public Sub ResetParamControls()   ' Type: Sub
        ' -1 means no report type has been chosen; ReadParamControls rejects it as invalid until a
        ' type is picked again.
        Params.RepViewType = -1
        tsbtnHdrRepType.Text = CType(tsbtnHdrRepType.Tag, String)
        ' The loop variable is typed ToolStripButton, so every item on the report type strip must
        ' be a button or the cast fails.
        For Each item As ToolStripButton In RepTypeDropDownToolStrip.Items
            If item IsNot tsbtnHdrRepType Then
                item.Checked = False
                item.Font = New System.Drawing.Font(item.Font, FontStyle.Regular)
            End If
        Next
        ' Checking the header, followed by collapsing, returns the report type strip to its
        ' unchosen look; the CheckedChanged handler then shows the Tag caption.
        tsbtnHdrRepType.Checked = True
        ' The setter acts only on a change, so if the state is already 0 the sections keep their
        ' current checked state.
        ExpandCollapseState = 0
        ' Toggle display of Rows section components depending on ParamType
        tslblSourceA.Visible = True
        tscbSavedPlanA.Visible = True
        tslblSourceB.Visible = True
        tscbSavedPlanB.Visible = True
        tslblTemplate.Visible = True
        tscbRepTemp.Visible = True
        '---------------------------------
        ' Reset Param to defaults values
        '---------------------------------
        tscbGroup.ComboBox.Text = Params.DefUserGroupID ' Default UserGroup
        tscbFromYr.ComboBox.SelectedIndex = 0
        tscbToYr.ComboBox.SelectedIndex = tscbToYr.ComboBox.Items.Count - 1
        tscbColumns.ComboBox.SelectedIndex = 0
        tscbShowHiddenLines.ComboBox.SelectedIndex = 0
        tscbCC.ComboBox.SelectedIndex = 0
        ' Scenarios and templates have no placeholder row, so an empty table leaves nothing
        ' selected (-1); ReadParamControls then marks the parameters invalid when these pickers
        ' are needed.
        If Params.dtScen.Rows.Count > 0 Then
            tscbScen.ComboBox.SelectedIndex = 0
        Else
            tscbScen.ComboBox.SelectedIndex = -1
        End If
        If Params.dtRepTemp.Rows.Count > 0 Then
            tscbRepTemp.ComboBox.SelectedIndex = 0
        Else
            tscbRepTemp.ComboBox.SelectedIndex = -1
        End If
        tscbSavedPlanA.ComboBox.SelectedIndex = 0
        tscbSavedPlanB.ComboBox.SelectedIndex = 0
        tscbCum.ComboBox.SelectedIndex = 0
        With My.Settings
            tscbCurrency.Text = .p_CurrencyPresentationSymbol
            ' Only multiples of 1, 1000 and 1000000 have a caption; any other setting leaves the
            ' combo text as it was.
            Select Case .p_CurrencyPresentationMultiple
                Case 1
                    tscbMultiple.ComboBox.Text = "x 1"
                Case 1000
                    tscbMultiple.ComboBox.Text = "x 1 000"
                Case 1000000
                    tscbMultiple.ComboBox.Text = "x 1 000 000"
            End Select
        End With

    End Sub


    ''' <summary>
    ''' Builds one bound copy of each lookup table per combo and adds a computed ComboDesc column
    ''' for display and a primary key so that FeedParamControls can test IDs with Rows.Contains. The
    ''' plan and cost centre tables also get a placeholder first row, whose ID is taken from the
    ''' combo's first designer item before the combo is cleared.
    ''' </summary>
    Private Sub LoadMasterData()  'Type: Sub
        With My.Settings
            ' Adds every year from start to end inclusive to both combos; a start of 10 with an
            ' end of 14 gives five entries.
            For I As Integer = .p_PeriodYearStart To .p_PeriodYearEnd
                tscbFromYr.ComboBox.Items.Add(I.ToString)
                tscbToYr.ComboBox.Items.Add(I.ToString)
            Next
        End With
        tscbFromYr.ComboBox.SelectedIndex = 0
        tscbToYr.ComboBox.SelectedIndex = tscbToYr.ComboBox.Items.Count - 1

        Dim FirstItm As String = tscbSavedPlanA.ComboBox.Items(0).ToString
        ' A DataColumn expression that joins ID and name, so a row with PlanID P7 and name Budget
        ' displays as "P7 - Budget".
        Dim strComboDesc As String = String.Format("{0} + ' - ' + {1}", "PlanID", "PlanName")

        ' Libary BudgetAccts
        ' ---------------------
        ' Create SqlCE table
        Params.dtLibPlansCopy1 = dtLibraryPlans.Copy
        With Params.dtLibPlansCopy1
            .Columns.Add("ComboDesc", Type.GetType("System.String"), strComboDesc)
            .PrimaryKey = New DataColumn() {.Columns("PlanID")}
            Dim FirstRow As DataRow = .NewRow
            FirstRow.Item("PlanID") = FirstItm
            FirstRow.Item("PlanName") = ">"
            ' The placeholder goes first so that index 0 means no library plan. Its PlanID must
            ' differ from every real PlanID, or the primary key raises a ConstraintException.
            .Rows.InsertAt(FirstRow, 0)
        End With

        ' Bind datasource to combobox
        With tscbSavedPlanA.ComboBox
            ' Designer items must be cleared before binding, since a bound combo's Items
            ' collection cannot be changed. SelectedIndex is set to -1 afterwards so nothing is
            ' chosen until ResetParamControls runs.
            .Items.Clear()
            .BindingContext = BindingContext
            .DataSource = Params.dtLibPlansCopy1
            .DisplayMember = "ComboDesc"
            .ValueMember = "PlanID"
            .SelectedIndex = -1
        End With


        ' Date Library
        ' ---------------------
        ' Create SqlCE table
        Params.dtLibPlansCopy2 = dtLibraryPlans.Copy
        With Params.dtLibPlansCopy2
            .Columns.Add("ComboDesc", Type.GetType("System.String"), strComboDesc)
            .PrimaryKey = New DataColumn() {.Columns("PlanID")}
            Dim FirstRow As DataRow = .NewRow
            FirstRow.Item("PlanID") = FirstItm
            FirstRow.Item("PlanName") = ">"
            .Rows.InsertAt(FirstRow, 0)
        End With

        ' Bind datasource to combobox
        With tscbSavedPlanB.ComboBox
            .Items.Clear()
            .BindingContext = BindingContext
            .DataSource = Params.dtLibPlansCopy2
            .DisplayMember = "ComboDesc"
            .ValueMember = "PlanID"
            .SelectedIndex = -1
        End With

        ' Get CostCentres from ControllerLibrary.CostCentres into dtCC
        ' ----------------------------------------------------------
        FirstItm = tscbCC.ComboBox.Items(0).ToString
        strComboDesc = String.Format("{0} + ' - ' + {1}", "CentreID", "Description")
        Params.dtCC = dtCentres.Copy
        With Params.dtCC
            .Columns.Add("ComboDesc", Type.GetType("System.String"), strComboDesc)
            .PrimaryKey = New DataColumn() {.Columns("CentreID")}
            Dim FirstRow As DataRow = .NewRow
            ' The placeholder ID comes from the designer's first cost centre item;
            ' ReadParamControls treats index 0 as all centres, with CCStatus 0 and an empty CCID.
            FirstRow.Item("CentreID") = FirstItm  ' Separates from records loaded later on
            FirstRow.Item("Description") = ">"
            .Rows.InsertAt(FirstRow, 0)
        End With
        With tscbCC.ComboBox
            .Items.Clear()
            .BindingContext = BindingContext
            .DataSource = Params.dtCC
            .DisplayMember = "ComboDesc"
            .ValueMember = "CentreID"
            .SelectedIndex = -1
        End With

        ' Get Scenarios from ControllerLibrary.Scenarios into dtScen
        ' ----------------------------------------------------------
        strComboDesc = String.Format("{0} + '  ' + {1}", "ScenarioID", "Description")
        Params.dtScen = dtScenarios.Copy()
        With Params.dtScen
            .Columns.Add("ComboDesc", Type.GetType("System.String"), strComboDesc)
            .PrimaryKey = New DataColumn() {.Columns("ScenarioID")}
        End With
        With tscbScen.ComboBox
            .Items.Clear()
            .BindingContext = BindingContext
            .DataSource = Params.dtScen
            .DisplayMember = "ComboDesc"
            .ValueMember = "ScenarioID"
            .SelectedIndex = -1
        End With

        ' Get RepTemplates from ControllerLibrary.RepTemplates into dtRepTemp
        ' ------------------------------------------------------------
        strComboDesc = String.Format("{0} + '  ' + {1}", "RepTemplateID", "Description")
        Params.dtRepTemp = dtRepTemplates.Copy
        With Params.dtRepTemp
            .Columns.Add("ComboDesc", Type.GetType("System.String"), strComboDesc)
            .PrimaryKey = New DataColumn() {.Columns("RepTemplateID")}
        End With
        With tscbRepTemp.ComboBox
            .Items.Clear()
            .BindingContext = BindingContext
            .DataSource = Params.dtRepTemp
            .DisplayMember = "ComboDesc"
            .ValueMember = "RepTemplateID"
            .SelectedIndex = -1
        End With

    End Sub


#End Region

#Region "Feed Params form Database"

    ' -----------------------------------------------
    ' Feed (ParamsEngine) Params from DataBase
    ' -----------------------------------------------

    Public Function FeedFromDb(ByVal ViewID As String) As Boolean
        SwitchParamsChangedStatus(False)
        Params.LoadViewParams(ViewID)
        FeedParamControls()  'All params settings
        If Params.IntegrityYN Then
            If MyParentForm.tsbtnStart.Checked Then
                ExpandCollapseState = 1
            End If
            Return True
        Else
            If Params.ErrorTxt = "New" Then
                Me.ResetParamControls()
            Else
                ExpandCollapseState = 1
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Copies engine values into the controls. A stored ID that is missing from its lookup table
    ''' leaves its combo unselected, so a later ReadParamControls can flag the parameters as invalid
    ''' or fall back to non-library plans.
    ''' </summary>
    Private Sub FeedParamControls()
        '------------------------------
        ' Set RepType  - 
        Select Case Params.RepViewType
            Case RepViewType.Simple
                RepTypeDropDownToolStrip.SelectItem(tsbtnSimple)
            Case RepViewType.Compare
                RepTypeDropDownToolStrip.SelectItem(tsbtnCompare)
            Case RepViewType.Dashboard
                RepTypeDropDownToolStrip.SelectItem(tsbtnDashboard)
            Case RepViewType.CostInvoices
                RepTypeDropDownToolStrip.SelectItem(tsbtnAcctBal)
        End Select

        ' Runs before the group text is set, so the stored group is normally already one of the
        ' list items.
        LoadRepGroups()

        '------------------------------
        ' Set UserGroupID  - 
        tscbGroup.Text = Params.UserGroupID
        '------------------------------
        ' Set RepViewDescr  - 
        DescrBox.Text = Params.RepViewDescr
        '------------------------------
        ' Rows Section Params
        ' Template
        If Params.dtRepTemp.Rows.Contains(Params.RepTemplateID) Then
            tscbRepTemp.ComboBox.SelectedValue = Params.RepTemplateID
        Else
            tscbRepTemp.ComboBox.SelectedIndex = -1
        End If
        'Show Hidden Lines
        If Params.LinesShowHiddenYN Then
            tscbShowHiddenLines.ComboBox.SelectedIndex = 1
        Else
            tscbShowHiddenLines.ComboBox.SelectedIndex = 0
        End If
        '------------------------------
        ' Set Plan A  - 
        If Params.LibraryYN1 Then
            If Params.dtLibPlansCopy1.Rows.Contains(Params.SavedPlanID1) Then
                tscbSavedPlanA.ComboBox.SelectedValue = Params.SavedPlanID1
            Else
                tscbSavedPlanA.ComboBox.SelectedIndex = -1
            End If
        Else
            tscbSavedPlanA.ComboBox.SelectedIndex = 0
        End If
        '------------------------------
        ' Set Plan B  - 
        If Params.LibraryYN2 Then
            If Params.dtLibPlansCopy2.Rows.Contains(Params.SavedPlanID2) Then
                tscbSavedPlanB.ComboBox.SelectedValue = Params.SavedPlanID2
            Else
                tscbSavedPlanB.ComboBox.SelectedIndex = -1
            End If
        Else
            tscbSavedPlanB.ComboBox.SelectedIndex = 0
        End If

        ' Validate from and to yrs
        Dim intFromYr As Integer = Params.FromYr
        Dim intToYr As Integer = Params.ToYr

        If intFromYr < My.Settings.p_PeriodYearStart Then
            intFromYr = My.Settings.p_PeriodYearStart
        End If
        If intFromYr > My.Settings.p_PeriodYearEnd Then
            intFromYr = My.Settings.p_PeriodYearEnd
        End If
        If intToYr < intFromYr Then
            intToYr = intFromYr
        End If
        If intToYr > My.Settings.p_PeriodYearEnd Then
            intToYr = My.Settings.p_PeriodYearEnd
        End If

        ' From must be set before To: changing From text triggers PopulateCbToYr, which rebuilds
        ' the To list starting at From.
        tscbFromYr.Text = intFromYr.ToString
        ' The clamped years are kept in separate Adjusted properties, while FromYr and ToYr keep
        ' the values that were loaded.
        Params.AdjustedFromYr = intFromYr
        tscbToYr.Text = intToYr.ToString
        Params.AdjustedToYr = intToYr

        '------------------------------
        ' Set CCStatus (Off/All/Spec)
        If My.Settings.p_UseStructureCostCentres = True Then
            ' Status 0 selects the all-centres placeholder and status 1 selects the stored centre
            ' if it still exists; any other status leaves the combo as it was.
            Select Case Params.CCStatus
                Case 0
                    tscbCC.ComboBox.SelectedIndex = 0
                Case 1
                    If Params.dtCC.Rows.Contains(Params.CCID) Then
                        tscbCC.ComboBox.SelectedValue = Params.CCID
                    Else
                        tscbCC.SelectedIndex = -1
                    End If
            End Select
        End If
        '------------------------------
        ' Set Scenario
        If My.Settings.p_UseStructureScenarios = True Then
            If Params.dtScen.Rows.Contains(Params.ScenID) Then
                tscbScen.ComboBox.SelectedValue = Params.ScenID
            Else
                tscbScen.SelectedIndex = -1
            End If
        End If
        '------------------------------
        ' Set ColSetup  - 
        If Params.ColSetup < tscbColumns.ComboBox.Items.Count Then
            tscbColumns.ComboBox.SelectedIndex = Params.ColSetup
        Else
            tscbColumns.ComboBox.SelectedIndex = 0
        End If
        ' Set Cumulate
        If Params.ColCumYN Then
            tscbCum.ComboBox.SelectedIndex = 1
        Else
            tscbCum.ComboBox.SelectedIndex = 0
        End If

        ' ====================================
        ' - Section Params
        ' ------------------------------------
        ' Set Currency  - 
        tscbCurrency.Text = Params.Currency
        ' Set Multiplier  - 
        Select Case Params.Multiplier
            Case 1
                tscbMultiple.ComboBox.SelectedIndex = 0
            Case 1000
                tscbMultiple.ComboBox.SelectedIndex = 1
            Case 1000000
                tscbMultiple.ComboBox.SelectedIndex = 2
        End Select

    End Sub

    ''' <summary>
    ''' Only adds entries: each distinct non-empty group ID from the views table is appended once,
    ''' and groups that are no longer used are never removed.
    ''' </summary>
    Public Sub LoadRepGroups()
        Dim RepView As String
        ' Add the user groups of all views to the group combo
        With tscbGroup.ComboBox
            For Each rowX As MainStorageDataSet.FinRepViewsRow In dtFinRepViews.Rows
                ' Deleted rows are skipped first because reading a field of a deleted DataRow
                ' throws; null group IDs are skipped as well.
                If rowX.RowState = DataRowState.Deleted OrElse rowX.IsRepViewUserGroupIDNull Then
                    Continue For
                End If
                RepView = rowX.RepViewUserGroupID.ToString
                If RepView <> "" Then
                    ' add the user group if necessary
                    If Not .Items.Contains(RepView) Then
                        .Items.Add(RepView)
                    End If
                End If
            Next
        End With
    End Sub

#End Region

#Region "Save Params to Db"

    ''' <summary>
    ''' Always leaves edit mode, even when validation then fails; the engine writes the full view
    ''' entry only when ReadParamControls succeeds.
    ''' </summary>
    Public Function PersistInDb() As Boolean
        SwitchParamsChangedStatus(False)
        Dim BP As Boolean = ReadParamControls()
        If BP Then
            Params.UpdateViewEntry()
            Return True
        Else
            Return False
        End If
    End Function

    Public Function PersistGeneralDataInDb() As Boolean
        ' Edit mode is cleared only when no full parameter change is pending, so editing the group
        ' or description does not discard an unsaved parameter edit. Only the group and
        ' description are read and written, and the result is always True.
        If Not ParamsChanged Then SwitchParamsChangedStatus(False)
        ReadGeneralParamControls()
        Params.UpdateViewGeneralDataEntry()
        Return True
    End Function

    ''' <summary>
    ''' Starts from Valid = True and clears it for each missing requirement: no report type; no
    ''' template for Simple, Compare or Dashboard; no scenario while scenarios are enabled; or no
    ''' cost centre selection while centres are enabled. Each value is still assigned, so the engine
    ''' holds what the controls show even when validation fails.
    ''' </summary>
    Private Function ReadParamControls() As Boolean
        With Params
            .Valid = True
            ' Params.RepViewType set in click event, no validation req'd here
            If .RepViewType = -1 Then .Valid = False
            '-------------------------------------------------
            .FromYr = Val(Trim(tscbFromYr.ComboBox.Text))
            .ToYr = Val(Trim(tscbToYr.ComboBox.Text))

            ' Set UserGroupID  - 
            .UserGroupID = Trim(tscbGroup.ComboBox.Text)
            ' Set RepViewDescr  - 
            .RepViewDescr = Trim(DescrBox.Text)

            ' Set RepTemplateID 
            Select Case .RepViewType
                Case RepViewType.Simple, RepViewType.Compare, RepViewType.Dashboard
                    If tscbRepTemp.ComboBox.SelectedIndex > -1 Then
                        .RepTemplateID = CStr(tscbRepTemp.ComboBox.SelectedValue)
                    Else
                        .RepTemplateID = ""
                        .Valid = False
                    End If
                Case RepViewType.CostInvoices
                    .RepTemplateID = ""
            End Select

            '------------------ -
            ' ShowHiddenLines
            If tscbShowHiddenLines.ComboBox.SelectedIndex = 0 Then
                .LinesShowHiddenYN = False
            Else
                .LinesShowHiddenYN = True
            End If

            ' Set Library PlanID1 
            If tscbSavedPlanA.ComboBox.SelectedIndex > 0 Then
                .LibraryYN1 = True
                .SavedPlanID1 = CStr(tscbSavedPlanA.ComboBox.SelectedValue)
            Else
                .LibraryYN1 = False
                .SavedPlanID1 = ""
            End If
            ' Set Library PlanID2 
            If tscbSavedPlanB.ComboBox.SelectedIndex > 0 Then
                .LibraryYN2 = True
                .SavedPlanID2 = CStr(tscbSavedPlanB.ComboBox.SelectedValue)
            Else
                .LibraryYN2 = False
                .SavedPlanID2 = ""
            End If

            ' Set Scenario  - 
            If My.Settings.p_UseStructureScenarios = True Then
                ' With no scenario selected, ScenID and ScenStatus keep their earlier values and
                ' only Valid is cleared.
                If tscbScen.ComboBox.SelectedIndex > -1 Then
                    .ScenID = CStr(tscbScen.ComboBox.SelectedValue)
                    .ScenStatus = ScenStatus.Selected
                Else
                    .Valid = False
                End If
            Else
                .ScenID = ""
                .ScenStatus = ScenStatus.Off
            End If

            ' Set Costcentres  - 
            If My.Settings.p_UseStructureCostCentres = True Then
                If tscbCC.ComboBox.SelectedIndex = 0 Then
                    .CCID = ""
                    .CCStatus = 0
                ElseIf tscbCC.ComboBox.SelectedIndex = -1 Then
                    .Valid = False
                Else
                    .CCID = CStr(tscbCC.ComboBox.SelectedValue)
                    .CCStatus = CCstatus.Selected
                End If
            Else
                .CCID = ""
                .CCStatus = CCstatus.Off
            End If
            ' Set ColSetup  - 
            If tscbColumns.ComboBox.SelectedIndex = -1 Then
                .ColSetup = 0
            Else
                .ColSetup = CByte(tscbColumns.ComboBox.SelectedIndex)
            End If
            ' Set Multiplier 
            Select Case tscbMultiple.ComboBox.SelectedIndex
                Case 0 : .Multiplier = 1
                Case 1 : .Multiplier = 1000
                Case 2 : .Multiplier = 1000000
            End Select
            ' Taken untrimmed from the editable text, so a typed symbol is stored as entered.
            .Currency = tscbCurrency.ComboBox.Text
            ' Set Cumulative  -
            .ColCumYN = (tscbCum.ComboBox.SelectedIndex <> 0)
            ' ErrorTxt is set to "OK" only on success; on failure the sections are expanded so
            ' that the missing fields are visible, and a message box is shown.
            If .Valid Then
                .ErrorTxt = "OK"
                Return True
            Else
                ' Save parameters only if validation succeeds
                ExpandCollapseState = 1
                MsgBox(My.Resources.AllFormsMsgValidationError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Return False
            End If
        End With
    End Function

    Private Function ReadGeneralParamControls() As Boolean
        With Params
            ' Set UserGroupID  - 
            .UserGroupID = Trim(tscbGroup.ComboBox.Text)
            ' Set RepViewDescr  - 
            .RepViewDescr = Trim(DescrBox.Text)
        End With
        Return True
    End Function


#End Region

#Region "UI Interaction"

    ''' <summary>
    ''' SizeChanged can fire before Load has created the description host, so the handler does
    ''' nothing until the host exists. The host is kept 18 pixels narrower than the strip: a width
    ''' of 200 gives 182, and any strip narrower than 18 gives 0.
    ''' </summary>
    Private Sub GeneralSectionToolStrip_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GeneralSectionToolStrip.SizeChanged
        If DescrBoxHost Is Nothing OrElse DescrBoxHost.Control Is Nothing Then
            Exit Sub  ' could be first time around
        End If
        Dim RepDescrBox As RichTextBox = TryCast(DescrBoxHost.Control, RichTextBox)
        If RepDescrBox IsNot Nothing Then
            DescrBoxHost.Width = Math.Max(0, GeneralSectionToolStrip.Width - 18)
        End If
    End Sub

    Private Sub RepTypeDropDownToolStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles RepTypeDropDownToolStrip.ItemClicked
        ' Item 0 is the header button; clicking any real report type expands the sections and
        ' marks the change as user-made, so that SwitchParamsChangedStatus(True) can enter edit
        ' mode.
        If e.ClickedItem IsNot RepTypeDropDownToolStrip.Items(0) Then
            ExpandCollapseState = 1
            ParamsClicked = True
        End If
    End Sub

    ' Set focus to a sections ToolStrip base on mouse-over. This selects and triggers events any control
    ' in the section.
    Private Sub ToolStrip_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnsSectionToolStrip.MouseEnter, _
                                                                                    RowsSectionToolStrip.MouseEnter, _
                                                                                    ContentSectionToolStrip.MouseEnter, _
                                                                                    FormatSectionToolStrip.MouseEnter, _
                                                                                    RepTypeDropDownToolStrip.MouseEnter, _
                                                                                    GeneralSectionToolStrip.MouseEnter
        ' Reset/clear all toolstrip drop-downs etc. prior to mouse-over focus. At mouse-over focus will
        ' fire control events to perform any last resetting prior to clicking on mouse-down.
        If AppInEditMode Then
            Exit Sub
        End If
        Dim TCtrl As Control = TryCast(sender, Control)
        If TCtrl IsNot Nothing Then
            TCtrl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' 0 collapses the sections and 1 expands them. Any other value, such as the -1 set by a
    ''' section header click, is only recorded, so that a later 0 or 1 counts as a change and is
    ''' applied again. Assigning the current value does nothing.
    ''' </summary>
    Public Property ExpandCollapseState() As Integer
        Get
            Return b_ExpandCollapseState
        End Get
        Set(ByVal value As Integer)
            If b_ExpandCollapseState <> value Then
                b_ExpandCollapseState = value
                Select Case value
                    Case 0
                        ExpandCollapseParamSections(False)
                    Case 1
                        ExpandCollapseParamSections(True)
                End Select
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Collapse and Expand buttons swap visibility. The report type header is left unchecked
    ''' when expanding and checked when collapsing, and the first item of every section, which must
    ''' be a ToolStripButton, takes the expand state.
    ''' </summary>
    Private Sub ExpandCollapseParamSections(ByVal ExpandYN As Boolean)
        If ExpandYN Then
            tsbtnCollapse.Visible = True
            tsbtnExpand.Visible = False
        Else
            tsbtnCollapse.Visible = False
            tsbtnExpand.Visible = True
        End If
        If tsbtnHdrRepType.Checked = ExpandYN Then
            tsbtnHdrRepType.Checked = Not ExpandYN
        End If
        For Each obj As Control In Me.Controls
            Dim section As SectionToolStrip = TryCast(obj, SectionToolStrip)
            If section IsNot Nothing Then
                Dim tsbtn As ToolStripButton = DirectCast(section.Items(0), ToolStripButton)
                tsbtn.Checked = ExpandYN
            End If
        Next
    End Sub

    Private Sub tsbtnCollapse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnCollapse.Click
        ExpandCollapseState = 0
    End Sub

    Private Sub tsbtnExpand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnExpand.Click
        ExpandCollapseState = 1
    End Sub

#End Region

#Region "REPORT TYPE DROP DOWN CONTROL"

    ''' <summary>
    ''' Each change first invalidates the type and the parameters, then sets the type by matching
    ''' the clicked item's Name. An empty or unmatched item leaves RepViewType at -1. Simple hides
    ''' source B; Compare and Dashboard show every rows and content field; CostInvoices hides the
    ''' template, hidden-lines and source B fields, which is why ReadParamControls needs no template
    ''' for it.
    ''' </summary>
    Private Sub RepTypeDropDownToolStrip_SelectedItemChanged(ByRef sender As Object, ByRef e As BizControls.DropDownToolStrip.SelectedItemEventArgs) Handles RepTypeDropDownToolStrip.SelectedItemChanged
        Params.RepViewType = -1
        Params.Valid = False
        SwitchParamsChangedStatus(True)
        If e.ClickedItem IsNot Nothing Then
            Select Case e.ClickedItem.Name
                Case tsbtnSimple.Name
                    Params.RepViewType = RepViewType.Simple
                    ' Toggle display of Rows and Content setions components depending on ParamType
                    tslblTemplate.Visible = True
                    tscbRepTemp.Visible = True
                    tscbShowHiddenLines.Visible = True
                    tslblSourceB.Visible = False
                    tscbSavedPlanB.Visible = False
                Case tsbtnCompare.Name
                    Params.RepViewType = RepViewType.Compare
                    ' Toggle display of Rows and Content setions components depending on ParamType
                    tslblTemplate.Visible = True
                    tscbRepTemp.Visible = True
                    tscbShowHiddenLines.Visible = True
                    tslblSourceB.Visible = True
                    tscbSavedPlanB.Visible = True
                Case tsbtnDashboard.Name
                    Params.RepViewType = RepViewType.Dashboard
                    ' Toggle display of Rows and Content setions components depending on ParamType
                    tslblTemplate.Visible = True
                    tscbRepTemp.Visible = True
                    tscbShowHiddenLines.Visible = True
                    tslblSourceB.Visible = True
                    tscbSavedPlanB.Visible = True
                Case tsbtnAcctBal.Name
                    Params.RepViewType = RepViewType.CostInvoices
                    ' Toggle display of Rows and Content setions components depending on ParamType
                    tslblTemplate.Visible = False
                    tscbRepTemp.Visible = False
                    tscbShowHiddenLines.Visible = False
                    tslblSourceB.Visible = False
                    tscbSavedPlanB.Visible = False
            End Select
        End If
        RepTypeDropDownToolStrip.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Edit mode is entered only when a change coincides with user interaction; any other call,
    ''' including a True call without a click, takes the clearing branch and restores the docker's
    ''' previous state. OldState is stored only on the way into edit mode, so repeated change events
    ''' cannot overwrite it with StateEdit. ParamsClicked is cleared only by a False call.
    ''' </summary>
    Public Sub SwitchParamsChangedStatus(ByVal ControlChanged As Boolean)
        If ControlChanged And ParamsClicked Then
            ' Go to Edit mode
            ParamsChanged = True
            tslblEditMode.Visible = True
            If MyParentForm.ActiveViewDocker IsNot Nothing Then
                With MyParentForm.ActiveViewDocker
                    If .State <> RepViewDocker.StateEnum.StateEdit Then .OldState = .State ' Store old state before going to edit mode
                    .State = RepViewDocker.StateEnum.StateEdit
                End With
            End If
        Else
            ParamsChanged = False
            tslblEditMode.Visible = False
            If MyParentForm.ActiveViewDocker IsNot Nothing Then
                With MyParentForm.ActiveViewDocker
                    If .State = RepViewDocker.StateEnum.StateEdit Then
                        .State = .OldState  ' Eliminate Edit mode as it is no longer handled with a dialog for repviewdetails
                    End If
                End With
            End If
        End If
        If ControlChanged = False Then
            ParamsClicked = False
        End If
    End Sub

#End Region

#Region "HEADER SECTION BUTTON (sectionchecked)"

    Private Function GetSelectedRepTypeToolStripButton() As ToolStripButton
        Dim tsbtn As ToolStripButton
        For Each tsi As ToolStripItem In RepTypeDropDownToolStrip.Items
            tsbtn = TryCast(tsi, ToolStripButton)
            If tsbtn IsNot Nothing AndAlso tsbtn IsNot tsbtnHdrRepType AndAlso tsbtn.Checked Then
                Return tsbtn
            End If
        Next
        Return Nothing
    End Function

    Private Sub tsbtnHdrRepType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnHdrRepType.Click
        ' Clicking the header has toggled its checked state; ending up checked collapses every
        ' section.
        If tsbtnHdrRepType.Checked Then
            ExpandCollapseState = 0
        End If
    End Sub
    ''' <summary>
    ''' While the header is unchecked and a report type is chosen, the header shows that type's
    ''' text; otherwise it shows the designer caption kept in Tag.
    ''' </summary>
    Private Sub tsbtnHdrRepType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnHdrRepType.CheckedChanged
        Dim CheckedButton As ToolStripButton = GetSelectedRepTypeToolStripButton()
        If Not tsbtnHdrRepType.Checked AndAlso CheckedButton IsNot Nothing Then
            tsbtnHdrRepType.Text = CheckedButton.Text
        Else
            tsbtnHdrRepType.Text = CType(tsbtnHdrRepType.Tag, String)
        End If
    End Sub

    ''' <summary>
    ''' A single section header was toggled by hand, so the stored state no longer describes all
    ''' sections; -1 lets the next Expand or Collapse click take effect.
    ''' </summary>
    Private Sub tsbtnHdrs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnHdrColumns.Click, tsbtnHdrContent.Click, tsbtnHdrFormat.Click, tsbtnHdrRows.Click, tsbtnHdrGeneral.Click
        ExpandCollapseState = -1
    End Sub
#End Region

#Region "EventLocks"

    ''' <summary>
    ''' Clicking or entering any parameter combo marks what follows as a user change; the group
    ''' combo has its own handlers below.
    ''' </summary>
    Private Sub tsComboBoxes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbCum.Click, tscbCC.Click, tscbRepTemp.Click, tscbColumns.Click, tscbCurrency.Click, tscbFromYr.Click, tscbToYr.Click, tscbMultiple.Click, tscbSavedPlanB.Click, tscbSavedPlanA.Click, tscbScen.Click, tscbShowHiddenLines.Click
        ParamsClicked = True
    End Sub
    Private Sub tsComboBoxes_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbCum.Enter, tscbCC.Enter, tscbRepTemp.Enter, tscbColumns.Enter, tscbCurrency.Enter, tscbFromYr.Enter, tscbToYr.Enter, tscbMultiple.Enter, tscbSavedPlanB.Enter, tscbSavedPlanA.Enter, tscbScen.Enter, tscbShowHiddenLines.Enter
        ParamsClicked = True
    End Sub
    Private Sub tsComboBoxes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbCum.SelectedIndexChanged, tscbCC.SelectedIndexChanged, tscbRepTemp.SelectedIndexChanged, tscbColumns.SelectedIndexChanged, tscbCurrency.SelectedIndexChanged, tscbFromYr.SelectedIndexChanged, tscbToYr.SelectedIndexChanged, tscbMultiple.SelectedIndexChanged, tscbSavedPlanB.SelectedIndexChanged, tscbSavedPlanA.SelectedIndexChanged, tscbScen.SelectedIndexChanged, tscbShowHiddenLines.SelectedIndexChanged, tscbGroup.SelectedIndexChanged
        ' Selections made during start-up are ignored; later ones flag a change and force
        ' revalidation, even when made by code, as in FeedParamControls.
        If EventLockStartUp Then Exit Sub
        SwitchParamsChangedStatus(True)
        Params.Valid = False
    End Sub

#End Region

#Region "EventLocks General"
    ''' <summary>
    ''' The edit flag stops ToolStrip_MouseEnter from taking focus away until the group combo is
    ''' validated.
    ''' </summary>
    Private Sub tscbGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbGroup.Click
        AppInEditMode = True
    End Sub
    Private Sub tscbGroup_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbGroup.Enter
        AppInEditMode = True
    End Sub

    Private Sub tscbGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbGroup.TextChanged
    End Sub

    ''' <summary>
    ''' Leaving the group combo ends edit protection and saves only the general data (group and
    ''' description).
    ''' </summary>
    Private Sub tscbGroup_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbGroup.Validated
        AppInEditMode = False
        PersistGeneralDataInDb()
    End Sub
#End Region

#Region "EventLocks DescrBox"

    Private Sub DescrBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrBox.Click
        AppInEditMode = True
    End Sub
    Private Sub DescrBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrBox.Enter
        AppInEditMode = True
    End Sub

    Private Sub DescrBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrBox.TextChanged
    End Sub

    ''' <summary>
    ''' Like the group combo, leaving the description saves the general data without validating the
    ''' other parameters.
    ''' </summary>
    Private Sub DescrBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrBox.Validated
        AppInEditMode = False
        PersistGeneralDataInDb()
    End Sub
#End Region

#Region "EventLocks ToYr"

    Private Sub tscbFromYr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbFromYr.TextChanged
        Me.PopulateCbToYr()
    End Sub

    ''' <summary>
    ''' Rebuilds the To list from the current From year to the last configured year and keeps the
    ''' previous To year if it is still listed, otherwise picking the last one. With a range of 10
    ''' to 14, From 12 and previous To 11 gives 12, 13 and 14 with 14 selected. A From year outside
    ''' the range, such as typed text, leaves the list untouched.
    ''' </summary>
    Private Sub PopulateCbToYr()
        Dim fromYr As Integer = Val(Trim(tscbFromYr.ComboBox.Text))
        Dim toYr As String = tscbToYr.ComboBox.Text
        ' Populate list of valid to years
        With My.Settings
            If fromYr >= .p_PeriodYearStart And fromYr <= .p_PeriodYearEnd Then
                tscbToYr.ComboBox.Items.Clear()
                For I As Integer = fromYr To .p_PeriodYearEnd
                    tscbToYr.ComboBox.Items.Add(I.ToString)
                Next
                If tscbToYr.ComboBox.Items.Contains(toYr) Then
                    tscbToYr.ComboBox.SelectedItem = toYr
                Else
                    tscbToYr.ComboBox.SelectedIndex = tscbToYr.ComboBox.Items.Count - 1
                End If
            End If
        End With
    End Sub

#End Region

#Region "EventLock Validate"

    ''' <summary>
    ''' Typed text that is not one of the listed years is replaced by the first item; an empty list
    ''' cancels validation so focus stays on the combo. Every validation of either year combo then
    ''' flags a change and forces revalidation.
    ''' </summary>
    Private Sub tscb_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tscbToYr.Validating, tscbFromYr.Validating
        Dim tsi As ToolStripComboBox = CType(sender, ToolStripComboBox)
        If Not tsi.ComboBox.Items.Contains(tsi.ComboBox.Text) Then
            If tsi.ComboBox.Items.Count > 0 Then
                tsi.ComboBox.Text = tsi.ComboBox.Items(0).ToString
            Else
                e.Cancel = True
            End If
        End If
        SwitchParamsChangedStatus(True)
        Params.Valid = False
    End Sub

#End Region

End Class
