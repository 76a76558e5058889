Imports BizControls

Public Class VersionsForm

    Private Const ShowHiddenCols As Boolean = False
    ''' <summary>
    ''' This stays True until Load finishes, so TextChanged raised during setup is ignored.
    ''' </summary>
    Private EventLock As Boolean = True 'flag to disable certain events
    Public NewPlanID, NewPlanDescr As String
    Private binding1 As New BindingSource
    Private SearchFilter, SortedColName As String
    Private mmRenderer As New ToolStripBizRenderer
    Private tsTextBoxFindTag As String

    Private Sub LibraryForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'set renderers an colour schemes
        With My.Settings
        End With
        Me.ToolStrip1.Renderer = mmRenderer
        With mmRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With
        ' The designer text acts as a placeholder. It is kept to restore the box and to tell it
        ' apart from a real search.
        Me.tsTextBoxFindTag = Me.tsTextBoxFind.Text

        'prepare the datagridview style
        With Me.binding1
            .DataSource = dtLibraryPlans
        End With
        With Me.DataGridView1
            ' Only the designer columns are shown. Each one gets its data through the
            ' DataPropertyName set below.
            .AutoGenerateColumns = False
        End With

        'bind grid
        With dtLibraryPlans
            Me.PlanID.DataPropertyName = .PlanIDColumn.ColumnName
            Me.PlanName.DataPropertyName = .PlanNameColumn.ColumnName
            Me.TimeSaved.DataPropertyName = .TimeSavedColumn.ColumnName
            Me.FinYrStart.DataPropertyName = .FinYrStartColumn.ColumnName
            Me.FinYrEnd.DataPropertyName = .FinYrEndColumn.ColumnName
            Me.PlanStartPerDec.DataPropertyName = .PlanStartPerDecColumn.ColumnName
            Me.PeriodType.DataPropertyName = .PeriodTypeColumn.ColumnName
            ' Grid column names differ from table column names here: PeriodMQEnd maps to
            ' PeriodEnd, UnitMultiple to Multiplier and UnitCurrency to Currency.
            Me.PeriodMQEnd.DataPropertyName = .PeriodEndColumn.ColumnName
            Me.UnitMultiple.DataPropertyName = .MultiplierColumn.ColumnName
            Me.UnitCurrency.DataPropertyName = .CurrencyColumn.ColumnName
            Me.UseCentresYN.DataPropertyName = .UseCentresYNColumn.ColumnName
            Me.UseScenariosYN.DataPropertyName = .UseScenariosYNColumn.ColumnName
            Me.UseProjectsYN.DataPropertyName = .UseProjectsYNColumn.ColumnName
            Me.EntityID.DataPropertyName = .EntityIDColumn.ColumnName
        End With
        Me.DataGridView1.DataSource = Me.binding1

        'hide some columns from user
        Me.PeriodType.Visible = False
        Me.PeriodMQEnd.Visible = False
        Me.UnitMultiple.Visible = False
        Me.UnitCurrency.Visible = False
        Me.UseCentresYN.Visible = False
        Me.UseScenariosYN.Visible = False
        Me.UseProjectsYN.Visible = False
        Me.EntityID.Visible = False


        'let events happen
        EventLock = False
    End Sub

    Private Sub LibraryForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'save any edits made
        UpdateLibraryPlans()
    End Sub

    Private Sub LibraryForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.DataGridView1.DataSource = Nothing ' Mono's grid keeps listening to its list once disposed, and then the open grids on the same table miss removed rows
        Me.Dispose()
    End Sub


    Private Sub tsbtnClear_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnClear.Click
        'clear filsters
        Me.tsTextBoxFind.Text = Me.tsTextBoxFindTag
        Me.binding1.RemoveFilter()
    End Sub

    Private Sub tsTextBoxFind_Enter(sender As Object, e As System.EventArgs) Handles tsTextBoxFind.Enter
        'flush tag values prior to edit
        Me.tsTextBoxFind.Text = ""
    End Sub

    Private Sub tsTextBoxFind_Leave(sender As Object, e As System.EventArgs) Handles tsTextBoxFind.Leave
        'valid entry after edit, if not revert to prior valid value
        If Me.tsTextBoxFind.Text = "" Then Me.tsTextBoxFind.Text = Me.tsTextBoxFindTag
    End Sub


    Private Sub tsTextBoxFind_TextChanged(sender As Object, e As System.EventArgs) Handles tsTextBoxFind.TextChanged
        'add the search item to the filter expression
        If Me.EventLock Then Exit Sub

        'set col to filter on, default to planID
        If Me.DataGridView1.SortedColumn Is Nothing Then
            Me.SortedColName = "PlanID"
        Else
            Me.SortedColName = Me.DataGridView1.SortedColumn.Name
        End If

        'set filter expression
        Me.SearchFilter = "(PlanID like '%{0}%') Or (PlanName like '%{0}%')"

        'apply filter
        If Me.tsTextBoxFind.Text <> Me.tsTextBoxFindTag Then
            'escape quotes and like wildcards in the search text
            Dim FindText As New System.Text.StringBuilder
            ' Quotes are doubled for the filter string literal. LIKE wildcards and brackets are
            ' wrapped in brackets so they match literally. For example, 50% becomes 50[%].
            For Each ch As Char In Me.tsTextBoxFind.Text
                Select Case ch
                    Case "'"c : FindText.Append("''")
                    Case "["c, "]"c, "*"c, "%"c : FindText.Append("[").Append(ch).Append("]")
                    Case Else : FindText.Append(ch)
                End Select
            Next
            Me.binding1.Filter = String.Format(SearchFilter, FindText.ToString)
        End If

    End Sub

    Private Sub tsbtnNew_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnNew.Click
        'add a new plan version
        Dim result As DialogResult
        Dim LibraryRow As LibraryDataSet.LibraryPlansRow
        Dim LibraryTable As LibraryDataSet.LibraryPlansDataTable

        result = VersionsAddPlanDialog.ShowDialog(Me)
        If result = Windows.Forms.DialogResult.OK Then
            'entry created in dialog ok so add to library
            LibraryTable = dtLibraryPlans
            ' Find looks up the primary key. If the plan ID already exists, nothing is added and
            ' no message is shown.
            LibraryRow = LibraryTable.Rows.Find(NewPlanID)
            If LibraryRow Is Nothing Then 'planid not already in library
                'first addtransactions for this planid to library table in memory
                If Not AddTransactionsToLibrary(NewPlanID) Then Exit Sub

                'then create table entry make stucture current
                'changed should be updated after Populatehistorycolumns routine in transactions procedures
                LibraryRow = LibraryTable.NewLibraryPlansRow
                With LibraryRow
                    .PlanID = NewPlanID
                    .PlanName = NewPlanDescr
                    .TimeSaved = Date.Now
                    .FinYrStart = My.Settings.p_PeriodYearStart
                    .FinYrEnd = My.Settings.p_PeriodYearEnd
                    ' This uses the same year.period encoding as the transactions. For example,
                    ' plan year 2024 and period 3 are stored as 2024.03.
                    .PlanStartPerDec = My.Settings.p_PeriodYearPlan + My.Settings.p_PeriodMQPlan / 100
                    .PeriodType = My.Settings.p_PeriodType
                    .PeriodEnd = My.Settings.p_PeriodMQEnd
                    .Multiplier = My.Settings.p_CurrencyInternalMultiple
                    .Currency = My.Settings.p_CurrencyInternalSymbol
                    .UseCentresYN = My.Settings.p_UseStructureCostCentres
                    .UseScenariosYN = My.Settings.p_UseStructureScenarios
                    .UseProjectsYN = My.Settings.p_UseStructureProjects
                    .EntityID = ""
                End With
                dtLibraryPlans.Rows.Add(LibraryRow)
                UpdateLibraryPlans()
            End If
            LibraryTable = Nothing
        End If

    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Delete Then
            DeletePlan()
        End If
    End Sub

    Private Sub tsbtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnDelete.Click
        DeletePlan()
    End Sub

    Private Sub DeletePlan()
        'get LibTransactions associates with selected planID
        Dim LibTrans As New LibraryTransactionsClass
        Dim myResult As MsgBoxResult
        Dim DeleteRow As DataGridViewRow

        If Me.DataGridView1.SelectedRows.Count > 0 Then
            myResult = MsgBox(My.Resources.LibraryFormMsgRemove, MsgBoxStyle.YesNo + MsgBoxStyle.Question, My.Application.Info.Title)
            If myResult = MsgBoxResult.Yes Then
                ' MultiSelect is off, so the first selected row is the only one.
                DeleteRow = Me.DataGridView1.SelectedRows(0)
                ' Transactions are purged before the plan row is removed. If the purge fails, the
                ' plan row is kept.
                If LibTrans.PurgeLibTransactions(CStr(DeleteRow.Cells("PlanID").Value)) Then
                    ' Removing the bound item deletes the underlying row in dtLibraryPlans
                    ' before UpdateLibraryPlans runs.
                    Me.binding1.Remove(DeleteRow.DataBoundItem)
                    UpdateLibraryPlans()
                Else
                    MsgBox("internal error deleting Library entries")
                End If
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

    End Sub

    Private Function AddTransactionsToLibrary(ByVal PlanID As String) As Boolean
        'both tables are current and must be synchonnised on key:
        'PlanID + LineID + ColumnID + AccountID + CentreID + ModuleID + ModelID + ScenarioID
        'so just add all transactions with this ID to the library after erasing any with this ID of course
        'note the Y & CY columns are not used here but instead the totals are regenrated for each planID
        '{it might be possible to pass this information back to the calling form to avoid the Ys being
        're calculated every time the library table is used, just load them once when the Library is made}
        Dim TranTable As New TransactionsClass
        Dim LibTrans As New LibraryTransactionsClass
        Dim LibRow As LibraryDataSet.LibraryTransactionsRow
        Dim PeriodDec As Decimal
        Dim i, PCount, PMax, CurCal, CurPer As Integer
        Dim WaitBox As New WaitPanel

        i = 0
        ' This is the total number of periods. For example, years 2023 to 2025 with 12 periods
        ' each give 36.
        PMax = (My.Settings.p_PeriodYearEnd - My.Settings.p_PeriodYearStart + 1) * My.Settings.p_PeriodMQMax
        WaitBox.TurnOn(Me)

        'first delete old transactions by clearing table and regeneating them
        LibTrans.PurgeLibTransactions((PlanID))
        For PCount = My.Settings.p_PeriodYearStart To My.Settings.p_PeriodYearEnd
            ' The Byte counter limits the number of periods per year to 255.
            For csr As Byte = 1 To My.Settings.p_PeriodMQMax
                i += 1
                CurCal = ToCalYr(PCount, csr, "", 0)
                CurPer = ToCalMQ(csr, "", 0)
                ' Each period is keyed as year plus period over 100. For example, calendar year
                ' 2023 and period 7 give 2023.07, which selects the transactions to load.
                PeriodDec = CurCal + CurPer / 100
                TranTable.LoadTransactions(PeriodDec)
                ' The in-memory library table is emptied for each period, so every update batch
                ' holds only that period's rows.
                LibTrans.dtLibTransactions.Rows.Clear()
                ' Periods without transactions skip the update call.
                If TranTable.dtTransactions.Rows.Count > 0 Then
                    For Each TranRow As TransactionsDataSet.TransactionsRow In TranTable.dtTransactions.Rows

                        LibRow = LibTrans.dtLibTransactions.NewLibraryTransactionsRow
                        LibRow.Descr1 = TranRow.Descr1
                        LibRow.PeriodDec = TranRow.PeriodDec
                        LibRow.AccountID = TranRow.AccountID
                        LibRow.CentreID = TranRow.CentreID
                        LibRow.ScenarioID = TranRow.ScenarioID
                        LibRow.ModuleID = TranRow.ModuleID
                        LibRow.ModelID = TranRow.ModelID
                        LibRow.PlanID = PlanID
                        LibRow.HistoricalYN = TranRow.HistoricalYN
                        LibRow.CreditYN = TranRow.CreditYN
                        LibRow.Amount = TranRow.Amount
                        LibTrans.dtLibTransactions.Rows.Add(LibRow)

                    Next
                    LibTrans.UpdateLibTransactions()
                End If

            Next
        Next
        WaitBox.TurnOff()
        ' This returns True on every path that completes. Any exception propagates to the caller
        ' instead.
        Return True
    End Function

    Private Sub DataGridView1_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        'check entries are valid
        If ValidateStr(CStr(e.FormattedValue), 1, 100, True) Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        'this procedure overides the default; stops the flash errors
        e.Cancel = False
        ' This suppresses the default error dialog for conversion errors.
        e.ThrowException = False
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        'save any edits made
        Me.binding1.EndEdit()
        UpdateLibraryPlans()
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        'format cells from the value recieved
        Dim info() As String

        'guard statements
        If e.RowIndex < 0 Then Exit Sub
        If e.Value Is Nothing Then Exit Sub

        Select Case e.ColumnIndex
            Case Me.UnitMultiple.Index
                'add x to start
                e.Value = "x" & Me.DataGridView1(e.ColumnIndex, e.RowIndex).Value.ToString
            Case Me.PlanStartPerDec.Index
                'convert decimal YYYY.MQ to YYYYMQ
                e.Value = ToPerStr(CDec(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Value), "")
            Case Me.PeriodMQEnd.Index
                'create a month string from a value between 1 and 12 if period type='M'
                'create a MQ string from a value between 1 and 4 if period type='Q'
                If CStr(Me.DataGridView1(Me.PeriodType.Index, e.RowIndex).Value) = "M" Then
                    info = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames
                    ' MonthNames is zero-based, so a stored value of 3 gives the third month name.
                    e.Value = info(CInt(Me.DataGridView1(e.ColumnIndex, e.RowIndex).Value) - 1)
                Else
                    ' For example, 2 is shown as Q2.
                    e.Value = "Q" & Me.DataGridView1(e.ColumnIndex, e.RowIndex).Value.ToString
                End If
        End Select
    End Sub

End Class
