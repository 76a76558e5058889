' Lets the user view and edit three master-data tables, accounts, cost centres and scenarios, each
' in its own grid on a tab. Load binds each grid to a table in ServiceMasterData through its own
' BindingSource and builds the account-type lookup column from a resource string. PrepareGrid then
' points the shared CurGridView, CurBinding and CurFilter fields at the selected tab's grid, so
' the search box, toolbar buttons and key handlers act on that tab alone. Row validation checks
' lengths and required fields against each table's schema, RowValidated writes the table back
' through ServiceMasterData, and closing the form writes all three again. Any edit sets
' EntriesNeeded, which is turned into ServiceGlobalVariables.ExecRqTrRecalcAll when the form
' closes.
Imports BizCtrlsLib.ToolStripCustomControls
Imports BizCtrlsLib
Imports System.Drawing.Drawing2D
Imports GemBox.Spreadsheet
Imports System.Data.SqlServerCe
Imports System.Text

Public Class BaseStructureForm

    ''' <summary>
    ''' Selection back colour for the current row while a cell is being edited or while the new-row
    ''' placeholder is current; CellFormatting applies it and clears it again.
    ''' </summary>
    Private EditSelColor As Color = Color.NavajoWhite
    ''' <summary>
    ''' Set by any cell edit, added row or deleted row; FormClosing turns it into ExecRqTrRecalcAll
    ''' = True once and clears it.
    ''' </summary>
    Private EntriesNeeded As Boolean = False
    Private StartTab As Integer

    ''' <summary>
    ''' Selecting a different tab raises the tab control's Deselected and Selected events, so the
    ''' old tab's search filter is cleared and PrepareGrid rebinds the shared fields to the new tab.
    ''' </summary>
    Public Sub SwitchTab(StartTabIndex As Integer)
        TabControl1.SelectTab(StartTabIndex)
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        tsTextBoxFindTag = tsTextBoxFind.Text
        ' Each info label's design-time text holds two messages separated by "|": index 0 is shown
        ' when that structure is not in use and index 1 when it is, so the original text is kept
        ' in Tag before Text is overwritten.
        LabelInfoAccounts.Tag = LabelInfoAccounts.Text
        LabelInfoCentres.Tag = LabelInfoCentres.Text
        LabelInfoScenarios.Tag = LabelInfoScenarios.Text
    End Sub

    Private Sub BaseStructureForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' All three tables are written back whichever tab is open, and before the recalculation flag
    ''' is raised, so the pending changes are stored before ExecRqTrRecalcAll is set.
    ''' </summary>
    Private Sub BaseStructureForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ServiceMasterData.UpdateAccounts()
        ServiceMasterData.UpdateCostCentres()
        ServiceMasterData.UpdateScenarios()
        If EntriesNeeded Then
            EntriesNeeded = False
            ServiceGlobalVariables.ExecRqTrRecalcAll = True
        End If
    End Sub

    ''' <summary>
    ''' Because the field is WithEvents, assigning a different grid to it moves every Handles
    ''' CurGridView handler onto that grid, so those handlers always follow the selected tab.
    ''' </summary>
    Private WithEvents CurGridView As DataGridView
    Private CurDT As DataTable
    Private CurBinding As BindingSource
    Private AcctTypeStr As String
    Private AcctType() As String
    ''' <summary>
    ''' Lookup table for the AccountType combo column: code in AcctTypeChr, display text in
    ''' AcctTypeTxt.
    ''' </summary>
    Dim dtAcctType As New DataTable
    Private col As DataGridViewComboBoxColumn
    ''' <summary>
    ''' Starts True so that TextChanged and CellFormatting do nothing until Load has set CurBinding
    ''' and CurFilter; Load clears it as its last step.
    ''' </summary>
    Private EventLock As Boolean = True
    ''' <summary>
    ''' Filter1 to Filter3 are RowFilter templates, one per tab, where {0} is replaced by the
    ''' escaped search text; CurFilter holds the one for the current tab.
    ''' </summary>
    Private Filter1 As String
    Private Filter2 As String
    Private Filter3 As String
    Private CurFilter As String
    Private AllowRowDel As Boolean = False
    Private WaitPanel As New WaitPanel
    ''' <summary>
    ''' Placeholder text of the search box captured at construction; search text equal to it is
    ''' treated as no search at all.
    ''' </summary>
    Private tsTextBoxFindTag As String
    Private mmRenderer As New BizControls.ToolStripBizRenderer
    ''' <summary>
    ''' One BindingSource per grid, so a filter set on one tab can be removed without affecting the
    ''' others.
    ''' </summary>
    Private binding1 As New BindingSource
    Private binding2 As New BindingSource
    Private binding3 As New BindingSource

    Private Sub BaseStructureForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        '
        'General init.
        '

        Dim MySettings As My.MySettings = My.MySettings.Default
        MySettings = Nothing

        '
        'Renderer colour init.
        '

        ToolStrip1.Renderer = mmRenderer
        ' Both gradient ends are white, so the toolbar is drawn as a flat white background.
        With mmRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With

        '
        'Account Type
        '

        With dtAcctType
            ' Reset drops any earlier columns, rows and constraints before the schema is rebuilt;
            ' the primary key on the code column makes a duplicate code in the resource string
            ' fail in Rows.Add with a ConstraintException.
            .Reset()
            .Columns.Add("AcctTypeChr", System.Type.GetType("System.String"))
            .Columns.Add("AcctTypeTxt", System.Type.GetType("System.String"))
            .PrimaryKey = New DataColumn() {.Columns("AcctTypeChr")}
        End With

        ' Entries are separated by "|" and each entry is "code,text"; for example "a,b|c,d" yields
        ' the rows (a, b) and (c, d).
        AcctTypeStr = My.Resources.StructureFormDictAcctType
        AcctType = AcctTypeStr.Split("|")

        For Each item As String In AcctType
            ' Only the first two comma parts are used, so "a,b,c" gives code a and text b; an
            ' entry with no comma fails at index 1.
            dtAcctType.Rows.Add(item.Split(",")(0), item.Split(",")(1))
        Next

        ' The AccountType column stores the code in the account row and shows the matching text;
        ' its Items are emptied before DataSource is set, so the choices come only from
        ' dtAcctType. A stored code missing from dtAcctType makes the grid raise DataError with an
        ' ArgumentException, which DataGridView1_DataError handles.
        col = DataGridView1.Columns("AccountType")
        col.ReadOnly = False
        MonoComboBoxCell.UseUnderMono(col)
        col.Items.Clear()
        col.DataSource = dtAcctType
        col.ValueMember = "AcctTypeChr"
        col.DisplayMember = "AcctTypeTxt"

        '
        'Grid binding.
        '

        binding1.DataSource = ServiceMasterData.dtAccounts

        With DataGridView1
            ' AutoGenerateColumns is turned off before DataSource is assigned, otherwise binding
            ' would add one column per table field next to the designer columns.
            .AutoGenerateColumns = False
        End With

        ' Column names come from the typed table, so the grid-to-field mapping follows the schema
        ' names rather than literals.
        AccountID.DataPropertyName = ServiceMasterData.dtAccounts.AccountIDColumn.ColumnName
        FSI.DataPropertyName = ServiceMasterData.dtAccounts.FSIColumn.ColumnName
        Description1.DataPropertyName = ServiceMasterData.dtAccounts.Description1Column.ColumnName
        Description2.DataPropertyName = ServiceMasterData.dtAccounts.Description2Column.ColumnName
        AccountType.DataPropertyName = ServiceMasterData.dtAccounts.AccountTypeColumn.ColumnName
        AccountStatusCode.DataPropertyName = ServiceMasterData.dtAccounts.StatusCodeColumn.ColumnName
        AccountStatusDescription.DataPropertyName = ServiceMasterData.dtAccounts.StatusDescriptionColumn.ColumnName
        DataGridView1.DataSource = binding1
        ' The status description column stays hidden; DataError fills it with a reset message and
        ' RowValidated clears it again.
        AccountStatusDescription.Visible = False

        binding2.DataSource = ServiceMasterData.dtCentres

        With DataGridView2
            .AutoGenerateColumns = False
        End With

        CentreID.DataPropertyName = ServiceMasterData.dtCentres.CentreIDColumn.ColumnName
        CentreParentID.DataPropertyName = ServiceMasterData.dtCentres.ParentIDColumn.ColumnName
        CentreDescription.DataPropertyName = ServiceMasterData.dtCentres.DescriptionColumn.ColumnName
        Manager.DataPropertyName = ServiceMasterData.dtCentres.ManagerColumn.ColumnName
        BusinessUnit.DataPropertyName = ServiceMasterData.dtCentres.BusinessUnitColumn.ColumnName
        CentreStatusCode.DataPropertyName = ServiceMasterData.dtCentres.StatusCodeColumn.ColumnName
        CentreStatusDescription.DataPropertyName = ServiceMasterData.dtCentres.StatusDescriptionColumn.ColumnName
        DataGridView2.DataSource = binding2
        CentreStatusDescription.Visible = False

        binding3.DataSource = ServiceMasterData.dtScenarios

        With DataGridView3
            .AutoGenerateColumns = False
        End With

        ScenarioID.DataPropertyName = ServiceMasterData.dtScenarios.ScenarioIDColumn.ColumnName
        ScenarioDescription.DataPropertyName = ServiceMasterData.dtScenarios.DescriptionColumn.ColumnName
        ScenarioStatusCode.DataPropertyName = ServiceMasterData.dtScenarios.StatusCodeColumn.ColumnName
        ScenarioStatusDescription.DataPropertyName = ServiceMasterData.dtScenarios.StatusDescriptionColumn.ColumnName
        DataGridView3.DataSource = binding3
        ScenarioStatusDescription.Visible = False

        ' For example, typing 10 on the Accounts tab gives "(AccountID like '%10%') Or (FSI like
        ' '%10%') Or (Description1 like '%10%') Or (Description2 like '%10%')", a match anywhere
        ' in any of those fields.
        Filter1 = "(AccountID like '%{0}%') Or (FSI like '%{0}%') Or (Description1 like '%{0}%') Or (Description2 like '%{0}%')"
        Filter2 = "(CentreID like '%{0}%') Or (ParentID like '%{0}%') Or (Description like '%{0}%') Or (Manager like '%{0}%') Or (BusinessUnit like '%{0}%')"
        Filter3 = "(ScenarioID like '%{0}%') Or (Description like '%{0}%')"

        '
        'Info label init.
        '

        tsbtnUseModule.Tag = tsbtnUseModule.Text

        ' Index 1 of the stored "|" pair is shown when the structure is in use, index 0 when it is
        ' not; tsbtnUseModule_CheckedChanged repeats this choice after each toggle.
        If My.MySettings.Default.p_UseStructureAccounts Then
            LabelInfoAccounts.Text = LabelInfoAccounts.Tag.ToString().Split("|")(1)
        Else
            LabelInfoAccounts.Text = LabelInfoAccounts.Tag.ToString().Split("|")(0)
        End If
        ToolTip1.SetToolTip(LabelInfoAccounts, LabelInfoAccounts.Text)
        ToolTip1.SetToolTip(LabelInfoIconAccounts, LabelInfoAccounts.Text)

        If My.MySettings.Default.p_UseStructureCostCentres Then
            LabelInfoCentres.Text = LabelInfoCentres.Tag.ToString().Split("|")(1)
        Else
            LabelInfoCentres.Text = LabelInfoCentres.Tag.ToString().Split("|")(0)
        End If
        ToolTip1.SetToolTip(LabelInfoCentres, LabelInfoCentres.Text)
        ToolTip1.SetToolTip(LabelInfoIconCentres, LabelInfoCentres.Text)

        If My.MySettings.Default.p_UseStructureScenarios Then
            LabelInfoScenarios.Text = LabelInfoScenarios.Tag.ToString().Split("|")(1)
        Else
            LabelInfoScenarios.Text = LabelInfoScenarios.Tag.ToString().Split("|")(0)
        End If
        ToolTip1.SetToolTip(LabelInfoScenarios, LabelInfoScenarios.Text)
        ToolTip1.SetToolTip(LabelInfoIconScenarios, LabelInfoScenarios.Text)


        ' The Selected event does not fire for the tab already open at load, so the first grid is
        ' prepared here; this runs after tsbtnUseModule.Tag is filled, which
        ' UseModuleButtonStateUpdate splits.
        PrepareGrid(TabControl1.SelectedIndex)

        EventLock = False
    End Sub

