''' <summary>
''' Rebuilds historical actual transactions from stored historical balances while running on a
''' BackgroundWorker, which it polls for cancellation inside and between steps. GenerateEntries
''' fixes the order: purge existing actuals, load balances into HFI1, then split them. Rows of
''' accounts other than assets and non-zero liabilities become transactions directly, while the rest
''' move to HFI2. Finally HFI2's period balances are turned into per-period movement transactions.
''' HFI1, HFI2 and Tr are shared fields, so each step consumes what the previous one left, and the
''' steps only work in this sequence.
''' </summary>
Public Class ActualsEntriesGenerator
    Const HisTrDescrTxt As String = "Historical Account Balance"
    Const HisTrScenTxt As String = "" ' "Historical" WAS used in the past; then changed to empty
    Const EmptyCCIDTag As String = "[EmptyCC]"
    Dim HFI1 As New HFIClass ' Historical Financial Information raw, from MainStorage
    Dim HFI2 As New HFIClass ' Historical Financial Information after processing
    Dim Tr As New TransactionsClass
    Dim Args As TrBwArgsClass
    Dim bw As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' The worker and arguments are kept in fields so the private steps can report progress and
    ''' check cancellation. Progress runs 0, 5, 50, then about 30 to 99 from the balance step, then
    ''' 100.
    ''' </summary>
    Public Sub GenerateEntries(ByRef B As System.ComponentModel.BackgroundWorker, ByRef A As TrBwArgsClass)
        Args = A
        bw = B
        bw.ReportProgress(0, 1)
        ' Actuals are purged even when UseModuleActuals is False, so turning the module off leaves
        ' no actuals behind.
        Tr.PurgeAllActuals()
        If Args.UseModuleActuals Then
            LoadFromActuals()
            bw.ReportProgress(5, 1)
            TransferNonBalanceSheetData()
            bw.ReportProgress(50, 1)
            ProcessBalanceSheetData()
            bw.ReportProgress(100, 1)
            ' Entries are only committed when nothing was cancelled, so a cancelled run never
            ' saves a partial set.
            If Not bw.CancellationPending Then
                Tr.UpdateTransactions()
            End If

        End If
        ' DoTrActuals stays True after a cancellation, so the work is still marked as pending.
        If Not bw.CancellationPending Then
            Args.DoTrActuals = False
        End If
    End Sub

    Private Sub LoadFromActuals()
        ' see http://msdn.microsoft.com/en-us/library/system.componentmodel.backgroundworker(v=vs.71).aspx
        ' and http://social.msdn.microsoft.com/forums/en-US/parallelextensions/thread/5e88fc9b-3fd7-474a-ade5-6b0ea485c0da/
        ' for threading considerations
        Dim periodmin As Decimal = (CommonFunctions.ToCalYr(Args.PeriodYearStart, 1, "", 0) + CommonFunctions.ToCalMQ(1, "", 0) / 100)
        ' Periods are encoded as year plus month or quarter over 100. For example, a year of 2021
        ' with an MQ of 6 gives 2021.06.
        Dim periodmax As Decimal = (Args.PeriodYearEnd + Args.PeriodMQEnd / 100)
        HFI1.LoadHFI(periodmin, periodmax)
    End Sub

    Private Sub TransferNonBalanceSheetData()
        If bw.CancellationPending Then Exit Sub
        If HFI1.dtHFI.Rows.Count = 0 Then Exit Sub ' nothing to process, no balances
        If Args.dtAccounts.Rows.Count = 0 Then Exit Sub ' accounts dictionary not present
        Dim i As Integer
        Dim AID As String
        Dim AType As String
        Dim Act As MainStorageDataSet.AccountsRow
        Dim trans As TransactionsDataSet.TransactionsRow
        Dim hfimod As MainStorageDataSet.HFIRow
        ' remove all non-balance entries from HFI1 and place them in Tr
        HFI2.dtHFI.Rows.Clear()
        ' The in-memory transaction table is emptied here and then refilled by this step and by
        ' ProcessBalanceSheetData.
        Tr.dtTransactions.Rows.Clear()
        For i = 0 To HFI1.dtHFI.Rows.Count - 1
            AID = HFI1.dtHFI(i).AccountID
            ' Rows whose account is not in the dictionary are dropped silently and reach neither
            ' HFI2 nor Tr.
            Act = Args.dtAccounts.Rows.Find(AID)
            If Not Act Is Nothing Then
                AType = Act.AccountType
                hfimod = HFI1.dtHFI(i)
                ' Nulls are replaced on the source row before import or copy, so later steps can
                ' compare CentreID and read CreditYN without null checks.
                If hfimod.IsCreditYNNull Then hfimod.CreditYN = False
                If hfimod.IsCentreIDNull Then hfimod.CentreID = EmptyCCIDTag
                ' A liability row with a zero amount takes the transaction branch. Every asset row
                ' and every non-zero liability row goes on to the balance-difference step.
                If AType = "A" Or (AType = "L" And Not hfimod.Amount = 0) Then
                    'Available balance, reuse as is. IDs expected exist
                    HFI2.dtHFI.ImportRow(hfimod)
                Else
                    'Other than balance sheet, create Tr entries as current period only
                    trans = Tr.dtTransactions.NewTransactionsRow
                    With trans
                        .PeriodDec = hfimod.PeriodDec()
                        .Descr1 = HisTrDescrTxt
                        .AccountID = hfimod.AccountID
                        .CentreID = hfimod.CentreID
                        .ScenarioID = HisTrScenTxt
                        ' ModelID 1 marks entries copied straight from history, and ModelID 2
                        ' marks entries derived from balance differences.
                        .ModuleID = 1 ' from Actuals
                        .ModelID = 1
                        .HistoricalYN = True
                        .CreditYN = hfimod.CreditYN
                        .Amount = hfimod.Amount
                    End With
                    Tr.dtTransactions.Rows.Add(trans)
                End If
            End If
            If bw.CancellationPending Then Exit For
        Next
        ' HFI1 is no longer needed, because each of its rows was either copied into HFI2 or turned
        ' into a transaction.
        HFI1.dtHFI.Rows.Clear()
    End Sub

    Private Sub ProcessBalanceSheetData()
        If bw.CancellationPending Then Exit Sub
        If Args.dtAccounts.Rows.Count = 0 Then Exit Sub ' accounts dictionary not present
        If HFI2.dtHFI.Rows.Count = 0 Then Exit Sub ' no data to process
        ' With cost centres in use but none defined, no balance could match a centre, so the step
        ' stops early.
        If Args.UseStructureCostCentres And Args.dtCentres.Rows.Count = 0 Then Exit Sub
        Dim i, j, k, csl As Integer
        Dim pass, lastPass As Integer
        Dim StartYr As UInteger
        Dim CalYr As Integer
        Dim MinMQ, CalMQ As Byte
        Dim ActID, CurrentCCID, rowCC As String
        Dim trans As TransactionsDataSet.TransactionsRow
        Dim ActPeriods As Data.DataTable = New Data.DataTable
        Dim perstr As String
        Dim cval As Decimal
        Dim csn As SByte ' credit sign
        ' Calculating interpolated values
        With Args
            ActPeriods.Reset()
            ActPeriods.Columns.Add("ActID")
            ActPeriods.Columns.Add("ActType")
            ' ActPeriods is a pivot with one row per asset or liability account, keyed by account
            ' ID for the Find in the summing loop. It has one decimal column per visible period,
            ' in chronological column order.
            ActPeriods.PrimaryKey = {ActPeriods.Columns("ActID")}
            For StartYr = .PeriodYearStart To .PeriodYearEnd
                For MinMQ = 1 To .PeriodMQMax
                    CalYr = CommonFunctions.ToCalYr(StartYr, MinMQ, .PeriodType, .PeriodMQEnd)
                    CalMQ = CommonFunctions.ToCalMQ(MinMQ, .PeriodType, .PeriodMQEnd)
                    perstr = CommonFunctions.ToPerStr(CalYr, CalMQ)
                    ActPeriods.Columns.Add(perstr, Type.GetType("System.Decimal"))
                Next
            Next
        End With
        ' fill in the table
        For i = 0 To Args.dtAccounts.Rows.Count - 1
            ' Only these rows exist in the pivot, and HFI2 holds only A and L accounts, so the
            ' Find below returns a row for every HFI2 account.
            If Args.dtAccounts(i).AccountType = "A" Or Args.dtAccounts(i).AccountType = "L" Then
                ActPeriods.Rows.Add(Args.dtAccounts(i).AccountID, Args.dtAccounts(i).AccountType)
            End If
        Next
        With Args
            If .UseStructureCostCentres Then
                csl = Args.dtCentres.Rows.Count - 1
            Else
                ' A single pass with the centre "[NotUsed]" sums the balances of every centre
                ' together.
                csl = 0
            End If
            lastPass = 0
        End With
        For pass = 0 To lastPass
            For j = 0 To csl ' will not run cycle body if there are no cost centres whatsoever
                If Args.UseStructureCostCentres Then
                    CurrentCCID = Args.dtCentres(j).CentreID
                Else
                    CurrentCCID = "[NotUsed]"
                End If
                ' Period cells are reset for each cost centre. Columns 0 and 1 hold the ID and
                ' type and are skipped.
                For i = 0 To ActPeriods.Rows.Count - 1
                    For k = 2 To ActPeriods.Columns.Count - 1
                        ActPeriods(i)(k) = 0
                    Next
                Next

                For i = 0 To HFI2.dtHFI.Rows.Count - 1
                    rowCC = HFI2.dtHFI(i).CentreID
                    ' When centres are in use, rows whose CentreID matches no defined centre are
                    ' never summed. This includes rows tagged with EmptyCCIDTag.
                    If rowCC = CurrentCCID Or Not Args.UseStructureCostCentres Then
                        ActID = HFI2.dtHFI(i).AccountID
                        perstr = CommonFunctions.ToPerStr(HFI2.dtHFI(i).PeriodDec, "")
                        If HFI2.dtHFI(i).CreditYN Then
                            csn = -1
                        Else
                            csn = 1
                        End If
                        ' Credit balances are summed as negatives, so each cell holds the net
                        ' debit balance for the account, centre and period.
                        If ActPeriods.Columns.Contains(perstr) Then ' ignore balances for invisible periods
                            ' select AccountID, PeriodDec, HFI.CentreID, Sum(Amount*CDSgn) 
                            ' from HFI 
                            ' where AccountID=ActID and CentreID=CurrentCCID and AccountType over 'A' or 'L' and PeriodDec=PDec
                            ' group by AccountID, PeriodDec, CentreID
                            ActPeriods.Rows.Find(ActID).Item(perstr) += HFI2.dtHFI(i).Amount * csn
                        End If
                    End If
                Next
                ' Balances are turned into movements. For example, cells of 100, 150 and 150 give
                ' entries of 100 and 50, and nothing for the third period.
                For i = 0 To ActPeriods.Rows.Count - 1
                    For k = 2 To ActPeriods.Columns.Count - 1
                        If k = 2 Then ' first period
                            cval = ActPeriods(i)(k)
                        Else
                            ' Column k-1 is the previous period, because the period columns were
                            ' added in chronological order.
                            cval = ActPeriods(i)(k) - ActPeriods(i)(k - 1) ' dif between periods
                        End If
                        If Not cval = 0 Then
                            trans = Tr.dtTransactions.NewTransactionsRow
                            perstr = ActPeriods.Columns(k).ColumnName
                            ' Add to Tr entries representing balance difference
                            With trans
                                .PeriodDec = CommonFunctions.ToPerDec(perstr)
                                .Descr1 = HisTrDescrTxt
                                .AccountID = ActPeriods(i)("ActID")
                                .CentreID = CurrentCCID
                                .ScenarioID = HisTrScenTxt
                                .ModuleID = 1
                                .ModelID = 2
                                .HistoricalYN = True
                                ' A liability with a credit balance of 200 has a cell value of
                                ' -200. Multiplying by -1 gives an amount of 200 with CreditYN set
                                ' to True.
                                If ActPeriods(i)("ActType") = "L" Then
                                    .CreditYN = True
                                    csn = -1 ' for liabilities swap debit & credit logic so they represent assets like they should
                                Else
                                    .CreditYN = False
                                    csn = 1
                                End If
                                .Amount = cval * csn
                            End With
                            Tr.dtTransactions.Rows.Add(trans)
                        End If
                    Next
                Next
                ' This maps the balance step onto roughly 30 to 99 percent. With 4 centres and j =
                ' 1, the value is (0 + 2/4) * 70 + 29 = 64. The Double result is converted to
                ' Integer when passed.
                bw.ReportProgress((pass / (lastPass + 1) + (j + 1) / (csl + 1) / (lastPass + 1)) * 70 + 30 - 1, 1)
                If bw.CancellationPending Then Exit For
            Next
            If bw.CancellationPending Then Exit Sub
        Next
    End Sub

End Class
