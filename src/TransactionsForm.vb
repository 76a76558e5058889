''' <summary>
''' Lists the transaction lines that fall in a report view's year range, with amounts per period and
''' per financial year, in a grid. The lines can be for one account, one FSI code or one LiveScanner
''' worksheet. One of the ShowDialog overloads records the target and the view row, and the Load
''' handler sets the caption. The Shown handler then runs CreateTrList, which reads settings, builds
''' dtL's columns, scans each period's transactions into dtL, applies signs and year totals, and
''' binds the grid. Rows from the LiveScanner module can open their workbook or a nested form
''' listing that worksheet's transactions.
''' </summary>
Public Class TransactionsForm

    'Class Level Declarations
#Region "Class Level Declarations"
    ''' <summary>
    ''' Account id or FSI code that the scans match. In worksheet mode, Load overwrites it with the
    ''' workbook name, and it is then used only as the name passed to the Excel export.
    ''' </summary>
    Private CurItemID As String
    Private CurItemDescr As String
    ''' <summary>
    ''' Worksheet model id, used only when CurItemIsSheet is True and matched against each
    ''' transaction's ModelID.
    ''' </summary>
    Private CurSheetID As Long
    Private CurItemIsFSI As Boolean = False
    ''' <summary>
    ''' When True, the form works in worksheet mode: scans filter on the model instead of the
    ''' account, the related-transactions button is hidden and grid selection is cleared.
    ''' </summary>
    Private CurItemIsSheet As Boolean = False
    Private CurTransDescr As String

    Private Const Levels As Byte = 5
    ''' <summary>
    ''' Module id that marks lines coming from LiveScanner worksheets. Only those lines keep a real
    ''' ModelID and can open a workbook or a nested list.
    ''' </summary>
    Private Const LiveScannerModuleId As Byte = 3
    Private Const ShowTechColsYN As Boolean = False
    Private Const UseAlternateRowStyle As Boolean = True
    Private RepViewID As String
    Private RepViewName As String
    Private RepViewType As Short
    Private RepTempID As String
    Private RepTempName As String
    Private RepTempStyle As String
    Private LibraryYN1 As Boolean
    Private SavedPlanID1 As String
    Private LibraryYN2 As Boolean
    Private SavedPlanID2 As String
    Private ScenStatus As Byte
    Private ScenID As String
    Private CCStatus As Byte
    Private CCID As String
    Private ProjStatus As Byte
    Private ProjID As String
    Private ColCumYN As Boolean
    Private ColSetup As Short
    Private LinesShowHiddenYN As Boolean
    Private TechCols() As String
    Private LineHeaders() As String
    Private PerType As String = My.Settings.p_PeriodType
    ''' <summary>
    ''' Table bound to the grid: ten line columns with an eight-column primary key, then one decimal
    ''' column per period and one per financial year. PrepareDtL rebuilds it on every CreateTrList
    ''' call.
    ''' </summary>
    Public dtL As New DataTable
    ''' <summary>
    ''' Index ranges in dtL: LPerCol0 to LPerCol1 are the period columns and LYrCol0 to LYrCol1 the
    ''' year total columns. PrepareDtL sets them and ProcessDtL reads them.
    ''' </summary>
    Private LPerCol0, LPerCol1, LYrCol0, LYrCol1 As Integer
    Private ScenYN As Boolean = My.Settings.p_UseStructureScenarios
    Private InternalFromFinYr, InternalToFinYr As Integer '...for non prev yr col. etc.
    ''' <summary>
    ''' View years decide which periods are scanned and which year totals exist. The internal years
    ''' decide which period columns exist. PrepareVariables sets both ranges.
    ''' </summary>
    Private ViewFromFinYr, ViewToFinYr As Integer
    ''' <summary>
    ''' Plan start year and period, compared with each period through PeriodIsHistoric to separate
    ''' history from plan amounts.
    ''' </summary>
    Private ViewPlanYr As Integer
    Private ViewPlanMQ As Byte
    Private ViewPlanDec As Decimal
    Private FromSourceBYN As Boolean
    Private FromLibraryYN As Boolean
    Private SavedPlanID As String
    Private drView As MainStorageDataSet.FinRepViewsRow
    Private strPer As String
    ''' <summary>
    ''' Factor applied to every scanned amount, set in PrepareVariables from the currency settings.
    ''' </summary>
    Private CurrMultiplier As Decimal
    Private ProgressPanel As ProgressPanel

    Private Tr As New TransactionsClass
    Private LibTr As New LibraryTransactionsClass


#End Region

    'Show methods
#Region "Show methods"

    ''' <summary>
    ''' The first character of ItemId marks the kind and the rest is the id. "F120" gives CurItemID
    ''' "120" as an FSI code, and "A4000" gives "4000" as an account. Any first character other than
    ''' "F" means an account. Nothing is shown when the view id has no row.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal RepViewId As String, ByVal FromSourceB As Boolean, ByVal ItemId As String)
        drView = GetFinRepViewRow(RepViewId)
        If drView Is Nothing Then Exit Sub
        FromSourceBYN = FromSourceB
        CurItemID = Mid(ItemId, 2)
        If Strings.Left(ItemId, 1) = "F" Then CurItemIsFSI = True Else CurItemIsFSI = False
        ShowDialog()
    End Sub

    ''' <summary>
    ''' The id and the FSI flag come in directly; the view row is looked up from
    ''' RepViewerForm.Params.RepViewID.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal ItemId As String, ByVal ItemIsFSI As Boolean, ByRef Params As ParamsEngine, ByVal FromSourceB As Boolean)
        drView = GetFinRepViewRow(RepViewerForm.Params.RepViewID)
        If drView Is Nothing Then Exit Sub
        FromSourceBYN = FromSourceB
        CurItemID = ItemId
        CurItemIsFSI = ItemIsFSI
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Show the transactions for a given worksheet 
    ''' </summary>
    ''' <param name="SheetId">Livescanner worksheetId</param>
    ''' <param name="TransDescr">FromComment</param>
    ''' <param name="Params"></param>
    ''' <param name="FromSourceB">History or budget, A or B intern</param>
    ''' <remarks>A worksheet can span worsheets and alter structure (involving different accounts)
    ''' Copied from showdialog and adptd for worksheetid (instead of item id</remarks>
    Public Overloads Sub ShowDialog(ByVal SheetId As Long, ByVal TransDescr As String, ByRef Params As ParamsEngine, ByVal FromSourceB As Boolean)
        ' ShowRelatedTransForm calls this overload with Nothing for Params; the view row again
        ' comes from RepViewerForm.Params.
        drView = GetFinRepViewRow(RepViewerForm.Params.RepViewID)
        If drView Is Nothing Then Exit Sub
        FromSourceBYN = FromSourceB
        CurSheetID = SheetId
        CurTransDescr = TransDescr
        ' Must be set before ShowDialog so that Load and CreateTrList take the worksheet path.
        CurItemIsSheet = True
        ShowDialog()
    End Sub

#End Region

    ''' <summary>
    ''' Label2's design text holds three format templates separated by "|": index 0 for an account,
    ''' 1 for an FSI code and 2 for a worksheet. Each receives the id as {0} and the description as
    ''' {1}. The text is kept in Tag so the split always works on the templates.
    ''' </summary>
    Private Sub TrViewerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Settings
            Me.BackColor = .UIThemeChildWindowBackColor
        End With

        'Set window Params
        Label2.Tag = Label2.Text
        If CurItemIsSheet Then
            'Derive the accountID from...
            Dim LsModelRow = GetLiveScanModelRow(CurSheetID)
            ' When no model row matches, CurItemID and CurItemDescr keep their values and the
            ' caption shows the sheet id with an empty description.
            If LsModelRow IsNot Nothing Then
                CurItemID = LsModelRow.Workbook
                CurItemDescr = LsModelRow.Workbook & ":" & LsModelRow.Worksheet
            End If
            Label2.Text = String.Format(CStr(Label2.Tag).Split("|"c)(2), CStr(CurSheetID), CurItemDescr)
            ' A worksheet list has no related list to open; ShowRelatedTransForm also exits in
            ' this mode.
            tsbtnShowRelatedTr.Visible = False
        Else
            If CurItemIsFSI Then
                CurItemDescr = ""
                Label2.Text = String.Format(CStr(Label2.Tag).Split("|"c)(1), CurItemID, CurItemDescr)
            Else
                ' Looks up the account by the table's primary key. A missing account leaves the
                ' description empty in the caption.
                Dim drA As MainStorageDataSet.AccountsRow = ServiceMasterData.dtAccounts.Rows.Find(CurItemID)
                If Not drA Is Nothing Then CurItemDescr = drA.Description1
                Label2.Text = String.Format(CStr(Label2.Tag).Split("|"c)(0), CurItemID, CurItemDescr)
            End If
            tsbtnShowRelatedTr.Visible = True
        End If

        ' Created here because CreateTrList, run from the Shown handler, turns this panel on and
        ' reports progress to it.
        ProgressPanel = New ProgressPanel(Me)
    End Sub

    Private Sub RepViewerTransForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Repaints the form before CreateTrList blocks the UI thread with the scan. The TurnOff
        ' below also covers CreateTrList returning early.
        Me.Refresh()
        CreateTrList()
        ProgressPanel.TurnOff()
    End Sub

    'Extra Sub MakeUpTransactionsList(to work with the actual data)
