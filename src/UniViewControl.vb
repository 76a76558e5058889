' Builds a report grid for one view definition. CreateReport copies the view row into the public
' fields and validates it, then either shows the status panel with the reasons for failure or runs
' SetupVariables, RefreshEngine and PrepareGrid in that order. SetupVariables creates the one
' engine that matches RepViewType. RefreshEngine hands that engine to a BackgroundWorker, whose
' DoWork calls the engine's Refresh, and PrepareGrid rebuilds the grid columns while the worker
' runs. RunWorkerCompleted binds the returned DataTable, restores the remembered current cell and
' sets the owning docker's state. Cell formatting, grouping through row and cell Tags, zoom
' scaling and drill-down to the transactions dialog all read the fixed line columns that
' PrepareGrid configures.
Imports System.ComponentModel


Partial Public Class UniViewControl

    Const FSIEnum = 0
    Const AccountEnum = 1
    Const SumEnum = 2
    ''' <summary>
    ''' Tooltip template for budget-input A cells. {0} is the neighbouring B value and {1} the D
    ''' value, both with two decimals, and {2} is the R value as a percentage with one decimal.
    ''' CellFormatting fills it in.
    ''' </summary>
    Const GridCommentStr As String = "versus: {0}," & vbNewLine & "var: {1} ({2})"

    ''' <summary>
    ''' Both are read once in the constructor. Zoom code always multiplies these base values rather
    ''' than the current sizes, so repeated zoom changes don't compound: a 9 pt font at zoom 1.5 is
    ''' always 13.5 pt, whatever the previous zoom was.
    ''' </summary>
    Dim DefFontSize As Single, DefRowHeight As Integer
    Const ShowTechColsYN As Boolean = False
    ''' <summary>
    ''' PrepareGrid applies this as the SelectionBackColor, so it is the colour of the full-row
    ''' selection bar.
    ''' </summary>
    Dim SelBarColor As Color = Color.NavajoWhite
    ''' <summary>
    ''' While False, SelectionChanged clears any selection at once, so no bar stays highlighted.
    ''' UpdateSelector decides the value.
    ''' </summary>
    Public SelBarOn As Boolean = False

    Class RowInfoTag
        Public RowHeight As Integer
        Public RowFontSize As Integer
    End Class

    ''' <summary>
    ''' PrepareGrid stores one of these in each column's Tag. ColWidth is the width at zoom factor
    ''' 1. CellFormatting scales it, ColumnWidthChanged folds user resizes back into it, and
    ''' ResetColAndRowSizes restores it.
    ''' </summary>
    Class ColInfoTag
        Public ColWidth As Integer
    End Class

    ''' <summary>
    ''' Number of fixed line columns (23 entries in LineHeaders, so the value is 23). It is
    ''' therefore the index of the first period or total column. Columns at or above it are the ones
    ''' PrepareGrid deletes and recreates, and the ones CellFormatting treats as value columns.
    ''' </summary>
    Public FirstVarColsIx As Byte
    ''' <summary>
    ''' Sits between dtSource and the grid. It is emptied in the constructor and gets the worker
    ''' result on each successful completion.
    ''' </summary>
    Public bindingSource1 As New BindingSource
    ''' <summary>
    ''' DataTable that the active engine's Refresh produced in the most recent successful run.
    ''' </summary>
    Public dtSource As DataTable

    ''' <summary>
    ''' Year span actually laid out as columns: ViewFromFinYr and ViewToFinYr clamped by
    ''' SetupVariables to the configured period years.
    ''' </summary>
    Public GridFromFinYr, GridToFinYr As Integer

    ''' <summary>
    ''' The fields from here through ErrorTxt are copied from the view row by ReadParamsFromViewRow.
    ''' They are public, and each engine is constructed with this control as its argument.
    ''' </summary>
    Public RepTempName, RepTempStyle, RepViewID, RepViewName As String
    ''' <summary>
    ''' Chooses both the engine and the column layout. Per the branches below, 0 is a standard view,
    ''' 1 to 3 are two-version views, and 4 is a transaction register. Type 4 also skips the
    ''' template lookup and blanks the template fields.
    ''' </summary>
    Public RepViewType As Short
    Public RepTempID As String
    Public LibraryYN1 As Boolean
    Public SavedPlanID1 As String
    Public LibraryYN2 As Boolean
    Public SavedPlanID2 As String

    ''' <summary>
    ''' Raw years from the view row. The grid uses the clamped GridFromFinYr and GridToFinYr
    ''' instead.
    ''' </summary>
    Public ViewFromFinYr, ViewToFinYr As Integer
    Public ScenStatus As Byte
    Public ScenID As String
    Public CCStatus As Byte
    Public CCID As String
    Public ProjStatus As Byte
    Public ProjID As String
    Public ColCumYN As Boolean
    ''' <summary>
    ''' Compared against CommonViewEnums.ColSetupEnum in PrepareGrid to decide which AddPeriodCols
    ''' calls run and in what order. A value matching none of the five cases produces no period
    ''' columns.
    ''' </summary>
    Public ColSetup As Short
    ''' <summary>
    ''' When False, rows whose Hidden cell is true are hidden both while formatting and while
    ''' expanding a group.
    ''' </summary>
    Public LinesShowHiddenYN As Boolean
    Public CurrencySymbol As String
    Public CurrencyMultiplier As Integer
    ''' <summary>
    ''' Set to 1 when CurrencySymbol equals the configured internal symbol. Otherwise it takes the
    ''' configured exchange rate.
    ''' </summary>
    Public CurrencyFXRate As Double

    ''' <summary>
    ''' Loaded from the row, then overwritten by CreateReport with this run's validation result.
    ''' </summary>
    Public IntegrityYN As Boolean
    ''' <summary>
    ''' The literal "New" makes CreateReport and ShowEditScreen leave the layout alone. A successful
    ''' validation sets it to "OK".
    ''' </summary>
    Public ErrorTxt As String

    ''' <summary>
    ''' Starts True so CellFormatting does nothing until SetupVariables has run. No shown code sets
    ''' it back to True.
    ''' </summary>
    Dim EventLock As Boolean = True
    ''' <summary>
    ''' Grid position of the current cell, captured before a refresh. RunWorkerCompleted restores it
    ''' only if it still fits the new grid and its row is visible.
    ''' </summary>
    Dim CurCellRowIx As Integer, CurCellColIx As Integer

    Dim TechCols(), LineHeaders() As String
    ''' <summary>
    ''' Plan period read from settings in SetupVariables. PeriodIsHistoric compares each column's
    ''' period against it to decide whether the header gets an "h" marker.
    ''' </summary>
    Dim ViewPlanYr As Integer
    Dim ViewPlanMQ As Byte
    Dim ScenYN As Boolean = My.Settings.p_UseStructureScenarios

    ''' <summary>
    ''' Group cell images: a Tag of -1 shows UnGroupedIcon and a Tag of 1 shows GroupedIcon. A Tag
    ''' of 0 assigns neither image.
    ''' </summary>
    Dim GroupedIcon As Image = My.Resources.plus1
    Dim UnGroupedIcon As Image = My.Resources.minus1

    ''' <summary>
    ''' Inserted between the year and the period number in every period column name, and so also in
    ''' the DataPropertyName that must match a field of the bound table.
    ''' </summary>
    Dim PerType As String = My.Settings.p_PeriodType
    Dim strPer As String

    ''' <summary>
    ''' SetupVariables leaves at most one of these non-Nothing, the one matching RepViewType.
    ''' RefreshEngine passes that one to the worker.
    ''' </summary>
    Private EngineX As UniViewEngineX
    Private EngineZ As UniViewEngineZ
    Private EngineT As UniViewEngineA
    ''' <summary>
    ''' Receives State, RefreshProgress and NeedsReset from this control, and supplies the
    ''' ZoomFactor that all size scaling multiplies by.
    ''' </summary>
    Private OwnerViewDocker As RepViewDocker

    ''' <summary>
    ''' Runs the engine's Refresh off the UI thread. The constructor enables progress reporting and
    ''' cancellation.
    ''' </summary>
    Public WithEvents ViewerCtrlBW As New System.ComponentModel.BackgroundWorker

    Dim StatusMsgArray() As String

    ''' <summary>
    ''' Copies the themed grid font into the header and cell styles before DefFontSize is read, so
    ''' zoom scales from the themed size. The control starts with the status panel showing and the
    ''' grid hidden until CreateReport validates a view.
    ''' </summary>
    Sub New(ByRef OwnerViewDockerCtrl As RepViewDocker)
        InitializeComponent()
        OwnerViewDocker = OwnerViewDockerCtrl
        With My.Settings
            DataGridView1.ColumnHeadersDefaultCellStyle.Font = .UIThemeGridFont
            DataGridView1.DefaultCellStyle.Font = .UIThemeGridFont
        End With
        ' The designer text of lblStatus holds all status messages joined by "|". Index 0 is the
        ' idle text and index 1 the needs-attention heading. Indexes 2 to 5 are String.Format
        ' templates that each take one uppercased ID.
        StatusMsgArray = lblStatus.Text.Split(CChar("|"))
        lblStatus.Text = StatusMsgArray(0)
        Panel1.Visible = True
        DataGridView1.Visible = False

        ViewerCtrlBW.WorkerReportsProgress = True
        ViewerCtrlBW.WorkerSupportsCancellation = True
        DefFontSize = DataGridView1.DefaultCellStyle.Font.Size
        DefRowHeight = DataGridView1.RowTemplate.Height

        ' Leaves the binding source empty, so nothing is bound until the first worker run
        ' completes.
        bindingSource1.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' One handler covers the icon, status label, grid and panel, so a click anywhere on the
    ''' control triggers the same view refresh on the viewer form.
    ''' </summary>
    Private Sub AnyControl_Click(sender As Object, e As System.EventArgs) Handles lblInfoIcon.Click, lblStatus.Click, DataGridView1.Click, Panel1.Click
        RepViewerForm.RefreshView(False)
    End Sub

    ''' <summary>
    ''' OnOff True shows the status panel and hides the grid, and False does the reverse. A view
    ''' whose ErrorTxt is "New" keeps its current layout. Every other call also resets the status
    ''' label to the idle message.
    ''' </summary>
    Public Sub ShowEditScreen(OnOff As Boolean)
        If ErrorTxt = "New" Then Exit Sub
        lblStatus.Text = StatusMsgArray(0)
        Panel1.Visible = OnOff
        DataGridView1.Visible = (Not OnOff)
    End Sub

    ''' <summary>
    ''' Order matters here. Parameters are read, then validated, and only a valid view with no
    ''' worker running goes on. SetupVariables must come first because it creates the engine and
    ''' unlocks formatting; RefreshEngine then starts the worker, and PrepareGrid rebuilds the
    ''' columns while it runs. The data is bound in RunWorkerCompleted.
    ''' </summary>
    Public Sub CreateReport(ReportViewID As String)

        ' This also loads ErrorTxt and IntegrityYN from the row. A False result is acted on only
        ' after validation, so the status text still reflects the validity flags.
        Dim ParamsOK As Boolean = ReadParamsFromViewRow(ReportViewID)
        ' Stops if the control is already disposed, because every later step touches child
        ' controls or the owner docker.
        If Me.IsDisposed Then Exit Sub
        ' A view marked "New" is not validated. The docker goes to StateNew and the idle panel is
        ' shown.
        If ErrorTxt = "New" Then
            OwnerViewDocker.State = RepViewDocker.StateEnum.StateNew
            lblStatus.Text = StatusMsgArray(0)
            Panel1.Visible = True
            DataGridView1.Visible = False

            Exit Sub
        End If

        ' The validity flags passed here are the fields declared near CellFormatting. They are
        ' read immediately below to build the status text.
        If (RepViewerCommon.ValidateViewRow(ReportViewID, ViewRowExists, IsRepTempIDValid, IsSavedPlan1Valid, IsSavedPlan2Valid, IsCCValid, IsScenValid)) Then
            Panel1.Visible = False
            DataGridView1.Visible = True
            IntegrityYN = True
            ErrorTxt = "OK"
        Else ' View need attention

            ' One formatted piece is appended per failed check. For example, a bad template and a
            ' bad CCID give the heading, then piece 2 with RepTempID uppercased, then piece 4 with
            ' CCID uppercased. Both saved plans share piece 3.
            lblStatus.Text = StatusMsgArray(1)
            If (Not IsRepTempIDValid) Then lblStatus.Text += String.Format(StatusMsgArray(2), RepTempID.ToUpper)
            If (Not IsSavedPlan1Valid) Then lblStatus.Text += String.Format(StatusMsgArray(3), SavedPlanID1.ToUpper)
            If (Not IsSavedPlan2Valid) Then lblStatus.Text += String.Format(StatusMsgArray(3), SavedPlanID2.ToUpper)
            If (Not IsCCValid) Then lblStatus.Text += String.Format(StatusMsgArray(4), CCID.ToUpper)
            If (Not IsScenValid) Then lblStatus.Text += String.Format(StatusMsgArray(5), ScenID.ToUpper)
            Panel1.Visible = True
            DataGridView1.Visible = False
            IntegrityYN = False
        End If

        ' IntegrityYN is set above from this run's validation.
        If ParamsOK = False OrElse IntegrityYN = False Then
            OwnerViewDocker.State = RepViewDocker.StateEnum.StateError
            Exit Sub
        End If

        ' The position is remembered before the columns are rebuilt and the data rebound. Both
        ' steps reset the grid's current cell.
        If DataGridView1.CurrentRow IsNot Nothing Then
            CurCellRowIx = DataGridView1.CurrentCell.RowIndex
            CurCellColIx = DataGridView1.CurrentCell.ColumnIndex
        End If

        ' A refresh already in progress makes this request return without changing the docker
        ' state; the request is dropped, not queued.
        If ViewerCtrlBW.IsBusy Then Exit Sub

        OwnerViewDocker.State = RepViewDocker.StateEnum.StateBusy

        SetupVariables()
        RefreshEngine()
        PrepareGrid()

    End Sub

    ''' <summary>
    ''' Returns False when the view row is missing, or when a non-register view's template row is
    ''' missing. In the second case the fields already copied from the view row stay set. Returns
    ''' True otherwise.
    ''' </summary>
    Private Function ReadParamsFromViewRow(ReportViewID As String) As Boolean

        ' Keys the views table on its auto-ID column before the helper looks the view up.
        RepViewerCommon.dtFinRepViews.PrimaryKey = New DataColumn() {RepViewerCommon.dtFinRepViews.RepViewAutoIDColumn}
        Dim RepViewRow As MainStorageDataSet.FinRepViewsRow = RepViewerCommon.GetFinRepViewRow(ReportViewID)

        If RepViewRow Is Nothing Then
            Return False
        Else
            With RepViewRow
                Me.RepViewID = .RepViewID
                Me.RepViewName = .RepViewName
                Me.RepViewType = .RepViewType
                Me.RepTempID = .RepTempID
                Me.LibraryYN1 = .LibraryYN1
                Me.LibraryYN2 = .LibraryYN2
                Me.SavedPlanID1 = .SavedPlanID1
                Me.SavedPlanID2 = .SavedPlanID2

                Me.ViewFromFinYr = .ViewFromFinYr
                Me.ViewToFinYr = .ViewToFinYr
                Me.ScenStatus = .ScenStatus
                Me.ScenID = .ScenID
                Me.CCStatus = .CCStatus
                Me.CCID = .CCID
                Me.ProjStatus = .ProjStatus
                Me.ProjID = .ProjID
                Me.ColCumYN = .ColCumYN
                Me.ColSetup = .ColSetup
                Me.LinesShowHiddenYN = .LinesShowHiddenYN
                Me.CurrencySymbol = .ProjID
                ' Choose is 1-based, so ProjStatus 0, 1 and 2 give 1, 1000 and 1000000. Any other
                ' status makes Choose return Nothing, which CInt turns into 0.
                Me.CurrencyMultiplier = CInt(Choose(.ProjStatus + 1, 1, 1000, 1000000))
                Me.IntegrityYN = .IntegrityYN
                Me.ErrorTxt = .ErrorTxt
            End With

            If Me.CurrencySymbol = My.Settings.p_CurrencyInternalSymbol Then
                Me.CurrencyFXRate = 1
            Else
                Me.CurrencyFXRate = My.Settings.p_CurrencyExchangeRate
            End If


            If Me.RepViewType <> 4 Then
                ' DataRowCollection.Find needs a primary key on the table, so the key is set to
                ' the template ID column before the lookup.
                ServiceMasterData.dtRepTemplates.PrimaryKey = New DataColumn() {ServiceMasterData.dtRepTemplates.RepTemplateIDColumn}
                Dim RepTempRow As MainStorageDataSet.RepTemplatesRow = CType(ServiceMasterData.dtRepTemplates.Rows.Find(RepViewRow.RepTempID), MainStorageDataSet.RepTemplatesRow)
                If RepTempRow Is Nothing Then
                    Return False
                Else
                    With RepTempRow
                        Me.RepTempName = .Description
                        Me.RepTempStyle = .RepStyle
                    End With

                End If
            Else
                ' Transaction register views have no template, so the template fields are blanked
                ' rather than left from a previous view.
                Me.RepTempID = ""
                Me.RepTempName = ""
                Me.RepTempStyle = ""
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Clears all three engine references first, so a view whose type changed does not keep an old
    ''' engine. A type outside 0 to 4 leaves all three Nothing. Always returns True.
    ''' </summary>
    Private Function SetupVariables() As Boolean
        EngineX = Nothing
        EngineZ = Nothing
        EngineT = Nothing

        Select Case Me.RepViewType
            Case 0 ' Standard View (1 version of data)
                EngineX = New UniViewEngineX(Me)
            Case 1, 2, 3 ' 2 Version View (Var analysis, Can overlay History Import to View Plan, Can overlay Budget to Plan)
                EngineZ = New UniViewEngineZ(Me)
            Case 4 ' Transaction Register
                EngineT = New UniViewEngineA(Me)
        End Select

        With My.Settings
            ' Example with settings years 2018 to 2022. A view of 2015 to 2030 becomes 2018 to
            ' 2022. A view of 2025 to 2016 clamps to From 2022 and To 2018, and the last check
            ' then pulls From down to 2018, giving a single year.
            Me.GridFromFinYr = ViewFromFinYr : If Me.GridFromFinYr < .p_PeriodYearStart Then Me.GridFromFinYr = .p_PeriodYearStart
            If Me.GridFromFinYr > .p_PeriodYearEnd Then Me.GridFromFinYr = .p_PeriodYearEnd
            Me.GridToFinYr = ViewToFinYr : If Me.GridToFinYr < .p_PeriodYearStart Then Me.GridToFinYr = .p_PeriodYearStart
            If Me.GridToFinYr > .p_PeriodYearEnd Then Me.GridToFinYr = .p_PeriodYearEnd
            If Me.GridFromFinYr > Me.GridToFinYr Then Me.GridFromFinYr = Me.GridToFinYr
            ViewPlanYr = .p_PeriodYearPlan
            ViewPlanMQ = .p_PeriodMQPlan
        End With

        ' Unlocks CellFormatting. From here on every formatting event runs the full handler, which
        ' reads the fixed line columns by index.
        EventLock = False

        Return True
    End Function

    ''' <summary>
    ''' Public so the grid can be recomputed without re-reading the view row. It relies on
    ''' SetupVariables having created the engine for the current RepViewType. Returns False, with
    ''' the state unchanged, when the worker is busy.
    ''' </summary>
    Public Function RefreshEngine() As Boolean
        If ViewerCtrlBW.IsBusy Then Return False

        OwnerViewDocker.State = RepViewDocker.StateEnum.StateBusy
        Select Case Me.RepViewType
            Case 0 ' Standard View (1 version of data)
                ' The engine travels as the worker argument, so DoWork reads it from e.Argument
                ' instead of from the fields.
                ViewerCtrlBW.RunWorkerAsync(EngineX)
            Case 1, 2, 3 ' 2 Version View (Var analysis, Can overlay History Import to View Plan, Can overlay Budget to Plan)
                ViewerCtrlBW.RunWorkerAsync(EngineZ)
            Case 4 ' Transaction Register 
                ViewerCtrlBW.RunWorkerAsync(EngineT)
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Runs on the worker thread. It casts the argument back to the engine class matching
    ''' RepViewType, hands the worker to that engine's Refresh, and returns the engine's table as
    ''' e.Result for the completion handler to bind.
    ''' </summary>
    Private Sub ViewerCtrlBW_DoWork(sender As Object, e As DoWorkEventArgs) Handles ViewerCtrlBW.DoWork

        Dim worker As System.ComponentModel.BackgroundWorker = _
            CType(sender, System.ComponentModel.BackgroundWorker)

        Dim ReturnYN As Boolean

        Select Case Me.RepViewType
            Case 0 ' Standard View (1 version of data)
                With CType(e.Argument, UniViewEngineX)
                    ReturnYN = .Refresh(worker, False)
                    e.Result = .dtX
                End With
            Case 1, 2, 3 ' 2 Version View (Var analysis, Can overlay History Import to View Plan, Can overlay Budget to Plan)
                With CType(e.Argument, UniViewEngineZ)
                    ReturnYN = .Refresh(worker)
                    e.Result = .dtZ
                End With
            Case 4 ' Transaction Register 
                With CType(e.Argument, UniViewEngineA)
                    ReturnYN = .Refresh(worker, False)
                    e.Result = .dtT
                End With
        End Select


        ' Cancellation is checked only after Refresh returns. Setting e.Cancel makes
        ' RunWorkerCompleted see Cancelled, and reading e.Result in that state would throw, which
        ' is why the completion handler checks Cancelled first.
        If worker.CancellationPending Then e.Cancel = True

    End Sub

    Private Sub ViewerCtrlBW_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles ViewerCtrlBW.ProgressChanged
        ' Progress is forwarded to the docker, but not after this control is disposed.
        If Me.IsDisposed = False Then OwnerViewDocker.RefreshProgress = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. A cancelled run and a failed run are handled the same way: the docker
    ''' is flagged for reset and set to error, and the previously bound data stays in place.
    ''' </summary>
    Private Sub ViewerCtrlBW_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ViewerCtrlBW.RunWorkerCompleted
        If Me.IsDisposed Then Exit Sub
        If e.Cancelled Then
            OwnerViewDocker.NeedsReset = True
            OwnerViewDocker.State = RepViewDocker.StateEnum.StateError
        ElseIf e.Error IsNot Nothing Then
            OwnerViewDocker.NeedsReset = True
            OwnerViewDocker.State = RepViewDocker.StateEnum.StateError
        Else
            ' The new table replaces the old one in the binding source. ResetBindings(True)
            ' signals a metadata change, because the set of fields can differ between runs.
            dtSource = CType(e.Result, DataTable)
            bindingSource1.DataSource = dtSource
            bindingSource1.ResetBindings(True)
            DataGridView1.DataSource = Nothing : DataGridView1.DataSource = bindingSource1 ' Mono's grid keeps the columns it found when DataSource was set
            ' Example: the remembered cell was row 5, column 30, and the new grid has 40 rows and
            ' 60 columns, so the cell is reselected if row 5 is visible. A DataGridView cannot
            ' make a cell in an invisible row current, so hidden rows are skipped.
            If DataGridView1.Rows.Count > CurCellRowIx And
               CurCellRowIx > -1 And
               DataGridView1.Columns.Count > CurCellColIx And
               CurCellColIx > -1 Then
                If DataGridView1.Rows(CurCellRowIx).Visible Then DataGridView1.CurrentCell = DataGridView1(CurCellColIx, CurCellRowIx)
            End If
            ' Applies the selection bar before any chart is rebuilt from the current row.
            UpdateSelector(True)

            If CommonFunctions.FormIsLoaded(ChartsForm.Name) > 0 Then ChartsForm.CreateChart(Me)
            ' The OK state is set last, only after binding and the chart update have finished.
            OwnerViewDocker.State = RepViewDocker.StateEnum.StateOK
        End If
    End Sub

    ''' <summary>
    ''' Deletes every column past the fixed line columns and rebinds. It then restyles the
    ''' designer's line columns by name, hides the technical ones, and appends period and total
    ''' columns according to ColSetup. Finally it stamps every column with its current width. The
    ''' designer columns must exist under exactly these names, because Columns(colhdr) looks them up
    ''' by name.
    ''' </summary>
    Private Sub PrepareGrid()

        With DataGridView1
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .DefaultCellStyle.SelectionBackColor = SelBarColor

            LineHeaders = {"Group", "RepID", "LineID", "FSI", "UserLineID", "LineName1", "LineName2", "Level", "Order", "ParentID",
                            "LineType", "LineFunction", "Subtract", "Reverse",
                            "Hidden", "ThrLow1", "ThrLow2", "ThrHigh1", "ThrHigh2", "ThrIsAmount",
                            "LineColour", "LineStyle",
                            "StatusCode"}
            ' UBound gives 22 for the 23 headers, so the variable columns start at index 23.
            Me.FirstVarColsIx = CByte(UBound(LineHeaders) + 1)

            Dim ix As Integer
            If .Columns.Count > Me.FirstVarColsIx Then
                ' Removal runs from the last index downward, so the indices still to be removed
                ' stay valid after each RemoveAt.
                For ix = .Columns.Count - 1 To Me.FirstVarColsIx Step -1
                    With CType(.Columns(ix).Tag, ColInfoTag)
                    End With
                    .Columns.RemoveAt(ix)
                Next
            End If

            ' Prevents binding from adding one column per DataTable field. Only the columns named
            ' here and in AddPeriodCols appear, and each picks its field through DataPropertyName.
            .AutoGenerateColumns = False
            .DataSource = bindingSource1
            For Each colhdr In LineHeaders
                With .Columns(colhdr)
                    ' Group gets no DataPropertyName. Its cell shows an image chosen in
                    ' CellFormatting from the cell Tag.
                    If colhdr <> "Group" Then .DataPropertyName = colhdr
                    .DefaultCellStyle.BackColor = Color.WhiteSmoke
                    ' Frozen line columns stay in place while the period columns scroll
                    ' horizontally.
                    .Frozen = True
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With
            Next

            ' Every line column except Group, FSI, UserLineID, LineName1 and LineName2. The hidden
            ' columns stay bound, so formatting, grouping and drill-down can still read their
            ' values by index.
            TechCols = {"RepID", "LineID", "Level", "Order", "ParentID", "LineType",
                        "LineFunction", "Subtract", "Reverse",
                        "Hidden", "ThrLow1", "ThrLow2", "ThrHigh1", "ThrHigh2", "ThrIsAmount",
                        "LineColour", "LineStyle",
                        "StatusCode"}
            For Each colhdr In TechCols
                .Columns(colhdr).Visible = False
            Next
        End With
        Select Case Me.ColSetup
            Case CommonViewEnums.ColSetupEnum.Horizontal_Actuals
                ' AddPeriodCols(False, True) adds only one total column per year, and (True,
                ' False) only the period columns. The combined setup interleaves each year's
                ' periods with that year's total.
                Call AddPeriodCols(False, True)
            Case CommonViewEnums.ColSetupEnum.Horizontal_Budgets
                Call AddPeriodCols(True, False)
            Case CommonViewEnums.ColSetupEnum.Horizontal_ActualsBudgets
                Call AddPeriodCols(False, True)
                Call AddPeriodCols(True, False)
            Case CommonViewEnums.ColSetupEnum.Horizontal_BudgetsActuals
                Call AddPeriodCols(True, False)
                Call AddPeriodCols(False, True)
            Case CommonViewEnums.ColSetupEnum.Horizontal_CombBudgetsActuals
                Call AddPeriodCols(True, True)
        End Select
        With DataGridView1
            ' Covers the fixed columns too, so zoom scales every column width from the width it
            ' has now.
            For Each col As DataGridViewColumn In DataGridView1.Columns
                Dim colinfo As New ColInfoTag
                colinfo.ColWidth = col.Width
                col.Tag = colinfo
            Next
        End With

    End Sub

    ''' <summary>
    ''' Walks each year from GridFromFinYr to GridToFinYr. For each year it optionally adds one
    ''' column per period from 1 to p_PeriodMQMax, then optionally a total column, so columns are
    ''' ordered year by year. A column's Name and DataPropertyName are the same string, so the bound
    ''' table needs a field with that name for the column to show values.
    ''' </summary>
    Private Sub AddPeriodCols(AddPeriods As Boolean, AddTotals As Boolean)
        Dim icol As Integer
        Dim cy As Integer, cm As Byte
        Dim per As String
        For yr As Integer = GridFromFinYr To GridToFinYr
            If (AddPeriods) Then
                For mq As Byte = 1 To My.Settings.p_PeriodMQMax
                    ' ToCalYr and ToCalMQ map the year and period index through the period
                    ' settings. Their results build the column name and feed PeriodIsHistoric.
                    cy = ToCalYr(yr, mq, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                    cm = ToCalMQ(mq, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)


                    ' The period number is zero-padded to the digit count of p_PeriodMQMax. With a
                    ' max of 12 and cm of 3, the width is 2 and "03" is kept, so year 2021 with a
                    ' PerType of, say, "M" gives "2021M03". With a max of 4 the width is 1 and
                    ' "03" becomes "3".
                    per = cy & PerType & Strings.Right("0" + CStr(cm), Len(Format(My.Settings.p_PeriodMQMax, "")))
                    Select Case Me.RepViewType
                        ' Types 0, 2 and 4 get one value column per period, named by the period
                        ' string alone.
                        Case 0, 2, 4 ' Standard View (1 version of data)
                            icol = DataGridView1.Columns.Add(per, per)
                            With DataGridView1.Columns(icol)
                                If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = per + " h"
                                .DataPropertyName = per
                                .Visible = True
                                .DefaultCellStyle.Format = "N0"
                                .DefaultCellStyle.NullValue = "0"
                                .DefaultCellStyle.BackColor = Color.White
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                            End With
                        ' Type 1 gets four columns per period, in order: A and B values, D
                        ' variance and R rate. The R rate uses the P1 format, so 0.125 shows as
                        ' 12.5%.
                        Case 1 ' 2 Version View (Var analysis, Can overlay History Import to View Plan, Can overlay Budget to Plan)
                            icol = DataGridView1.Columns.Add("A" + per, per + " A")
                            With DataGridView1.Columns(icol)
                                If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = per + " h A"
                                .DataPropertyName = "A" + per
                                .Visible = True
                                .DefaultCellStyle.Format = "N0"
                                .DefaultCellStyle.NullValue = "0"
                                .DefaultCellStyle.BackColor = Color.White
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                            End With
                            icol = DataGridView1.Columns.Add("B" + per, per + " B")
                            With DataGridView1.Columns(icol)
                                If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = per + " h B"
                                .DataPropertyName = "B" + per
                                .Visible = True
                                .DefaultCellStyle.Format = "N0"
                                .DefaultCellStyle.NullValue = "0"
                                .DefaultCellStyle.BackColor = Color.White
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                            End With
                            icol = DataGridView1.Columns.Add("D" + per, "Variance")
                            With DataGridView1.Columns(icol)
                                .DataPropertyName = "D" + per
                                .Visible = True
                                .DefaultCellStyle.Format = "N0"
                                .DefaultCellStyle.NullValue = "0"
                                .DefaultCellStyle.BackColor = Color.White
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                            End With
                            icol = DataGridView1.Columns.Add("R" + per, "% Variance")
                            With DataGridView1.Columns(icol)
                                .DataPropertyName = "R" + per
                                .Visible = True
                                .DefaultCellStyle.Format = "P1"
                                .DefaultCellStyle.NullValue = "0"
                                .DefaultCellStyle.BackColor = Color.White
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                            End With


                        ' Only A is visible here, shaded with the base threshold colour. B, D and
                        ' R are still added, hidden, because CellFormatting reads them at
                        ' ColumnIndex + 1, + 2 and + 3, so this order must stay A, B, D, R.
                        Case 3 ' Budget Input (Budget input)
                            icol = DataGridView1.Columns.Add("A" + per, per + " A")
                            With DataGridView1.Columns(icol)
                                If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = per + " h A"
                                .DataPropertyName = "A" + per
                                .Visible = True
                                .DefaultCellStyle.Format = "N0"
                                .DefaultCellStyle.NullValue = "0"
                                .DefaultCellStyle.BackColor = My.Settings.OptionsThrColor0
                                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                            End With
                            icol = DataGridView1.Columns.Add("B" + per, per + " B")
                            With DataGridView1.Columns(icol)
                                If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = per + " h B"
                                .DataPropertyName = "B" + per
                                .Visible = False
                            End With
                            icol = DataGridView1.Columns.Add("D" + per, "Variance")
                            With DataGridView1.Columns(icol)
                                .DataPropertyName = "D" + per
                                .Visible = False
                            End With
                            icol = DataGridView1.Columns.Add("R" + per, "% Variance")
                            With DataGridView1.Columns(icol)
                                .DataPropertyName = "R" + per
                                .Visible = False
                            End With


                    End Select
                Next
            End If
            If (AddTotals) Then
                ' The total's period is the year's last period. Its "h" marker therefore appears
                ' only when that final period counts as historic.
                cy = ToCalYr(yr, My.Settings.p_PeriodMQMax, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                cm = ToCalMQ(My.Settings.p_PeriodMQMax, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                Select Case Me.RepViewType
                    Case 0, 2, 4 ' Standard View (1 version of data)
                        ' The total column is named by the bare year digits, and its header is the
                        ' year in square brackets. Bold header and cell fonts set it apart from
                        ' the period columns.
                        icol = DataGridView1.Columns.Add(yr.ToString, "[" + yr.ToString + "]")
                        With DataGridView1.Columns(icol)
                            If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = "[" + yr.ToString + " h]"
                            .DataPropertyName = yr.ToString
                            .Visible = True
                            .DefaultCellStyle.Format = "N0"
                            .DefaultCellStyle.NullValue = "0"
                            .DefaultCellStyle.BackColor = Color.White
                            .HeaderCell.Style.Font = New Font(DataGridView1.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Font = New Font(DataGridView1.DefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                        End With
                    Case 1 ' 2 Version View (Var analysis, Can overlay History Import to View Plan, Can overlay Budget to Plan)
                        ' Type 1 totals follow the same A, B, D, R order as its period columns,
                        ' each with its own bold styling.
                        icol = DataGridView1.Columns.Add("A" + yr.ToString, "[" + yr.ToString + " A]")
                        With DataGridView1.Columns(icol)
                            If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = "[" + yr.ToString + " h A]"
                            .DataPropertyName = "A" + yr.ToString
                            .Visible = True
                            .DefaultCellStyle.Format = "N0"
                            .DefaultCellStyle.NullValue = "0"
                            .DefaultCellStyle.BackColor = Color.White
                            .HeaderCell.Style.Font = New Font(DataGridView1.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Font = New Font(DataGridView1.DefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                        End With
                        icol = DataGridView1.Columns.Add("B" + yr.ToString, "[" + yr.ToString + " B]")
                        With DataGridView1.Columns(icol)
                            If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = "[" + yr.ToString + " h B]"
                            .DataPropertyName = "B" + yr.ToString
                            .Visible = True
                            .DefaultCellStyle.Format = "N0"
                            .DefaultCellStyle.NullValue = "0"
                            .DefaultCellStyle.BackColor = Color.White
                            .HeaderCell.Style.Font = New Font(DataGridView1.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Font = New Font(DataGridView1.DefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                        End With
                        icol = DataGridView1.Columns.Add("D" + yr.ToString, "[" + yr.ToString + " Var]")
                        With DataGridView1.Columns(icol)
                            .DataPropertyName = "D" + yr.ToString
                            .Visible = True
                            .DefaultCellStyle.Format = "N0"
                            .DefaultCellStyle.NullValue = "0"
                            .DefaultCellStyle.BackColor = Color.White
                            .HeaderCell.Style.Font = New Font(DataGridView1.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Font = New Font(DataGridView1.DefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                        End With
                        icol = DataGridView1.Columns.Add("R" + yr.ToString, "[" + yr.ToString + " %Var]")
                        With DataGridView1.Columns(icol)
                            .DataPropertyName = "R" + yr.ToString
                            .Visible = True
                            .DefaultCellStyle.Format = "P1"
                            .DefaultCellStyle.NullValue = "0"
                            .DefaultCellStyle.BackColor = Color.White
                            .HeaderCell.Style.Font = New Font(DataGridView1.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Font = New Font(DataGridView1.DefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                        End With

                    Case 3 ' Budget Input (Budget input)
                        ' The same hidden B, D and R layout as the budget-input periods keeps the
                        ' + 1 to + 3 offsets valid for the total columns too.
                        icol = DataGridView1.Columns.Add("A" + yr.ToString, "[" + yr.ToString + " A]")
                        With DataGridView1.Columns(icol)
                            If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = "[" + yr.ToString + " h A]"
                            .DataPropertyName = "A" + yr.ToString
                            .Visible = True
                            .DefaultCellStyle.Format = "N0"
                            .DefaultCellStyle.NullValue = "0"
                            .DefaultCellStyle.BackColor = My.Settings.OptionsThrColor0
                            .HeaderCell.Style.Font = New Font(DataGridView1.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Font = New Font(DataGridView1.DefaultCellStyle.Font, FontStyle.Bold)
                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            .SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
                        End With
                        icol = DataGridView1.Columns.Add("B" + yr.ToString, "[" + yr.ToString + " B]")
                        With DataGridView1.Columns(icol)
                            If PeriodIsHistoric(cy, cm, ViewPlanYr, ViewPlanMQ) Then .HeaderText = "[" + yr.ToString + " h B]"
                            .DataPropertyName = "B" + yr.ToString
                            .Visible = False
                        End With
                        icol = DataGridView1.Columns.Add("D" + yr.ToString, "[" + yr.ToString + " Var]")
                        With DataGridView1.Columns(icol)
                            .DataPropertyName = "D" + yr.ToString
                            .Visible = False
                        End With
                        icol = DataGridView1.Columns.Add("R" + yr.ToString, "[" + yr.ToString + " %Var]")
                        With DataGridView1.Columns(icol)
                            .DataPropertyName = "R" + yr.ToString
                            .Visible = False
                        End With
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Set at the start of every CellFormatting call and shared by its later steps.
    ''' </summary>
    Private FormatRow As DataGridViewRow
    Private FormatCell As DataGridViewCell

    ''' <summary>
    ''' Filled through the ValidateViewRow call in CreateReport and read right after it.
    ''' </summary>
    Dim ViewRowExists As Boolean
    Dim IsRepTempIDValid, IsSavedPlan1Valid, IsSavedPlan2Valid, IsCCValid, IsScenValid As Boolean

    ''' <summary>
    ''' Fires each time a cell is formatted for display. Row styling, group icons, row visibility
    ''' and zoom are therefore applied as rows are painted, not in a separate pass. It does nothing
    ''' while EventLock is set.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If EventLock Then Exit Sub

        FormatRow = DataGridView1.Rows(e.RowIndex)
        FormatCell = DataGridView1(e.ColumnIndex, e.RowIndex)

        ' The row's LineFunction controls budget-input shading and the blanking of value cells
        ' further down.
        Dim RowLineFunction As Integer = CInt(DataGridView1(LineFunction.Index, e.RowIndex).Value)

        If FormatCell Is Nothing Then Exit Sub

        Select Case Me.RepViewType
            Case 0, 1 ' Standard View (1 version of data)
                With DataGridView1
                    ' Row-wide colours and fonts are applied when the FSI cell of that row is
                    ' formatted.
                    If DataGridView1.Columns(e.ColumnIndex).Name = "FSI" Then ApplyFormatting(e.RowIndex)
                    ' Matches the R rate columns. The FirstVarColsIx bound excludes fixed columns
                    ' such as RepID and Reverse, which also contain "R". Negative rates turn red.
                    If DataGridView1.Columns(e.ColumnIndex).Name.Contains("R") And
                    e.ColumnIndex >= FirstVarColsIx Then
                        Dim cell As DataGridViewCell = DataGridView1(e.ColumnIndex, e.RowIndex)
                        If CType(cell.Value, Decimal) < 0 Then cell.Style.ForeColor = Color.Red
                    End If
                End With
            ' Budget input: in the visible A columns, rows with LineFunction 3 get a grey
            ' background. Every other row gets the tooltip and threshold shading.
            Case 3 ' Budget Input ()
                If DataGridView1.Columns(e.ColumnIndex).Name.Contains("A") And
               e.ColumnIndex >= FirstVarColsIx Then
                    If RowLineFunction = 3 Then
                        FormatRow.DefaultCellStyle.BackColor = Color.WhiteSmoke
                    Else
                        Dim cell As DataGridViewCell = DataGridView1(e.ColumnIndex, e.RowIndex)
                        Dim PerValue As Decimal = CDec(DataGridView1(e.ColumnIndex, e.RowIndex).Value)
                        ' The neighbouring B, D and R values sit at fixed offsets because
                        ' AddPeriodCols adds the four columns in that order.
                        Dim LastYearPerValue As Decimal = CDec(DataGridView1(e.ColumnIndex + 1, e.RowIndex).Value)
                        Dim VarValue As Decimal = CDec(DataGridView1(e.ColumnIndex + 2, e.RowIndex).Value)
                        Dim RateValue As Decimal = CDec(DataGridView1(e.ColumnIndex + 3, e.RowIndex).Value)
                        Dim sVV1 As Decimal = CDec(DataGridView1(ThrLow1.Index, e.RowIndex).Value)
                        Dim sVV2 As Decimal = CDec(DataGridView1(ThrLow2.Index, e.RowIndex).Value)
                        Dim VV1 As Decimal = CDec(DataGridView1(ThrHigh1.Index, e.RowIndex).Value)
                        Dim VV2 As Decimal = CDec(DataGridView1(ThrHigh2.Index, e.RowIndex).Value)
                        Dim IsAmount As Boolean = CBool(DataGridView1(ThrIsAmount.Index, e.RowIndex).Value)


                        Dim CellComment As String = String.Format(GridCommentStr, FormatNumber(LastYearPerValue, 2, TriState.True, TriState.False, TriState.True),
                        FormatNumber(VarValue, 2, TriState.True, TriState.False, TriState.True),
                        FormatPercent(RateValue, 1))
                        cell.ToolTipText = CellComment

                        ' IsAmount compares the A value itself; otherwise the R rate is compared.
                        ' The outer band is tested first. With ThrLow2 -500, ThrLow1 -100,
                        ' ThrHigh1 100 and ThrHigh2 500, a value of 600 gets colour 2, 300 gets
                        ' colour 1, and 50 keeps the column's base colour.
                        If IsAmount Then
                            If PerValue >= VV2 Or PerValue <= sVV2 Then
                                cell.Style.BackColor = My.Settings.OptionsThrColor2
                            ElseIf PerValue >= VV1 Or PerValue <= sVV1 Then
                                cell.Style.BackColor = My.Settings.OptionsThrColor1
                            End If
                        Else
                            If RateValue >= VV2 Or RateValue <= sVV2 Then
                                cell.Style.BackColor = My.Settings.OptionsThrColor2
                            ElseIf RateValue >= VV1 Or RateValue <= sVV1 Then
                                cell.Style.BackColor = My.Settings.OptionsThrColor1
                            End If
                        End If


                    End If
                End If


            Case 4 ' Transaction Register 
                With DataGridView1
                    If DataGridView1.Columns(e.ColumnIndex).Name = "FSI" Then ApplyFormatting(e.RowIndex)
                End With
        End Select


        ' In the Group column, a cell with no Tag gets 0 when LineFunction is 0, 1 or 3, and -1
        ' otherwise. A missing LineFunction counts as -1.
        If e.ColumnIndex = Group.Index Then
            FormatCell = DataGridView1(Group.Index, e.RowIndex)

            Dim linefunc As Integer
            If FormatRow.Cells(Me.LineFunction.Name).Value Is Nothing Then
                linefunc = -1
            Else
                linefunc = CInt(FormatRow.Cells(Me.LineFunction.Name).Value)
            End If
            If FormatCell.Tag Is Nothing Then
                If linefunc = 0 OrElse linefunc = 1 OrElse linefunc = 3 Then
                    FormatCell.Tag = 0
                Else
                    FormatCell.Tag = -1
                End If
            End If

            If CInt(FormatCell.Tag) = -1 Then
                FormatCell.Value = UnGroupedIcon
            ElseIf CInt(FormatCell.Tag) = 1 Then
                FormatCell.Value = GroupedIcon
            End If
            ' The row Tag records grouping visibility, and no Tag counts as visible. A row is
            ' hidden when it is flagged Hidden while hidden lines are off, or when a collapsed
            ' group set its Tag to False. The current row is exempt, because a bound DataGridView
            ' refuses to hide the current row.
            If FormatRow.Tag Is Nothing Then FormatRow.Tag = True
            If (CBool(FormatRow.Cells(Hidden.Index).Value) = True And LinesShowHiddenYN = False) _
          Or CBool(FormatRow.Tag) = False Then
                If DataGridView1.CurrentRow IsNot FormatRow Then FormatRow.Visible = False
            End If

        End If

        Select Case RowLineFunction
            Case 3
                ' LineFunction 3 rows show blank text in the value columns. Only the displayed
                ' value changes; the bound data does not.
                If e.ColumnIndex >= FirstVarColsIx Then e.Value = ""
        End Select

        ' Example: DefFontSize 9 at zoom 1.5 gives 13.5 pt. Taking the style from the cell's
        ' inherited font keeps bold rows and bold total columns bold.
        Dim fnt As New Font(e.CellStyle.Font.FontFamily,
                                  CSng(DefFontSize * OwnerViewDocker.ZoomFactor),
                                  FormatCell.InheritedStyle.Font.Style)
        e.CellStyle.Font = fnt

        Dim col As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
        Dim row As DataGridViewRow = DataGridView1.Rows(e.RowIndex)

        Dim headerCell As DataGridViewCell = col.HeaderCell
        ' Only columns with their own header font, such as the bold totals, are rescaled here. The
        ' others use ColumnHeadersDefaultCellStyle, which SetZoomFactorTo scales.
        If headerCell.HasStyle AndAlso headerCell.Style.Font IsNot Nothing Then
            Dim fntf As New Font(headerCell.Style.Font.FontFamily,
                                  CSng(DefFontSize * OwnerViewDocker.ZoomFactor),
                                  headerCell.Style.Font.Style)

            headerCell.Style.Font = fntf
        End If

        Dim colinfo As ColInfoTag = CType(col.Tag, ColInfoTag)
        If Not colinfo Is Nothing Then
            ' The width comes from the unzoomed width in the tag: 80 at zoom 1.25 gives 100. The
            ' ColumnWidthChanged handler then sees a match and keeps the stored width.
            col.Width = CInt(colinfo.ColWidth * OwnerViewDocker.ZoomFactor)
        End If

        ' The row height is scaled from the template height, so 22 at zoom 1.5 gives 33.
        row.Height = CInt(DefRowHeight * OwnerViewDocker.ZoomFactor)
    End Sub

    ''' <summary>
    ''' A nonzero LineColour is used as an ARGB integer for the row background, and 0 leaves the
    ''' background as it is. LineStyle chooses bold, or grey or dark-blue text. Setting Font to
    ''' Nothing makes the row inherit the grid font again.
    ''' </summary>
    Private Sub ApplyFormatting(Rec As Integer)
        Dim rowformat As DataGridViewRow = DataGridView1.Rows(Rec)
        Dim formatint As Integer = CInt(rowformat.Cells(LineColour.Index).Value)
        If formatint <> 0 Then rowformat.DefaultCellStyle.BackColor = Color.FromArgb(formatint)
        Dim formatvalue As Integer = CInt(rowformat.Cells(LineStyle.Index).Value)
        Select Case formatvalue
            Case GridFormatting.NormalStyle
                rowformat.DefaultCellStyle.Font = Nothing
            Case GridFormatting.BoldStyle
                rowformat.DefaultCellStyle.Font = New Font(DataGridView1.DefaultCellStyle.Font, FontStyle.Bold)
            Case GridFormatting.HighlightStyle1
                rowformat.DefaultCellStyle.ForeColor = Color.Gray
                rowformat.DefaultCellStyle.Font = Nothing
            Case GridFormatting.HighlightStyle2
                rowformat.DefaultCellStyle.ForeColor = Color.DarkBlue
                rowformat.DefaultCellStyle.Font = Nothing
            Case Else
                rowformat.DefaultCellStyle.Font = Nothing
        End Select

    End Sub

    ''' <summary>
    ''' Any selection refreshes an open chart from the current row first. The selection is then
    ''' cleared unless the bar is enabled.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        If DataGridView1.SelectedRows.Count > 0 Then
            If CommonFunctions.FormIsLoaded(ChartsForm.Name) > 0 Then
                ChartsForm.CreateChart(Me)
            End If
            If SelBarOn = False Then DataGridView1.ClearSelection()
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        With DataGridView1
            ' The header row, index -1, is excluded, so only a click on a line's group icon
            ' toggles it.
            If e.ColumnIndex = Group.Index And e.RowIndex > -1 Then Call ToggleGroupLines(e.RowIndex)
        End With
    End Sub

    ''' <summary>
    ''' Toggles the lines below or above one group line. Only rows whose LineFunction is 0, 1 or 3
    ''' and whose Group Tag is 1 or -1 act. Tag 1 expands and becomes -1; Tag -1 collapses and
    ''' becomes 1.
    ''' </summary>
    Private Sub ToggleGroupLines(ByVal Rec As Integer)
        With DataGridView1
            Dim linefunc As Integer
            If .Rows(Rec).Cells(Me.LineFunction.Name).Value Is Nothing Then
                linefunc = -1
            Else
                linefunc = CInt(.Rows(Rec).Cells(Me.LineFunction.Name).Value)
            End If
            If linefunc <> 0 AndAlso linefunc <> 1 AndAlso linefunc <> 3 Then Exit Sub

            Dim Toggle As Integer, ShowHide As Boolean
            Dim reclevel As Byte


            ' A Tag of Nothing converts to 0, so it leaves the method like any other Tag value
            ' besides 1 and -1.
            Toggle = CInt(.Rows(Rec).Cells(Group.Index).Tag)
            If Toggle = 1 Then  ' Expand
                ShowHide = True
                Toggle = -1
            ElseIf Toggle = -1 Then  ' Collapse
                ShowHide = False
                Toggle = 1
            Else
                Exit Sub
            End If
            .Rows(Rec).Cells(Group.Index).Tag = Toggle

            Dim ix As Integer, ixstep As Integer
            ' In template style "A" the group's lines are scanned upward, toward row 0. Every
            ' other style scans downward to the last row.
            If RepTempStyle = "A" Then
                ixstep = -1
                ix = 0
            Else
                ixstep = 1
                ix = .Rows.Count - 1
            End If

            ' The first row in style "A", or the last row in other styles, has no lines to scan.
            If Rec + ixstep < 0 Or Rec + ixstep > .Rows.Count - 1 Then
                Exit Sub
            End If

            reclevel = CByte(.Rows(Rec).Cells(Level.Index).Value)
            ' Example, downward: clicked row 10 has level 1, rows 11 to 13 have level 2 or 3, and
            ' row 14 has level 1. Rows 11 to 13 change, and the scan stops at row 14.
            For c As Integer = Rec + ixstep To ix Step ixstep
                Dim crl As Byte = CByte(.Rows(c).Cells(Me.Level.Index).Value)
                If crl > reclevel Then
                    .Rows(c).Tag = ShowHide

                    ' Lines flagged Hidden stay hidden while hidden lines are off, even on expand.
                    ' Their row Tag becomes False, so CellFormatting keeps them hidden too.
                    If (CBool(.Rows(c).Cells(Hidden.Index).Value) And LinesShowHiddenYN = False) OrElse ShowHide = False Then
                        .Rows(c).Tag = False
                        .Rows(c).Visible = False
                    Else
                        .Rows(c).Tag = True
                        .Rows(c).Visible = True
                        ' Expanding shows every deeper level, so a nested group that was collapsed
                        ' is switched to the expanded icon to match.
                        If CInt(.Rows(c).Cells(Group.Index).Tag) = 1 Then .Rows(c).Cells(Group.Index).Tag = -1
                    End If
                Else
                    Exit For
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Enter works only when a row is selected. Since SelectionChanged clears the selection while
    ''' SelBarOn is False, Enter does nothing then. A register view opens its transactions by view
    ''' ID and LineID. Other views drill down only for LineFunction 0 or 1 rows.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.SelectedRows.Count > 0 Then
                If RepViewType = 4 Then ' Transaction Register
                    TransactionsForm.ShowDialog(RepViewID, False, CStr(DataGridView1.SelectedRows(0).Cells("LineID").Value))
                Else
                    Dim lineFSI As String = CStr(DataGridView1.SelectedRows(0).Cells("FSI").Value)
                    Dim linefunc As Integer
                    If DataGridView1.SelectedRows(0).Cells(Me.LineFunction.Name).Value Is Nothing Then
                        linefunc = -1
                    Else
                        linefunc = CInt(DataGridView1.SelectedRows(0).Cells(Me.LineFunction.Name).Value)
                    End If

                    Dim IsLeaf As Boolean
                    Select Case linefunc
                        Case 0, 1
                            IsLeaf = True
                        Case Else
                            IsLeaf = False
                    End Select

                    Dim LinkCCYN As Boolean

                    If linefunc = 1 Then
                        ' LineFunction 1 is passed to the dialog as False through Not LinkCCYN,
                        ' and LineFunction 0 as True.
                        LinkCCYN = True
                    Else
                        LinkCCYN = False
                    End If

                    If IsLeaf Then
                        TransactionsForm.ShowDialog(lineFSI, (Not LinkCCYN), RepViewerForm.Params, False)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same drill-down rules as the Enter key, but to the clicked row rather than the
    ''' selection. Header and row-header clicks, index -1, are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.ColumnIndex > -1 And e.RowIndex > -1 Then

            Select Case RepViewType
                Case 0, 1, 2, 3 ' Standard View (1 version of data), 2 Version View (Var analysis, Can overlay History Import to View Plan, Can overlay Budget to Plan), Budget Input
                    Dim lineFSI As String = CStr(DataGridView1.Rows(e.RowIndex).Cells("FSI").Value)
                    Dim linefunc As Integer
                    If DataGridView1.Rows(e.RowIndex).Cells(Me.LineFunction.Name).Value Is Nothing Then
                        linefunc = -1
                    Else
                        linefunc = CInt(DataGridView1.Rows(e.RowIndex).Cells(Me.LineFunction.Name).Value)
                    End If
                    Dim IsLeaf As Boolean
                    Select Case linefunc
                        Case 0, 1
                            IsLeaf = True
                        Case Else
                            IsLeaf = False
                    End Select
                    Dim LinkCCYN As Boolean
                    If linefunc = 1 Then
                        LinkCCYN = True
                    Else
                        LinkCCYN = False
                    End If

                    If IsLeaf Then
                        TransactionsForm.ShowDialog(lineFSI, (Not LinkCCYN), RepViewerForm.Params, False)


                    End If
                Case 4 ' Transaction Register 
                    If DataGridView1.SelectedCells.Count > 0 Then
                        TransactionsForm.ShowDialog(RepViewID,
                                                    False,
                                                    CStr(DataGridView1.SelectedRows(0).Cells("LineID").Value))
                    End If

            End Select
        End If


    End Sub

    ''' <summary>
    ''' The bar is on when the charts form is open and SelOn is True, or always for a transaction
    ''' register. Turning it on selects the current row at once.
    ''' </summary>
    Public Sub UpdateSelector(Optional SelOn As Boolean = True)
        If (CommonFunctions.FormIsLoaded(ChartsForm.Name) > 0 AndAlso SelOn) OrElse
            Me.RepViewType = 4 Then
            SelBarOn = True
            If DataGridView1.CurrentRow IsNot Nothing Then DataGridView1.CurrentRow.Selected = True
        Else
            SelBarOn = False
            DataGridView1.ClearSelection()
        End If
    End Sub

    Private Sub DataGridView1_MouseEnter(sender As Object, e As System.EventArgs) Handles DataGridView1.MouseEnter
        If AppInEditMode Then Exit Sub ' Quick fix for editing view crash
        DataGridView1.Focus()
        ' Focuses the grid on hover, so the mouse wheel and keys reach it. It also points the
        ' quick search panel at the viewer form's current view.
        QuickSearchPanelControl.SelectView(RepViewerForm.Params.RepViewID)
    End Sub

    ''' <summary>
    ''' Only the default header font is rescaled here. Invalidate triggers a repaint, and its
    ''' CellFormatting calls rescale the cell fonts, the column widths and the row heights.
    ''' </summary>
    Friend Sub SetZoomFactorTo(ZoomFactor As Double)

        Dim fnt As New Font(DataGridView1.ColumnHeadersDefaultCellStyle.Font.FontFamily,
                                  CSng(DefFontSize * ZoomFactor),
                                  DataGridView1.ColumnHeadersDefaultCellStyle.Font.Style)
        DataGridView1.ColumnHeadersDefaultCellStyle.Font = fnt

        DataGridView1.Invalidate()
    End Sub

    Private Sub DataGridView1_ColumnAdded(sender As Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnAdded

    End Sub

    Private Sub DataGridView1_ColumnRemoved(sender As Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnRemoved

    End Sub

    ''' <summary>
    ''' This also fires when CellFormatting applies a zoomed width, and the equality test treats
    ''' that as no change. Any other width is a user resize and is divided back: 120 at zoom 1.5
    ''' stores 80.
    ''' </summary>
    Private Sub DataGridView1_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        If e.Column IsNot Nothing Then
            Dim colinfo As ColInfoTag = TryCast(e.Column.Tag, ColInfoTag)
            If colinfo IsNot Nothing Then
                If e.Column.Width <> CInt(colinfo.ColWidth * OwnerViewDocker.ZoomFactor) Then
                    colinfo.ColWidth = CInt(e.Column.Width / OwnerViewDocker.ZoomFactor)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets zoom back to 1 and restores the stored unzoomed widths and the template row height. The
    ''' cell fonts follow on the next repaint through CellFormatting.
    ''' </summary>
    Public Sub ResetColAndRowSizes()
        OwnerViewDocker.ZoomFactor = 1
        For Each col As DataGridViewColumn In DataGridView1.Columns
            Dim colinfo = CType(col.Tag, ColInfoTag)
            If Not colinfo Is Nothing Then
                col.Width = colinfo.ColWidth
            End If
        Next
        For Each row As DataGridViewRow In DataGridView1.Rows
            row.Height = DefRowHeight
        Next
    End Sub

End Class
