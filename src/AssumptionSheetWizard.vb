' Builds an assumption-sheet template in a workbook: the user picks accounts, cost centres and
' scenarios from three filtered master-data grids, and the preview grid shows every combination of
' the picks with one decimal column per budget period. Each pick list (arrayAcct, arrayCC,
' arrayScen) keeps a placeholder entry at index 0, and PopulatePreview rebuilds the whole preview
' after every change, skipping a placeholder once its list holds real picks. PreviewDimension must
' approve each addition so the row count fits below the chosen origin cell. Browse picks or loads
' the target workbook and lists its sheets, and Create writes a tag cell at the origin, exports
' the preview beside it through PublishToExcelClass, saves, and can register the sheet in the
' live-scan models table.
Imports BizControls
Imports GemBox.Spreadsheet

Public Class AssumptionSheetWizard
    ''' <summary>
    ''' Last worksheet row the export may reach; PreviewDimension and the origin validation both
    ''' subtract the origin row from it to get the room left for preview rows.
    ''' </summary>
    Private Const SheetRowLimit As Integer = 150
    ''' <summary>
    ''' Placeholder ID and description kept at index 0 of each pick list; the preview shows it in
    ''' red bold, and PopulatePreview drops it once its list holds a real entry.
    ''' </summary>
    Private Const infoStrEmptyList As String = "???"
    ''' <summary>
    ''' Written into the cost-centre or scenario cells when that structure is switched off in
    ''' settings.
    ''' </summary>
    Private Const valueStrEmptyCell As String = "n/a"
    ''' <summary>
    ''' One picked account, copied from the accounts grid or the master table; AcctType decides the
    ''' transaction side in PopulatePreview.
    ''' </summary>
    Private Class infoAcct
        Public AcctID As String
        Public AcctDescr1 As String
        Public AcctDescr2 As String
        Public AcctType As String
    End Class
    Private Class infoCC
        Public CCID As String
        Public CCDescr As String
    End Class
    Private Class infoScen
        Public ScenID As String
        Public ScenDescr As String
    End Class
    ''' <summary>
    ''' Selects which pick list PreviewDimension measures when checking the row limit.
    ''' </summary>
    Public Enum PreviewDimensionEnum
        Acct = 0
        CC = 1
        Scen = 2
    End Enum

    ''' <summary>
    ''' ID and description used for the all-scenarios pick; Load hands the same string to the export
    ''' options as CommonScenStr.
    ''' </summary>
    Private tagStrAllScen As String = "***"
    ''' <summary>
    ''' True while the origin box has focus or a period combo is open; dgv_MouseEnter then stops the
    ''' grids from taking focus away.
    ''' </summary>
    Private InEditMode As Boolean = False
    ''' <summary>
    ''' One-based worksheet row of the origin cell, kept in step with tstbOrigin by its Validating
    ''' handler; B2 gives 2.
    ''' </summary>
    Private OriginRow As Integer
    ''' <summary>
    ''' Set from the chosen file's extension and passed to the export options on Create.
    ''' </summary>
    Private IsXLS As Boolean

    ''' <summary>
    ''' Number of designer columns in dgvPreview; columns at this index and beyond are the period
    ''' columns that SetupGrid rebuilds.
    ''' </summary>
    Private FixedColsCount As Integer = 6
    Private EventLock As Boolean = True
    ''' <summary>
    ''' Row-filter templates for the three binding sources, filled in Load; each {0} is replaced by
    ''' the escaped search text.
    ''' </summary>
    Private FilterAcct As String
    Private FilterCC As String
    Private FilterScen As String
    Private DefBackColor As Color = Color.White
    Private DefTSBackColor As Color = Color.FromArgb(225, 233, 240)
    Private sbtsDefBackColor As Color = Color.FromArgb(225, 233, 240)
    ''' <summary>
    ''' The binding sources sit between the master tables and the pick grids, so search filters
    ''' narrow the grids without changing the tables.
    ''' </summary>
    Private WithEvents BindingAcct As New BindingSource
    Private WithEvents BindingCC As New BindingSource
    Private WithEvents BindingScen As New BindingSource
    ''' <summary>
    ''' One renderer per tool strip, each given a plain white background in Load.
    ''' </summary>
    Private mmRenderer As New ToolStripBizRenderer
    Private tsacctRenderer As New ToolStripBizRenderer
    Private tsccRenderer As New ToolStripBizRenderer
    Private tsscenRenderer As New ToolStripBizRenderer
    ''' <summary>
    ''' Export options shared by Load, the grid toggle and Create.
    ''' </summary>
    Private o As New PublishToExcelClass.Options()
    Private WithEvents tscbPeriodRangeHelper As New ToolStripComboBoxPeriodRangeHelper()
    ''' <summary>
    ''' Image drawn in the add-button cell of the selected row; the hover handlers switch it between
    ''' the active and inactive images, and all three pick grids share it.
    ''' </summary>
    Private imgAdd As Image = My.Resources.add_16
    Private imgAddInactive As Image = My.Resources.add_16
    Private imgAddActive As Image = My.Resources.add_active_16
    Private imgNone As Image = My.Resources.node_dot
    ''' <summary>
    ''' Custom header texts read from settings and split on semicolons; SetupGrid uses the first
    ''' five entries.
    ''' </summary>
    Private HdrCustom() As String
    ''' <summary>
    ''' Pick lists of infoAcct, infoCC and infoScen; index 0 always holds the placeholder, because
    ''' every clear re-adds it and Delete never removes index 0.
    ''' </summary>
    Private arrayAcct As New ArrayList
    Private arrayCC As New ArrayList
    Private arrayScen As New ArrayList
    ''' <summary>
    ''' Workbook being written: loaded from an existing file, a fresh empty one for a new path, or
    ''' Nothing after ResetPath, which makes Create do nothing.
    ''' </summary>
    Private xlFile As ExcelFile
    Private xlFolder As String
    Private xlFileName As String


    ''' <summary>
    ''' Wires the period helper, file dialog, renderers, grids and filters, then gives each pick
    ''' list only its placeholder and builds the period columns. FixedColsCount must be read before
    ''' SetupGrid adds columns, so the order of steps here matters.
    ''' </summary>
    Private Sub AssumptionSheetWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnCreate.Enabled = False

        With tscbPeriodRangeHelper
            .tscbFromFinYr = tscbFromYr
            .tscbToFinYr = tscbToYr
            .PopulateCombos(True)
        End With

        ' CheckPathExists and OverwritePrompt are off so a new file path can be typed and an
        ' existing workbook can be chosen to receive a sheet.
        With CreateFileDialog
            .InitialDirectory = My.Settings.OptionsScannerCommonFolder
            .CheckPathExists = False
            .OverwritePrompt = False
            .DefaultExt = "xlsx"
            .AddExtension = True
            .ValidateNames = True
        End With

        ' Table grid and plain grid lines are exclusive; tsbtnGrid_CheckedChanged keeps them in
        ' step afterwards.
        o.ShowTableGrid = tsbtnGrid.Checked
        o.ShowGridLines = Not tsbtnGrid.Checked
        o.CommonScenStr = tagStrAllScen

        ' The sheet combo's starting text is kept in Tag and restored after each browse.
        tscbSheet.Tag = tscbSheet.Text
        tstbOrigin.Text = "B2"
        ' Mono lays the box out at its text box's width, which the item's designer Size does not reach.
        tstbOrigin.TextBox.Width = tstbOrigin.Width
        OriginRow = 2

        ToolStripMainMenu.Renderer = mmRenderer
        With mmRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With
        tsAcct.Renderer = tsacctRenderer
        With tsacctRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With
        tsCC.Renderer = tsccRenderer
        With tsccRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With
        tsScen.Renderer = tsscenRenderer
        With tsscenRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With
        SearchBoxToolStripAcct.SearchBox.BackColor = sbtsDefBackColor
        With SearchBoxToolStripAcct.MyRenderer
            .BorderColor = Color.Gainsboro
            .BackColorSearchBox = sbtsDefBackColor
        End With
        SearchBoxToolStripCC.SearchBox.BackColor = sbtsDefBackColor
        With SearchBoxToolStripCC.MyRenderer
            .BorderColor = Color.Gainsboro
            .BackColorSearchBox = sbtsDefBackColor
        End With
        SearchBoxToolStripScen.SearchBox.BackColor = sbtsDefBackColor
        With SearchBoxToolStripScen.MyRenderer
            .BorderColor = Color.Gainsboro
            .BackColorSearchBox = sbtsDefBackColor
        End With

        'Assign binding sources
        BindingAcct.DataSource = ServiceMasterData.dtAccounts
        With dgvAcct
            .AutoGenerateColumns = False
        End With

        ' Columns come from the designer, so AutoGenerateColumns is off and each column is bound
        ' by the typed table's column name.
        AcctID.DataPropertyName = ServiceMasterData.dtAccounts.AccountIDColumn.ColumnName
        AcctFSI.DataPropertyName = ServiceMasterData.dtAccounts.FSIColumn.ColumnName
        AcctDescr1.DataPropertyName = ServiceMasterData.dtAccounts.Description1Column.ColumnName
        AcctDescr2.DataPropertyName = ServiceMasterData.dtAccounts.Description2Column.ColumnName
        AcctType.DataPropertyName = ServiceMasterData.dtAccounts.AccountTypeColumn.ColumnName
        dgvAcct.DataSource = BindingAcct

        BindingCC.DataSource = ServiceMasterData.dtCentres
        With dgvCC
            .AutoGenerateColumns = False
        End With

        CentreID.DataPropertyName = ServiceMasterData.dtCentres.CentreIDColumn.ColumnName
        CentreParentID.DataPropertyName = ServiceMasterData.dtCentres.ParentIDColumn.ColumnName
        CentreDescr.DataPropertyName = ServiceMasterData.dtCentres.DescriptionColumn.ColumnName
        CentreManager.DataPropertyName = ServiceMasterData.dtCentres.ManagerColumn.ColumnName
        CentreBusinessUnit.DataPropertyName = ServiceMasterData.dtCentres.BusinessUnitColumn.ColumnName
        dgvCC.DataSource = BindingCC

        BindingScen.DataSource = ServiceMasterData.dtScenarios
        With dgvScen
            .AutoGenerateColumns = False
        End With

        ScenID.DataPropertyName = ServiceMasterData.dtScenarios.ScenarioIDColumn.ColumnName
        ScenDescr.DataPropertyName = ServiceMasterData.dtScenarios.DescriptionColumn.ColumnName
        dgvScen.DataSource = BindingScen

        ' Built here but applied only in tsSearchBoxes_SearchTextChanged; each matches the search
        ' text anywhere inside any listed column.
        FilterAcct = "(AccountID like '%{0}%') Or (FSI like '%{0}%') Or (Description1 like '%{0}%') Or (Description2 like '%{0}%')"
        FilterCC = "(CentreID like '%{0}%') Or (ParentID like '%{0}%') Or (Description like '%{0}%') Or (Manager like '%{0}%') Or (BusinessUnit like '%{0}%')"
        FilterScen = "(ScenarioID like '%{0}%') Or (Description like '%{0}%')"

        With dgvPreview
            .BackgroundColor = DefBackColor
            .DefaultCellStyle.BackColor = DefBackColor
            ' Captured before SetupGrid adds period columns, so it counts only the designer
            ' columns.
            FixedColsCount = .Columns.Count
        End With

        With My.Settings
            ' Cost-centre and scenario columns stay hidden while that structure is off in
            ' settings; description columns also follow their toolbar toggles.
            AccountDescr.Visible = tsbtnDescrAcct.Checked
            CostCentreID.Visible = .p_UseStructureCostCentres
            CostCentreDescr.Visible = .p_UseStructureCostCentres And tsbtnDescrCC.Checked
            ScenarioID.Visible = .p_UseStructureScenarios
            ScenarioDescr.Visible = .p_UseStructureScenarios And tsbtnDescrScen.Checked
        End With

        ' Each list starts with only its placeholder, so PopulatePreview yields no rows until
        ' something real is picked.
        Dim objInfoAcct As New infoAcct
        Dim objInfoCC As New infoCC
        Dim objInfoScen As New infoScen

        objInfoAcct.AcctID = infoStrEmptyList
        objInfoAcct.AcctDescr1 = infoStrEmptyList
        objInfoCC.CCID = infoStrEmptyList
        objInfoCC.CCDescr = infoStrEmptyList
        objInfoScen.ScenID = infoStrEmptyList
        objInfoScen.ScenDescr = infoStrEmptyList

        arrayAcct.Add(objInfoAcct)
        arrayCC.Add(objInfoCC)
        arrayScen.Add(objInfoScen)

        ' Fixed columns hold strings, while the period columns added by SetupGrid hold decimals.
        For Each c As DataGridViewColumn In dgvPreview.Columns
            c.ValueType = Type.GetType("System.String")
        Next

        SetupGrid()

    End Sub

    ''' <summary>
    ''' Applies custom header texts and rebuilds the period columns for the current year range; Load
    ''' calls it and so does every user change to the range. Existing preview rows stay, and their
    ''' new period cells start empty.
    ''' </summary>
    Private Sub SetupGrid()

        Dim ix As Integer
        Dim dgvCol As DataGridViewColumn
        Dim newCol As Integer
        Dim pct As Byte
        Dim YrStart As Integer
        Dim YrEnd As Integer
        Dim YrTarget As Integer
        Dim MQTarget As Byte
        Dim PerStr As String

        With My.Settings
            ' Split gives one entry per semicolon-separated header; the five assignments below
            ' need at least five entries.
            HdrCustom = .p_OptionsScannerWbkHeadersCustom.Split(";"c)
            AccountID.HeaderText = HdrCustom(0)
            CostCentreID.HeaderText = HdrCustom(1)
            ScenarioID.HeaderText = HdrCustom(2)
            TrSide.HeaderText = HdrCustom(3)
            TrDescr.HeaderText = HdrCustom(4)
        End With


        With dgvPreview
            ' Removing at FixedColsCount repeatedly deletes the trailing columns; the loop runs
            ' Columns.Count minus FixedColsCount times, so 30 columns with 6 fixed gives 24
            ' removals.
            If .Columns.Count > FixedColsCount Then
                For ix = FixedColsCount To .Columns.Count - 1
                    .Columns.RemoveAt(FixedColsCount)
                Next
            End If

            ' One column per period of each financial year in the range; a two-year range with
            ' p_PeriodMQMax of 12 adds 24 columns.
            For YrStart = tscbPeriodRangeHelper.FromFinYr To tscbPeriodRangeHelper.ToFinYr
                For pct = 1 To My.Settings.p_PeriodMQMax

                    ' Calendar year and month or quarter are derived from the financial year and
                    ' period position using the period settings, and the resulting text both names
                    ' and heads the column.
                    YrTarget = ToCalYr(YrStart, pct, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                    MQTarget = ToCalMQ(pct, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                    PerStr = ToPerStr(YrTarget, MQTarget)

                    newCol = .Columns.Add(PerStr, PerStr)
                    dgvCol = .Columns(newCol)
                    dgvCol.ValueType = Type.GetType("System.Decimal")
                    dgvCol.SortMode = DataGridViewColumnSortMode.NotSortable
                    dgvCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' Values show as whole numbers, and a cell with no value displays "$".
                    dgvCol.DefaultCellStyle.Format = "N0"
                    dgvCol.DefaultCellStyle.NullValue = "$"
                    dgvCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
            Next
        End With


    End Sub

    ''' <summary>
    ''' Tints the search box while a search is active and filters the matching binding source; the
    ''' sender's Name decides which of the three sources changes.
    ''' </summary>
    Private Sub tsSearchBoxes_SearchTextChanged(ByRef sender As Object, ByRef e As BizControls.SearchBoxToolStrip.SearchEventArgs) Handles SearchBoxToolStripAcct.SearchTextChanged, SearchBoxToolStripCC.SearchTextChanged, SearchBoxToolStripScen.SearchTextChanged
        Dim tsSearch As SearchBoxToolStrip = TryCast(sender, SearchBoxToolStrip)
        If tsSearch Is Nothing Then Exit Sub

        Dim NewBackColor As Color = Color.PapayaWhip
        With tsSearch
            If .MyRenderer.StateSel Then
                .SearchBox.BackColor = NewBackColor
                .MyRenderer.BackColorSearchBox = NewBackColor
            Else
                .SearchBox.BackColor = sbtsDefBackColor
                .MyRenderer.BackColorSearchBox = sbtsDefBackColor
            End If
        End With

        Select Case tsSearch.Name
            Case SearchBoxToolStripAcct.Name
                ' Cancelling drops the filter so the grid shows the whole master table again.
                If e.CancelSearch Then
                    BindingAcct.RemoveFilter()
                Else
                    ' The escaped text fills every {0} of the template, so typing 50 keeps rows
                    ' where any listed column contains 50.
                    BindingAcct.Filter = String.Format(FilterAcct, EscapeLikeValue(e.Text))
                End If

            Case SearchBoxToolStripCC.Name
                If e.CancelSearch Then
                    BindingCC.RemoveFilter()
                Else
                    BindingCC.Filter = String.Format(FilterCC, EscapeLikeValue(e.Text))
                End If
            Case SearchBoxToolStripScen.Name
                If e.CancelSearch Then
                    BindingScen.RemoveFilter()
                Else
                    BindingScen.Filter = String.Format(FilterScen, EscapeLikeValue(e.Text))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Escapes text for a DataColumn LIKE expression: wildcard and bracket characters are wrapped
    ''' in brackets and single quotes are doubled, so 5%'x becomes 5[%]''x and the quoted pattern
    ''' stays well formed.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function

    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        Dim ctrl As TabPage = TryCast(sender, TabPage)
        If ctrl Is Nothing Then Exit Sub

        Select Case ctrl.Name
            Case TabPageAcct.Name
            Case TabPageCC.Name
            Case TabPageScen.Name
        End Select

    End Sub

    ''' <summary>
    ''' Only a click in the add-button column adds; a double-click anywhere on a row adds through
    ''' the handler below.
    ''' </summary>
    Private Sub dgvAcct_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAcct.CellClick
        If e.ColumnIndex <> AcctButtonAdd.Index Then Exit Sub
        AddAcctToPreview(sender, e)
    End Sub
    Private Sub dgvAcct_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAcct.CellDoubleClick
        AddAcctToPreview(sender, e)
    End Sub
    ''' <summary>
    ''' Copies the clicked account row into arrayAcct once PreviewDimension allows one more,
    ''' rebuilds the preview and selects every preview cell holding that account ID, one per
    ''' combination with the other lists, then re-bands by account.
    ''' </summary>
    Private Sub AddAcctToPreview(sender As Object, e As DataGridViewCellEventArgs)
        Dim dgv As DataGridView = TryCast(sender, DataGridView)
        ' Header clicks carry row index -1 and are ignored.
        If dgv Is Nothing OrElse e.RowIndex < 0 Then
            Exit Sub
        Else
            If Not PreviewDimension(PreviewDimensionEnum.Acct, 1) Then Exit Sub
        End If

        Dim objInfo As New infoAcct
        With objInfo
            ' The row index refers to the grid's current filtered view, so the values come from
            ' the visible row that was clicked.
            .AcctID = safeCStr(dgv(AcctID.Name, e.RowIndex).Value)
            .AcctDescr1 = safeCStr(dgv(AcctDescr1.Name, e.RowIndex).Value)
            .AcctDescr2 = safeCStr(dgv(AcctDescr2.Name, e.RowIndex).Value)
            .AcctType = safeCStr(dgv(AcctType.Name, e.RowIndex).Value)
        End With
        ' The list accepts repeats: picking the same account twice yields repeated preview rows,
        ' and Delete later removes every copy.
        arrayAcct.Add(objInfo)

        ' Otwarcie widoku
        PopulatePreview()

        ' Odznaczenie wszystkich komórek
        dgvPreview.CurrentCell = Nothing

        ' Dodanie do zakresu zaznaczenia wszystkich komórek pasujących do wybranego elementu (po 1 dla każdego okresu bud.)
        For Each r As DataGridViewRow In dgvPreview.Rows
            Dim c As DataGridViewCell = r.Cells(AccountID.Name)

            If Not IsDBNull(c.Value) AndAlso CType(c.Value, String) = objInfo.AcctID Then
                c.Selected = True
            End If
        Next

        ' Kolorowanie wierszy zależnie grupy
        ColorBands(AccountID)

    End Sub

    Private Sub dgvCC_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCC.CellClick
        If e.ColumnIndex <> CentreButtonAdd.Index Then Exit Sub
        AddCCToPreview(sender, e)
    End Sub

    Private Sub dgvCC_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCC.CellDoubleClick
        AddCCToPreview(sender, e)
    End Sub

    ''' <summary>
    ''' Same flow as AddAcctToPreview for cost centres; only ID and description are kept.
    ''' </summary>
    Private Sub AddCCToPreview(sender As Object, e As DataGridViewCellEventArgs)
        Dim dgv As DataGridView = TryCast(sender, DataGridView)
        If dgv Is Nothing OrElse e.RowIndex < 0 Then
            Exit Sub
        Else
            If Not PreviewDimension(PreviewDimensionEnum.CC, 1) Then Exit Sub
        End If

        Dim objInfo As New infoCC
        With objInfo
            .CCID = safeCStr(dgv(CentreID.Name, e.RowIndex).Value)
            .CCDescr = safeCStr(dgv(CentreDescr.Name, e.RowIndex).Value)
        End With
        arrayCC.Add(objInfo)

        ' Otwarcie widoku
        PopulatePreview()

        ' Odznaczenie wszystkich komórek
        dgvPreview.CurrentCell = Nothing

        ' Dodanie do zakresu zaznaczenia wszystkich komórek pasujących do wybranego elementu (po 1 dla każdego okresu bud.)
        For Each r As DataGridViewRow In dgvPreview.Rows
            Dim c As DataGridViewCell = r.Cells(CostCentreID.Name)

            If Not IsDBNull(c.Value) AndAlso CType(c.Value, String) = objInfo.CCID Then
                c.Selected = True
            End If
        Next

        ' Kolorowanie wierszy zależnie grupy
        ColorBands(CostCentreID)
    End Sub

    Private Sub dgvScen_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvScen.CellClick
        If e.ColumnIndex <> ScenButtonAdd.Index Then Exit Sub
        AddScenToPreview(sender, e)
    End Sub

    Private Sub dgvScen_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvScen.CellDoubleClick
        AddScenToPreview(sender, e)
    End Sub

    ''' <summary>
    ''' Same flow as AddAcctToPreview for scenarios; only ID and description are kept.
    ''' </summary>
    Private Sub AddScenToPreview(sender As Object, e As DataGridViewCellEventArgs)
        Dim dgv As DataGridView = TryCast(sender, DataGridView)
        If dgv Is Nothing OrElse e.RowIndex < 0 Then
            Exit Sub
        Else
            If Not PreviewDimension(PreviewDimensionEnum.Scen, 1) Then Exit Sub
        End If

        Dim objInfo As New infoScen
        With objInfo
            .ScenID = safeCStr(dgv(ScenID.Name, e.RowIndex).Value)
            .ScenDescr = safeCStr(dgv(ScenDescr.Name, e.RowIndex).Value)
        End With
        arrayScen.Add(objInfo)

        ' Otwarcie widoku
        PopulatePreview()

        ' Odznaczenie wszystkich komórek
        dgvPreview.CurrentCell = Nothing

        ' Dodanie do zakresu zaznaczenia wszystkich komórek pasujących do wybranego elementu (po 1 dla każdego okresu bud.)
        For Each r As DataGridViewRow In dgvPreview.Rows
            Dim c As DataGridViewCell = r.Cells(ScenarioID.Name)

            If Not IsDBNull(c.Value) AndAlso CType(c.Value, String) = objInfo.ScenID Then
                c.Selected = True
            End If
        Next

        ' Kolorowanie wierszy zależnie grupy
        ColorBands(ScenarioID)
    End Sub

    ''' <summary>
    ''' Adds the all-scenarios tag as an ordinary scenario pick, checked against the row limit and
    ''' shown like any other scenario.
    ''' </summary>
    Private Sub tsbtnScenIDAll_Click(sender As Object, e As EventArgs) Handles tsbtnScenIDAll.Click

        If Not PreviewDimension(PreviewDimensionEnum.Scen, 1) Then Exit Sub

        Dim objInfo As New infoScen
        With objInfo
            .ScenID = tagStrAllScen
            .ScenDescr = tagStrAllScen
        End With
        arrayScen.Add(objInfo)

        ' Otwarcie widoku
        PopulatePreview()

        ' Odznaczenie wszystkich komórek
        dgvPreview.CurrentCell = Nothing

        ' Dodanie do zakresu zaznaczenia wszystkich komórek pasujących do wybranego elementu (po 1 dla każdego okresu bud.)
        For Each r As DataGridViewRow In dgvPreview.Rows
            Dim c As DataGridViewCell = r.Cells(ScenarioID.Name)

            If Not IsDBNull(c.Value) AndAlso CType(c.Value, String) = objInfo.ScenID Then
                c.Selected = True
            End If
        Next

        ' Kolorowanie wierszy zależnie grupy
        ColorBands(ScenarioID)
    End Sub

    ''' <summary>
    ''' Clears the preview and adds one row per combination of account, cost centre and scenario
    ''' picks, nested in that order so rows group by account. Accounts [???, A1, A2], centres [???,
    ''' C1] and scenarios [???] give A1/C1/??? and A2/C1/???: a placeholder is skipped in a list
    ''' holding real picks but kept where it stands alone.
    ''' </summary>
    Private Sub PopulatePreview()

        dgvPreview.Rows.Clear()

        For Each objInfoAcct As infoAcct In arrayAcct

            For Each objInfoCC As infoCC In arrayCC

                For Each objInfoScen As infoScen In arrayScen
                    If objInfoAcct.AcctID = infoStrEmptyList AndAlso arrayAcct.Count > 1 Then Continue For
                    If objInfoCC.CCID = infoStrEmptyList AndAlso arrayCC.Count > 1 Then Continue For
                    If objInfoScen.ScenID = infoStrEmptyList AndAlso arrayScen.Count > 1 Then Continue For

                    ' When no list holds a real pick the only combination is all placeholders,
                    ' which yields no row.
                    If objInfoAcct.AcctID = infoStrEmptyList AndAlso objInfoCC.CCID = infoStrEmptyList AndAlso objInfoScen.ScenID = infoStrEmptyList Then Continue For

                    Dim newRow As Integer = dgvPreview.Rows.Add
                    Dim dgvRow As DataGridViewRow = dgvPreview.Rows(newRow)

                    ' Account
                    dgvPreview(AccountID.Name, newRow).Value = objInfoAcct.AcctID
                    dgvPreview(AccountDescr.Name, newRow).Value = objInfoAcct.AcctDescr1
                    ' Tooltips are set only here, so the comment toggles must rebuild the preview
                    ' to take effect.
                    If tsbtnCommAcct.Checked Then
                        dgvPreview(AccountID.Name, newRow).ToolTipText = objInfoAcct.AcctDescr1
                    End If

                    ' CC
                    If My.Settings.p_UseStructureCostCentres Then
                        dgvPreview(CostCentreID.Name, newRow).Value = objInfoCC.CCID
                        dgvPreview(CostCentreDescr.Name, newRow).Value = objInfoCC.CCDescr
                        If tsbtnCommCC.Checked Then
                            dgvPreview(CostCentreID.Name, newRow).ToolTipText = objInfoCC.CCDescr
                        End If
                    Else
                        ' With the structure off, both cells get n/a whatever was picked.
                        dgvPreview(CostCentreID.Name, newRow).Value = valueStrEmptyCell
                        dgvPreview(CostCentreDescr.Name, newRow).Value = valueStrEmptyCell
                    End If

                    ' Scen
                    If My.Settings.p_UseStructureScenarios Then
                        dgvPreview(ScenarioID.Name, newRow).Value = objInfoScen.ScenID
                        dgvPreview(ScenarioDescr.Name, newRow).Value = objInfoScen.ScenDescr
                        If tsbtnCommScen.Checked Then
                            dgvPreview(ScenarioID.Name, newRow).ToolTipText = objInfoScen.ScenDescr
                        End If
                    Else
                        dgvPreview(ScenarioID.Name, newRow).Value = valueStrEmptyCell
                        dgvPreview(ScenarioDescr.Name, newRow).Value = valueStrEmptyCell
                    End If

                    ' Transaction Side
                    Select Case objInfoAcct.AcctType
                        Case "A", "E", "C", "X"
                            dgvPreview(TrSide.Name, newRow).Value = "D"
                        Case "L", "I"
                            dgvPreview(TrSide.Name, newRow).Value = "C"
                    End Select

                Next
            Next
        Next
        ' Making the last row's first cell current scrolls the new rows into view; the Add
        ' handlers clear it again before selecting matches.
        If dgvPreview.Rows.Count > 0 Then dgvPreview.CurrentCell = dgvPreview(0, dgvPreview.Rows.Count - 1)
    End Sub

    ''' <summary>
    ''' Predicts the preview row count if the given list grew and refuses the change with a message
    ''' when it would not fit between the origin row and SheetRowLimit. Increment 1 means one more
    ''' pick; -1 means the list would hold the whole master table. Each count drops the placeholder
    ''' and is raised to at least 1, matching PopulatePreview, where a placeholder-only list still
    ''' contributes one row per combination.
    ''' </summary>
    Private Function PreviewDimension(Dimension As PreviewDimensionEnum, Increment As Integer) As Boolean
        ' With the placeholder plus 3 accounts, CtAcct is 3 and CtAcctNext with Increment 1 is 4;
        ' a placeholder-only list gives 1 for both, since the first real pick replaces the
        ' placeholder.
        Dim CtAcct As Integer = Math.Max(arrayAcct.Count - 1, 1)
        Dim CtAcctNext As Integer = Math.Max(arrayAcct.Count + Increment - 1, 1)
        Dim CtTAcct As Integer = Math.Max(ServiceMasterData.dtAccounts.Count, 1)
        Dim CtCC As Integer = Math.Max(arrayCC.Count - 1, 1)
        Dim CtCCNext As Integer = Math.Max(arrayCC.Count + Increment - 1, 1)
        Dim CtTCC As Integer = Math.Max(ServiceMasterData.dtCentres.Count, 1)
        Dim CtScen As Integer = Math.Max(arrayScen.Count - 1, 1)
        Dim CtScenNext As Integer = Math.Max(arrayScen.Count + Increment - 1, 1)
        Dim CtT As Integer = Math.Max(ServiceMasterData.dtScenarios.Count, 1)
        Dim CtTarget As Integer

        Select Case Dimension
            Case PreviewDimensionEnum.Acct
                If Increment = -1 Then
                    CtTarget = CtTAcct * CtCC * CtScen
                Else
                    CtTarget = CtAcctNext * CtCC * CtScen
                End If
            Case PreviewDimensionEnum.CC
                If Increment = -1 Then
                    CtTarget = CtAcct * CtTCC * CtScen
                Else
                    CtTarget = CtAcct * CtCCNext * CtScen
                End If
            Case PreviewDimensionEnum.Scen
                If Increment = -1 Then
                    CtTarget = CtAcct * CtCC * CtT
                Else
                    CtTarget = CtAcct * CtCC * CtScenNext
                End If
            Case Else
        End Select

        ' Room left is SheetRowLimit - OriginRow + 1: with origin B2 that is 150 - 2 + 1 = 149, so
        ' 4 accounts × 2 centres × 20 scenarios = 160 rows is refused.
        If CtTarget > SheetRowLimit - OriginRow + 1 Then
            MsgBox(My.Resources.CreateInExcelMsgExportLimit, MsgBoxStyle.Information, Text)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Bands preview rows so consecutive rows sharing the value in Col share a background,
    ''' switching at each change. Row 0 keeps its own style; a differing row becomes GhostWhite when
    ''' the previous row has cntrlCol's color, and cntrlCol otherwise. cntrlCol keeps the default
    ''' Color value, the same as an unstyled row, so values A, A, B, C give default, default,
    ''' GhostWhite, default.
    ''' </summary>
    Private Sub ColorBands(Col As DataGridViewColumn)
        Dim cntrlCol As Color
        Dim RowCount As Integer = dgvPreview.Rows.Count
        ' With zero or one row there is nothing to compare.
        If RowCount <= 1 Then Exit Sub
        For Ct As Integer = 1 To dgvPreview.Rows.Count - 1
            If safeCStr(dgvPreview(Col.Name, Ct).Value) = safeCStr(dgvPreview(Col.Name, Ct - 1).Value) Then
                dgvPreview.Rows(Ct).DefaultCellStyle.BackColor = dgvPreview.Rows(Ct - 1).DefaultCellStyle.BackColor
            ElseIf dgvPreview.Rows(Ct - 1).DefaultCellStyle.BackColor = cntrlCol Then
                dgvPreview.Rows(Ct).DefaultCellStyle.BackColor = Color.GhostWhite
            Else
                dgvPreview.Rows(Ct).DefaultCellStyle.BackColor = cntrlCol
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns DBNull into an empty string and converts any other value with CType, so grid values
    ''' can be compared as text.
    ''' </summary>
    Private Function safeCStr(ByVal value As Object) As String
        If IsDBNull(value) Then
            Return String.Empty
        Else
            Return CType(value, String)
        End If
    End Function

    ''' <summary>
    ''' Draws the add image in the add-button column of the first selected row and a dot image in
    ''' that column elsewhere; the button column is chosen by the grid that raised the event.
    ''' </summary>
    Private Sub dgv_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvAcct.CellFormatting, dgvCC.CellFormatting, dgvScen.CellFormatting
        Dim dgv As DataGridView = TryCast(sender, DataGridView)
        If dgv Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        Dim ix As Integer

        Select Case dgv.Name
            Case dgvAcct.Name
                ix = AcctButtonAdd.Index
            Case dgvCC.Name
                ix = CentreButtonAdd.Index
            Case dgvScen.Name
                ix = ScenButtonAdd.Index
            Case Else
        End Select

        If e.ColumnIndex <> ix Then Exit Sub
        ' Rows become selected on hover in dgv_CellMouseEnter, so the add image follows the mouse.
        If dgv.SelectedRows.Count > 0 AndAlso e.RowIndex = dgv.SelectedRows(0).Index Then
            e.Value = imgAdd
        Else
            e.Value = imgNone
        End If

    End Sub

    ''' <summary>
    ''' Selects the hovered row and, over the add column, switches the shared image to its active
    ''' version; Refresh repaints so CellFormatting draws the new image.
    ''' </summary>
    Private Sub dgv_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAcct.CellMouseEnter, dgvCC.CellMouseEnter, dgvScen.CellMouseEnter
        Dim dgv As DataGridView = TryCast(sender, DataGridView)
        If dgv Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        dgv.Rows(e.RowIndex).Selected = True

        Select Case dgv.Name
            Case dgvAcct.Name
                If e.ColumnIndex = AcctButtonAdd.Index Then imgAdd = imgAddActive

            Case dgvCC.Name
                If e.ColumnIndex = CentreButtonAdd.Index Then imgAdd = imgAddActive

            Case dgvScen.Name
                If e.ColumnIndex = ScenButtonAdd.Index Then imgAdd = imgAddActive

            Case Else
        End Select

        dgv.Refresh()

    End Sub
    ''' <summary>
    ''' Restores the inactive add image when the mouse leaves the add column, then repaints.
    ''' </summary>
    Private Sub dgvAcct_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAcct.CellMouseLeave, dgvCC.CellMouseLeave, dgvScen.CellMouseLeave
        Dim dgv As DataGridView = TryCast(sender, DataGridView)
        If dgv Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        Select Case dgv.Name
            Case dgvAcct.Name
                If e.ColumnIndex = AcctButtonAdd.Index Then imgAdd = imgAddInactive

            Case dgvCC.Name
                If e.ColumnIndex = CentreButtonAdd.Index Then imgAdd = imgAddInactive

            Case dgvScen.Name
                If e.ColumnIndex = ScenButtonAdd.Index Then imgAdd = imgAddInactive

            Case Else
        End Select

        dgv.Refresh()
    End Sub

    Private Sub tsbtnDescrAcct_CheckedChanged(sender As Object, e As EventArgs) Handles tsbtnDescrAcct.CheckedChanged
        AccountDescr.Visible = tsbtnDescrAcct.Checked
    End Sub

    Private Sub tsbtnDescrCC_CheckedChanged(sender As Object, e As EventArgs) Handles tsbtnDescrCC.CheckedChanged
        ' The description column shows only when the cost-centre structure is on and the toggle is
        ' checked.
        CostCentreDescr.Visible = My.Settings.p_UseStructureCostCentres And tsbtnDescrCC.Checked
    End Sub

    Private Sub tsbtnDescrScen_CheckedChanged(sender As Object, e As EventArgs) Handles tsbtnDescrScen.CheckedChanged
        ScenarioDescr.Visible = My.Settings.p_UseStructureScenarios And tsbtnDescrScen.Checked
    End Sub

    Private Sub AssumptionSheetWizard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Disposes the form once closed, so it cannot be shown again and each opening needs a new
    ''' instance.
    ''' </summary>
    Private Sub AssumptionSheetWizard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Clicking a dimension cell also selects every cell in that column with the same text, marking
    ''' all rows of that account, centre or scenario for Delete; clicks on other columns do nothing
    ''' extra.
    ''' </summary>
    Private Sub dgvPreview_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPreview.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        Select Case e.ColumnIndex
            Case AccountID.Index, AccountDescr.Index,
                CostCentreID.Index, CostCentreDescr.Index,
                ScenarioID.Index, ScenarioDescr.Index
                ' ok
            Case Else
                Exit Sub
        End Select

        Dim dgCell As DataGridViewCell = dgvPreview(e.ColumnIndex, e.RowIndex)
        Dim cval As String = safeCStr(dgCell.Value)

        For Each r As DataGridViewRow In dgvPreview.Rows
            Dim c As DataGridViewCell = r.Cells(e.ColumnIndex)

            If safeCStr(c.Value) = cval Then
                c.Selected = True
            End If

        Next

    End Sub

    ''' <summary>
    ''' Placeholder cells show red bold so unpicked dimensions stand out; period cells holding zero
    ''' show light grey.
    ''' </summary>
    Private Sub dgvPreview_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvPreview.CellFormatting
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        Dim dgCell As DataGridViewCell = dgvPreview(e.ColumnIndex, e.RowIndex)
        Dim cVal As String = safeCStr(dgCell.Value)
        If cVal = infoStrEmptyList Then
            e.CellStyle.ForeColor = Color.Red
            e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Bold)
        End If

        ' Only columns from FixedColsCount on are period columns; with 6 fixed columns, index 6 is
        ' the first period.
        If e.ColumnIndex >= FixedColsCount AndAlso CInt(e.Value) = 0 Then
            e.CellStyle.ForeColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Delete removes from the pick lists every entry whose ID matches the row of any selected
    ''' dimension cell, then rebuilds the preview; Ctrl+A selects every preview cell.
    ''' </summary>
    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                For Each dgCell As DataGridViewCell In dgvPreview.SelectedCells
                    Select Case dgCell.ColumnIndex
                        ' A description cell maps back to the ID in its own row, so selecting
                        ' either cell removes the same pick.
                        Case AccountID.Index, AccountDescr.Index
                            Dim cv As String = safeCStr(dgvPreview(AccountID.Name, dgCell.RowIndex).Value)
                            Dim Ct As Integer = arrayAcct.Count - 1
                            Dim objInfo As infoAcct = Nothing
                            ' Walks backwards so RemoveAt does not shift entries still to be
                            ' checked, and stops at 1 so the placeholder at index 0 survives even
                            ' when its row is selected.
                            For fx As Integer = Ct To 1 Step -1
                                objInfo = CType(arrayAcct(fx), infoAcct)
                                If objInfo.AcctID = cv Then arrayAcct.RemoveAt(fx)
                            Next

                        Case CostCentreID.Index, CostCentreDescr.Index
                            Dim cv As String = safeCStr(dgvPreview(CostCentreID.Name, dgCell.RowIndex).Value)
                            Dim Ct As Integer = arrayCC.Count - 1
                            Dim objInfo As infoCC = Nothing
                            For fx As Integer = Ct To 1 Step -1
                                objInfo = CType(arrayCC(fx), infoCC)
                                If objInfo.CCID = cv Then arrayCC.RemoveAt(fx)
                            Next

                        Case ScenarioID.Index, ScenarioDescr.Index
                            Dim cv As String = safeCStr(dgvPreview(ScenarioID.Name, dgCell.RowIndex).Value)
                            Dim Ct As Integer = arrayScen.Count - 1
                            Dim objInfo As infoScen = Nothing
                            For fx As Integer = Ct To 1 Step -1
                                objInfo = CType(arrayScen(fx), infoScen)
                                If objInfo.ScenID = cv Then arrayScen.RemoveAt(fx)
                            Next

                        Case Else
                    End Select
                Next
                PopulatePreview()

            Case Keys.A
                If e.Modifiers = Keys.Control Then
                    For Each dgRow As DataGridViewRow In dgvPreview.Rows
                        For Each dgCell As DataGridViewCell In dgRow.Cells
                            dgCell.Selected = True
                        Next
                    Next
                End If

            Case Else
                Exit Select
        End Select
        ' Leaves the key press unsuppressed, so the key still reaches the focused control.
        e.SuppressKeyPress = False
    End Sub

    ''' <summary>
    ''' Focuses the grid under the mouse so its keys work without a click, except in edit mode, so
    ''' typing in the origin box or an open period combo is not interrupted.
    ''' </summary>
    Private Sub dgv_MouseEnter(sender As Object, e As EventArgs) Handles dgvAcct.MouseEnter, dgvCC.MouseEnter, dgvPreview.MouseEnter, dgvScen.MouseEnter
        If InEditMode Then Exit Sub
        Dim dgv As DataGridView = sender
        dgv.Focus()
    End Sub

    ''' <summary>
    ''' Re-bands by the column just sorted, since sorting moves rows out of the groups the last
    ''' banding used.
    ''' </summary>
    Private Sub dgvPreview_Sorted(sender As Object, e As EventArgs) Handles dgvPreview.Sorted
        ColorBands(dgvPreview.SortedColumn)
    End Sub

    ''' <summary>
    ''' Keeps the first layout row exactly as tall as the menu strip.
    ''' </summary>
    Private Sub ToolStripMainMenu_SizeChanged(sender As Object, e As EventArgs) Handles ToolStripMainMenu.SizeChanged
        TableLayoutPanel1.RowStyles(0).Height = ToolStripMainMenu.Height
    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        dgvPreview.Focus()
    End Sub

    ''' <summary>
    ''' Lets the user pick or type a workbook path, resets the sheet and origin choices, and
    ''' prepares xlFile: an existing file is loaded and its sheets listed, while a new path keeps a
    ''' fresh empty workbook. Failures go through ResetPath, which leaves Create disabled.
    ''' </summary>
    Private Sub tsbtnBrowse_Click(sender As Object, e As EventArgs) Handles tsbtnBrowse.Click
        With CreateFileDialog
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                tsslblFilePath.Text = .FileName
                xlFolder = ""
                xlFileName = ""
                ' A fresh workbook is the target while the path does not exist yet; Create then
                ' adds the sheet to it.
                xlFile = New ExcelFile
                tscbSheet.Items.Clear()
                tscbSheet.Text = tscbSheet.Tag
                tstbOrigin.Text = "B2"

                Try
                    Dim fi As IO.FileInfo = New IO.FileInfo(tsslblFilePath.Text)
                    xlFolder = fi.DirectoryName
                    xlFileName = fi.Name

                    ' Extension checks ignore case: ".XLS" is treated as XLS, and an existing
                    ' ".XLSX" loads like ".xlsx".
                    If fi.Extension.ToLowerInvariant() = ".xls" Then
                        IsXLS = True
                    Else
                        IsXLS = False
                    End If

                    ' File names starting with ~ are refused.
                    If Microsoft.VisualBasic.Left(xlFileName, 1) = "~" Then
                        ResetPath()
                        Exit Sub
                    End If

                    If fi.Exists Then
                        ' Load
                        Try
                            ' Format follows the extension in any letter case; any other extension
                            ' on an existing file is refused, and load errors are reported as an
                            ' invalid or corrupt file.
                            If fi.Extension.ToLowerInvariant() = ".xls" Then
                                xlFile = ExcelFile.Load(fi.FullName, LoadOptions.XlsDefault)
                            ElseIf fi.Extension.ToLowerInvariant() = ".xlsx" OrElse fi.Extension.ToLowerInvariant() = ".xlsm" Then
                                xlFile = ExcelFile.Load(fi.FullName, LoadOptions.XlsxDefault)
                            Else
                                MsgBox(String.Format("The file {0} is not a valid Excel workbook!", fi.Name))
                                ResetPath()
                                Exit Sub
                            End If
                        Catch ex As Exception
                            MsgBox(String.Format("The file {0} has an invalid format or is corrupted!", fi.Name))
                            ResetPath()
                            Exit Sub
                        End Try

                        For Each ws As ExcelWorksheet In xlFile.Worksheets
                            tscbSheet.Items.Add(ws.Name)
                        Next

                    End If
                    ' Create is enabled for existing files and new paths alike.
                    btnCreate.Enabled = True
                Catch
                    MsgBox("Invalid path!")
                    ResetPath()
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns to the no-file state; with xlFile Nothing, Create exits at once.
    ''' </summary>
    Private Sub ResetPath()
        btnCreate.Enabled = False
        xlFolder = ""
        xlFileName = ""
        tsslblFilePath.Text = "..."
        xlFile = Nothing
    End Sub

    ''' <summary>
    ''' Marks editing so hover handlers do not move focus away while the origin is typed.
    ''' </summary>
    Private Sub tstbOrigin_GotFocus(sender As Object, e As EventArgs) Handles tstbOrigin.GotFocus
        InEditMode = True
    End Sub

    Private Sub tstbOrigin_LostFocus(sender As Object, e As EventArgs) Handles tstbOrigin.LostFocus
        InEditMode = False
    End Sub

    ''' <summary>
    ''' Parses the origin reference into zero-based row and column; B2 gives row 1, column 1, so
    ''' OriginRow becomes 2. The current preview must fit below it, and any failure cancels
    ''' validation, keeping focus in the box, and resets the origin to B2.
    ''' </summary>
    Private Sub tstbOrigin_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tstbOrigin.Validating
        Dim row As Integer
        Dim col As Integer
        Try
            CellRange.PositionToRowColumn(tstbOrigin.Text, row, col)
            ' Limits apply to zero-based indices, so row index 1000 and column index 255 are still
            ' accepted.
            If row > 1000 OrElse col > 255 Then Throw New Exception("Invalid Range")


            ' Same room as in PreviewDimension: with B2, 150 - 1 = 149 rows fit, matching 150 -
            ' OriginRow + 1.
            If dgvPreview.Rows.Count > SheetRowLimit - row Then
                MsgBox(My.Resources.CreateInExcelMsgExportLimit,
                MsgBoxStyle.Information,
                Text)
                Throw New Exception("Invalid Range")
            End If

            tstbOrigin.Text = tstbOrigin.Text.ToUpper
            OriginRow = row + 1
        Catch ex As Exception
            e.Cancel = True
            tstbOrigin.Text = "B2"
            OriginRow = 2
        End Try
    End Sub

    Private Sub tscbPeriodRangeHelper_EditModeStateChanged(ByRef sender As Object, ByRef e As ToolStripComboBoxPeriodRangeHelper.PeriodEditModeStateEventArgs) Handles tscbPeriodRangeHelper.EditModeStateChanged
        ' Wychwytuje sytuację w której użytkownik otworzył combo i je zamyka bez zmian. We wszystkich przypadkach
        ' wywoła SelectedValueChanged tylko w przypadku zmiany. Dlatego KeyDown i LostFocus będzie uwalniał blokadę.
        InEditMode = e.InEditMode
    End Sub
    ''' <summary>
    ''' A new year range rebuilds the period columns; picked rows stay.
    ''' </summary>
    Private Sub tscbPeriodRangeHelper_UserChangedValue(ByRef sender As Object, ByRef e As ToolStripComboBoxPeriodRangeHelper.UserPeriodEditEventArgs) Handles tscbPeriodRangeHelper.UserChangedValue
        SetupGrid()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gets or adds the named sheet, puts the settings tag in the origin cell, exports the preview
    ''' with headers starting one column to its right, makes the sheet active and saves to the
    ''' chosen path; registering, opening and closing follow as the check boxes ask.
    ''' </summary>
    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        If xlFile Is Nothing Then Exit Sub

        tscbSheet.Text = tscbSheet.Text.Trim
        Dim sheet As String = tscbSheet.Text
        Dim col As Integer
        Dim row As Integer

        ' The origin text has already passed validation, so this gives the same zero-based row and
        ' column; B2 gives row 1, column 1.
        CellRange.PositionToRowColumn(tstbOrigin.Text, row, col)

        Dim xlWS As ExcelWorksheet

        Try
            ' A sheet with that name is reused and written at the origin; otherwise a new one is
            ' added, and a name the library rejects ends here with a message.
            If xlFile.Worksheets.Contains(sheet) Then
                xlWS = xlFile.Worksheets(sheet)
            Else
                xlWS = xlFile.Worksheets.Add(sheet)
            End If
        Catch ex As Exception
            MsgBox("BrataVel could not create a worksheet with the supplied name!")
            Exit Sub
        End Try

        Dim cell As ExcelCell

        Try
            ' Umieszc tag:
            cell = xlWS.Cells(row, col)
            With cell
                .Value = My.Settings.p_OptionsScannerWbkTag
                .Style.Font.Color = Color.Red
                .Style.HorizontalAlignment = HorizontalAlignmentStyle.Center
                .Style.FillPattern.SetSolid(dgvPreview.ColumnHeadersDefaultCellStyle.BackColor)
                .SetBorders(MultipleBorders.Outside, Color.LightGray, LineStyle.Thin)
            End With

            ' Przekaż dgv do wstawienia
            With o
                .IsXls = IsXLS
                .ShowColumnHeaders = True
                ' Export starts on the tag's row, one column to the right, so origin B2 puts the
                ' grid at C2.
                .StartRowIx = row
                .StartColumnIx = col + 1
            End With
            PublishToExcelClass.AnyDgvToExcel(dgvPreview, xlWS, o)

            xlFile.Worksheets.ActiveWorksheet = xlWS
        Catch
            MsgBox("BrataVel could not build the template!")
            Exit Sub
        End Try

        Try
            xlFile.Save(tsslblFilePath.Text)

            ' Pauses half a second after saving before the follow-up steps.
            System.Threading.Thread.Sleep(500)
        Catch ex As Exception
            MsgBox(My.Resources.CreateInExcelMsgFileSaveProblem, _
                MsgBoxStyle.Exclamation, _
                My.Application.Info.Title)
            Exit Sub
        End Try

        ' Zapisanie zeskanowanego wbk/sheet

        If CheckBoxRegister.Checked Then
            ' Registers with the folder and file name captured at browse time and the sheet name
            ' trimmed above.
            xlSyncRegistration(xlFolder, xlFileName, tscbSheet.Text, True)
        End If

        ' Otwarcie akcji pliku
        If CheckBoxOpen.Checked Then
            ' Opens the saved workbook at this sheet; CheckBoxOpen can be checked only while
            ' CheckBoxClose is.
            CommonFunctions.OpenExcelProcess(tsslblFilePath.Text, tscbSheet.Text)
        End If

        If CheckBoxClose.Checked Then
            Me.Close()
        Else
            MsgBox("The template has been successfully created", _
                MsgBoxStyle.Exclamation, _
                My.Application.Info.Title)
        End If

    End Sub

    ''' <summary>
    ''' Adds a live-scan registration for the workbook sheet unless one with the same folder,
    ''' workbook and sheet exists; an existing row is left unchanged. The folder is compared without
    ''' leading or trailing backslashes, and the application data folder is stored as ...\ instead
    ''' of its full path.
    ''' </summary>
    Private Sub xlSyncRegistration(Folder As String, Wbk As String, Sheet As String, ForceSaveAndSync As Boolean)
        Folder = Folder.Trim("\"c)
        If Folder = IO.Path.GetFullPath(My.Settings.AppDbFolder.Trim("\"c)) Then Folder = "...\"
        ' Rows.Find searches the primary key, so the three values must follow the key's column
        ' order.
        Dim r As DataRow = ServiceMasterData.dtLiveScanModels.Rows.Find(New Object() {Folder, Wbk, Sheet})

        If r Is Nothing Then
            Dim newLiveScanWb As MainStorageDataSet.LiveScanModelsRow = ServiceMasterData.dtLiveScanModels.NewLiveScanModelsRow()
            ' A new row starts in use but not available, with zero counts and an undefined status.
            With newLiveScanWb
                .Folder = Folder
                .Workbook = Wbk
                .Worksheet = Sheet
                .InUse = True
                .DateModified = Date.Now
                .DateScanned = New DateTime(1900, 1, 1)
                .PeriodsCount = 0
                .EntriesCount = 0
                .HeadersCount = 0
                .Available = False
                .StatusCode = ServiceMasterData.EpmTrScanWbkStatCodeEnum.Undefined
                .StatusDescription = ""
            End With

            ServiceMasterData.dtLiveScanModels.Rows.Add(newLiveScanWb)
            ' Persists the table at once and sets ExecRqTrScanAll; Create always passes True.
            If ForceSaveAndSync Then
                ServiceMasterData.PersistChangesInLiveScanModels(True)
                ServiceGlobalVariables.ExecRqTrScanAll = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the account picks with the whole accounts table, checked first with Increment -1 so
    ''' the full table must fit: 40 accounts with 2 centres and 1 scenario need 80 rows.
    ''' </summary>
    Private Sub tsbtnAddAllAcct_Click(sender As Object, e As EventArgs) Handles tsbtnAddAllAcct.Click
        If Not PreviewDimension(PreviewDimensionEnum.Acct, -1) Then Exit Sub


        ' Clearing drops earlier picks, so the placeholder is re-added at index 0 before the real
        ' rows.
        arrayAcct.Clear()

        Dim objInfoBuf As New infoAcct
        objInfoBuf.AcctID = infoStrEmptyList
        objInfoBuf.AcctDescr1 = infoStrEmptyList
        arrayAcct.Add(objInfoBuf)

        For Each dtRow As MainStorageDataSet.AccountsRow In ServiceMasterData.dtAccounts.Rows
            objInfoBuf = New infoAcct
            With objInfoBuf
                ' Type is copied too, so every added account gets its transaction side.
                .AcctID = dtRow.AccountID
                .AcctDescr1 = dtRow.Description1
                .AcctDescr2 = dtRow.Description2
                .AcctType = dtRow.AccountType
            End With
            arrayAcct.Add(objInfoBuf)
        Next

        PopulatePreview()

        ColorBands(AccountID)
    End Sub

    ''' <summary>
    ''' Same replacement for cost centres, keeping ID and description.
    ''' </summary>
    Private Sub tsbtnAddAllCC_Click(sender As Object, e As EventArgs) Handles tsbtnAddAllCC.Click
        If Not PreviewDimension(PreviewDimensionEnum.CC, -1) Then Exit Sub

        arrayCC.Clear()

        Dim objInfoBuf As New infoCC
        objInfoBuf.CCID = infoStrEmptyList
        objInfoBuf.CCDescr = infoStrEmptyList
        arrayCC.Add(objInfoBuf)

        For Each dtRow As MainStorageDataSet.CostCentresRow In ServiceMasterData.dtCentres.Rows
            objInfoBuf = New infoCC
            With objInfoBuf
                .CCID = dtRow.CentreID
                .CCDescr = dtRow.Description
            End With
            arrayCC.Add(objInfoBuf)
        Next

        PopulatePreview()

        ColorBands(CostCentreID)
    End Sub

    ''' <summary>
    ''' Same replacement for scenarios; an all-scenarios tag picked earlier is dropped with the
    ''' rest.
    ''' </summary>
    Private Sub tsbtnAddAllScen_Click(sender As Object, e As EventArgs) Handles tsbtnAddAllScen.Click

        If Not PreviewDimension(PreviewDimensionEnum.Scen, -1) Then Exit Sub

        arrayScen.Clear()

        Dim objInfoBuf As New infoScen
        objInfoBuf.ScenID = infoStrEmptyList
        objInfoBuf.ScenDescr = infoStrEmptyList
        arrayScen.Add(objInfoBuf)

        For Each dtRow As MainStorageDataSet.ScenariosRow In ServiceMasterData.dtScenarios.Rows
            objInfoBuf = New infoScen
            With objInfoBuf
                .ScenID = dtRow.ScenarioID
                .ScenDescr = dtRow.Description
            End With
            arrayScen.Add(objInfoBuf)
        Next

        PopulatePreview()

        ColorBands(ScenarioID)
    End Sub

    ''' <summary>
    ''' Tooltips are set only while rows are built, so the toggle rebuilds the preview and re-bands
    ''' it.
    ''' </summary>
    Private Sub tsbtnCommAcct_CheckedChanged(sender As Object, e As EventArgs) Handles tsbtnCommAcct.CheckedChanged
        PopulatePreview()
        ColorBands(AccountID)
    End Sub

    Private Sub tsbtnCommCC_CheckedChanged(sender As Object, e As EventArgs) Handles tsbtnCommCC.CheckedChanged
        PopulatePreview()
        ColorBands(CostCentreID)
    End Sub

    Private Sub tsbtnCommScen_CheckedChanged(sender As Object, e As EventArgs) Handles tsbtnCommScen.CheckedChanged
        PopulatePreview()
        ColorBands(ScenarioID)
    End Sub

    ''' <summary>
    ''' Changes only the export options; the preview stays as it is.
    ''' </summary>
    Private Sub tsbtnGrid_CheckedChanged(sender As Object, e As EventArgs) Handles tsbtnGrid.CheckedChanged
        o.ShowTableGrid = tsbtnGrid.Checked
        o.ShowGridLines = Not tsbtnGrid.Checked
    End Sub

    ''' <summary>
    ''' Opening the workbook is offered only together with closing the form; unchecking Close also
    ''' unchecks Open.
    ''' </summary>
    Private Sub CheckBoxClose_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxClose.CheckedChanged
        If Not CheckBoxClose.Checked Then
            CheckBoxOpen.Checked = False
        End If
        CheckBoxOpen.Enabled = CheckBoxClose.Checked
    End Sub


    ''' <summary>
    ''' Returns the pick lists to the placeholder-only state Load starts from and empties the
    ''' preview; period columns stay.
    ''' </summary>
    Private Sub tsbtnClearRows_Click(sender As Object, e As EventArgs) Handles tsbtnClearRows.Click
        Dim objInfoAcct As New infoAcct
        Dim objInfoCC As New infoCC
        Dim objInfoScen As New infoScen

        arrayAcct.Clear()
        arrayCC.Clear()
        arrayScen.Clear()

        objInfoAcct.AcctID = infoStrEmptyList
        objInfoAcct.AcctDescr1 = infoStrEmptyList
        objInfoCC.CCID = infoStrEmptyList
        objInfoCC.CCDescr = infoStrEmptyList
        objInfoScen.ScenID = infoStrEmptyList
        objInfoScen.ScenDescr = infoStrEmptyList

        arrayAcct.Add(objInfoAcct)
        arrayCC.Add(objInfoCC)
        arrayScen.Add(objInfoScen)

        dgvPreview.Rows.Clear()
    End Sub


End Class