#Region "Main Sub CreateTrList / PrepareVariables"

    ''' <summary>
    ''' Order matters. PrepareVariables clamps the year ranges, PrepareDtL turns them into columns,
    ''' the scans fill those columns, ProcessDtL signs and totals them, and PrepareGrid binds the
    ''' result. Returns False only when the library plan is not found, leaving dtL and the grid as
    ''' they were.
    ''' </summary>
    Public Function CreateTrList() As Boolean
        ProgressPanel.TurnOn()

        If Not PrepareVariables() Then
            Return False
        End If
        PrepareDtL()
        If CurItemIsSheet Then
            'Need to scan all transactions without filtering on AccountId
            ScanEntriesForSingleSheet()
        Else
            ScanEntries() 'Rows added only
        End If
        ProcessDtL() 'Show only FSI when applicable / total by FinYr added
        PrepareGrid() 'Create columnList / Assign datasource (+ sort)
        ProgressPanel.TurnOff()
        Return True
    End Function

    ''' <summary>
    ''' Copies the view row into fields and picks source A or B (library flag and saved plan id) by
    ''' FromSourceBYN, then reads period and currency settings.
    ''' </summary>
    Private Function PrepareVariables() As Boolean
        With drView
            ViewFromFinYr = .ViewFromFinYr
            ViewToFinYr = .ViewToFinYr
            If FromSourceBYN Then
                FromLibraryYN = .LibraryYN2
                SavedPlanID = .SavedPlanID2
            Else
                FromLibraryYN = .LibraryYN1
                SavedPlanID = .SavedPlanID1
            End If
        End With

        With drView
            RepViewID = .RepViewID
            RepViewName = .RepViewName
            RepViewType = .RepViewType
            RepTempID = .RepTempID
            LibraryYN1 = .LibraryYN1
            LibraryYN2 = .LibraryYN2
            SavedPlanID1 = .SavedPlanID1
            SavedPlanID2 = .SavedPlanID2
            ViewFromFinYr = .ViewFromFinYr
            ViewToFinYr = .ViewToFinYr
            ScenStatus = .ScenStatus
            ScenID = .ScenID
            CCStatus = .CCStatus
            ProjStatus = .ProjStatus
            ProjID = .ProjID
            ColCumYN = .ColCumYN
            ColSetup = .ColSetup
            LinesShowHiddenYN = .LinesShowHiddenYN
        End With

        With My.Settings
            InternalFromFinYr = .p_PeriodYearStart
            ' The view years are clamped to the settings range. Settings 2020 to 2025 with view
            ' 2018 to 2027 give 2020 to 2025. InternalFromFinYr stays at the settings start even
            ' when the view starts later, so dtL can hold period columns for years that are never
            ' scanned or totaled.
            If ViewFromFinYr < InternalFromFinYr Then ViewFromFinYr = InternalFromFinYr
            If ViewToFinYr > .p_PeriodYearEnd Then ViewToFinYr = .p_PeriodYearEnd
            InternalToFinYr = ViewToFinYr
            ViewPlanYr = .p_PeriodYearPlan
            ViewPlanMQ = .p_PeriodMQPlan
            ' Internal multiple 1000, presentation multiple 1 and exchange rate 2 give 1000 / 1 /
            ' 2 = 500, so a stored amount of 3 is shown as 1500. A zero presentation multiple or
            ' rate makes this line throw.
            CurrMultiplier = CDec(.p_CurrencyInternalMultiple / .p_CurrencyPresentationMultiple / .p_CurrencyExchangeRate)
        End With

        If FromLibraryYN Then
            ' A library plan stores its start as a decimal year.period. For 2024.03, ViewPlanYr is
            ' 2024 and ViewPlanMQ is (2024.03 - 2024) * 100 = 3. A missing plan stops the whole
            ' build.
            Dim drL As LibraryDataSet.LibraryPlansRow = ServiceMasterData.dtLibraryPlans.Rows.Find(SavedPlanID)
            If drL Is Nothing Then Return False 'Quit
            ViewPlanDec = drL.PlanStartPerDec
            ViewPlanYr = CType(Int(ViewPlanDec), Integer)
            ViewPlanMQ = CType((ViewPlanDec - ViewPlanYr) * 100D, Byte)
        Else
            ViewPlanYr = My.Settings.p_PeriodYearPlan
            ViewPlanMQ = My.Settings.p_PeriodMQPlan
        End If

        Return True
    End Function