#Region "     Button Clear"
    ''' <summary>
    ''' Restoring the placeholder makes TextChanged skip filtering, so RemoveFilter is what brings
    ''' back every row.
    ''' </summary>
    Private Sub tsbtnClear_Click(sender As Object, e As EventArgs) Handles tsbtnClear.Click
        tsTextBoxFind.Text = tsTextBoxFindTag
        CurBinding.RemoveFilter()
    End Sub
#End Region

    ''' <summary>
    ''' Emptying the box raises TextChanged with "", which sets a filter of like '%%' on each
    ''' searched column.
    ''' </summary>
    Private Sub tsTextBoxFind_Enter(sender As Object, e As EventArgs) Handles tsTextBoxFind.Enter
        tsTextBoxFind.Text = ""
    End Sub

    ''' <summary>
    ''' Putting the placeholder back raises TextChanged, which ignores it, so the filter set for the
    ''' last typed text stays in place.
    ''' </summary>
    Private Sub tsTextBoxFind_Leave(sender As Object, e As EventArgs) Handles tsTextBoxFind.Leave
        If tsTextBoxFind.Text = "" Then
            tsTextBoxFind.Text = tsTextBoxFindTag
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so the grid narrows as the user types.
    ''' </summary>
    Private Sub tsTextBoxFind_TextChanged(sender As Object, e As EventArgs) Handles tsTextBoxFind.TextChanged
        If EventLock Then
            Exit Sub
        End If
        ' The placeholder is skipped so that restoring it never filters by the placeholder's own
        ' words.
        If tsTextBoxFind.Text <> tsTextBoxFindTag Then
            CurBinding.Filter = String.Format(CurFilter, EscapeFilterValue(tsTextBoxFind.Text))
        End If
    End Sub

    ''' <summary>
    ''' Makes user text usable inside the quoted LIKE patterns: a single quote is doubled so it
    ''' cannot end the literal, and [, ], * and % are wrapped in brackets so they match themselves
    ''' instead of acting as wildcards. For example O'Neil becomes O''Neil and 50% becomes 50[%].
    ''' </summary>
    Private Function EscapeFilterValue(value As String) As String
        Dim sb As New StringBuilder
        For Each ch As Char In value
            Select Case ch
                Case "'"c
                    sb.Append("''")
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Deselected fires before Selected, so CurGridView and CurBinding still point at the tab being
    ''' left; its search text and filter are reset and any edit on its new row is dropped.
    ''' </summary>
    Private Sub TabControl1_Deselected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Deselected
        If Not CurGridView Is Nothing Then
            tsTextBoxFind.Text = tsTextBoxFindTag
            CurBinding.RemoveFilter()
            With CurGridView
                If .NewRowIndex >= 0 Then .CancelEdit()
            End With
        End If
    End Sub

    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControl1.Selected
        PrepareGrid(e.TabPageIndex)
    End Sub

    ''' <summary>
    ''' Only indices 0 to 2 pick a grid; any other value keeps the grid chosen by the previous call.
    ''' </summary>
    Private Sub PrepareGrid(Ix As Byte)
        ' Both buttons start enabled; only the Accounts tab ties them, and the grid's read-only
        ' state, to its use setting, so the Centres and Scenarios grids stay editable whatever the
        ' toggle shows.
        tsbtnNew.Enabled = True
        tsbtnDelete.Enabled = True
        Select Case Ix
            Case 0 'Accounts
                CurGridView = DataGridView1
                CurDT = ServiceMasterData.dtAccounts
                CurBinding = binding1
                CurFilter = Filter1
                ' Setting Checked from the stored value may raise CheckedChanged, but the setting
                ' and the button then agree, so that handler only refreshes the button's look.
                tsbtnUseModule.Checked = My.MySettings.Default.p_UseStructureAccounts
                tsbtnNew.Enabled = My.MySettings.Default.p_UseStructureAccounts
                tsbtnDelete.Enabled = My.MySettings.Default.p_UseStructureAccounts
                DataGridView1.ReadOnly = Not My.MySettings.Default.p_UseStructureAccounts
            Case 1 'Cost Centres
                CurGridView = DataGridView2
                CurDT = ServiceMasterData.dtCentres
                CurBinding = binding2
                CurFilter = Filter2
                tsbtnUseModule.Checked = My.MySettings.Default.p_UseStructureCostCentres
            Case 2 'Scenarios
                CurGridView = DataGridView3
                CurDT = ServiceMasterData.dtScenarios
                CurBinding = binding3
                CurFilter = Filter3
                tsbtnUseModule.Checked = My.MySettings.Default.p_UseStructureScenarios
        End Select

        ' Keeps the new-row placeholder in the grid, which tsbtnNew_Click, DeleteRecord and
        ' SelectionChanged locate through NewRowIndex.
        CurGridView.AllowUserToAddRows = True

        ' The toggle's text and colour depend on the Checked value just set for this tab.
        UseModuleButtonStateUpdate()
    End Sub

    Private Sub tsbtnNew_Click(sender As Object, e As EventArgs) Handles tsbtnNew.Click
        Try 'if the user is fast in moving the mouse clicking on New may result in an exception.
            ' NewRowIndex 0 means the table has no rows and the placeholder is the only row;
            ' either way the first cell of the placeholder becomes current and opens for editing.
            If CurGridView.NewRowIndex = 0 Then
                CurGridView.CurrentCell = CurGridView(0, 0)
                CurGridView.CurrentCell.Selected = True
                CurGridView.BeginEdit(True)
            Else
                CurGridView.CurrentCell = CurGridView(0, CurGridView.NewRowIndex)
                CurGridView.CurrentCell.Selected = True
                CurGridView.BeginEdit(True)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Any finished cell edit marks the data as changed for the recalculation flag raised on close.
    ''' </summary>
    Private Sub CurGridView_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles CurGridView.CellEndEdit
        EntriesNeeded = True
    End Sub

    Private Sub CurGridView_UserAddedRow(sender As Object, e As DataGridViewRowEventArgs) Handles CurGridView.UserAddedRow
        EntriesNeeded = True
    End Sub

    ''' <summary>
    ''' Uses the same path as the Delete key, so the same checks and confirmation apply.
    ''' </summary>
    Private Sub tsbtnDelete_Click(sender As Object, e As EventArgs) Handles tsbtnDelete.Click
        CurGridView.Focus()
        DeleteRecord()
    End Sub

    Private Sub CurGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles CurGridView.KeyDown
        With CurGridView
            Select Case e.KeyCode
                Case Keys.Delete
                    DeleteRecord()
                Case Keys.Escape
                    ' Only when the placeholder is not the first row, i.e. the table already has
                    ' rows, does Escape cancel the pending edit here.
                    If .NewRowIndex > 0 Then .CancelEdit()
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Deletes the selected data rows after confirmation. It does nothing when there is no current
    ''' row, when the current row is the placeholder, or when the current row has uncommitted edits.
    ''' </summary>
    Private Sub DeleteRecord()

        With CurGridView
            If .CurrentRow Is Nothing Then
                Exit Sub
            End If
            If .CurrentRow.Index = .NewRowIndex Or .IsCurrentRowDirty Then
                Exit Sub
            End If

            ' The placeholder is deselected and the pending edit cancelled first, so neither is
            ' counted among SelectedRows.
            If .Rows(.NewRowIndex).Selected Then .Rows(.NewRowIndex).Selected = False
            .CancelEdit()

            ' Index of the last selected row in SelectedRows; -1 when nothing is selected, in
            ' which case no prompt is shown.
            Dim SelRowCount As Integer = CurGridView.SelectedRows.Count - 1

            If SelRowCount > -1 Then
                ' The second button, Cancel, is the default, so pressing Enter does not delete.
                Dim Ans As MsgBoxResult = MsgBox(My.Resources.StructureFormMsgDeleteRows,
                                                 MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical,
                                                 My.Application.Info.Title)

                If Ans = MsgBoxResult.Ok Then
                    Dim inx As Integer
                    ' Runs from the last selected entry to the first and reads each row index
                    ' afresh, so indices shifted by earlier removals are still correct; with rows
                    ' 2, 5 and 7 selected SelRowCount is 2 and i runs 2, 1, 0.
                    For i As Integer = SelRowCount To 0 Step -1
                        inx = CurGridView.SelectedRows(i).Index
                        ' Grid row index equals BindingSource position because the grid is bound
                        ' straight to it, filtered view included; the placeholder and any index
                        ' beyond the bound rows are skipped.
                        If inx < CurGridView.NewRowIndex And inx < CurBinding.Count Then
                            CurBinding.RemoveAt(inx)
                            EntriesNeeded = True
                        End If
                    Next
                    ' Commits the removals on the BindingSource after the loop.
                    CurBinding.EndEdit()
                End If
            End If
        End With

    End Sub

    Private Sub CurGridView_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles CurGridView.UserDeletingRow
        MsgBox("")
    End Sub

    ''' <summary>
    ''' Rows deleted by the grid itself also mark the data as changed.
    ''' </summary>
    Private Sub CurGridView_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles CurGridView.UserDeletedRow
        EntriesNeeded = True
    End Sub

    '
    'Tab error check block.
    '

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' Each handler acts only while its own tab is open; errors from a grid on a hidden tab
        ' keep the event's default settings.
        If TabControl1.SelectedTab.Name <> "TabPageAccounts" Then
            Exit Sub
        End If

        ' Every error is cancelled and not thrown by default, so exception types not matched below
        ' pass without a message.
        e.Cancel = True
        e.ThrowException = False
        ' A value the AccountType combo cannot find in dtAcctType is cleared and the row is marked
        ' with status 3 and a reset message; DataGridView1_RowValidated later sets status 3 back
        ' to 0.
        If TypeOf e.Exception Is ArgumentException And e.ColumnIndex = DataGridView1.Columns("AccountType").Index Then
            DataGridView1("AccountType", e.RowIndex).Value = ""
            DataGridView1("AccountStatusCode", e.RowIndex).Value = 3
            DataGridView1("AccountStatusDescription", e.RowIndex).Value = "Account Type reset to default value."
            e.ThrowException = False
            e.Cancel = True
        ElseIf TypeOf e.Exception Is ConstraintException Then
            e.Cancel = True
            e.ThrowException = False
            MsgBox(My.Resources.StructureFormMsgAlreadyExists,
                   MsgBoxStyle.Exclamation,
                   My.Application.Info.Title)
            DataGridView1.CurrentCell = DataGridView1("AccountID", e.RowIndex)
            DataGridView1.BeginEdit(True)
        ElseIf TypeOf e.Exception Is ArgumentException And Not e.ColumnIndex = DataGridView1.Columns("AccountType").Index Then
            e.Cancel = True
            e.ThrowException = False
            MsgBox(My.Resources.StructureFormMsgFieldTooLong,
                   MsgBoxStyle.Exclamation,
                   My.Application.Info.Title)
            DataGridView1.CurrentCell = DataGridView1(e.ColumnIndex, e.RowIndex)
            DataGridView1.BeginEdit(True)
        End If

    End Sub

    ''' <summary>
    ''' Same handling as the accounts grid without the account-type case: constraint failures return
    ''' to CentreID and other argument errors to the failing cell.
    ''' </summary>
    Private Sub DataGridView2_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        If TabControl1.SelectedTab.Name <> "TabPageCentres" Then
            Exit Sub
        End If

        e.Cancel = True
        e.ThrowException = False
        If TypeOf e.Exception Is ConstraintException Then
            e.Cancel = True
            e.ThrowException = False
            MsgBox(My.Resources.StructureFormMsgAlreadyExists,
                   MsgBoxStyle.Exclamation,
                   My.Application.Info.Title)
            DataGridView2.CurrentCell = DataGridView2("CentreID", e.RowIndex)
            DataGridView2.BeginEdit(True)
        ElseIf TypeOf e.Exception Is ArgumentException Then
            e.Cancel = True
            e.ThrowException = False
            MsgBox(My.Resources.StructureFormMsgFieldTooLong,
                   MsgBoxStyle.Exclamation,
                   My.Application.Info.Title)
            DataGridView2.CurrentCell = DataGridView2(e.ColumnIndex, e.RowIndex)
            DataGridView2.BeginEdit(True)
        End If

    End Sub

    ''' <summary>
    ''' Same handling as the cost-centre grid, returning to ScenarioID on a constraint failure.
    ''' </summary>
    Private Sub DataGridView3_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView3.DataError
        If TabControl1.SelectedTab.Name <> "TabPageScenarios" Then
            Exit Sub
        End If

        e.Cancel = True
        e.ThrowException = False
        If TypeOf e.Exception Is ConstraintException Then
            e.Cancel = True
            e.ThrowException = False
            MsgBox(My.Resources.StructureFormMsgAlreadyExists,
                   MsgBoxStyle.Exclamation,
                   My.Application.Info.Title)
            DataGridView3.CurrentCell = DataGridView3("ScenarioID", e.RowIndex)
            DataGridView3.BeginEdit(True)

        ElseIf TypeOf e.Exception Is ArgumentException Then
            e.Cancel = True
            e.ThrowException = False
            MsgBox(My.Resources.StructureFormMsgFieldTooLong,
                   MsgBoxStyle.Exclamation,
                   My.Application.Info.Title)
            DataGridView3.CurrentCell = DataGridView3(e.ColumnIndex, e.RowIndex)
            DataGridView3.BeginEdit(True)
        End If

    End Sub

    Private Sub DataGridView1_RowValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowValidated
        ' Status 3, set by DataError after an account-type reset, is returned to 0 with an empty
        ' description once the row has passed validation.
        If DataGridView1("AccountStatusCode", e.RowIndex).Value = 3 Then
            DataGridView1("AccountStatusCode", e.RowIndex).Value = 0
            DataGridView1("AccountStatusDescription", e.RowIndex).Value = ""
        End If
        ' RowValidated fires each time the user leaves a row, so accounts are written back after
        ' every row change, not only on close.
        ServiceMasterData.UpdateAccounts()
    End Sub

    Private Sub DataGridView2_RowValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.RowValidated
        ServiceMasterData.UpdateCostCentres()
    End Sub

    Private Sub DataGridView3_RowValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.RowValidated
        ServiceMasterData.UpdateScenarios()
    End Sub

    ''' <summary>
    ''' Checks a changed account row before the user may leave it; setting e.Cancel keeps the user
    ''' on the row at the failing cell. Nothing is checked on another tab, on a read-only grid or on
    ''' an unchanged row.
    ''' </summary>
    Private Sub DataGridView1_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.RowValidating
        If TabControl1.SelectedTab.Name <> "TabPageAccounts" Then
            Exit Sub
        End If

        If DataGridView1.ReadOnly Then
            Exit Sub
        End If

        If Not CurGridView.IsCurrentRowDirty Then
            Exit Sub
        End If

        Dim ColName As String
        Dim MaxLen As Integer
        Dim Curcol As Integer
        Dim Curval As String

        Try
            e.Cancel = False
            For Curcol = 0 To DataGridView1.Columns.Count - 1
                ColName = DataGridView1.Columns(Curcol).Name
                ' A DBNull value turns into an empty string here, so null fields count as empty in
                ' the checks below.
                Curval = DataGridView1(Curcol, e.RowIndex).Value.ToString()
                ' The limit comes from the bound table column; a DataColumn reports -1 when no
                ' limit is set, which the MaxLen > 0 test skips, so with MaxLen 10 a 12-character
                ' value is rejected.
                MaxLen = ServiceMasterData.dtAccounts.Columns(DataGridView1.Columns(Curcol).DataPropertyName).MaxLength
                If Len(Curval) > MaxLen And MaxLen > 0 Then
                    MsgBox(My.Resources.StructureFormMsgFieldTooLong,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
                ' An empty value is refused where the table column disallows nulls, and
                ' AccountType is always required even if its column allows nulls.
                If Len(Curval) = 0 And (Not ServiceMasterData.dtAccounts.Columns(DataGridView1.Columns(Curcol).DataPropertyName).AllowDBNull Or ColName = "AccountType") Then
                    MsgBox(My.Resources.StructureFormMsgFieldObligatory,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
                ' Fields whose column limit is exactly 16 may not contain spaces, e.g. "AB 12" is
                ' rejected.
                If MaxLen = 16 And Curval.Contains(" ") Then
                    MsgBox(My.Resources.StructureFormMsgInvalidChars,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
            Next
            If e.Cancel Then
                ' After Exit For, Curcol still holds the failing column, so the cursor lands on
                ' the cell that needs correcting.
                DataGridView1.CurrentCell = DataGridView1(Curcol, e.RowIndex)
                DataGridView1.BeginEdit(True)
                DataGridView1.Focus()
            End If
        Catch
            e.Cancel = False        'temporary hack
        End Try

    End Sub

    ''' <summary>
    ''' Same checks as the accounts grid against the centres table, without the read-only guard and
    ''' with no column that is always required.
    ''' </summary>
    Private Sub DataGridView2_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView2.RowValidating
        If TabControl1.SelectedTab.Name <> "TabPageCentres" Then
            Exit Sub
        End If

        If Not CurGridView.IsCurrentRowDirty Then
            Exit Sub
        End If

        Dim ColName As String
        Dim MaxLen As Integer
        Dim Curcol As Integer
        Dim Curval As String

        Try
            e.Cancel = False
            For Curcol = 0 To DataGridView2.Columns.Count - 1
                ColName = DataGridView2.Columns(Curcol).Name
                Curval = DataGridView2(Curcol, e.RowIndex).Value.ToString()
                MaxLen = ServiceMasterData.dtCentres.Columns(DataGridView2.Columns(Curcol).DataPropertyName).MaxLength
                If Len(Curval) > MaxLen And MaxLen > 0 Then
                    MsgBox(My.Resources.StructureFormMsgFieldTooLong,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
                If Len(Curval) = 0 And Not ServiceMasterData.dtCentres.Columns(DataGridView2.Columns(Curcol).DataPropertyName).AllowDBNull Then
                    MsgBox(My.Resources.StructureFormMsgFieldObligatory,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
                If MaxLen = 16 And Curval.Contains(" ") Then
                    MsgBox(My.Resources.StructureFormMsgInvalidChars,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
            Next
            If e.Cancel Then
                DataGridView2.CurrentCell = DataGridView2(Curcol, e.RowIndex)
                DataGridView2.BeginEdit(True)
                DataGridView2.Focus()
            End If
        Catch
            e.Cancel = False        'temporary hack
        End Try

    End Sub

    ''' <summary>
    ''' Same checks against the scenarios table as for cost centres.
    ''' </summary>
    Private Sub DataGridView3_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView3.RowValidating
        If TabControl1.SelectedTab.Name <> "TabPageScenarios" Then
            Exit Sub
        End If

        If Not CurGridView.IsCurrentRowDirty Then
            Exit Sub
        End If

        Dim ColName As String
        Dim MaxLen As Integer
        Dim Curcol As Integer
        Dim Curval As String

        Try
            e.Cancel = False
            For Curcol = 0 To DataGridView3.Columns.Count - 1
                ColName = DataGridView3.Columns(Curcol).Name
                Curval = DataGridView3(Curcol, e.RowIndex).Value.ToString()
                MaxLen = ServiceMasterData.dtScenarios.Columns(DataGridView3.Columns(Curcol).DataPropertyName).MaxLength
                If Len(Curval) > MaxLen And MaxLen > 0 Then
                    MsgBox(My.Resources.StructureFormMsgFieldTooLong,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
                If Len(Curval) = 0 And Not ServiceMasterData.dtScenarios.Columns(DataGridView3.Columns(Curcol).DataPropertyName).AllowDBNull Then
                    MsgBox(My.Resources.StructureFormMsgFieldObligatory,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
                If MaxLen = 16 And Curval.Contains(" ") Then
                    MsgBox(My.Resources.StructureFormMsgInvalidChars,
                           MsgBoxStyle.Exclamation,
                           My.Application.Info.Title)
                    e.Cancel = True
                    Exit For
                End If
            Next
            If e.Cancel Then
                DataGridView3.CurrentCell = DataGridView3(Curcol, e.RowIndex)
                DataGridView3.BeginEdit(True)
                DataGridView3.Focus()
            End If
        Catch
            e.Cancel = False        'temporary hack
        End Try

    End Sub

    ''' <summary>
    ''' Runs both for user clicks and when PrepareGrid sets Checked; the appearance is refreshed in
    ''' either case, but the settings change only when the button and the stored value differ.
    ''' </summary>
    Private Sub tsbtnUseModule_CheckedChanged(sender As Object, e As EventArgs) Handles tsbtnUseModule.CheckedChanged
        UseModuleButtonStateUpdate()

        Select Case TabControl1.SelectedTab.Name
            Case TabPageAccounts.Name
                ' "setting = Not Checked" is True exactly when they differ, i.e. after a user
                ' click rather than after PrepareGrid's assignment.
                If My.MySettings.Default.p_UseStructureAccounts = Not tsbtnUseModule.Checked Then
                    My.MySettings.Default.p_UseStructureAccounts = tsbtnUseModule.Checked
                    tsbtnNew.Enabled = My.MySettings.Default.p_UseStructureAccounts
                    tsbtnDelete.Enabled = My.MySettings.Default.p_UseStructureAccounts
                    ' Turning accounts off also makes the grid read-only and disables New and
                    ' Delete, matching what PrepareGrid applies on tab entry.
                    DataGridView1.ReadOnly = Not tsbtnUseModule.Checked
                    If Not tsbtnUseModule.Checked Then
                        ' When accounts are turned off,
                        ' AccountsGenerator.PopulateSimplifiedAccounts runs while WaitPanel covers
                        ' the form.
                        WaitPanel.TurnOn(Me)
                        Dim accgen As New AccountsGenerator
                        accgen.PopulateSimplifiedAccounts()
                        accgen = Nothing
                        WaitPanel.TurnOff()
                    End If
                    Refresh()
                    ' Every change of a use setting, on any tab, asks for a full recalculation
                    ' through ExecRqTrRecalcAll.
                    ServiceGlobalVariables.ExecRqTrRecalcAll = True
                    If My.MySettings.Default.p_UseStructureAccounts Then
                        LabelInfoAccounts.Text = LabelInfoAccounts.Tag.ToString().Split("|")(1)
                    Else
                        LabelInfoAccounts.Text = LabelInfoAccounts.Tag.ToString().Split("|")(0)
                    End If
                    ToolTip1.SetToolTip(LabelInfoAccounts, LabelInfoAccounts.Text)
                    ToolTip1.SetToolTip(LabelInfoIconAccounts, LabelInfoAccounts.Text)
                End If

            Case TabPageCentres.Name
                If My.MySettings.Default.p_UseStructureCostCentres = Not tsbtnUseModule.Checked Then
                    My.MySettings.Default.p_UseStructureCostCentres = tsbtnUseModule.Checked
                    ServiceGlobalVariables.ExecRqTrRecalcAll = True
                    If My.MySettings.Default.p_UseStructureCostCentres Then
                        LabelInfoCentres.Text = LabelInfoCentres.Tag.ToString().Split("|")(1)
                    Else
                        LabelInfoCentres.Text = LabelInfoCentres.Tag.ToString().Split("|")(0)
                    End If
                    ToolTip1.SetToolTip(LabelInfoCentres, LabelInfoCentres.Text)
                    ToolTip1.SetToolTip(LabelInfoIconCentres, LabelInfoCentres.Text)
                End If

            Case TabPageScenarios.Name
                If My.MySettings.Default.p_UseStructureScenarios = Not tsbtnUseModule.Checked Then
                    My.MySettings.Default.p_UseStructureScenarios = tsbtnUseModule.Checked
                    ServiceGlobalVariables.ExecRqTrRecalcAll = True
                    If My.MySettings.Default.p_UseStructureScenarios Then
                        LabelInfoScenarios.Text = LabelInfoScenarios.Tag.ToString().Split("|")(1)
                    Else
                        LabelInfoScenarios.Text = LabelInfoScenarios.Tag.ToString().Split("|")(0)
                    End If
                    ToolTip1.SetToolTip(LabelInfoScenarios, LabelInfoScenarios.Text)
                    ToolTip1.SetToolTip(LabelInfoIconScenarios, LabelInfoScenarios.Text)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The button's Tag holds two captions split by "|": index 0 when checked and index 1 when not,
    ''' the opposite order to the info labels. Nothing restores the default fore colour, gray marks
    ''' the off state.
    ''' </summary>
    Private Sub UseModuleButtonStateUpdate()
        If tsbtnUseModule.Checked Then
            tsbtnUseModule.Text = tsbtnUseModule.Tag.ToString().Split("|")(0)
            tsbtnUseModule.ForeColor = Nothing
        Else
            tsbtnUseModule.Text = tsbtnUseModule.Tag.ToString().Split("|")(1)
            tsbtnUseModule.ForeColor = Drawing.Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Only the formatted cells of the current row change its colour: EditSelColor while a cell is
    ''' in edit mode or the row is the placeholder, otherwise the grid's default selection colour.
    ''' </summary>
    Private Sub CurGridView_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles CurGridView.CellFormatting
        If EventLock Then
            Exit Sub
        End If

        With CurGridView
            If .CurrentRow Is Nothing Then
                Exit Sub
            End If

            If e.RowIndex = .CurrentRow.Index Then
                If .IsCurrentCellInEditMode Or e.RowIndex = .NewRowIndex Then
                    .CurrentRow.DefaultCellStyle.SelectionBackColor = EditSelColor
                Else
                    .CurrentRow.DefaultCellStyle.SelectionBackColor = Nothing
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the placeholder out of any selection of data rows: if it becomes current, other rows
    ''' are deselected and editing starts; otherwise the placeholder itself is deselected, so
    ''' DeleteRecord sees only data rows.
    ''' </summary>
    Private Sub CurGridView_SelectionChanged(sender As Object, e As EventArgs) Handles CurGridView.SelectionChanged
        With CurGridView
            If CurGridView.CurrentRow Is Nothing Then
                Exit Sub
            End If

            If CurGridView.CurrentRow.Index = CurGridView.NewRowIndex Then
                For Each row As DataGridViewRow In CurGridView.SelectedRows
                    If Not row.Index = CurGridView.NewRowIndex Then
                        row.Selected = False
                    End If
                Next
                CurGridView.BeginEdit(True)
            Else
                CurGridView.Rows(CurGridView.NewRowIndex).Selected = False
            End If
        End With
    End Sub

    Private Sub tsbtnDeleteAll_Click(sender As Object, e As EventArgs)
        With CurGridView
            If .IsCurrentRowDirty Then
                Exit Sub
            End If

            If .Rows(CurGridView.NewRowIndex).Selected Then .Rows(CurGridView.NewRowIndex).Selected = False
            .CancelEdit()
            For Each row As DataGridViewRow In .Rows
                If Not row.Index = .NewRowIndex And row.Visible Then
                    row.Selected = True
                End If
            Next
            DeleteRecord()

        End With

    End Sub

    ''' <summary>
    ''' The current tab's grid is exported through PublishAnyTableToExcel, with the tab caption
    ''' passed for both text arguments.
    ''' </summary>
    Private Sub tsbtnPublishToExcel_Click(sender As Object, e As EventArgs) Handles tsbtnPublishToExcel.Click
        PublishAnyTableToExcel.PublishToExcel(TabControl1.SelectedTab.Text, CurGridView, TabControl1.SelectedTab.Text)
    End Sub

    Private Sub tsbtnImportFromExcel_Click(sender As Object, e As EventArgs) Handles tsbtnImportFromExcel.Click
        ' Tab index maps to the table name given to the wizard in the same order PrepareGrid uses:
        ' 0 Accounts, 1 Centres, 2 Scenarios.
        Select Case TabControl1.SelectedIndex
            Case 0
                ImportFromExcelWizard.ShowDialog("Accounts")
            Case 1
                ImportFromExcelWizard.ShowDialog("Centres")
            Case 2
                ImportFromExcelWizard.ShowDialog("Scenarios")
        End Select
    End Sub

End Class
