' Shows account actual amounts in an editable grid: each row is an account, and the amount columns
' are periods on the first tab or cost centres on the second. A timer calls ReLoadView, which
' fills BwArgs, rebuilds the amount columns when HeadersNeedReset is set, loads HFI rows for the
' chosen range and starts xBw. The worker sums those rows into BwArgs.dtX with sign rules. On
' completion the grid is rebound, filtered and given a fresh total row. Edits go the other way:
' CellEndEdit replaces the matching HFI rows, persists them and reloads HFI. The flags
' NeedsReload, IsBusy, HeadersNeedReset, EventLock and EventLock2 decide when reloads and handlers
' may run.
Imports SolnoLix.MainStorageDataSet
Imports System.Data.Sql
Imports System.Data.SqlServerCe
Imports System.Deployment.Application

Public Class ActualsForm
#Region "Members"
    '====================================================

    Public WithEvents xBw As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Reload timer: its first tick comes 500 ms after Load, and every later tick waits 5000 ms
    ''' because ReLoadView resets the interval. Handlers that change the selection set NeedsReload
    ''' and restart it, so several quick changes lead to one reload.
    ''' </summary>
    Public WithEvents Tmr As New Timer
    ''' <summary>
    ''' Retries Close every second while the worker is still running, because FormClosing cancels
    ''' the close as long as IsBusy is set.
    ''' </summary>
    Public WithEvents TerminatorTimer As New Timer
    Private Const TmrInterval As Integer = 5

    ''' <summary>
    ''' Shared between the UI and the worker: UpdateArgs writes its fields, DoWork reads them, and
    ''' its dtX becomes the grid's DataSource after a successful run.
    ''' </summary>
    Private BwArgs As New ActualsArgsClass
    ''' <summary>
    ''' Cleared in Load once the master data is loaded. The default menu checks that follow still
    ''' run the radio and caption logic in the CheckedChanged handlers.
    ''' </summary>
    Private EventLock As Boolean = True
    ''' <summary>
    ''' Stays set until the defaults and the first sort are in place, so that combo and menu changes
    ''' made during Load do not flag a reload or apply filters.
    ''' </summary>
    Private EventLock2 As Boolean = True
    ''' <summary>
    ''' Set after any saved edit; on close it raises ServiceGlobalVariables.ExecRqTrActuals once and
    ''' is then cleared.
    ''' </summary>
    Private EntriesNeeded As Boolean = False
    ''' <summary>
    ''' True from the start of a reload until RunWorkerCompleted. While set, filter-only handlers
    ''' skip their work, publishing is refused and FormClosing keeps the form open.
    ''' </summary>
    Private IsBusy As Boolean = False

    ''' <summary>
    ''' Consumed by ReLoadView. It is set again when a run is cancelled or fails, so the next timer
    ''' tick tries once more.
    ''' </summary>
    Public NeedsReload As Boolean = True
    ''' <summary>
    ''' When set, the next reload rebuilds the amount columns of both the grid and dtX before
    ''' loading data.
    ''' </summary>
    Private HeadersNeedReset As Boolean = True

    Private dbCols As Byte
    ''' <summary>
    ''' Number of periods per year: 12 for monthly settings, 4 otherwise. It is also the width
    ''' source for zero-padding the period combo.
    ''' </summary>
    Private MQmax As Byte
    Private dbPath As String

    ''' <summary>
    ''' Saved widths of the six fixed grid columns, read from the setting written in FormClosed.
    ''' </summary>
    Private ShowColWidth() As String

    Private w As Integer
    Private Hdr As DataGridViewColumn
    Private CurItem As ListViewItem
    Private FItem As ListViewItem
    Private Rec, Recs As Integer
    Private dbObj As Object
    Private c As Byte
    Private x As String
    Private mdFileCC As String
    Private ComboMatchString As String
    Private ShowColWidthStr As String
    Private HdrStr As String
    Private Sign1, Sign2 As SByte
    Private AcctTypeStr As String
    ''' <summary>
    ''' Entries of the form "code,label" separated by "|". CellFormatting uses them to show a label
    ''' in place of the stored account-type code.
    ''' </summary>
    Private AcctType() As String
    ''' <summary>
    ''' A working copy of the centres table, so the computed ComboDesc column and the key added in
    ''' LoadMasterData stay on this form's table.
    ''' </summary>
    Private dtCC As DataTable = ServiceMasterData.dtCentres.Copy
    ''' <summary>
    ''' Fixed column currently sorted, plus its direction (False = ascending). SortView and the sort
    ''' glyphs in CellFormatting read these.
    ''' </summary>
    Private SortColIx As Integer
    Private SortColDir As Boolean
    ''' <summary>
    ''' Filters last built by ApplyFilters. tsbtnDelete_Click reads them too, so a delete only
    ''' touches rows that match what the view currently shows.
    ''' </summary>
    Private FSIFilter As String
    Private AcctTypeFilter As String

    Public HFI As New HFIClass

    ''' <summary>
    ''' The first six grid columns (RowOrder, ActID, FSI, Descr1, Descr2, ActType) hold account
    ''' data; every index from 6 up is an amount column. Grid and dtX columns are added in the same
    ''' order, so a column index means the same column in both.
    ''' </summary>
    Const FixedColsCount As Byte = 6
    ''' <summary>
    ''' ActID of the total row. It is used for the primary-key lookup in CalculateTotals, and every
    ''' row filter keeps this row visible.
    ''' </summary>
    Const TotalTag As String = "TOTAL:"
    ''' <summary>
    ''' CentreID written to HFI rows when the structure cost centres setting is off.
    ''' </summary>
    Const CentreNotUsedTag As String = "[NotUsed]"

    Private WaitPanel As WaitPanel = New WaitPanel()
#End Region

#Region "Declare Form Constructor"
    ''' <summary>
    ''' Makes sure the closing steps run only on the first Close attempt, even though
    ''' TerminatorTimer calls Close again while the worker finishes. FormClosed clears it.
    ''' </summary>
    Public EventLockClosing As Boolean = False
#End Region

#Region "Formating"
    Private mmRenderer As New BizControls.ToolStripBizRenderer
    ''' <summary>
    ''' Holds the button's designer caption as "checkedText|uncheckedText";
    ''' UseModuleButtonStateUpdate picks one half of it.
    ''' </summary>
    Private tsbtnUseModuleTag As String