#End Region

    'Scanning entries and adding these to the datatable
#Region "Scan methods"

    ''' <summary>
    ''' Chooses one of four loads by the view's CCStatus and the ScenYN setting: 0 and False loads
    ''' all, 1 and False by centre, 0 and True by scenario, 1 and True by both. The library branch
    ''' does the same for the saved plan. A CCStatus other than 0 or 1 starts no load. ScenYN comes
    ''' from settings, not from the view's ScenStatus.
    ''' </summary>
    Private Sub LoadQuery(ByVal PerDec As Decimal)
        If Not FromLibraryYN Then
            With drView
                If .CCStatus = 0 And Not ScenYN Then
                    Tr.LoadTransactions(PerDec)
                ElseIf .CCStatus = 1 And Not ScenYN Then
                    Tr.LoadTransactionsByCC(PerDec, .CCID)
                ElseIf .CCStatus = 0 And ScenYN Then
                    Tr.LoadTransactionsByScen(PerDec, .ScenID)
                ElseIf .CCStatus = 1 And ScenYN Then
                    Tr.LoadTransactionsByCCAndScen(PerDec, .CCID, .ScenID)
                End If
            End With
        Else
            With drView
                If .CCStatus = 0 And Not ScenYN Then
                    LibTr.LoadLibTransactions(SavedPlanID, PerDec)
                ElseIf .CCStatus = 1 And Not ScenYN Then
                    LibTr.LoadLibTransactionsByCC(SavedPlanID, PerDec, .CCID)
                ElseIf .CCStatus = 0 And ScenYN Then
                    LibTr.LoadLibTransactionsByScen(SavedPlanID, PerDec, .ScenID)
                ElseIf .CCStatus = 1 And ScenYN Then
                    LibTr.LoadLibTransactionsByCCAndScen(SavedPlanID, PerDec, .CCID, .ScenID)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reset drops the previous rows, columns and key, so a repeated CreateTrList starts from an
    ''' empty table.
    ''' </summary>
    Private Sub PrepareDtL()
        With dtL
            'Initialize datatable
            .Reset()
            .Columns.Add("Descr1", Type.GetType("System.String"))
            .Columns.Add("FSI", Type.GetType("System.String"))
            .Columns.Add("AccountID", Type.GetType("System.String"))
            .Columns.Add("CentreID", Type.GetType("System.String"))
            .Columns.Add("ScenarioID", Type.GetType("System.String"))
            .Columns.Add("ModuleID", Type.GetType("System.Byte"))
            .Columns.Add("ModelID", Type.GetType("System.Int64"))
            .Columns.Add("PlanID", Type.GetType("System.String"))
            .Columns.Add("HistoricalYN", Type.GetType("System.Boolean"))
            .Columns.Add("Side", Type.GetType("System.String"))

            ' FSI and PlanID are not part of the key. Transactions equal on these eight fields
            ' merge into one line whose period amounts are summed, and the Side column keeps debit
            ' and credit of the same account on separate lines.
            .PrimaryKey = New DataColumn() {.Columns("Descr1"), .Columns("AccountID"), .Columns("CentreID") _
             , .Columns("ScenarioID"), .Columns("ModuleID"), .Columns("ModelID"), .Columns("HistoricalYN") _
             , .Columns("Side")}

            'Add the detail periods
            LPerCol0 = dtL.Columns.Count
            ' One column per period of each internal year, named from ToCalYr and ToCalMQ. A
            ' DefaultValue of 0 lets the scans add to a new line's cell without a null check. With
            ' years 2022 to 2023 and 12 periods after the ten line columns, LPerCol0 is 10 and
            ' LPerCol1 is 33.
            For y As Integer = InternalFromFinYr To InternalToFinYr
                For m As Byte = 1 To My.Settings.p_PeriodMQMax
                    Dim LCalY = ToCalYr(y, m, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                    Dim LCalM As Byte = ToCalMQ(m, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                    strPer = ToPerStr(LCalY, LCalM)
                    Dim col As DataColumn = .Columns.Add(strPer, Type.GetType("System.Decimal"))
                    col.DefaultValue = 0
                Next
            Next
            LPerCol1 = .Columns.Count - 1

            'Add the year totals
            LYrCol0 = LPerCol1 + 1
            ' Year total columns are named by the plain financial year and exist only for the view
            ' range. With view 2023 to 2023 in the example above, LYrCol0 and LYrCol1 are both 34.
            For y As Integer = ViewFromFinYr To ViewToFinYr
                Dim col As DataColumn = .Columns.Add(y.ToString, Type.GetType("System.Decimal"))
                col.DefaultValue = 0
            Next
            LYrCol1 = .Columns.Count - 1

        End With
    End Sub

    ''' <summary>
    ''' Walks each period of the view years and loads that period's transactions through LoadQuery.
    ''' It keeps those of the chosen account or FSI and adds each amount to its line's period
    ''' column. Both branches match except for the source table and PlanID: "---" for live data, the
    ''' row's PlanID for library data.
    ''' </summary>
    Private Sub ScanEntries()

        'Variables
        Dim ix As Integer = 0
        ' View 2023 to 2024 with 12 periods gives 24 steps; after 6 steps the panel shows CInt(6 /
        ' 24 * 100) = 25 percent.
        Dim hit As Integer = ((ViewToFinYr - ViewFromFinYr + 1) * My.Settings.p_PeriodMQMax)

        If Not FromLibraryYN Then

            For y1 As Integer = ViewFromFinYr To ViewToFinYr
                For m1 As Byte = 1 To My.Settings.p_PeriodMQMax
                    ix += 1
                    Dim CalY As Integer = ToCalYr(y1, m1)
                    Dim CalM As Byte = ToCalMQ(m1)
                    ' Packs calendar year and period into one decimal: year 2023, period 7 gives
                    ' 2023 + 0.07 = 2023.07, which LoadQuery and ToPerStr both take.
                    Dim PerDec As Decimal = CType(CalY, Decimal) + CType(CalM / 100.0, Decimal)
                    strPer = ToPerStr(PerDec)
                    LoadQuery(PerDec)
                    ' The rows read here are those present right after LoadQuery for this period,
                    ' so each period's rows are handled before the next load.
                    For Each drT As TransactionsDataSet.TransactionsRow In Tr.dtTransactions.Rows
                        Dim FSI As String = GetFSI(drT.AccountID, True)
                        'Apply Filter
                        If drT.AccountID = CurItemID And Not CurItemIsFSI Or FSI = CurItemID And CurItemIsFSI Then

                            'Find or add line
                            Dim drL As DataRow
                            Dim PeriodIsCredit As Boolean = drT.CreditYN
                            Dim CreditIndicator As String
                            If PeriodIsCredit Then CreditIndicator = "C" Else CreditIndicator = "D"
                            ' The key values follow PrepareDtL's key order. The Side indicator is
                            ' derived from CreditYN the same way as when the line is created, so
                            ' Find hits lines made earlier.
                            drL = dtL.Rows.Find({drT.Descr1, drT.AccountID, drT.CentreID, drT.ScenarioID _
                                                 , drT.ModuleID, drT.ModelID, drT.HistoricalYN, CreditIndicator})
                            ' The line is added before the period check below, so a line can stay
                            ' at zero in every period when none of its amounts pass that check.
                            If drL Is Nothing Then
                                drL = dtL.NewRow
                                drL("Descr1") = drT.Descr1
                                drL("FSI") = FSI
                                drL("AccountID") = drT.AccountID
                                drL("CentreID") = drT.CentreID
                                drL("ScenarioID") = drT.ScenarioID
                                drL("ModuleID") = drT.ModuleID
                                drL("ModelID") = drT.ModelID
                                drL("PlanID") = "---"
                                drL("HistoricalYN") = drT.HistoricalYN
                                If drT.CreditYN Then drL("Side") = "C" Else drL("Side") = "D"
                                dtL.Rows.Add(drL)
                            End If

                            'Update line
                            If dtL.Columns.Contains(strPer) _
                            And drT.HistoricalYN = PeriodIsHistoric(CalY, CalM, ViewPlanYr, ViewPlanMQ) Then

                                ' Only amounts whose HistoricalYN agrees with PeriodIsHistoric for
                                ' this period are added, and only when the period has a column in
                                ' dtL. Credits enter negated: a credit of 100 with multiplier 1
                                ' adds -100.
                                Dim CrMult As Integer
                                If PeriodIsCredit Then CrMult = -1 Else CrMult = 1
                                drL(strPer) = CDec(drL(strPer)) + drT.Amount * CurrMultiplier * CrMult

                            End If

                        End If
                    Next
                    Me.ProgressPanel.ProgressChanged(CInt(ix / hit * 100.0))
                Next
            Next
        Else
            'LibraryYN=true!
            For y1 As Integer = ViewFromFinYr To ViewToFinYr
                ' Library branch: same steps against the library rows loaded for the saved plan.
                For m1 As Byte = 1 To My.Settings.p_PeriodMQMax
                    ix += 1
                    Dim CalY As Integer = ToCalYr(y1, m1)
                    Dim CalM As Byte = ToCalMQ(m1)
                    Dim PerDec As Decimal = CType(CalY, Decimal) + CType(CalM / 100.0, Decimal)
                    strPer = ToPerStr(PerDec)
                    LoadQuery(PerDec)
                    For Each drL As LibraryDataSet.LibraryTransactionsRow In LibTr.dtLibTransactions.Rows
                        Dim FSI As String = GetFSI(drL.AccountID, True)
                        'Apply Filter
                        If drL.AccountID = CurItemID And Not CurItemIsFSI Or FSI = CurItemID And CurItemIsFSI Then

                            'Find or add line
                            Dim drLine As DataRow
                            Dim PeriodIsCredit As Boolean = drL.CreditYN
                            Dim CreditIndicator As String
                            If PeriodIsCredit Then CreditIndicator = "C" Else CreditIndicator = "D"
                            drLine = dtL.Rows.Find({drL.Descr1, drL.AccountID, drL.CentreID, drL.ScenarioID _
                                                 , drL.ModuleID, drL.ModelID, drL.HistoricalYN, CreditIndicator})
                            If drLine Is Nothing Then
                                drLine = dtL.NewRow
                                drLine("Descr1") = drL.Descr1
                                drLine("FSI") = FSI
                                drLine("AccountID") = drL.AccountID
                                drLine("CentreID") = drL.CentreID
                                drLine("ScenarioID") = drL.ScenarioID
                                drLine("ModuleID") = drL.ModuleID
                                drLine("ModelID") = drL.ModelID
                                ' Library lines carry the plan id of their source row; live lines
                                ' show "---".
                                drLine("PlanID") = drL.PlanID
                                drLine("HistoricalYN") = drL.HistoricalYN
                                If PeriodIsCredit Then drLine("Side") = "C" Else drLine("Side") = "D"
                                dtL.Rows.Add(drLine)
                            End If

                            'Update line
                            If dtL.Columns.Contains(strPer) _
                            And drL.HistoricalYN = PeriodIsHistoric(CalY, CalM, ViewPlanYr, ViewPlanMQ) Then

                                Dim CrMult As Integer
                                If PeriodIsCredit Then CrMult = -1 Else CrMult = 1
                                drLine(strPer) = CDec(drLine(strPer)) + drL.Amount * CurrMultiplier * CrMult

                            End If

                        End If
                    Next
                    Me.ProgressPanel.ProgressChanged(CInt(ix / hit * 100.0))
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Scan all entries for given sheet. Do not filter on FSI but list all transactions 
    ''' </summary>
    ''' <remarks>Cloned from ScanEntries</remarks>
    Private Sub ScanEntriesForSingleSheet()

        'Variables
        Dim ix As Integer = 0
        Dim hit As Integer = ((ViewToFinYr - ViewFromFinYr + 1) * My.Settings.p_PeriodMQMax)

        If Not FromLibraryYN Then

            For y1 As Integer = ViewFromFinYr To ViewToFinYr
                For m1 As Byte = 1 To My.Settings.p_PeriodMQMax
                    ix += 1
                    Dim CalY As Integer = ToCalYr(y1, m1)
                    Dim CalM As Byte = ToCalMQ(m1)
                    Dim PerDec As Decimal = CType(CalY, Decimal) + CType(CalM / 100.0, Decimal)
                    strPer = ToPerStr(PerDec)
                    LoadQuery(PerDec)
                    For Each drT As TransactionsDataSet.TransactionsRow In Tr.dtTransactions.Rows
                        'Apply Filter
                        Dim FSI As String = GetFSI(drT.AccountID, True)
                        ' Keeps only LiveScanner rows of this worksheet model, whatever their
                        ' account, so a sheet posting to several accounts lists all of them. The
                        ' FSI is still computed for the FSI column.
                        If drT.ModelID = CurSheetID And drT.ModuleID = LiveScannerModuleId Then

                            'Find or add line
                            Dim drL As DataRow
                            Dim PeriodIsCredit As Boolean = drT.CreditYN
                            Dim CreditIndicator As String
                            If PeriodIsCredit Then CreditIndicator = "C" Else CreditIndicator = "D"
                            drL = dtL.Rows.Find({drT.Descr1, drT.AccountID, drT.CentreID, drT.ScenarioID _
                                                 , drT.ModuleID, drT.ModelID, drT.HistoricalYN, CreditIndicator})
                            If drL Is Nothing Then
                                drL = dtL.NewRow
                                drL("Descr1") = drT.Descr1
                                drL("FSI") = FSI
                                drL("AccountID") = drT.AccountID
                                drL("CentreID") = drT.CentreID
                                drL("ScenarioID") = drT.ScenarioID
                                drL("ModuleID") = drT.ModuleID
                                drL("ModelID") = drT.ModelID
                                drL("PlanID") = "---"
                                drL("HistoricalYN") = drT.HistoricalYN
                                If drT.CreditYN Then drL("Side") = "C" Else drL("Side") = "D"
                                dtL.Rows.Add(drL)
                            End If

                            'Update line
                            If dtL.Columns.Contains(strPer) _
                            And drT.HistoricalYN = PeriodIsHistoric(CalY, CalM, ViewPlanYr, ViewPlanMQ) Then

                                Dim CrMult As Integer
                                If PeriodIsCredit Then CrMult = -1 Else CrMult = 1
                                drL(strPer) = CDec(drL(strPer)) + drT.Amount * CurrMultiplier * CrMult

                            End If

                        End If
                    Next
                    Me.ProgressPanel.ProgressChanged(CInt(ix / hit * 100.0))
                Next
            Next
        Else
            'LibraryYN=true!
            For y1 As Integer = ViewFromFinYr To ViewToFinYr
                For m1 As Byte = 1 To My.Settings.p_PeriodMQMax
                    ix += 1
                    Dim CalY As Integer = ToCalYr(y1, m1)
                    Dim CalM As Byte = ToCalMQ(m1)
                    Dim PerDec As Decimal = CType(CalY, Decimal) + CType(CalM / 100.0, Decimal)
                    strPer = ToPerStr(PerDec)
                    LoadQuery(PerDec)
                    For Each drL As LibraryDataSet.LibraryTransactionsRow In LibTr.dtLibTransactions.Rows
                        Dim FSI As String = GetFSI(drL.AccountID, True)
                        'Apply Filter
                        If drL.ModelID = CurSheetID And drL.ModuleID = LiveScannerModuleId Then

                            'Find or add line
                            Dim drLine As DataRow
                            Dim PeriodIsCredit As Boolean = drL.CreditYN
                            Dim CreditIndicator As String
                            If PeriodIsCredit Then CreditIndicator = "C" Else CreditIndicator = "D"
                            drLine = dtL.Rows.Find({drL.Descr1, drL.AccountID, drL.CentreID, drL.ScenarioID _
                                                 , drL.ModuleID, drL.ModelID, drL.HistoricalYN, CreditIndicator})
                            If drLine Is Nothing Then
                                drLine = dtL.NewRow
                                drLine("Descr1") = drL.Descr1
                                drLine("FSI") = FSI
                                drLine("AccountID") = drL.AccountID
                                drLine("CentreID") = drL.CentreID
                                drLine("ScenarioID") = drL.ScenarioID
                                drLine("ModuleID") = drL.ModuleID
                                drLine("ModelID") = drL.ModelID
                                drLine("PlanID") = drL.PlanID
                                drLine("HistoricalYN") = drL.HistoricalYN
                                If PeriodIsCredit Then drLine("Side") = "C" Else drLine("Side") = "D"
                                dtL.Rows.Add(drLine)
                            End If

                            'Update line
                            If dtL.Columns.Contains(strPer) _
                            And drL.HistoricalYN = PeriodIsHistoric(CalY, CalM, ViewPlanYr, ViewPlanMQ) Then

                                Dim CrMult As Integer
                                If PeriodIsCredit Then CrMult = -1 Else CrMult = 1
                                drLine(strPer) = CDec(drLine(strPer)) + drL.Amount * CurrMultiplier * CrMult

                            End If

                        End If
                    Next
                    Me.ProgressPanel.ProgressChanged(CInt(ix / hit * 100.0))
                Next
            Next
        End If

    End Sub

#End Region

    'Process the grid by applying the following
    '* Setting ModelID to 0 for structure lines
    '* Applying the sign of the Credit/Debit side
    '* Adding the year totals
#Region "Process Grid"

    ''' <summary>
    ''' Runs once per build after all scans. Each pass changes values in place, so a second run on
    ''' the same dtL would flip the signs back and add the periods into the totals again.
    ''' </summary>
    Private Sub ProcessDtL()
        Dim MaxMQ As String = My.Settings.p_PeriodType

        'Set modelid to 0 for structure lines
        For Each drL As DataRow In dtL.Rows
            ' Lines from other modules get ModelID 0. This runs after the scans, when Find on the
            ' key is no longer used.
            If CType(drL("ModuleID"), Byte) <> LiveScannerModuleId Then
                drL("ModelID") = 0
            End If
        Next

        'Apply sign depending on Credit/Debit Flag
        For Each drL As DataRow In dtL.Rows
            Dim PeriodIsCredit As Boolean
            ' Side "C" flips every period cell of the line, so the credit of 100 stored as -100
            ' during the scan becomes 100 here. Debit lines are unchanged.
            PeriodIsCredit = CStr(drL("Side")) = "C"
            Dim SignMult As Integer
            If PeriodIsCredit Then SignMult = -1 Else SignMult = 1

            For col0 As Integer = LPerCol0 To LPerCol1
                drL(col0) = CDec(drL(col0)) * SignMult
            Next
        Next

        'Copy detail-values into total columns
        For Each drL As DataRow In dtL.Rows
            ' Each period cell adds into its financial year column, found through ToFinYr with the
            ' period end setting. Periods of years without a total column, such as internal years
            ' before the view, add to no total. Totals come after the sign pass, so they carry the
            ' flipped values.
            For col0 As Integer = LPerCol0 To LPerCol1
                Dim ColName As String = dtL.Columns(col0).ColumnName
                Dim Yr As UInteger = ToFinYr(ColName, My.Settings.p_PeriodMQEnd)
                Dim YrColName As String = Yr.ToString
                If dtL.Columns.Contains(YrColName) Then
                    drL(YrColName) = CDec(drL(YrColName)) + CDec(drL(col0))
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Styles the grid, keeps only the designer's line columns, binds dtL and adds the value
    ''' columns chosen by ColSetup.
    ''' </summary>
    Private Sub PrepareGrid()
        With DataGridView1

            'Set grid appearance
            If UseAlternateRowStyle Then
                .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.AliceBlue
            Else
                .AlternatingRowsDefaultCellStyle = Nothing
            End If

            'Delete all columns added in previous sections: Preserve the tech cols
            LineHeaders = New String() {"Descr1", "FSI", "AccountID", "CentreID", "ScenarioID" _
                            , "ModuleID", "ModelID", "PlanID", "HistoricalYN", "Side"}
            ' CompLevRepeats is 10, the number of line headers. Each pass removes the column at
            ' index 10, the first after the fixed line columns. Once none are left, RemoveAt
            ' throws and the empty Catch ends the loop.
            Dim CompLevRepeats As Integer = UBound(LineHeaders) + 1
            Try
                For i As Integer = 0 To .Columns.Count - 1
                    .Columns.RemoveAt(CompLevRepeats)
                Next
            Catch ex As Exception
                'All columns removed
            End Try

            'Assign DatePropertyNames to fixed columns and finalize them
            .AutoGenerateColumns = False
            .DataSource = dtL
            ' Each line header must name a grid column defined in the designer; otherwise
            ' .Columns(Descr1) returns Nothing and the next line throws.
            For Each Descr1 As String In LineHeaders
                Dim col As DataGridViewColumn = .Columns(Descr1)
                col.DataPropertyName = Descr1
                If Not UseAlternateRowStyle Then col.DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
                col.Frozen = False
                col.SortMode = DataGridViewColumnSortMode.Automatic
                col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            Next

            'Hide distinct technical columns
            TechCols = New String() {"ModuleID"}
            ' ModuleID is hidden but stays in the grid because CellFormatting, SelectionChanged,
            ' OpenWbk and ShowRelatedTransForm read it.
            For Each ColName As String In TechCols
                .Columns(ColName).Visible = False
            Next

        End With

        'Add period columns
        'ColSetup: 0=Detail; 1=Cum; 2=DetailCum; 3=CumDetail; 4=Total
        Select Case ColSetup
            ' As coded: 0 adds totals only, 1 periods only, 2 totals then periods, 3 periods then
            ' totals, and 4 each year's periods followed by its total. Any other value adds no
            ' value columns.
            Case 0 : AddPeriodCols(False, True)
            Case 1 : AddPeriodCols(True, False)
            Case 2 : AddPeriodCols(False, True) : AddPeriodCols(True, False)
            Case 3 : AddPeriodCols(True, False) : AddPeriodCols(False, True)
            Case 4 : AddPeriodCols(True, True)
        End Select
        DataGridView1.DataSource = Nothing : DataGridView1.DataSource = dtL ' Mono's grid keeps the columns it found when DataSource was set
    End Sub

    ''' <summary>
    ''' One pass over the view years, adding that year's period columns, its total column, or both
    ''' next to each other.
    ''' </summary>
    Private Sub AddPeriodCols(ByVal AddPeriods As Boolean, ByVal AddTotals As Boolean)

        'Add columns according to model
        '#Add Periodcolumn (I)
        For y As Integer = ViewFromFinYr To ViewToFinYr
            If AddPeriods Then
                For m As Byte = 1 To My.Settings.p_PeriodMQMax
                    Dim CalY As Integer = ToCalYr(y, m, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                    Dim CalM As Byte = ToCalMQ(m, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                    ' The name must equal dtL's period column name so DataPropertyName binds:
                    ' calendar year, PerType, then the period padded to the digit count of
                    ' p_PeriodMQMax. With 12 periods, period 7 becomes "07"; with 4 periods,
                    ' period 3 stays "3".
                    Dim PerStr As String = CStr(CalY) & PerType _
                     & Strings.Right("0" & CalM, Len(Format(My.Settings.p_PeriodMQMax, "")))
                    Dim ix As Integer = DataGridView1.Columns.Add(PerStr, PerStr)
                    Dim col As DataGridViewColumn = DataGridView1.Columns(ix)
                    ' A trailing " h" marks a historic period in the header only; the column name
                    ' and binding stay unchanged.
                    If PeriodIsHistoric(CalY, CalM, ViewPlanYr, ViewPlanMQ) Then col.HeaderText = PerStr & " h"
                    col.DataPropertyName = PerStr
                    col.Visible = True
                    col.DefaultCellStyle.Format = "N0"
                    col.DefaultCellStyle.NullValue = "0"
                    col.DefaultCellStyle.BackColor = Color.White
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                    col = Nothing
                Next
            End If

            'Add YearTotalColumn (after end of year column)
            If AddTotals Then
                ' A year counts as historic when its last period does, tested with the calendar
                ' year and period that p_PeriodMQMax maps to.
                Dim CalY As Integer = ToCalYr(y, My.Settings.p_PeriodMQMax, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                Dim CalM As Byte = ToCalMQ(My.Settings.p_PeriodMQMax, My.Settings.p_PeriodType, My.Settings.p_PeriodMQEnd)
                ' Named with the plain year to bind to dtL's total column; the header shows the
                ' year in brackets.
                Dim ix As Integer = DataGridView1.Columns.Add(y.ToString, "[" & y.ToString & "]")
                Dim col As DataGridViewColumn = DataGridView1.Columns(ix)
                If PeriodIsHistoric(CalY, CalM, ViewPlanYr, ViewPlanMQ) Then col.HeaderText = "[" & y.ToString & " h]"
                col.DataPropertyName = y.ToString
                col.Visible = True
                col.DefaultCellStyle.Format = "N0"
                col.DefaultCellStyle.NullValue = "0"
                col.DefaultCellStyle.BackColor = Color.White
                col.HeaderCell.Style.Font = New System.Drawing.Font(DataGridView1.Font, FontStyle.Bold)
                col.DefaultCellStyle.Font = New System.Drawing.Font(DataGridView1.Font, FontStyle.Bold)
                col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                col = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' Changes only what is displayed, while dtL keeps the numeric values. Lines from other
    ''' modules, whose ModelID ProcessDtL set to 0, show "---". LiveScanner ids get a "#" prefix.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        Select Case e.ColumnIndex

            Case ModelID.Index
                If CInt(DataGridView1(ModuleID.Index, e.RowIndex).Value) <> LiveScannerModuleId Then
                    e.Value = "---"
                Else
                    'Add marker to interpret as character
                    e.Value = "#" & CStr(e.Value)
                End If

            Case Side.Index
                ' Credit lines get red text in their Side cell.
                If CStr(DataGridView1(e.ColumnIndex, e.RowIndex).Value) = "C" Then
                    DataGridView1(e.ColumnIndex, e.RowIndex).Style.ForeColor = Color.Red
                End If

        End Select

        'Note: case historyyn is already set

    End Sub
    ''' <summary>
    ''' Both workbook actions need a worksheet model id, so their buttons are enabled only when the
    ''' first selected row comes from the LiveScanner module.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged

        If DataGridView1.SelectedRows.Count > 0 Then
            If CurItemIsSheet Then
                'This functionality is disabled because it interferes
                'with the selection criteria in the tableList
                DataGridView1.ClearSelection()
            Else
                Dim ModId As Byte = CType(DataGridView1.SelectedRows(0).Cells(ModuleID.Index).Value, Byte)
                If ModId = LiveScannerModuleId Then
                    tsbtnOpenWbk.Enabled = True
                    tsbtnShowRelatedTr.Enabled = True
                Else
                    tsbtnOpenWbk.Enabled = False
                    tsbtnShowRelatedTr.Enabled = False
                End If
            End If
        End If

    End Sub

#End Region

    ' Subs (ToolStripMenu) that must run immediately when handled
#Region "Self Running Subs"

    ''' <summary>
    ''' A form shown with ShowDialog is hidden, not disposed, when closed, so it is disposed here.
    ''' </summary>
    Private Sub TrViewerForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Destroy current instance
        Me.Dispose()
    End Sub

    Private Sub tsbtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnExit.Click
        Close()
    End Sub

    Private Sub tsbtnPublishToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnPublishToExcel.Click
        Dim dg = DataGridView1
        ' Sends the grid with the caption. In worksheet mode, CurItemID holds the workbook name
        ' set in Load.
        PublishAnyTableToExcel.PublishToExcel(CurItemID, dg, Label2.Text)
    End Sub

#End Region

    'Sub methods (such as ToolStripMenu-items) that must be triggered by the user
#Region "User triggered Subs"

    Private Sub tsbtnShowRelatedTr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnShowRelatedTr.Click
        ShowRelatedTransForm()
    End Sub

    Private Sub tsbtnOpenWbk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnOpenWbk.Click
        OpenWbk()
    End Sub

    Private Sub OpenWbk()
        ' -1 means no model was found. In worksheet mode the form's sheet is used; otherwise the
        ' selected row's ModelID is used, but only for a LiveScanner row.
        Dim LsModelId As Long = -1
        Dim drLs As MainStorageDataSet.LiveScanModelsRow
        If CurItemIsSheet Then
            LsModelId = CurSheetID
        ElseIf DataGridView1.SelectedRows.Count > 0 Then
            Dim ModId As Byte = CType(DataGridView1.SelectedRows(0).Cells(ModuleID.Index).Value, Byte)
            If ModId = LiveScannerModuleId Then
                LsModelId = CType(DataGridView1.SelectedRows(0).Cells(ModelID.Index).Value, Long)
            End If
        End If
        If LsModelId = -1 Then Exit Sub
        drLs = GetLiveScanModelRow(LsModelId)

        If drLs IsNot Nothing Then
            'Check for alternative
            Dim Folder As String = drLs.Folder
            ' A folder of "...\" stands for the AppDbFolder setting. The full path is the folder,
            ' a backslash and the workbook name.
            If Folder = "...\" Then Folder = My.Settings.AppDbFolder
            Dim WbkFullName As String = Folder & "\" & drLs.Workbook
            OpenExcelProcess(WbkFullName, drLs.Worksheet)
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Header cells report index -1, so double-clicks on headers open nothing.
        If e.RowIndex > -1 And e.ColumnIndex > -1 Then ShowRelatedTransForm(e.RowIndex)
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        Select Case e.KeyCode
            Case Keys.A
            Case Keys.Delete
            ' SuppressKeyPress stops the grid from also handling Enter, which would move the
            ' selection, before the related list opens. A, Delete and U are caught but do nothing.
            Case Keys.Enter, Keys.Return
                e.SuppressKeyPress = True
                ShowRelatedTransForm()
            Case Keys.U
        End Select
    End Sub

    ''' <summary>
    ''' With RowIx -1, uses the first selected row; otherwise uses the given row when it is in
    ''' range. Only LiveScanner rows open a list.
    ''' </summary>
    Private Sub ShowRelatedTransForm(Optional ByVal RowIx As Integer = -1)
        Dim rLine As DataGridViewRow = Nothing
        ' Worksheet-mode forms exit here, so a list opened from a list never opens another.
        If CurItemIsSheet Then Exit Sub
        If RowIx = -1 Then
            If DataGridView1.SelectedRows.Count > 0 Then rLine = DataGridView1.SelectedRows(0)
        Else
            If RowIx < DataGridView1.Rows.Count Then rLine = DataGridView1.Rows(RowIx)
        End If
        If rLine IsNot Nothing Then
            With rLine
                Dim ModId As Byte = CType(.Cells(ModuleID.Index).Value, Byte)
                If ModId = LiveScannerModuleId Then
                    Dim SheetId As Long = CLng(rLine.Cells(ModelID.Index).Value)
                    Dim TransDescr As String = CStr(rLine.Cells(Descr1.Index).Value)
                    ' A new modal form in worksheet mode, passed Nothing for Params and the same
                    ' source flag, so it reads the same A or B data as this form.
                    Dim TransFoSForm As New TransactionsForm
                    TransFoSForm.ShowDialog(SheetId, TransDescr, Nothing, FromSourceBYN)
                End If
            End With
        End If
    End Sub

#End Region

    'Support function that might be outsourced at a later time
#Region "Support Functions"

    ''' <summary>
    ''' Linear search over all models, returning the first row whose ModelAutoID matches, or
    ''' Nothing. Load and OpenWbk both rely on the Nothing case.
    ''' </summary>
    Private Function GetLiveScanModelRow(ByVal ModelId As Long) As MainStorageDataSet.LiveScanModelsRow
        For Each drLS As MainStorageDataSet.LiveScanModelsRow In ServiceMasterData.dtLiveScanModels.Rows
            If drLS.ModelAutoID = ModelId Then Return drLS
        Next
        Return Nothing
    End Function

#End Region


End Class
