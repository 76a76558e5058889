' Builds period-close journal entries from stored transactions while running on a
' BackgroundWorker, which supplies progress reporting and cancellation. GenerateEntries purges
' this module's earlier entries and then runs the steps in order. Prepare copies the special
' account IDs and defines a scratch table, which the later steps reuse under different primary
' keys. ProcessAggregateAccounts nets income/expense and cash-flow transactions and posts
' transfers to balance-sheet accounts. ProcessMoveToPriorYearProfit, when enabled, carries each
' year's income-statement profit into the prior-years reserve at the next year's first period.
Imports SolnoLix.TransactionsDataSet

Public Class PeriodCloseGenerator

    ''' <summary>
    ''' Module 5 tags every entry written here, which is how the purge in GenerateEntries finds them
    ''' on the next run.
    ''' </summary>
    Const PeriodCloseModuleID As Byte = 5,
        TransferOfIncomeDescrTxt As String = "Transfer of Income to Balance Sheet",
        TransferOfCashFlowDescrTxt As String = "Transfer of Cash Flow to Balance Sheet",
        TransferOfPriorYrIncome As String = "Transfer of Income to Prior Years Income Reserve"

    ''' <summary>
    ''' Tr serves both as the loader of source transactions and as the buffer for new entries, so
    ''' its table is cleared before each output batch.
    ''' </summary>
    Dim dtProcess As New DataTable,
        Tr As New TransactionsClass,
        SpecActNetProfitISID, SpecActNetProfitBSID, SpecActPriorYearsProfitBSID,
        SpecActNetCashCFID, SpecActNetCashBSID As String,
        Args As TrBwArgsClass,
        bw As System.ComponentModel.BackgroundWorker

    Public Sub GenerateEntries(ByVal B As System.ComponentModel.BackgroundWorker, ByVal A As TrBwArgsClass)
        Args = A                         ' pass arguments from BGW to variables
        bw = B

        bw.ReportProgress(0, wrkActivity.PeriodClose)
        ' Purging first rebuilds the close from scratch instead of adding to earlier entries, and
        ' it runs even when the module is switched off.
        Tr.PurgeTransactionsByModule(PeriodCloseModuleID)
        If Args.UseModulePeriodClose Then
            Prepare()
            ProcessAggregateAccounts()
            If Args.PeriodCloseYNTransferProfit Then ProcessMoveToPriorYearProfit()
        End If
        ' A cancelled step returns before its UpdateTransactions call, so that step's batch is not
        ' saved and the flag stays set.
        If Not bw.CancellationPending Then Args.DoTrYearClose = False
    End Sub
    Private Sub Prepare()
        With Args
            SpecActNetProfitISID = .PeriodCloseActNetProfitIS
            SpecActNetProfitBSID = .PeriodCloseActNetProfitBS
            SpecActPriorYearsProfitBSID = .PeriodCloseActPriorProfitBS
            SpecActNetCashCFID = .PeriodCloseActNetCashCF
            SpecActNetCashBSID = .PeriodCloseActNetCashBS
        End With
        ' Reset drops the columns and keys left by an earlier run, so the Columns.Add calls below
        ' don't hit duplicate names when the instance is reused.
        With dtProcess
            .Reset()
            .Columns.Add("PeriodDec", Type.GetType("System.Decimal"))
            .Columns.Add("AccountType", Type.GetType("System.Char"))
            .Columns.Add("CentreID", Type.GetType("System.String"))
            .Columns.Add("ScenarioID", Type.GetType("System.String"))
            .Columns.Add("CreditYN", Type.GetType("System.Boolean"))
            .Columns.Add("Amount", Type.GetType("System.Decimal"))
            .Columns.Add("HistoricalYN", Type.GetType("System.Boolean"))
        End With
    End Sub
    Private Sub ProcessAggregateAccounts()
        Dim TSign As Integer,
            desc As String,
            SpecActNetProfitID As String

        With dtProcess
            .Rows.Clear()
            ' One accumulator per period, account type, centre, scenario and historical flag keeps
            ' historical and forecast amounts for the same period apart.
            .PrimaryKey = New DataColumn() {.Columns("PeriodDec"), .Columns("AccountType"), .Columns("CentreID"),
                .Columns("ScenarioID"), .Columns("HistoricalYN")}
        End With

        For Yr As Integer = Args.PeriodYearStart To Args.PeriodYearEnd
            ' aggregate P/L items from transactions data table
            For MQ As Byte = 1 To Args.PeriodMQMax
                Dim CalYr As Integer = ToCalYr(Yr, MQ)
                Dim CalMQ As Byte = ToCalMQ(MQ)
                ' Period keys are the year plus the period number over 100, e.g. calendar year
                ' 2014 and period 3 give 2014.03.
                Dim SelPeriodDec As Decimal = CalYr + CalMQ / 100

                Tr.LoadTransactions(SelPeriodDec)
                For Each OTr As TransactionsDataSet.TransactionsRow In Tr.dtTransactions.Rows
                    ' If AccountID is absent from dtAccounts, Find returns Nothing and this line
                    ' throws.
                    Dim AcType As Char = CType(Args.dtAccounts.Rows.Find(OTr.AccountID)("AccountType"), Char),
                        AddRow As DataRow

                    ' Expense accounts are folded into income, so each key yields one net P/L
                    ' figure.
                    If AcType = "E" Then AcType = "I"
                    If AcType = "I" Or AcType = "C" Then        ' exclude actype <> P/L & Cash
                        Dim fRow As DataRow = dtProcess.Rows.Find(New Object() {OTr.PeriodDec, AcType, OTr.CentreID, OTr.ScenarioID, OTr.HistoricalYN}) ' find row
                        Dim CreditFlagPL As Boolean
                        If AcType = "I" Then CreditFlagPL = True ' set credit flag for PL accounts
                        If AcType = "C" Then CreditFlagPL = False   ' Cash flow is by convention positive for outflows i.e. invest/spend
                        ' Income is summed credit-positive and cash flow debit-positive: an income
                        ' credit of 1000 and a debit of 300 net to +700, while a cash credit of
                        ' 200 adds -200.
                        If OTr.CreditYN = CreditFlagPL Then TSign = 1 Else TSign = -1
                        If fRow Is Nothing Then     ' add new row
                            AddRow = dtProcess.NewRow()
                            AddRow("PeriodDec") = OTr.PeriodDec
                            AddRow("AccountType") = AcType
                            AddRow("CentreID") = OTr.CentreID
                            AddRow("ScenarioID") = OTr.ScenarioID
                            AddRow("CreditYN") = CreditFlagPL   ' set credit flag for PL accounts
                            AddRow("Amount") = OTr.Amount * TSign
                            AddRow("HistoricalYN") = OTr.HistoricalYN
                            dtProcess.Rows.Add(AddRow)
                        Else        ' update existing row
                            fRow("Amount") += OTr.Amount * TSign
                        End If
                    End If
                Next
            Next
            ' Cancellation is checked once per year, after all of that year's periods are
            ' aggregated.
            If bw.CancellationPending Then Exit Sub
        Next
        bw.ReportProgress(25, wrkActivity.PeriodClose)
        ' Dropping the loaded source rows leaves the table holding only the transfer entries built
        ' below when UpdateTransactions runs.
        Tr.dtTransactions.Rows.Clear()
        ' generate net P/L transactions
        For Each sRow As DataRow In dtProcess.Rows
            ' Each aggregate yields two legs, with ModelID 1 or 2. Leg 0 reverses the amount on
            ' the income-statement or cash-flow summary account, and leg 1 posts it unchanged to
            ' the balance-sheet account. For +700 of income that is -700 on the net profit IS
            ' account and +700 on the BS account.
            For GB As Integer = 0 To 1
                If sRow("CreditYN") Then
                    desc = TransferOfIncomeDescrTxt
                    If GB = 0 Then
                        SpecActNetProfitID = SpecActNetProfitISID
                        TSign = -1
                    Else
                        SpecActNetProfitID = SpecActNetProfitBSID
                        TSign = 1
                    End If
                Else
                    desc = TransferOfCashFlowDescrTxt
                    If GB = 0 Then
                        SpecActNetProfitID = SpecActNetCashCFID
                        TSign = -1
                    Else
                        SpecActNetProfitID = SpecActNetCashBSID
                        TSign = 1
                    End If
                End If
                ' Historical aggregates get only the leg 0 entry, so no balance-sheet transfer is
                ' made for historical periods.
                If sRow("HistoricalYN") = False Or GB = 0 Then
                    Dim nRow As TransactionsDataSet.TransactionsRow = Tr.dtTransactions.NewTransactionsRow
                    With nRow
                        .Descr1 = desc
                        .PeriodDec = sRow("PeriodDec")
                        .AccountID = SpecActNetProfitID
                        .CentreID = sRow("CentreID")
                        .ScenarioID = sRow("ScenarioID")
                        .ModuleID = PeriodCloseModuleID
                        .ModelID = GB + 1
                        .HistoricalYN = sRow("HistoricalYN")
                        .CreditYN = sRow("CreditYN")
                        ' CreditYN is copied from the aggregate, so income legs are flagged credit
                        ' and cash legs debit whatever the sign of the amount.
                        .Amount = CDec(sRow("Amount") * TSign)
                    End With
                    Tr.dtTransactions.Rows.Add(nRow)
                End If
            Next
            If bw.CancellationPending Then Exit Sub
        Next

        bw.ReportProgress(50, wrkActivity.PeriodClose)
        Tr.UpdateTransactions()
    End Sub
    ''' <summary>
    ''' Sums the entries on the income-statement net profit account for each year but the last, then
    ''' moves the total from the balance-sheet net profit account to the prior-years reserve.
    ''' </summary>
    Private Sub ProcessMoveToPriorYearProfit()
        Dim TSign As Integer,
            Gentrans As DataRow,
            NewTransRow As TransactionsDataSet.TransactionsRow,
            SpecActNetProfitID As String

        With dtProcess
            .Rows.Clear()
            ' The account type and historical flag leave the key, giving one row per target
            ' period, centre and scenario.
            .PrimaryKey = New DataColumn() {.Columns("PeriodDec"), .Columns("CentreID"), .Columns("ScenarioID")}
        End With

        If bw.CancellationPending Then Exit Sub
        ' With a single year there is no following year to carry profit into.
        If Args.PeriodYearEnd = Args.PeriodYearStart Then Exit Sub
        ' calculate transactions from previous years
        Dim SectionStartDec As Decimal, SectionEndDec As Decimal
        For Yr As Integer = Args.PeriodYearStart To Args.PeriodYearEnd - 1
            Dim NextCalYr As Integer = ToCalYr(Yr + 1, 1)
            Dim NextCalMQ As Byte = ToCalMQ(1)
            ' A year is skipped when the next year's first period is historic, so carry-forwards
            ' land only in non-historical periods.
            If Not PeriodIsHistoric(NextCalYr, NextCalMQ) Then       ' added after error reported 10/4/14
                SectionStartDec = ToCalYr(Yr, 1) + ToCalMQ(1) / 100
                ' The window runs from the year's first period to PeriodMQEnd; with Yr 2014 and
                ' PeriodMQEnd 12 it ends at 2014.12.
                SectionEndDec = Yr + Args.PeriodMQEnd / 100

                ' load all entries between Q1 and end period for a range of years
                Tr.LoadTransactionsByRangeAndAccount(SectionStartDec, SectionEndDec, SpecActNetProfitISID)

                For Each rw As TransactionsRow In Tr.dtTransactions.Rows
                    Dim TrYr As Integer = CInt(Int(rw.PeriodDec))
                    ' The period number comes from the decimal part: 2014.03 gives TrYr 2014 and
                    ' TrMQ 3.
                    Dim TrMQ As Byte = CByte((rw.PeriodDec - TrYr) * 100)
                    ' Only entries whose historical flag matches the period's status count, so a
                    ' period with both historical and forecast versions contributes once.
                    If rw.HistoricalYN = PeriodIsHistoric(TrYr, TrMQ) Then
                        If rw.CreditYN Then TSign = 1 Else TSign = -1
                        ' Every period of year Yr accumulates into one row dated at the next
                        ' year's first period. Later years use different keys and don't mix.
                        Dim fRow As DataRow = dtProcess.Rows.Find(New Object() {NextCalYr + NextCalMQ / 100,
                            rw.CentreID, rw.ScenarioID})
                        If fRow Is Nothing Then
                            Gentrans = dtProcess.NewRow
                            With Gentrans
                                .Item("PeriodDec") = NextCalYr + NextCalMQ / 100
                                .Item("AccountType") = "x"
                                .Item("CentreID") = rw.CentreID
                                .Item("ScenarioID") = rw.ScenarioID
                                .Item("CreditYN") = True
                                .Item("Amount") = rw.Amount * TSign
                                .Item("HistoricalYN") = False
                            End With
                            dtProcess.Rows.Add(Gentrans)
                        Else
                            fRow("Amount") += rw.Amount * TSign
                        End If
                    End If
                Next
            End If
            If bw.CancellationPending Then Exit Sub
        Next

        bw.ReportProgress(75, wrkActivity.PeriodClose)
        Tr.dtTransactions.Rows.Clear()
        Dim TrDesc As String = TransferOfPriorYrIncome
        For Each Gentrans In dtProcess.Rows
            ' Leg 0 posts the sum to the balance-sheet net profit account and leg 1 posts the
            ' negated sum to the prior-years reserve. For a sum of 500 that is +500 and -500, both
            ' flagged credit, non-historical and ModelID 3.
            For j As Integer = 0 To 1
                If j = 0 Then
                    SpecActNetProfitID = SpecActNetProfitBSID
                    TSign = 1
                Else
                    SpecActNetProfitID = SpecActPriorYearsProfitBSID
                    TSign = -1
                End If
                NewTransRow = Tr.dtTransactions.NewTransactionsRow
                With NewTransRow
                    .Descr1 = TrDesc
                    .PeriodDec = Gentrans("PeriodDec")
                    .AccountID = SpecActNetProfitID
                    .CentreID = Gentrans("CentreID")
                    .ScenarioID = Gentrans("ScenarioID")
                    .ModuleID = PeriodCloseModuleID
                    .ModelID = 3
                    .HistoricalYN = False
                    .CreditYN = Gentrans("CreditYN")
                    .Amount = CDec(Gentrans("Amount") * TSign)
                End With
                Tr.dtTransactions.Rows.Add(NewTransRow)
            Next
            If bw.CancellationPending Then Exit Sub
        Next

        bw.ReportProgress(100, wrkActivity.PeriodClose)
        Tr.UpdateTransactions()
    End Sub
End Class