#End Region

    ''' <summary>
    ''' Sets up the form in this order: dtX gets its six string columns before LoadMasterData adds
    ''' the rows, EventLock is cleared before the default menu checks, and EventLock2 only after the
    ''' first sort. The timer then triggers the first reload.
    ''' </summary>
    Private Sub ActualsForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Set the Form Load Global Variable
        Global.SolnoLix.ServiceGlobalVariables.ActualsFormIsLoaded = True

        Dim objCol As DataGridViewColumn

        'ImageList for the Tabpage Flags...
        With ImageList1
            .ColorDepth = ColorDepth.Depth32Bit
            .ImageSize = New Size(16, 16)
            ' These three keys are the tab icon states: "Wait" during a reload, "Edit" for pending
            ' changes or an edit in progress, "Error" after a failed or cancelled run.
            .Images.Add("Wait", tslblWait.Image)
            .Images.Add("Edit", tslblEdit.Image)
            .Images.Add("Error", tslblError.Image)
        End With

        'Set Form Backgwoundwroker Properties
        xBw.WorkerReportsProgress = True
        xBw.WorkerSupportsCancellation = True

        'Changes to the Toolstrip Apearance
        With mmRenderer
            ToolStripMain.Renderer = mmRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With

        'Set the ToolStripMultipliers and Currency values
        With My.Settings
            tslblMulti1.Text = .p_CurrencyInternalMultiple.ToString
            tslblCur1.Text = .p_CurrencyInternalSymbol
            tslblMulti2.Text = tslblMulti1.Text
            tslblCur2.Text = tslblCur1.Text
        End With

        'Init UseAccountTool Status
        tsbtnUseModuleTag = tsbtnUseModule.Text
        ' The designer caption must be stored first, because this call replaces the button text
        ' with one half of it. Setting Checked on the next line can raise CheckedChanged, which
        ' updates the caption again and compares it with the setting.
        UseModuleButtonStateUpdate()
        tsbtnUseModule.Checked = My.Settings.p_UseModuleActuals

        'Load Global Data
        AcctTypeStr = My.Resources.ActualsFormDictAcctType
        AcctType = AcctTypeStr.Split("|")

        'Get Periods in rows
        If My.Settings.p_PeriodType = "M" Then
            ' "M" means monthly periods, giving 12 period columns per year; any other period type
            ' gives 4.
            MQmax = 12
        Else
            MQmax = 4
        End If

        'Verify if the column-width array is present in VB Settings
        ShowColWidthStr = My.Settings.ActualsFormColWidths
        ' An empty setting leaves ShowColWidth as Nothing, and the designer widths are kept.
        If ShowColWidthStr <> "" Then ShowColWidth = ShowColWidthStr.Split(";")

        'Load Grid Columns
        With DataGridView1
            ' Columns are not generated from the data source. Only the designer columns and those
            ' added in LoadGridColumnHeaders appear, each bound to dtX through DataPropertyName.
            .AutoGenerateColumns = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = False
            .Enabled = True
            .RowHeadersVisible = False
            ' RowOrder holds "0" for the total row and "1" for accounts. It is hidden, but every
            ' sort starts with it so the total stays on the first row.
            .Columns("RowOrder").Visible = False
        End With

        'Add the Headers Dynamically
        For w As Integer = 0 To FixedColsCount - 1
            ' Each of the six designer columns gets a string column of the same name in dtX, so
            ' binding by name works and the indices match.
            objCol = DataGridView1.Columns(w)
            BwArgs.dtX.Columns.Add(objCol.Name, Type.GetType("System.String"))
            objCol.DataPropertyName = objCol.Name
            If Not ShowColWidth Is Nothing Then
                ' Saved widths are applied only when exactly six are stored (UBound 5). Val turns
                ' any non-numeric entry into 0.
                If UBound(ShowColWidth) = 5 Then objCol.Width = Val(ShowColWidth(w))
            End If
            ' Programmatic mode leaves header clicks to ColumnHeaderMouseClick, which calls
            ' SortView.
            objCol.SortMode = DataGridViewColumnSortMode.Programmatic
            objCol.DefaultCellStyle.BackColor = Color.GhostWhite
            objCol.ReadOnly = True
        Next w

        'Set the Primary Keys to dtX
        BwArgs.dtX.PrimaryKey = New DataColumn() {BwArgs.dtX.Columns("ActID")}

        'Load the Tooltips for the  DropDownButtons Members
        tsddbtnCentres.Tag = tsddbtnCentres.Text
        ' Each Tag keeps the designer caption, which is later used as a format string with the
        ' chosen item's text as {0}.
        tsddbtnFSI1.Tag = tsddbtnFSI1.Text
        tsddbtnFSI2.Tag = tsddbtnFSI2.Text
        tsddbtnAccountTypeFilter1.Tag = tsddbtnAccountTypeFilter1.Text
        tsddbtnAccountTypeFilter2.Tag = tsddbtnAccountTypeFilter2.Text

        'Show Editing Entitled OK
        UpdateColsVisibility()

        'Load Main Combos Data
        LoadMasterData()

        'Allow Edit...
        EventLock = False

        'Set Defaults on the Cost Centre Selected Item
        EntityTotalToolStripMenuItem.Checked = True
        ' Checking these raises CheckedChanged. With EventLock already cleared, the radio logic
        ' and the captions run, while EventLock2 still blocks reloads and filtering.
        AllFSIToolStripMenuItem1.Checked = True
        AllFSIToolStripMenuItem2.Checked = True
        AllAccountsToolStripMenuItem1.Checked = True
        AllAccountsToolStripMenuItem2.Checked = True

        'Sort the View
        SortView(1)

        ' From here on, combo and menu changes flag a reload.
        EventLock2 = False

        ' The first tick fires half a second after Load and runs the initial ReLoadView.
        Me.Tmr.Interval = 500
        Me.Tmr.Start()

    End Sub

    ''' <summary>
    ''' Applies the visibility toggles of the five displayed fixed columns; RowOrder stays hidden.
    ''' </summary>
    Private Sub UpdateColsVisibility()
        With DataGridView1
            .Columns("ActID").Visible = My.Settings.UIActualsToolboxShowActID
            .Columns("FSI").Visible = My.Settings.UIActualsToolboxShowFSI
            .Columns("Descr1").Visible = My.Settings.UIActualsToolboxShowDescr1
            .Columns("Descr2").Visible = My.Settings.UIActualsToolboxShowDescr2
            .Columns("ActType").Visible = My.Settings.UIActualsToolboxShowActType
        End With
    End Sub

    ''' <summary>
    ''' Called once from Load. It fills the period combos and the centre combo, builds both FSI
    ''' combos from the account list, and adds the total row and one dtX row per account. Reloads
    ''' later only clear and refill the amount cells of these rows; no rows are added.
    ''' </summary>
    Private Sub LoadMasterData()

        tsComboBoxFromYr.ComboBox.FormattingEnabled = True
        tsComboBoxToYr.ComboBox.FormattingEnabled = True
        tsComboBoxYear.ComboBox.FormattingEnabled = True
        tsComboBoxMQ.ComboBox.FormattingEnabled = True

        'Populate Period Combo
        For iYr As Integer = My.Settings.p_PeriodYearStart To My.Settings.p_PeriodYearEnd
            tsComboBoxFromYr.ComboBox.Items.Add(iYr.ToString)
            tsComboBoxToYr.ComboBox.Items.Add(iYr.ToString)
        Next
        For iYr As Integer = CommonFunctions.ToCalYr(My.Settings.p_PeriodYearStart, 1, "", 0) To My.Settings.p_PeriodYearEnd
            tsComboBoxYear.ComboBox.Items.Add(iYr.ToString)
        Next
        For iMQ As Integer = 1 To MQmax
            ' Pads the number to the digit count of MQmax: with MQmax 12 the items are "01".."12",
            ' with MQmax 4 they are "1".."4". tsComboBoxeMQ_Validating uses the same padding to
            ' match typed text.
            Dim sMQ As String = Microsoft.VisualBasic.Right("0" & iMQ, Len(MQmax.ToString))
            tsComboBoxMQ.ComboBox.Items.Add(sMQ.ToString)
        Next

        'Default the Report First Available Entry
        tsComboBoxYear.ComboBox.SelectedIndex = 0
        tsComboBoxFromYr.ComboBox.SelectedIndex = 0
        tsComboBoxToYr.ComboBox.SelectedIndex = 0
        ' Selecting the first entries does not trigger a reload, because EventLock2 is still set.
        tsComboBoxMQ.SelectedIndex = 0


        'Cost Centre Data Preps
        '----------------------

        'Create the Combo Descr
        Dim cmboCCStr As String = String.Format("{0} + ' - ' + {1}", "CentreID", "Description")

        ' ComboDesc is an expression column, so a centre shows as, for example, "C1 - Sales".
        With dtCC
            'Add the Combo Descr Column to Cost Centre Structure
            .Columns.Add("ComboDesc", Type.GetType("System.String"), cmboCCStr)

            'PrimaryKey is CentreID to keep bindings
            .PrimaryKey = New DataColumn() {.Columns("CentreID")}
        End With

        'Now Load the Cost Centres Combo.
        With tsComboBoxCC.ComboBox
            .Items.Clear()
            .BindingContext = Me.BindingContext
            ' No centre is selected at first. While SelectedValue is Nothing, UpdateArgs sets CCID
            ' to "" and the HFI code uses "-1" as the centre.
            .DataSource = dtCC
            .DisplayMember = "ComboDesc"
            .ValueMember = "CentreID"
            .SelectedIndex = -1
        End With

        'Populate FSI Combo
        For Each dbRow As MainStorageDataSet.AccountsRow In ServiceMasterData.dtAccounts.Rows
            Dim sFSI = dbRow.FSI.ToString

            ' Blank FSI values are skipped. Only FSI1 is checked for duplicates, which works
            ' because both combos always receive the same items.
            If sFSI <> "" Then
                If Not tsComboBoxFSI1.Items.Contains(sFSI) Then
                    tsComboBoxFSI1.ComboBox.Items.Add(sFSI)
                    tsComboBoxFSI2.ComboBox.Items.Add(sFSI)
                End If
            End If
        Next
        'Add the Total Row
        Dim TotalRow As DataRow

        'Add the Columns that do not change with every recalculation
        TotalRow = BwArgs.dtX.Rows.Add("0", TotalTag, "", "", "", "")

        'Populate Accounts Table
        For Each dbRow As MainStorageDataSet.AccountsRow In ServiceMasterData.dtAccounts.Rows
            ' Account rows get RowOrder "1"; the total row added above has "0". A repeated
            ' AccountID would break the ActID primary key set in Load.
            BwArgs.dtX.Rows.Add("1", dbRow.AccountID, dbRow.FSI, dbRow.Description1, dbRow.Description2, dbRow.AccountType)
        Next
        'Sort HFI Table
        HFI.dtHFI.DefaultView.Sort = "PeriodDec, AccountID, CentreID"

    End Sub

    Private Sub ActualsForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

    End Sub

    Private Sub Tmr_Tick(sender As Object, e As EventArgs) Handles Tmr.Tick
        ReLoadView()
    End Sub
    Private Sub ReLoadView()
        ' Stopping the timer makes each tick a one-shot. The longer 5000 ms interval applies when
        ' CancelProcessing or RunWorkerCompleted restarts the timer.
        Tmr.Interval = 5000
        Tmr.Stop()

        If NeedsReload Then
            ' A run is still in progress, so only a cancel is requested. NeedsReload stays set,
            ' and the tick after the restart starts the new run.
            If IsBusy Then
                CancelProcessing()
            Else
                'Start now...
                NeedsReload = False
                If Me.IsDisposed = True Then Exit Sub
                ' IsBusy is set before the worker starts, so the filter handlers and FormClosing
                ' treat the form as busy from this point on.
                IsBusy = True
                If xBw.IsBusy <> True Then
                    With MainWindow
                        .MainProgressBar.Visible = True
                        .MainProgressBar.Value = 0
                        .MainStatusLabel.Text = My.Resources.MainStatusLblRecalculating
                    End With
                    DataGridView1.Enabled = False

                    'Display the Wait Sign
                    WaitPanel.TurnOn(Me)

                    ' The grid is unbound while the worker writes into dtX; RunWorkerCompleted
                    ' binds it again only after a successful run.
                    DataGridView1.DataSource = Nothing

                    If TabControl1.SelectedIndex > -1 Then TabControl1.SelectedTab.ImageKey = "Wait"
                    ' Paints the disabled grid, the wait panel and the tab icon before the
                    ' synchronous header and HFI loading below.
                    Me.Refresh()

                    ' The arguments are filled before the headers and HFI are loaded. LoadDtHFI
                    ' calls UpdateArgs again, and both calls read the same combos.
                    UpdateArgs()

                    'Set the Grid Columns...

                    If HeadersNeedReset Then LoadGridColumnHeaders()

                    'Load dbHFI with ProcYear Data...
                    LoadDtHFI()
                    ' Columns are rebuilt and HFI is loaded on the UI thread before the worker
                    ' starts, because the worker reads args.HFI.dtHFI and writes into the dtX
                    ' columns prepared here.
                    xBw.RunWorkerAsync(BwArgs)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs a reload at once instead of waiting for the timer; used after deleting rows.
    ''' </summary>
    Public Sub ForceReloadView()
        NeedsReload = True
        Me.ReLoadView()
    End Sub
    Private Sub CancelProcessing()
        Me.xBw.CancelAsync()
        ' Restarting the timer makes the next tick call ReLoadView again, once RunWorkerCompleted
        ' has cleared IsBusy.
        Tmr.Start()
    End Sub
    ''' <summary>
    ''' Copies the current tab, centre mode, centre and period selections into BwArgs. Periods are
    ''' encoded as year plus period/100; for example, year 2023 with MQ "03" gives PeriodDecSel
    ''' 2023.03.
    ''' </summary>
    Public Sub UpdateArgs()
        With BwArgs
            'Set the Report Type
            .RepType = TabControl1.SelectedIndex

            'Set the CCStatus and CCID Values
            If EntityTotalToolStripMenuItem.Checked = True Then
                ' 0 means Entity Total mode, where PushFreshDataFromDtHFIToDtX counts rows of
                ' every centre; 1 means only the selected centre.
                .CCStatus = 0
            Else
                .CCStatus = 1
            End If
            If tsComboBoxCC.ComboBox.SelectedValue Is Nothing Then
                .CCID = ""
            Else
                ' The CentreID of the chosen centre; it stays "" while no centre is selected.
                .CCID = tsComboBoxCC.ComboBox.SelectedValue.ToString
            End If

            'Set the Minimum Calc Period
            .PeriodDecMin = CommonFunctions.ToCalYr(Val(tsComboBoxFromYr.Text), 1, "", 0) + CDec(CommonFunctions.ToCalMQ(1, "", 0) / 100)

            'Set the Maximum Calc Period
            .PeriodDecMax = CInt(Val(tsComboBoxToYr.Text)) + CDec(My.Settings.p_PeriodMQEnd / 100)

            'Set the Selected Period
            .PeriodDecSel = CInt(Val(tsComboBoxYear.Text)) + CDec(Val(tsComboBoxMQ.Text) / 100)

            'Inherit the Form's HFI onto the worker's HFI
            .HFI = Me.HFI
        End With
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The cancel check after the fill turns an early return caused by a
    ''' cancel into a Cancelled result. An early return because there are no rows or no tab selected
    ''' completes normally.
    ''' </summary>
    Private Sub xBW_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles xBw.DoWork
        With CType(sender, System.ComponentModel.BackgroundWorker)
            Dim args As ActualsArgsClass = CType(e.Argument, ActualsArgsClass)

            PushFreshDataFromDtHFIToDtX(sender, args)

            'this Treats Eventual Cancel Events
            If .CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
        End With
    End Sub

    ''' <summary>
    ''' Raised on the UI thread with percentages reported at most once per second by the fill loop.
    ''' </summary>
    Private Sub xBW_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles xBw.ProgressChanged
        With MainWindow
            .MainStatusLabel.Text = My.Resources.MainStatusLblRecalculating
            .MainProgressBar.Visible = True
            .MainProgressBar.Value = e.ProgressPercentage
        End With
    End Sub

    ''' <summary>
    ''' A cancelled or failed run sets NeedsReload again, shows the Error icon and restarts the
    ''' timer, which leaves the grid unbound and disabled until a later run succeeds. A successful
    ''' run binds dtX, filters, totals and re-enables the grid. IsBusy and the wait panel are reset
    ''' in every case.
    ''' </summary>
    Private Sub xBW_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles xBw.RunWorkerCompleted
        If e.Cancelled Then

            'JIC - Force Refresh 
            NeedsReload = True
            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblRepViewNeedsRecalc
            If TabControl1.SelectedIndex > -1 Then TabControl1.SelectedTab.ImageKey = "Error"
            Tmr.Start()
        ElseIf Not (e.Error Is Nothing) Then
            'JIC - Force Refresh 
            NeedsReload = True
            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblRepViewNeedsRecalc

            If TabControl1.SelectedIndex > -1 Then TabControl1.SelectedTab.ImageKey = "Error"
            Tmr.Start()
        Else
            'xBW_RunWorkerCompleted Normal Process
            DataGridView1.DataSource = BwArgs.dtX

            'Apply Filters to dtX
            ApplyFilters()

            'Recalculate Total
            MainWindow.MainProgressBar.Value = 90
            ' Totals come after the filters because CalculateTotals sums only the rows visible in
            ' the filtered view.
            CalculateTotals()

            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
            If TabControl1.SelectedIndex > -1 Then TabControl1.SelectedTab.ImageKey = Nothing
            DataGridView1.UseWaitCursor = False
            DataGridView1.Enabled = True
            DataGridView1.Refresh()

        End If
        IsBusy = False
        WaitPanel.TurnOff()
    End Sub

    ''' <summary>
    ''' Rebuilds the amount columns of the grid and dtX together: one Decimal column per centre on
    ''' tab 1, or one per period from FromYr to ToYr on tab 0. All amount columns are then formatted
    ''' right-aligned with no decimals.
    ''' </summary>
    Private Sub LoadGridColumnHeaders()
        'Remove the previous Columns
        If DataGridView1.Columns.Count > FixedColsCount Then
            ' The upper bound is read once when the loop starts, and removing index 6 each time
            ' deletes every extra column; with 18 columns, 12 are removed. The dtX removal on the
            ' next line keeps the indices of both tables the same.
            For w As Integer = 6 To DataGridView1.Columns.Count - 1
                DataGridView1.Columns.RemoveAt(6)
                BwArgs.dtX.Columns.RemoveAt(6)
            Next
        End If
        'Add the Headers Dynamically

        If TabControl1.SelectedIndex = 1 Then
            ' Column names are the CentreIDs, so PushFreshDataFromDtHFIToDtX can find a column
            ' from an HFI row's CentreID. The cells allow DBNull for centres without data.
            If dtCC.Rows.Count > 0 Then
                For w As Integer = 0 To dtCC.Rows.Count - 1
                    DataGridView1.Columns.Add(dtCC.Rows(w).Item("CentreID").ToString, dtCC.Rows(w).Item("CentreID").ToString)
                    BwArgs.dtX.Columns.Add(dtCC.Rows(w).Item("CentreID").ToString, Type.GetType("System.Decimal"))
                    BwArgs.dtX.Columns(dtCC.Rows(w).Item("CentreID").ToString).AllowDBNull = True
                    DataGridView1.Columns(dtCC.Rows(w).Item("CentreID").ToString).DataPropertyName = dtCC.Rows(w).Item("CentreID").ToString
                Next w
            End If
        Else
            With My.Settings
                Dim FYr As Integer = Val(tsComboBoxFromYr.Text)
                Dim TYr As Integer = Val(tsComboBoxToYr.Text)
                Dim PerYr As Integer
                Dim MQ As Byte
                Dim PerMQ As Byte
                Dim PerStr As String
                ' Each year adds MQmax columns; for example, FromYr 2022 to ToYr 2023 with monthly
                ' periods gives 24. Their names come from ToPerStr and are matched by the period
                ' string built in the worker.
                For y As Integer = FYr To TYr
                    For MQ = 1 To MQmax
                        PerYr = CommonFunctions.ToCalYr(y, MQ, .p_PeriodType, .p_PeriodMQEnd)
                        PerMQ = CommonFunctions.ToCalMQ(MQ, .p_PeriodType, .p_PeriodMQEnd)
                        PerStr = CommonFunctions.ToPerStr(PerYr, PerMQ)
                        DataGridView1.Columns.Add(PerStr, PerStr)
                        BwArgs.dtX.Columns.Add(PerStr, Type.GetType("System.Decimal"))
                        BwArgs.dtX.Columns(PerStr).AllowDBNull = True
                        DataGridView1.Columns(PerStr).DataPropertyName = PerStr
                    Next
                Next
            End With
        End If

        If DataGridView1.Columns.Count > FixedColsCount Then
            Dim objCol As System.Windows.Forms.DataGridViewColumn
            For w As Integer = FixedColsCount To DataGridView1.Columns.Count - 1
                objCol = DataGridView1.Columns(w)
                objCol.SortMode = DataGridViewColumnSortMode.NotSortable
                objCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                objCol.DefaultCellStyle.Format = "N0"
                ' Empty cells (DBNull) show as "0", and N0 displays whole numbers only;
                ' CellBeginEdit switches to "G" so the exact value is visible while editing.
                objCol.DefaultCellStyle.NullValue = "0"
                objCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Next w
        End If

        ' Clears the selection highlight left on the current cell after the columns change.
        If Not IsNothing(DataGridView1.CurrentCell) Then DataGridView1.CurrentCell.Selected = False

        HeadersNeedReset = False
    End Sub

    Private Sub TabControl1_Deselected(sender As Object, e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Deselected
        ' Clears the status icon of the tab being left.
        e.TabPage.ImageKey = Nothing
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The centre tab requires the structure cost centres setting. Otherwise the tab is set
        ' back to 0, which raises this handler again with index 0 and flags the reload there.
        If TabControl1.SelectedIndex = 1 And My.Settings.p_UseStructureCostCentres = False Then
            'Reset back to Start Zero Centre for entity
            TabControl1.SelectedIndex = 0
            MsgBox(My.Resources.ActualsFormMsgViewNotAvailable, vbInformation, My.Application.Info.Title)
        Else
            'Go to the new selection and start reloading data...
            TabControl1.SelectedTab.ImageKey = "Edit"
            HeadersNeedReset = True
            NeedsReload = True

            ' Stop followed by Start restarts the countdown, so the reload runs one full interval
            ' after the last change.
            Me.Tmr.Stop()
            Me.Tmr.Start()
        End If

        ' Choosing a single centre only makes sense when structure cost centres are in use.
        If My.Settings.p_UseStructureCostCentres = True Then
            SelectedCCOnlyToolStripMenuItem.Enabled = True
        Else
            SelectedCCOnlyToolStripMenuItem.Enabled = False
        End If
    End Sub
    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Row 0 is the total row, since every sort begins with RowOrder, and it is never editable.
        If e.RowIndex = 0 Then
            e.Cancel = True
        ElseIf TabControl1.SelectedIndex = 0 And EntityTotalToolStripMenuItem.Checked = True And My.Settings.p_UseStructureCostCentres = True Then
            e.Cancel = True
            MsgBox(My.Resources.ActualsFormMsgReadOnlyMode, vbInformation, My.Application.Info.Title)
            Exit Sub
        Else
            With DataGridView1(e.ColumnIndex, e.RowIndex)
                'Show the plain number while editing
                If IsNumeric(.Value) Then
                    ' Shows the full stored number instead of the rounded N0 text while editing;
                    ' CellEndEdit resets the format.
                    .Style.Format = "G"
                End If
            End With
            ' The toolstrip and the tabs stay disabled until CellEndEdit or DataError re-enables
            ' them, so no reload or view change can start during an edit.
            ToolStripMain.Enabled = False
            TabControl1.Enabled = False
            e.Cancel = False
            TabControl1.SelectedTab.ImageKey = "Edit"
        End If
    End Sub
    Private Sub DataGridView1_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' Only amount columns are checked. A non-numeric value cancels validation and keeps the
        ' cell in edit mode.
        If e.ColumnIndex > FixedColsCount - 1 Then
            If Not IsNumeric(e.FormattedValue) And Not e.FormattedValue Is Nothing Then
                e.Cancel = True
                MsgBox(My.Resources.ActualsFormMsgNumValidError, vbExclamation, My.Application.Info.Title)
            End If
        End If
    End Sub
    Private Sub DataGridView1_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        'We are using special error behaviour, so do not cancel
        e.Cancel = False
        'We are using special error behaviour, so do Not throw exceptions.
        e.ThrowException = False
        ' Mono's grid converts the typed text before CellValidating and reports a non-numeric
        ' amount here, still in edit mode: it gets the message of CellValidating and is kept.
        If DataGridView1.IsCurrentCellInEditMode AndAlso Not IsNumeric(DataGridView1.EditingControl.Text) Then
            MsgBox(My.Resources.ActualsFormMsgNumValidError, vbExclamation, My.Application.Info.Title)
            Exit Sub
        End If
        ' Outside that case the failed value is replaced with DBNull in the view row of that
        ' display index, and the controls disabled in CellBeginEdit are enabled again.
        BwArgs.dtX.DefaultView(e.RowIndex).Item(e.ColumnIndex) = System.DBNull.Value
        TabControl1.SelectedTab.ImageKey = Nothing
        ToolStripMain.Enabled = True
        TabControl1.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs the save chain for one edited cell. The total is recalculated from the grid, the
    ''' matching HFI rows are replaced, HFI is written back and reloaded, and the form is flagged as
    ''' changed. dtX is not reloaded, so the grid keeps the value as typed.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        TabControl1.SelectedTab.ImageKey = "Wait"

        ' The grid is disabled and shows a wait cursor while the save chain runs on the UI thread.
        DataGridView1.Enabled = False

        '---------- Start the Wait Cursor  ------------
        DataGridView1.UseWaitCursor = True
        '----------------------------------------------

        'Restores the Format
        DataGridView1(e.ColumnIndex, e.RowIndex).Style.Format = Nothing

        'Recalculate Total
        CalculateTotals()

        'Saves the Changes to the HFI
        PushChangesFromXToHFI(e.RowIndex, e.ColumnIndex)

        'Persist Changes
        PersistChangesInDtHFI()

        'Flag the Changes for the DB
        EntriesNeeded = True

        ' All controls disabled during the edit are enabled again at the end.
        DataGridView1.Enabled = True

        '---------- End the Wait Cursor  --------------
        DataGridView1.UseWaitCursor = False
        '----------------------------------------------

        TabControl1.SelectedTab.ImageKey = Nothing

        ToolStripMain.Enabled = True
        TabControl1.Enabled = True

        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Fills HFI.dtHFI for the current view. On tab 0 in Entity Total mode it loads the whole
    ''' period range; on tab 0 with a selected centre it loads that range for that centre ("-1" if
    ''' none is chosen); on tab 1 it loads only the selected period. BwArgs.HFI refers to this same
    ''' HFI object, so the worker sums exactly these rows.
    ''' </summary>
    Private Sub LoadDtHFI()
        '========================================================
        Dim ccstr As String

        If IsNothing(tsComboBoxCC.ComboBox.SelectedValue) Then
            ccstr = "-1"
        Else
            ccstr = tsComboBoxCC.ComboBox.SelectedValue.ToString
        End If

        ' Refreshes PeriodDecMin, PeriodDecMax and PeriodDecSel from the combos before they are
        ' used as load bounds.
        UpdateArgs()

        'HFI get all and filter?
        If TabControl1.SelectedIndex = 0 Then
            If EntityTotalToolStripMenuItem.Checked Then
                'Adds all accounts entity total
                HFI.LoadHFI(BwArgs.PeriodDecMin, BwArgs.PeriodDecMax)
            Else
                'Adds all accounts per Centre
                HFI.LoadHFI(BwArgs.PeriodDecMin, BwArgs.PeriodDecMax, ccstr)
            End If
        Else
            'Always get all accounts per PeriodDec only - entire Centres revised as columns in TotalData
            HFI.LoadHFI(BwArgs.PeriodDecSel)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It clears every amount cell to DBNull and then adds each HFI
    ''' row's signed amount into the cell for its account and column. Several HFI rows for the same
    ''' cell add up. Rows with an unknown account, an unknown column or a period/centre that does
    ''' not match are skipped.
    ''' </summary>
    Private Sub PushFreshDataFromDtHFIToDtX(bw As System.ComponentModel.BackgroundWorker, args As ActualsArgsClass)
        '========================================================
        Dim ActType As String
        Dim ColIx As Integer
        Dim IsReqPeriod As Boolean
        Dim HFIRow As HFIRow
        Dim RowCount As Integer
        Dim RowToDel1 As DataRow

        Dim ReportTime As DateTime = Now
        Dim tIdx As Integer 'Sort Index for data in Data Table

        ' Returns before any change if a cancel is already pending; DoWork then reports the run as
        ' cancelled.
        If bw.CancellationPending Then
            Exit Sub
        End If

        'Exit if type is unknown...
        If args.RepType = -1 Then
            Exit Sub
        End If

        'First, if more than Grid Columns than 6 (those that do not have periods), clear the cell.
        If args.dtX.Columns.Count > FixedColsCount Then
            'Cleanup the cell values (for this period only) so that we get a fresh start..
            For c As Integer = FixedColsCount To args.dtX.Columns.Count - 1
                ' Cells are cleared before summing, so amounts from the previous run cannot add to
                ' the new ones.
                For Each objRow As DataRow In args.dtX.Rows
                    objRow(c) = System.DBNull.Value
                Next
            Next
        End If

        'Load the Data into the Table...
        RowCount = args.HFI.dtHFI.Rows.Count

        ' With no HFI rows, every amount cell stays DBNull and shows as "0".
        If RowCount = 0 Then
            Exit Sub
        End If

        For r As Integer = 0 To RowCount - 1
            HFIRow = args.HFI.dtHFI(r)

            If HFIRow.IsCreditYNNull Then
                ' A missing credit flag is treated as 0, which counts the row as a debit.
                HFIRow.CreditYN = 0
            End If
            ' Looks the account up by the ActID primary key; Nothing means the account is not in
            ' the grid.
            RowToDel1 = args.dtX.Rows.Find(HFIRow.AccountID)
            'Set the DT Row Where to put'em
            If RowToDel1 Is Nothing Then
                tIdx = -1
            Else
                tIdx = args.dtX.Rows.IndexOf(RowToDel1)
            End If

            'Set the Column Where to put'em
            If args.RepType = 1 Then
                ' On the centre tab a row without a centre has no column and is skipped.
                If HFIRow.IsCentreIDNull Then
                    ColIx = -1
                Else
                    ColIx = args.dtX.Columns.IndexOf(HFIRow.CentreID)
                End If
                'Period Filtering, if we're in Cost Centres, check only by Period
                If HFIRow.PeriodDec = args.PeriodDecSel Then
                    ' On the centre tab only rows of the selected period count.
                    IsReqPeriod = True
                Else
                    IsReqPeriod = False
                End If
            Else
                'Leave the Column for the Period to be Matched...
                ColIx = args.dtX.Columns.IndexOf(CommonFunctions.ToPerStr(HFIRow.PeriodDec, ""))

                'There is data from SDF with Centres when we are in Entity Total... this
                'is correct, we have to filter when the Cost Centre are zero these, otherwise we get
                'this centre data as not null... :-)

                'New Cost Centre Period Filtering options
                If args.CCStatus = 0 Then
                    '1. All data for the Entity as Total Mode
                    IsReqPeriod = True
                ElseIf Not HFIRow.IsCentreIDNull And args.CCID <> "" Then
                    '2. Only data for a selected Cost Centre
                    If HFIRow.CentreID.ToString = args.CCID Then
                        ' On the period tab in selected-centre mode, only rows of the chosen
                        ' centre count. When no centre is chosen, CCID is "" and the next branch
                        ' drops every row.
                        IsReqPeriod = True
                    Else
                        IsReqPeriod = False
                    End If
                Else
                    '3. Reset not Matching rows.... Dont care... :-)
                    IsReqPeriod = False
                End If
            End If


            ' The amount is added only when an account row and a column were found and the
            ' period/centre test passed.
            If tIdx > -1 And ColIx > -1 And IsReqPeriod Then

                'Set the Nature of this Account / Class (for signs only)
                ActType = args.dtX.Rows(tIdx)("ActType").ToString
                ' The two signs multiply. A liability or income row posted as credit gives
                ' (-1)*(-1) = +1, so 100 shows as 100. An asset row posted as credit gives -1, so
                ' 100 shows as -100.
                If ActType = "L" Or ActType = "I" Then Sign1 = -1 Else Sign1 = 1
                If HFIRow.CreditYN Then Sign2 = -1 Else Sign2 = 1

                'Push the Data to the DT...
                If IsDBNull(args.dtX(tIdx)(ColIx)) Then
                    ' A DBNull cell is set to 0 first, so it can be added to.
                    args.dtX(tIdx)(ColIx) = 0
                End If
                args.dtX(tIdx)(ColIx) = CDec(args.dtX(tIdx)(ColIx)) + HFIRow.Amount * Sign1 * Sign2
            End If

            '-------------------------------
            'this Treats an eventual Cancel Events...
            If bw.CancellationPending Then
                Exit Sub
            End If

            'this sends the progress...
            If Now > ReportTime.AddMilliseconds(1000) Then
                ' Progress is sent at most once per second; for example, r = 499 with 1000 rows
                ' reports Int(500/1000*100) = 50.
                bw.ReportProgress(Int((r + 1) / RowCount * 100))
                ReportTime = Now
            End If
            '-------------------------------
        Next r
    End Sub
    ''' <summary>
    ''' Reads the menu choices of the active tab (items ending in 1 for tab 0, in 2 for tab 1) and
    ''' builds the RowFilter of the dtX view. The ActID clause always keeps the total row. For
    ''' example, FSI "BS" with Assets only gives "((FSI = 'BS') And (ActType = 'A')) Or (ActID =
    ''' 'TOTAL:')".
    ''' </summary>
    Private Sub ApplyFilters()
        '-------------------
        'Get Current FSI
        If TabControl1.SelectedIndex = 0 Then
            If SelectedFSIToolStripMenuItem1.Checked Then
                ' Uses the typed or selected FSI text; Trim avoids a mismatch caused by stray
                ' spaces.
                FSIFilter = Trim(tsComboBoxFSI1.Text)
            Else
                FSIFilter = ""
            End If
            'Get Actype Filter
            If AssetsOnlyToolStripMenuItem1.Checked Then
                AcctTypeFilter = "A"
            ElseIf LiabilitiesOnlyToolStripMenuItem1.Checked Then
                AcctTypeFilter = "L"
            ElseIf IncomeOnlyToolStripMenuItem1.Checked Then
                AcctTypeFilter = "I"
            ElseIf ExpensesOnlyToolStripMenuItem1.Checked Then
                AcctTypeFilter = "E"
            ElseIf CashOnlyToolStripMenuItem1.Checked Then
                AcctTypeFilter = "C"
            Else
                AcctTypeFilter = ""
            End If
        Else
            If SelectedFSIToolStripMenuItem2.Checked Then
                FSIFilter = Trim(tsComboBoxFSI2.Text)
            Else
                FSIFilter = ""
            End If
            'Get Actype Filter
            If AssetsOnlyToolStripMenuItem2.Checked Then
                AcctTypeFilter = "A"
            ElseIf LiabilitiesOnlyToolStripMenuItem2.Checked Then
                AcctTypeFilter = "L"
            ElseIf IncomeOnlyToolStripMenuItem2.Checked Then
                AcctTypeFilter = "I"
            ElseIf ExpensesOnlyToolStripMenuItem2.Checked Then
                AcctTypeFilter = "E"
            ElseIf CashOnlyToolStripMenuItem2.Checked Then
                AcctTypeFilter = "C"
            Else
                AcctTypeFilter = ""
            End If
        End If

        'Apply Filters to dtX
        '--------------------
        With BwArgs.dtX.DefaultView
            ' Edits in the grid go through this view, so it must stay editable.
            .AllowEdit = True
            If FSIFilter = "" And AcctTypeFilter = "" Then
                .RowFilter = ""
            ElseIf FSIFilter <> "" And AcctTypeFilter = "" Then
                .RowFilter = String.Format("(FSI = '{0}') Or (ActID = '{1}')", FSIFilter, TotalTag)
            ElseIf FSIFilter = "" And AcctTypeFilter <> "" Then
                .RowFilter = String.Format("(ActType = '{0}') Or (ActID = '{1}')", AcctTypeFilter, TotalTag)
            Else
                .RowFilter = String.Format("((FSI = '{0}') And (ActType = '{1}')) Or (ActID = '{2}')", FSIFilter, AcctTypeFilter, TotalTag)
            End If
        End With
    End Sub

    Private Sub CalculateTotals()
        Dim TotalRow As DataRow = BwArgs.dtX.Rows.Find(TotalTag)
        Dim TotalAmt As Decimal
        Dim ActSign1, ActSign2 As SByte


        'Set ActType for Total Row to Force Ordering
        If AcctTypeFilter = "I" Or AcctTypeFilter = "L" Then
            TotalRow("ActType") = "(Cr)"
            ActSign1 = -1
        Else
            TotalRow("ActType") = "(Dt)"
            ActSign1 = 1
        End If

        ' Counts the grid columns; dtX has the same columns at the same indices.
        If DataGridView1.Columns.Count > FixedColsCount Then

            For ColNdx As Integer = FixedColsCount To DataGridView1.Columns.Count - 1
                ' The total row is itself one of the view rows. Setting it to 0 first keeps its
                ' old value out of the new sum.
                TotalRow(ColNdx) = 0
                TotalAmt = 0
                'Pick the reflected values from the dt...
                For Each rowData As DataRow In BwArgs.dtX.DefaultView.ToTable.Rows
                    If rowData("ActType").ToString = "I" Or rowData("ActType").ToString = "L" Then
                        ActSign2 = -1
                    Else
                        ActSign2 = 1
                    End If
                    If Not IsDBNull(rowData(ColNdx)) Then TotalAmt += (CDec(rowData(ColNdx)) * ActSign2)
                Next
                TotalRow(ColNdx) = TotalAmt * ActSign1
            Next

        End If

    End Sub

    ''' <summary>
    ''' r is the display row in the dtX view and c the column of the edited cell. Every loaded HFI
    ''' row of that account and cell is deleted. A new row with the edited amount is then added,
    ''' unless the cell is empty or the amount is zero after rounding.
    ''' </summary>
    Private Sub PushChangesFromXToHFI(r As Integer, c As Integer)
        '============================================================
        'Called only from after edit...
        Dim ColHdr As String = BwArgs.dtX.Columns(c).ColumnName
        Dim CreditYN As Boolean = False
        Dim ActType As String = BwArgs.dtX.DefaultView(r)("ActType").ToString
        Dim dbNum As Decimal
        Dim NewHFIRow As MainStorageDataSet.HFIRow
        Dim HFIRow As HFIRow

        ' The period of the centre tab; for example, year "2023" and MQ "03" give 2023 + 0.03 =
        ' 2023.03.
        Dim PerCndt As Decimal = CInt(Val(tsComboBoxYear.Text)) + CDec(Val(tsComboBoxMQ.Text) / 100)
        Dim ccstr As String

        If IsNothing(tsComboBoxCC.ComboBox.SelectedValue) Then
            ccstr = "-1"
        Else
            ccstr = tsComboBoxCC.ComboBox.SelectedValue.ToString
        End If

        ' This is the same mode that CellBeginEdit refuses, so nothing is changed here.
        If (TabControl1.SelectedIndex = 0 And EntityTotalToolStripMenuItem.Checked And My.Settings.p_UseStructureCostCentres = True) Then
            'Skip, do not  save at all... Later call Validating is called and pushed value back to HFI
        Else
            'Reset this Entity/Period...
            Dim HFIRowCount As Integer = HFI.dtHFI.Rows.Count

            'Cleanup the Updated lines and merge with new ones
            If HFIRowCount > 0 Then
                ' The loop runs backwards because deleting a newly added row removes it from the
                ' collection, which would shift the indices ahead of a forward loop.
                For hfndx As Integer = HFIRowCount - 1 To 0 Step -1
                    HFIRow = HFI.dtHFI(hfndx)
                    ' Fields of an already deleted row cannot be read, so such rows are skipped.
                    If HFIRow.RowState <> DataRowState.Deleted Then
                        If My.Settings.p_UseStructureCostCentres Then
                            If HFIRow.IsCentreIDNull Then
                                ' These CentreID rewrites apply to every loaded row, not just
                                ' those of the edited account, before the matching test below.
                                HFIRow.CentreID = "[unassigned]"
                            End If
                        Else
                            HFIRow.CentreID = CentreNotUsedTag
                        End If

                        ' Matches the account of the edited display row through its ActID.
                        If HFIRow.AccountID = BwArgs.dtX.DefaultView(r)("ActID").ToString Then
                            If TabControl1.SelectedIndex = 1 Then
                                ' On the centre tab, the cell is identified by the column's
                                ' CentreID together with the selected period.
                                If HFIRow.CentreID = ColHdr And HFIRow.PeriodDec = PerCndt Then
                                    'Delete this Column for this Account
                                    HFIRow.Delete()
                                End If
                            Else
                                ' On the period tab, the cell is identified by the period decoded
                                ' from the column header, and by the chosen centre when structure
                                ' cost centres are on.
                                If HFIRow.PeriodDec = CommonFunctions.ToPerDec(ColHdr) And (HFIRow.CentreID = ccstr Or Not My.Settings.p_UseStructureCostCentres) Then
                                    'Delete this Column for this Account
                                    HFIRow.Delete()
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            'Is there any valid data to add
            If Not IsDBNull(BwArgs.dtX.DefaultView(r)(c)) Then

                'Prepare data to save the amounts in the DBase....
                dbNum = Val(BwArgs.dtX.DefaultView(r)(c))

                ' Keeps four decimals; for example, 12.345678 is stored as 12.3457.
                dbNum = Math.Round(dbNum, 4)

                ' A zero amount leaves only the deletion above, so the cell ends up with no stored
                ' row.
                If dbNum <> 0 Then
                    'Amount debit/credit is dependent on the account nature
                    If ActType = "L" Or ActType = "I" Then CreditYN = True Else CreditYN = False
                    ' Liability and income amounts are stored with CreditYN True. Typing 250 on a
                    ' liability stores 250 as a credit, and the two signs in
                    ' PushFreshDataFromDtHFIToDtX cancel, so 250 shows again after a reload.
                    NewHFIRow = HFI.dtHFI.NewHFIRow
                    With NewHFIRow
                        .AccountID = BwArgs.dtX.DefaultView(r)("ActID").ToString

                        'This was introduced for Publish To Excel Compatibility with the Importation
                        .CreditYN = CreditYN
                        .ProjectID = ""
                        .Amount = dbNum
                        ' On the centre tab the column gives the centre and the period comes from
                        ' the combos. On the period tab the column gives the period and the centre
                        ' comes from the selection or the not-used tag.
                        If TabControl1.SelectedIndex = 1 Then
                            .CentreID = ColHdr
                            .PeriodDec = PerCndt

                        Else
                            .PeriodDec = CommonFunctions.ToPerDec(ColHdr)

                            If My.Settings.p_UseStructureCostCentres = True Then
                                .CentreID = ccstr
                            Else
                                .CentreID = CentreNotUsedTag
                            End If
                        End If
                    End With
                    'Adds the row in the caller's HFI
                    HFI.dtHFI.Rows.Add(NewHFIRow)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes HFI back, reloads it for the current selection so later edits match fresh rows, and
    ''' raises ExecRqTrActuals.
    ''' </summary>
    Private Sub PersistChangesInDtHFI()
        '========================================================
        'Now Update the Worker's dtHFI - Persist the data in the base...
        Me.HFI.UpdateHFI()

        'Reload dbHFI with ProcYear Data...
        LoadDtHFI()

        'Execute Actuals Roll Call AutoSaver Timer...
        Global.SolnoLix.ServiceGlobalVariables.ExecRqTrActuals = True
    End Sub

    ''' <summary>
    ''' Rebuilds the To-year list so it starts at the chosen From year and selects that first entry;
    ''' for example, From 2021 with end year 2025 lists 2021..2025 and selects 2021. Changing the
    ''' selection raises SelectedIndexChanged, which flags a reload.
    ''' </summary>
    Private Sub tsComboBoxFromYr_Validated(sender As Object, e As System.EventArgs) Handles tsComboBoxFromYr.Validated
        tsComboBoxToYr.ComboBox.Items.Clear()
        With My.Settings
            For iYr As Double = Val(tsComboBoxFromYr.ComboBox.Text.ToString) To .p_PeriodYearEnd
                tsComboBoxToYr.ComboBox.Items.Add(iYr.ToString)
            Next
        End With
        tsComboBoxToYr.ComboBox.SelectedIndex = 0
    End Sub

    Private Sub tsComboBoxes_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tsComboBoxYear.Validating, tsComboBoxFromYr.Validating, tsComboBoxToYr.Validating
        With CType(sender, System.Windows.Forms.ToolStripComboBox)
            ' Text that is not in the list is replaced by the first item, so the period math
            ' always gets a listed year.
            If Not .ComboBox.Items.Contains(.ComboBox.Text) Then
                .ComboBox.Text = .ComboBox.Items(0).ToString
            End If
        End With
    End Sub


    Private Sub tsComboBoxeMQ_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tsComboBoxMQ.Validating
        With CType(sender, System.Windows.Forms.ToolStripComboBox)
            ' Pads typed text the same way as the items. With MQmax 12, "3" becomes "03" and is
            ' accepted, while "13" is not listed and becomes "01".
            .Text = Microsoft.VisualBasic.Right("0" + .Text, Len(MQmax.ToString))
            If Not .ComboBox.Items.Contains(.ComboBox.Text) Then
                .ComboBox.Text = .ComboBox.Items(0).ToString
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles the Entity Total / Selected Centre choice. RadioUpdateItems unchecks the other item,
    ''' which runs this handler again for it. The caption is set after that call, so the checked
    ''' item's text ends up on the button. The change also shows or hides the centre combo and flags
    ''' a reload.
    ''' </summary>
    Private Sub ToolStrip1MenuItems1_CheckedChanged(sender As Object, e As System.EventArgs) Handles SelectedCCOnlyToolStripMenuItem.CheckedChanged, EntityTotalToolStripMenuItem.CheckedChanged
        '==============================================================================================================================================
        Dim TSCBtn As ToolStripDropDownButton
        Dim TSMItem As ToolStripMenuItem
        If EventLock Then Exit Sub

        'Enable/Disable Cost Centres Combo
        TSMItem = sender
        TSCBtn = TSMItem.OwnerItem

        RadioUpdateItems(TSMItem)

        'Update the TSCCCtrl Caption for this Item
        TSCBtn.Text = String.Format(TSCBtn.Tag.ToString, TSMItem.Text)

        'Show the Combo Cost Centre for a selected Cost Centre
        tsComboBoxCC.Visible = SelectedCCOnlyToolStripMenuItem.Checked

        ' While Load is still running, only the menu state and caption are updated.
        If EventLock2 Then Exit Sub

        'Set the Change Flag for this Tab
        If TabControl1.SelectedIndex > -1 Then TabControl1.SelectedTab.ImageKey = "Edit"

        'Go to the new selection and start reloading data...
        NeedsReload = True
        Tmr.Stop()
        Tmr.Start()
    End Sub

    ''' <summary>
    ''' Handles the FSI and account-type menus of both tabs. They change only the filter and the
    ''' totals, never the data. The caption is set after RadioUpdateItems, so the checked item wins
    ''' over the calls made for items being unchecked.
    ''' </summary>
    Private Sub ToolStrip1MenuItems2_CheckedChanged(sender As Object, e As System.EventArgs) Handles SelectedFSIToolStripMenuItem1.CheckedChanged, _
                AllFSIToolStripMenuItem1.CheckedChanged, SelectedFSIToolStripMenuItem2.CheckedChanged, _
                AllFSIToolStripMenuItem2.CheckedChanged, AssetsOnlyToolStripMenuItem1.CheckedChanged, _
                AllAccountsToolStripMenuItem1.CheckedChanged, LiabilitiesOnlyToolStripMenuItem1.CheckedChanged, _
                 IncomeOnlyToolStripMenuItem1.CheckedChanged, AssetsOnlyToolStripMenuItem2.CheckedChanged, _
                 AllAccountsToolStripMenuItem2.CheckedChanged, LiabilitiesOnlyToolStripMenuItem2.CheckedChanged, _
                 ExpensesOnlyToolStripMenuItem1.CheckedChanged, CashOnlyToolStripMenuItem1.CheckedChanged, IncomeOnlyToolStripMenuItem2.CheckedChanged, _
                 ExpensesOnlyToolStripMenuItem2.CheckedChanged, CashOnlyToolStripMenuItem2.CheckedChanged
        '========================================================
        Dim TSCBtn As ToolStripDropDownButton
        Dim TSMItem As ToolStripMenuItem


        'Very usefull to prevent running twice this sub at the time the Reload is processing...
        If EventLock Then Exit Sub

        TSMItem = sender
        TSCBtn = TSMItem.OwnerItem
        RadioUpdateItems(TSMItem)

        'Update the TSCCCtrl Caption for this Item
        TSCBtn.Text = String.Format(TSCBtn.Tag.ToString, TSMItem.Text)

        'Show the FSI Combos for a selected FSI
        tsComboBoxFSI1.Visible = SelectedFSIToolStripMenuItem1.Checked
        tsComboBoxFSI2.Visible = SelectedFSIToolStripMenuItem2.Checked

        ' During Load, the menu state is updated without filtering.
        If EventLock2 Then Exit Sub

        ' Dont reload in this case... do just filtering
        If IsBusy Then Exit Sub

        'Apply Filters to dtX
        '--------------------
        ApplyFilters()

        CalculateTotals()
        'NB: There is in general no need to store in the Project Details Structure this data, because
        'it can be obtained on the fly,
    End Sub

    Private Sub tsddbtns_DropDownItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsddbtnCentres.DropDownItemClicked, tsddbtnAccountTypeFilter1.DropDownItemClicked, tsddbtnFSI1.DropDownItemClicked, tsddbtnAccountTypeFilter2.DropDownItemClicked, tsddbtnFSI2.DropDownItemClicked
        '===============================================================================================================
        Dim TSIM As ToolStripMenuItem = CType(e.ClickedItem, System.Windows.Forms.ToolStripMenuItem)
        ' Clicking an item only checks it. The CheckedChanged handlers do the radio logic, and
        ' clicking an item that is already checked raises no change.
        TSIM.Checked = True
    End Sub
    ''' <summary>
    ''' Makes the drop-down items act as radio buttons: when an item becomes checked, every sibling
    ''' is unchecked. Unchecking an item does nothing here. Every drop-down item must be a
    ''' ToolStripMenuItem for the For Each conversion.
    ''' </summary>
    Private Sub RadioUpdateItems(tsSelItem As ToolStripMenuItem)
        If tsSelItem.Checked Then
            Dim TSCCCtrl As ToolStripDropDownButton
            TSCCCtrl = tsSelItem.OwnerItem
            For Each TSIt As ToolStripMenuItem In TSCCCtrl.DropDownItems
                If TSIt IsNot tsSelItem Then TSIt.Checked = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Any change of year, period or centre can change the amount columns and the loaded range, so
    ''' the headers are marked for rebuild along with the reload.
    ''' </summary>
    Private Sub tsComboBoxes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tsComboBoxYear.SelectedIndexChanged, tsComboBoxCC.SelectedIndexChanged, tsComboBoxMQ.SelectedIndexChanged, tsComboBoxToYr.SelectedIndexChanged, tsComboBoxFromYr.SelectedIndexChanged
        If EventLock2 Then Exit Sub

        'Set the Change Flag for this Tab
        If TabControl1.SelectedIndex > -1 Then TabControl1.SelectedTab.ImageKey = "Edit"

        HeadersNeedReset = True
        NeedsReload = True
        Me.Tmr.Start()
    End Sub
    ''' <summary>
    ''' A different FSI only refilters the loaded rows and recalculates the totals, with no reload.
    ''' </summary>
    Private Sub tsComboBoxFSI_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tsComboBoxFSI2.SelectedIndexChanged, tsComboBoxFSI1.SelectedIndexChanged
        '================================================================================================
        'Only Applying Filters... so a reload is not necessary
        If IsBusy Then Exit Sub

        'Apply Filters to dtX
        '--------------------
        ApplyFilters()

        CalculateTotals()
    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        ' A right click opens the column toolbox and then applies its visibility settings.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ActualsToolbox.ShowDialog()

            UpdateColsVisibility()
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            SortView(e.ColumnIndex)
        End If
    End Sub
    ''' <summary>
    ''' Sorts by one of the fixed columns, always after RowOrder so the total row stays on top. A
    ''' second click on the same column switches to descending, and a third goes back to ascending.
    ''' For example, clicking ActID gives "RowOrder ASC, ActID ASC", and clicking it again gives
    ''' "RowOrder ASC, ActID DESC".
    ''' </summary>
    Private Sub SortView(ColIx As Integer)
        Dim SortColName As String

        'Exit if Column is out of Programmed Range
        If ColIx >= FixedColsCount Then Exit Sub

        'Set the Name of the Column to Sort or Sort Classification Column
        SortColName = DataGridView1.Columns(ColIx).Name

        If ColIx = SortColIx And SortColDir = False Then
            SortColDir = True
            BwArgs.dtX.DefaultView.Sort = "RowOrder ASC, " & SortColName & " DESC"
        Else
            SortColIx = ColIx
            SortColDir = False
            BwArgs.dtX.DefaultView.Sort = "RowOrder ASC, " & SortColName & " ASC"
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        '=========================================================================================
        With DataGridView1
            ' Updates the sort glyphs of fixed columns 1 to 5 from SortColIx and SortColDir.
            If e.ColumnIndex > 0 And e.ColumnIndex < FixedColsCount Then
                'Sort Glyph
                If e.ColumnIndex = SortColIx Then
                    If SortColDir Then
                        DataGridView1.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Descending
                    Else
                        DataGridView1.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Ascending
                    End If
                Else
                    DataGridView1.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.None
                End If
            End If

            Select Case e.ColumnIndex
                ' ActType here is the grid column. Its stored code is replaced for display by the
                ' label of the first "code,label" entry with the same code; the value in dtX stays
                ' unchanged.
                Case ActType.Index
                    For Each s As String In AcctType
                        If s.Split(",")(0) = DataGridView1(e.ColumnIndex, e.RowIndex).Value.ToString Then
                            e.Value = s.Split(",")(1)
                            Exit For
                        End If
                    Next
            End Select

            'Freeze the Total Bar
            Select Case e.RowIndex
                ' Row 0 is the total row because every sort begins with RowOrder. It is styled,
                ' frozen, and shows no text in the ActID column.
                Case 0
                    With DataGridView1.Rows(0)
                        .Tag = "frozen"
                        .DefaultCellStyle.BackColor = Color.LightSlateGray
                        .DefaultCellStyle.ForeColor = Color.White
                        .Frozen = True
                        If e.ColumnIndex = 1 Then
                            e.Value = ""
                        End If
                    End With
            End Select
        End With
    End Sub

    ''' <summary>
    ''' After confirmation, deletes loaded HFI rows that match the current view. Rows whose account
    ''' no longer exists are always deleted. Other rows are deleted when the centre, FSI and type
    ''' tests all pass. Only rows loaded by LoadDtHFI for the current range are considered, and the
    ''' data is then saved and reloaded.
    ''' </summary>
    Private Sub tsbtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnDelete.Click
        '==============================================================
        If MsgBox(My.Resources.ActualsFormMsgDeleteRange, vbOKCancel + vbInformation, My.Application.Info.Title) = vbOK Then

            For Each dbRow As MainStorageDataSet.HFIRow In HFI.dtHFI.Rows
                'Check if the dbRow's AccountType has still got records
                Dim AccountRow As MainStorageDataSet.AccountsRow = ServiceMasterData.dtAccounts.Rows.Find(dbRow.AccountID)
                If AccountRow Is Nothing Then
                    'Dump the record if there is no master in the accounts table
                    dbRow.Delete()
                Else
                    'Continue the normal filtering process
                    Dim TruthTable(2) As Boolean
                    ' The centre test passes in Entity Total mode, on the centre tab, or for rows
                    ' without a centre. Otherwise the row must belong to the selected centre, and
                    ' with no centre selected nothing passes.
                    If EntityTotalToolStripMenuItem.Checked Or TabControl1.SelectedIndex = 1 Or dbRow.IsCentreIDNull Then
                        TruthTable(0) = True
                    Else
                        If IsNothing(tsComboBoxCC.ComboBox.SelectedValue) Then 'comboboxcc is empty
                            TruthTable(0) = False
                        Else
                            If tsComboBoxCC.ComboBox.SelectedValue.ToString = dbRow.CentreID Then 'comboboxcc has a valid value and the row belongs to that centre
                                TruthTable(0) = True
                            Else
                                TruthTable(0) = False
                            End If
                        End If
                    End If

                    ' The filters are those from the last ApplyFilters; an empty filter passes
                    ' every row.
                    If FSIFilter = "" Or FSIFilter = AccountRow.FSI Then
                        TruthTable(1) = True
                    Else
                        TruthTable(1) = False
                    End If

                    If AcctTypeFilter = "" Or AcctTypeFilter = AccountRow.AccountType Then
                        TruthTable(2) = True
                    Else
                        TruthTable(2) = False
                    End If

                    If TruthTable(0) And TruthTable(1) And TruthTable(2) Then
                        dbRow.Delete()
                    End If
                End If
            Next

            PersistChangesInDtHFI()
            ForceReloadView()
        End If
    End Sub

#Region "Command Button Actions"

    ''' <summary>
    ''' The setting is written only when it differs from the button state; for example, a stored
    ''' True with the button now unchecked is saved as False and raises ExecRqTrActuals.
    ''' </summary>
    Private Sub tsbtnUseModule_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles tsbtnUseModule.CheckedChanged
        UseModuleButtonStateUpdate()
        'Set the Project Details UseProjectSetup Property
        If My.Settings.p_UseModuleActuals = Not tsbtnUseModule.Checked Then
            My.Settings.p_UseModuleActuals = tsbtnUseModule.Checked
            Global.SolnoLix.ServiceGlobalVariables.ExecRqTrActuals = True
        End If
    End Sub
    ''' <summary>
    ''' The part before "|" in the stored caption is used when the button is checked, the part after
    ''' it when unchecked; the unchecked state is also grayed.
    ''' </summary>
    Private Sub UseModuleButtonStateUpdate()
        If tsbtnUseModule.Checked Then
            tsbtnUseModule.Text = tsbtnUseModuleTag.ToString.Split("|")(0)
            tsbtnUseModule.ForeColor = Nothing
        Else
            tsbtnUseModule.Text = tsbtnUseModuleTag.ToString.Split("|")(1)
            tsbtnUseModule.ForeColor = Color.Gray
        End If
    End Sub
    Private Sub DataGridView1_Click(sender As Object, e As System.EventArgs) Handles DataGridView1.Click
        ' A click while a reload is pending drops the current edit and reloads at once instead of
        ' waiting for the timer.
        If NeedsReload Then
            DataGridView1.CancelEdit()
            ReLoadView()
        End If
    End Sub
    Private Sub DataGridView1_MouseEnter(sender As Object, e As System.EventArgs) Handles DataGridView1.MouseEnter
        DataGridView1.Focus()
    End Sub
    ''' <summary>
    ''' On the first attempt, disables the form, drops any edit, stops the reload timer and cancels
    ''' the worker. While IsBusy is set, the close is cancelled and TerminatorTimer retries every
    ''' second. The retry closes the form once RunWorkerCompleted has cleared IsBusy.
    ''' </summary>
    Private Sub ActualsForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        TerminatorTimer.Stop()
        If Not EventLockClosing Then
            Me.Enabled = False
            DataGridView1.CancelEdit()
            EventLockClosing = True

            'Stop the ReLoad Timer
            Tmr.Stop()
            'Trap here cancellation pending...
            Me.xBw.CancelAsync()
        End If
        If IsBusy Then
            TerminatorTimer.Interval = 1000
            TerminatorTimer.Start()
            e.Cancel = True
        Else
            TerminatorTimer.Stop()
            e.Cancel = False
        End If
    End Sub
    Private Sub TerminatorTimer_Tick(sender As Object, e As System.EventArgs) Handles TerminatorTimer.Tick
        ' Calls Close again, which re-enters FormClosing.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the six fixed column widths as "w0;w1;...;w5", which gives exactly the six entries
    ''' that Load expects, for example "40;80;60;200;150;70". It then raises ExecRqTrActuals if
    ''' edits were made, saves the settings and disposes the form.
    ''' </summary>
    Private Sub Me_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Storing the column widths of the grid just before closing
        ShowColWidthStr = DataGridView1.Columns(0).Width.ToString
        For c As Integer = 1 To 5
            ShowColWidthStr += ";" + DataGridView1.Columns(c).Width.ToString
        Next
        My.Settings.ActualsFormColWidths = ShowColWidthStr
        If EntriesNeeded Then
            EntriesNeeded = False
            ServiceGlobalVariables.ExecRqTrActuals = True
        End If
        EventLockClosing = False
        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady

        'this call is very important to save current settings...
        My.Settings.Save()

        'Set the Form Load Global Variable
        ServiceGlobalVariables.ActualsFormIsLoaded = False
        Me.Dispose()
    End Sub

#End Region

    Private Sub tsbtnPublishToExcel_Click(sender As Object, e As System.EventArgs) Handles tsbtnPublishToExcel.Click
        ' Not allowed during a reload, because the grid is unbound and disabled until the run
        ' completes.
        If Not IsBusy Then
            PublishAnyTableToExcel.PublishToExcel(tslblRepTitle.Text, DataGridView1, tslblRepTitle.Text + "-" + TabControl1.SelectedTab.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the import wizard for the "Actuals" target; this handler does not reload the view.
    ''' </summary>
    Private Sub tsbtnImportFromExcel_Click(sender As Object, e As System.EventArgs) Handles tsbtnImportFromExcel.Click
        '=================================================================================================================
        ImportFromExcelWizard.ShowDialog("Actuals")
    End Sub
End Class
