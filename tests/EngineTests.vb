''' <summary>
''' The background engine (TransactionsManager with ActualsEntriesGenerator and PeriodCloseGenerator),
''' the FY close rules and the integrity panel.
''' </summary>
Public Class EngineTests

    ''' <summary>
    ''' Default instance of MainWindow; its first use creates the form, which RunEngine and the
    ''' integrity test read.
    ''' </summary>
    Friend Shared ReadOnly Property Main As MainWindow
        Get
            Return Global.SolnoLix.My.MyProject.Forms.MainWindow
        End Get
    End Property

    ''' <summary>Project over 2014-2015 with the plan starting in 2015M01, so 2014 is historic.</summary>
    Friend Shared Sub NewEngineProject(ByVal Name As String)
        TestProject.Create(Name)
        With My.Settings
            .p_PeriodType = "M" : .p_PeriodMQEnd = 12 : .p_PeriodMQMax = 12
            .p_PeriodYearStart = 2014 : .p_PeriodYearEnd = 2015 : .p_PeriodYearPlan = 2015 : .p_PeriodMQPlan = 1
            .p_UseModuleActuals = True : .p_UseModuleScanner = True : .p_UseModulePeriodClose = False
            .p_UseStructureCostCentres = True
            ' The period-close settings name accounts created below: 8999 holds net profit in the
            ' income statement, 3900 and 3800 the balance-sheet side, 7999 and 1000 net cash.
            .p_PeriodCloseActNetProfitIS = "8999" : .p_PeriodCloseActNetProfitBS = "3900"
            .p_PeriodCloseActPriorProfitBS = "3800" : .p_PeriodCloseActNetCashCF = "7999" : .p_PeriodCloseActNetCashBS = "1000"
            .p_PeriodCloseYNTransferProfit = True
        End With
        ' Each token is a four-character ID followed by its type letter, so 4000I gives account
        ' 4000 of type I; FSI and description are built from the ID.
        For Each a As String() In From x In "1000A 2000L 3800L 3900L 4000I 5000E 7999C 8999I".Split(" "c) Select {x.Substring(0, 4), x.Substring(4)}
            Dim r As MainStorageDataSet.AccountsRow = ServiceMasterData.dtAccounts.NewAccountsRow
            r.AccountID = a(0) : r.FSI = "FSI" & a(0) : r.Description1 = "Account " & a(0) : r.AccountType = a(1)
            ServiceMasterData.dtAccounts.Rows.Add(r)
        Next
        ServiceMasterData.UpdateAccounts()
        ' The single centre CC1, to which AddActuals books every row.
        Dim c As MainStorageDataSet.CostCentresRow = ServiceMasterData.dtCentres.NewCostCentresRow
        c.CentreID = "CC1" : c.Description = "Centre"
        ServiceMasterData.dtCentres.Rows.Add(c)
        ServiceMasterData.UpdateCostCentres()
    End Sub

    Friend Shared Sub AddActuals(ByVal ParamArray Rows As Object())
        ' Rows: PeriodDec, AccountID, CreditYN, Amount (centre CC1)
        Dim HFI As New HFIClass
        ' Rows must come in groups of four; a shorter last group makes Rows(i + 3) fail, and
        ' UpdateHFI must report success.
        For i As Integer = 0 To Rows.Length - 1 Step 4
            Dim r As MainStorageDataSet.HFIRow = HFI.dtHFI.NewHFIRow
            r.PeriodDec = CDec(Rows(i)) : r.AccountID = CStr(Rows(i + 1)) : r.CentreID = "CC1"
            r.CreditYN = CBool(Rows(i + 2)) : r.Amount = CDec(Rows(i + 3))
            HFI.dtHFI.Rows.Add(r)
        Next
        Assert.True(HFI.UpdateHFI())
    End Sub

    ''' <summary>Runs the transactions manager as MainWindow does until every request is served.</summary>
    Friend Shared Sub RunEngine()
        Dim Status As String = Main.MainStatusLabel.Text   ' the form installs the UI synchronisation context
        Dim TM As New TransactionsManager
        ' A 50 ms scan interval keeps the wait below short.
        TM.ScanTmr.Interval = 50
        TM.TurnOn()
        ' Pumps messages, so work the manager hands to the UI thread can run, until every request
        ' flag and TrManIsBusy are clear or 20 seconds pass; the assertion after TurnOff turns a
        ' timeout into a failure.
        Dim Limit As Date = Now.AddSeconds(20)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop Until (Not (ExecRqTrRecalcAll Or ExecRqTrActuals Or ExecRqTrYearClose Or ExecRqTrClearAll Or ExecRqTrScanAll Or TrManIsBusy)) Or Now > Limit
        TM.TurnOff()
        Assert.False(TrManIsBusy)
    End Sub

    ''' <summary>ModuleID, ModelID, AccountID, PeriodDec, CreditYN, Amount of every stored transaction.</summary>
    Friend Shared Function StoredTransactions() As List(Of String)
        Dim Result As New List(Of String)
        Dim Tr As New TransactionsClass
        For Y As Integer = 2014 To 2015
            For M As Integer = 1 To 12
                ' Y + M / 100D builds the period key, e.g. 2014 + 12 / 100 = 2014.12; only the 24
                ' months of 2014 and 2015 are read.
                Tr.LoadTransactions(Y + M / 100D)
                For Each t As TransactionsDataSet.TransactionsRow In Tr.dtTransactions.Rows
                    Result.Add(String.Format(Globalization.CultureInfo.InvariantCulture, "{0}/{1} {2} {3:0.00} {4} {5:0.##}",
                                             t.ModuleID, t.ModelID, t.AccountID, t.PeriodDec, If(t.CreditYN, "Cr", "Dt"), t.Amount))
                Next
            Next
        Next
        Result.Sort()
        Return Result
    End Function

    <Fact>
    Public Sub RecalculateRebuildsTransactionsAndClearsTheFlag()
        NewEngineProject("Recalc")
        AddActuals(2014.01D, "4000", True, 100D)
        ' a stale transaction of an earlier run
        Dim Tr As New TransactionsClass
        Dim t As TransactionsDataSet.TransactionsRow = Tr.dtTransactions.NewTransactionsRow
        t.PeriodDec = 2014.05D : t.Descr1 = "old" : t.AccountID = "5000" : t.CentreID = "CC1" : t.ScenarioID = ""
        t.ModuleID = 3 : t.ModelID = 9 : t.HistoricalYN = False : t.CreditYN = False : t.Amount = 5D
        Tr.dtTransactions.Rows.Add(t)
        Assert.True(Tr.UpdateTransactions())

        ' Besides rebuilding, the recalculation must reset AppNeedsRecalculate and leave the
        ' status label at Ready.
        My.Settings.AppNeedsRecalculate = True
        ExecRqTrRecalcAll = True
        RunEngine()

        Assert.Equal({"1/1 4000 2014.01 Cr 100"}, StoredTransactions())
        Assert.False(My.Settings.AppNeedsRecalculate)
        Assert.Equal(My.Resources.MainStatusLblReady, Main.MainStatusLabel.Text)
    End Sub

    <Fact>
    Public Sub YearCloseMovesTheNetProfitToTheReserve()
        NewEngineProject("Close")
        ' Period close is switched on before the run, so module 5 entries are written along with
        ' module 1.
        My.Settings.p_UseModulePeriodClose = True
        AddActuals(2014.01D, "4000", True, 100D, 2014.02D, "5000", False, 60D)
        ExecRqTrRecalcAll = True
        RunEngine()

        ' Each historic line takes the opposite side on 8999: the income credit of 100 gives Cr
        ' -100 and the expense debit of 60 gives Cr 60; -100 + 60 = -40 is the profit of 40 that
        ' moves to the reserve.
        Dim Closing As List(Of String) = StoredTransactions().FindAll(Function(s) s.StartsWith("5/"))
        ' historic months: only the income-statement leg; then 2014's profit of 40 moves from the
        ' net profit account to the reserve in the first period of 2015
        Assert.Equal({"5/1 8999 2014.01 Cr -100", "5/1 8999 2014.02 Cr 60",
                      "5/3 3800 2015.01 Cr 40", "5/3 3900 2015.01 Cr -40"}, Closing)

        ' without the transfer tick no reserve entries are written
        My.Settings.p_PeriodCloseYNTransferProfit = False
        ' Only the year-close request is raised this time; the historic module 5 rows stay while
        ' the reserve pair is gone.
        ExecRqTrYearClose = True
        RunEngine()
        Assert.Equal({"5/1 8999 2014.01 Cr -100", "5/1 8999 2014.02 Cr 60"},
                     StoredTransactions().FindAll(Function(s) s.StartsWith("5/")))
    End Sub

    <Fact>
    Public Sub IntegrityPanelListsABrokenSheet()
        NewEngineProject("Integrity")
        ' A fresh control, so the grid starts empty and shows only this test's broken sheet.
        Main.IntegrityCtrl = New IntegrityControl
        Dim Broken As MainStorageDataSet.LiveScanModelsRow = ServiceMasterData.dtLiveScanModels.NewLiveScanModelsRow
        Broken.Folder = "...\" : Broken.Workbook = "Plan.xlsx" : Broken.Worksheet = "Sales" : Broken.StatusCode = 2
        ServiceMasterData.dtLiveScanModels.Rows.Add(Broken)

        ' Constructing the engine fills the grid at once, as the assertions right after it show.
        Dim Engine As New IntegrityEngine
        Dim Grid As DataGridView = Main.IntegrityCtrl.dgvIntegrity
        Assert.Equal(1, Grid.Rows.Count)
        Assert.Contains("Sales", CStr(Grid(Main.IntegrityCtrl.DescriptionCol.Name, 0).Value))
        Assert.Contains("Plan.xlsx", CStr(Grid(Main.IntegrityCtrl.DescriptionCol.Name, 0).Value))

        ' once the sheet is healthy again the list is emptied
        Broken.StatusCode = 0
        Engine.TestXlSyncModule()
        Assert.Equal(0, Grid.Rows.Count)
        ' The live-scan table is shared master data, so the added row is removed for later tests.
        ServiceMasterData.dtLiveScanModels.Rows.Clear()
    End Sub

End Class
