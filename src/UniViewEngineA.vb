''' <summary>
''' Builds a DataTable of FSI and account lines, with one decimal column per period and one per
''' financial year, filled from stored or library-plan transactions for the owning viewer control.
''' Refresh runs the stages in a fixed order on a background worker. PrepareVariables reads the view
''' settings from the owner and resolves the plan start. PrepareDtT creates the columns and rows,
''' and ScanEntries adds each period's signed, currency-scaled amounts to matching account rows.
''' ProcessDtT corrects signs, builds balances or year totals and rolls children into parents; the
''' stages share dtT, dtFSI, the column-index fields and strPer, so each relies on the one before
''' having run.
''' </summary>
Public Class UniViewEngineA
    ''' <summary>
    ''' Values for the Level column; the roll-up in ProcessDtT visits only levels 2 and 1, adding
    ''' level 2 rows into their level 1 parents.
    ''' </summary>
    Private Const TopLevel As Byte = 1
    Private Const BtmLevel As Byte = 2

    ''' <summary>
    ''' Values stored in LineFunction: ScanEntries and ProcessDtT treat only AccountEnum rows as
    ''' account lines, while SumEnum rows get values only through the parent roll-up.
    ''' </summary>
    Private Const FSIEnum As Integer = 0
    Private Const AccountEnum As Integer = 1
    Private Const SumEnum As Integer = 2

    ''' <summary>
    ''' Rows are keyed by LineID; columns TPerCol0 to TPerCol1 hold one decimal per period and
    ''' TYrCol0 to TYrCol1 one per financial year.
    ''' </summary>
    Public dtT As New DataTable ' data rows from the Transaction table and the EnityStructCostCentres Table
    Public dtFSI As New DataTable ' A Table to store a list of all FSI's

    ''' <summary>
    ''' Column indexes bracketing the period and year columns of dtT, set by PrepareDtT and used by
    ''' ProcessDtT to loop by position.
    ''' </summary>
    Private TPerCol0 As Integer
    Private TPerCol1 As Integer
    Private TYrCol0 As Integer
    Private TYrCol1 As Integer

    ''' <summary>
    ''' InternalFromFinYr starts at the first data year rather than the view start, so period
    ''' columns cover earlier years and running balances include them; InternalToFinYr equals the
    ''' clamped view end.
    ''' </summary>
    Private InternalFromFinYr As Integer
    Private InternalToFinYr As Integer
    Private ViewFromFinYr As Integer
    Private ViewToFinYr As Integer
    ''' <summary>
    ''' Plan start year and month or quarter, compared with each period to decide whether historical
    ''' or plan transactions count.
    ''' </summary>
    Private ViewPlanYr As Integer
    Private ViewPlanMQ As Byte

    Private ViewPlanDec As Decimal
    Private FromSourceBYN As Boolean
    Private FromLibraryYN As Boolean
    Private SavedPlanID As String
    ''' <summary>
    ''' Name of the period column being built or scanned, shared as scratch state by PrepareDtT and
    ''' ScanEntries.
    ''' </summary>
    Private strPer As String

    ''' <summary>
    ''' Factor applied to every transaction amount, converting from the internal currency scale to
    ''' the viewer's multiplier and exchange rate.
    ''' </summary>
    Private CurrMultiplier As Decimal

    Private OwnerViewerControl As UniViewControl

    Private Args As New TrBwArgsClass
    Private bw As System.ComponentModel.BackgroundWorker

    Private Tr As New TransactionsClass
    Private LibTr As New LibraryTransactionsClass

    Public Sub New(ByRef OwnerControl As UniViewControl)
        OwnerViewerControl = OwnerControl
    End Sub
    ''' <summary>
    ''' Returns False when the plan row is missing or the worker asked to cancel; each stage also
    ''' exits early on cancellation, so a False result can leave dtT partly built.
    ''' </summary>
    Public Function Refresh(ByRef B As System.ComponentModel.BackgroundWorker, ByVal FromSourceB As Boolean) As Boolean
        bw = B
        FromSourceBYN = FromSourceB
        If Not PrepareVariables() Then Return False
        PrepareDtT()
        ScanEntries()
        ProcessDtT()
        If bw.CancellationPending Then Return False
        Return True
    End Function
    Private Function PrepareVariables() As Boolean
        Dim Req As LibraryDataSet.LibraryPlansRow

        With OwnerViewerControl
            ViewFromFinYr = .ViewFromFinYr
            ViewToFinYr = .ViewToFinYr

            ' The owner keeps two source selections; FromSourceB chooses the second library flag
            ' and plan ID, otherwise the first.
            If FromSourceBYN Then
                FromLibraryYN = .LibraryYN2
                SavedPlanID = .SavedPlanID2
            Else
                FromLibraryYN = .LibraryYN1
                SavedPlanID = .SavedPlanID1
            End If

            ' Example: an internal multiple of 1, a viewer multiplier of 1000 and an FX rate of 2
            ' give 1 / 1000 / 2 = 0.0005.
            CurrMultiplier = CType(Args.CurrencyInternalMultiple / .CurrencyMultiplier / .CurrencyFXRate, Decimal)
        End With
        With Args
            ' Validate the range
            InternalFromFinYr = .PeriodYearStart
            ' Clamps the view to the years held in the data, so later loops never create columns
            ' outside that range.
            If ViewFromFinYr < InternalFromFinYr Then ViewFromFinYr = InternalFromFinYr
            If ViewToFinYr > .PeriodYearEnd Then ViewToFinYr = .PeriodYearEnd
            InternalToFinYr = ViewToFinYr
        End With
        If FromLibraryYN Then
            ' Obtain plan start period and MQ
            Req = Args.dtLibraryPlans.Rows.Find(SavedPlanID)
            If Req Is Nothing Then Return False
            ViewPlanDec = Req.PlanStartPerDec
            ' Int floors the stored period decimal: 2023.06 gives year 2023 and (0.06 * 100) = 6
            ' for the month or quarter.
            ViewPlanYr = Int(ViewPlanDec)
            ViewPlanMQ = CType((ViewPlanDec - ViewPlanYr) * 100, Byte)

        Else
            ViewPlanYr = Args.PeriodYearPlan
            ViewPlanMQ = Args.PeriodMQPlan
        End If

        With dtFSI
            ' Reset drops earlier rows and columns so each refresh starts with an empty FSI list;
            ' the key lets PrepareDtT test for repeats with Find.
            .Reset()
            .Columns.Add("FSI", Type.GetType("System.String"))

            .PrimaryKey = New DataColumn() {.Columns("FSI")}
        End With

        Return True
    End Function
    ''' <summary>
    ''' Fills the transaction table for one period, choosing among four loaders by cost-centre
    ''' status and whether structure scenarios are in use; any other status calls no loader.
    ''' </summary>
    Private Sub LoadQuery(ByVal PerDec As Decimal)
        If Not FromLibraryYN Then
            With OwnerViewerControl
                If .CCStatus = CCStatusEnum.CC And Not Args.UseStructureScenarios Then
                    Tr.LoadTransactions(PerDec)
                ElseIf .CCStatus = CCStatusEnum.CCSubtract And Not Args.UseStructureScenarios Then
                    Tr.LoadTransactionsByCC(PerDec, .CCID)
                ElseIf .CCStatus = CCStatusEnum.CC And Args.UseStructureScenarios Then
                    Tr.LoadTransactionsByScen(PerDec, .ScenID)
                ElseIf .CCStatus = CCStatusEnum.CCSubtract And Args.UseStructureScenarios Then
                    Tr.LoadTransactionsByCCAndScen(PerDec, .CCID, .ScenID)
                End If
            End With

        Else
            With OwnerViewerControl
                If .CCStatus = CCStatusEnum.CC And Not Args.UseStructureScenarios Then
                    LibTr.LoadLibTransactions(SavedPlanID, PerDec)
                ElseIf .CCStatus = CCStatusEnum.CCSubtract And Not Args.UseStructureScenarios Then
                    LibTr.LoadLibTransactionsByCC(SavedPlanID, PerDec, .CCID)
                ElseIf .CCStatus = CCStatusEnum.CC And Args.UseStructureScenarios Then
                    LibTr.LoadLibTransactionsByScen(SavedPlanID, PerDec, .ScenID)
                ElseIf .CCStatus = CCStatusEnum.CCSubtract And Args.UseStructureScenarios Then
                    LibTr.LoadLibTransactionsByCCAndScen(SavedPlanID, PerDec, .CCID, .ScenID)
                End If
            End With
        End If
    End Sub
    Private Sub PrepareDtT()
        Dim Col As DataColumn        ' data column
        Dim Dr, Dr0 As DataRow           ' temporary data row
        Dim Acc As MainStorageDataSet.AccountsRow
        Dim i, YrN As Integer
        Dim MQN As Byte
        Dim MQ As Byte
        Dim Yr As Integer

        If bw.CancellationPending Then Exit Sub

        With dtT
            ' Reset clears rows, columns and key, so the column indexes recorded below are valid
            ' for this refresh only.
            .Reset()
            .Columns.Add("RepID", Type.GetType("System.String"))
            .Columns.Add("LineID", Type.GetType("System.String"))
            .Columns.Add("FSI", Type.GetType("System.String"))
            .Columns.Add("UserLineID", Type.GetType("System.String"))
            .Columns.Add("LineName1", Type.GetType("System.String"))
            .Columns.Add("LineName2", Type.GetType("System.String"))
            .Columns.Add("Level", Type.GetType("System.Int16"))
            .Columns.Add("Order", Type.GetType("System.Int16"))
            .Columns.Add("ParentID", Type.GetType("System.String"))
            .Columns.Add("LineType", Type.GetType("System.String"))
            .Columns.Add("LineFunction", Type.GetType("System.Int16"))
            .Columns.Add("Subtract", Type.GetType("System.Boolean"))
            .Columns.Add("Reverse", Type.GetType("System.Boolean"))
            .Columns.Add("Hidden", Type.GetType("System.Boolean"))
            .Columns.Add("ZeroVal", Type.GetType("System.Boolean"))

            ' LineID is the key used by the parent roll-up; adding two rows with the same LineID
            ' raises a constraint error.
            .PrimaryKey = New DataColumn() {.Columns("LineID")}
            .Columns("ZeroVal").DefaultValue = 0

            'Add Columns for Periods
            TPerCol0 = dtT.Columns.Count
            For YrN = InternalFromFinYr To InternalToFinYr
                For MQN = 1 To Args.PeriodMQMax
                    Yr = CommonFunctions.ToCalYr(YrN, MQN, "", 0)
                    MQ = CommonFunctions.ToCalMQ(MQN, "", 0)
                    strPer = CommonFunctions.ToPerStr(Yr, MQ)
                    Col = .Columns.Add(strPer, Type.GetType("System.Decimal"))
                    Col.DefaultValue = 0
                Next
            Next
            TPerCol1 = dtT.Columns.Count - 1

            'Add Columns for Years
            TYrCol0 = TPerCol1 + 1
            ' Year columns exist only for the view years and are named by the year number alone.
            For i = ViewFromFinYr To ViewToFinYr
                Col = .Columns.Add(i.ToString, Type.GetType("System.Decimal"))
                Col.DefaultValue = 0
            Next
            TYrCol1 = dtT.Columns.Count - 1
        End With

        ' Set up rows for accounts and FSI's for Balance Sheet
        If OwnerViewerControl.RepViewType = 4 Then
            ' Collects each distinct FSI once, using the dtFSI key to skip repeats.
            For Each Acc In Args.dtAccounts.Rows
                Dr0 = dtFSI.Rows.Find(Acc.FSI.ToString)
                If Dr0 Is Nothing Then dtFSI.Rows.Add(New Object() {Acc.FSI.ToString})
            Next
            For Each Dr0 In dtFSI.Rows
                ' Header row per FSI: a top-level sum line with no parent, which receives values
                ' only from its accounts in the roll-up.
                Dr = dtT.NewRow
                Dr("RepID") = "AcctBal"
                Dr("LineID") = "F" + Dr0("FSI").ToString
                Dr("FSI") = Dr0("FSI")
                Dr("UserLineID") = "*" + Dr0("FSI").ToString + "*"
                Dr("LineName1") = ""
                Dr("LineName2") = ""
                Dr("Level") = TopLevel
                Dr("Order") = 0
                Dr("ParentID") = ""
                Dr("LineType") = ""
                Dr("LineFunction") = SumEnum
                Dr("Subtract") = False
                Dr("Reverse") = False
                Dr("Hidden") = False
                dtT.Rows.Add(Dr)
                For Each Acc In Args.dtAccounts.Rows
                    If Acc.FSI.ToString = Dr0("FSI").ToString Then
                        ' Account rows hang under their FSI row through ParentID, and UserLineID
                        ' holds the raw account ID that ScanEntries matches against transactions.
                        Dr = dtT.NewRow
                        Dr("RepID") = "AcctBal"
                        Dr("LineID") = "A" + Acc.AccountID
                        Dr("FSI") = Dr0("FSI")
                        Dr("UserLineID") = Acc.AccountID
                        Dr("LineName1") = Acc.Description1
                        Dr("LineName2") = Acc.Description2
                        Dr("Level") = BtmLevel
                        Dr("Order") = 0
                        Dr("ParentID") = "F" + Dr0("FSI").ToString
                        Dr("LineType") = Acc.AccountType
                        Dr("LineFunction") = AccountEnum
                        Dr("Subtract") = False
                        Dr("Reverse") = False
                        Dr("Hidden") = False
                        dtT.Rows.Add(Dr)
                    End If
                Next
            Next
        End If

        ' Add indentation for line names
        For Each Dr In dtT.Rows
            ' Prefixes both names with the indentation for the row's level.
            Dim strIn As String = RepViewerCommon.IndentStr(CByte(Dr("Level")))
            Dr("LineName1") = strIn + Dr("LineName1").ToString
            Dr("LineName2") = strIn + Dr("LineName2").ToString
        Next

    End Sub
    ''' <summary>
    ''' Walks every period in the internal range, loads its transactions and adds each matching
    ''' amount to that period's column on the account row whose UserLineID equals the transaction's
    ''' AccountID. Each transaction is compared with every row, so the work grows with transactions
    ''' times rows.
    ''' </summary>
    Private Sub ScanEntries()
        Dim T1 As TransactionsDataSet.TransactionsRow
        Dim T2 As LibraryDataSet.LibraryTransactionsRow

        Dim Dr As DataRow
        Dim Sign As Integer
        Dim PerDec As Decimal
        Dim MQ As Byte
        Dim Yr As Integer
        Dim YrN As Integer  ' loop index for iteration over all years
        Dim MQN As Byte     ' loop index for iteration over all months
        Dim PerAct, TotPer As Integer
        Dim PerActive As Boolean

        PerAct = 0
        ' Calculate total no of periods to be processed.
        TotPer = (InternalToFinYr - InternalFromFinYr + 1) * Args.PeriodMQMax

        If bw.CancellationPending Then Exit Sub

        If Not FromLibraryYN Then
            ' Loop through all periods from start to end
            For YrN = InternalFromFinYr To InternalToFinYr
                For MQN = 1 To Args.PeriodMQMax
                    PerAct += 1
                    Yr = CommonFunctions.ToCalYr(YrN, MQN, "", 0)
                    MQ = CommonFunctions.ToCalMQ(MQN, "", 0)
                    strPer = CommonFunctions.ToPerStr(Yr, MQ)
                    ' Example: year 2023 and period 6 give PerDec 2023 + 6 / 100 = 2023.06, the
                    ' form LoadQuery passes to the loaders.
                    PerDec = Yr + (MQ / 100)
                    LoadQuery(PerDec)

                    For Each T1 In Tr.dtTransactions.Rows
                        For Each Dr In dtT.Rows
                            ' Check if object is active & current
                            If Dr("UserLineID").ToString <> T1.AccountID OrElse CInt(Dr("LineFunction")) <> AccountEnum Then GoTo NextDr
                            ' A transaction counts only when its HistoricalYN flag equals
                            ' PeriodIsHistoric for this period against the plan start, so only one
                            ' kind of entry is added for any period.
                            PerActive = dtT.Columns.Contains(strPer) And T1.HistoricalYN = CommonFunctions.PeriodIsHistoric(Yr, MQ, ViewPlanYr, ViewPlanMQ)
                            If PerActive Then
                                ' Credits are added as negative and debits as positive; a 100
                                ' credit at a multiplier of 0.5 adds -50.
                                If T1.CreditYN Then Sign = -1 Else Sign = 1
                                Dr(strPer) = CDec(Dr(strPer)) + (T1.Amount * CurrMultiplier * Sign)
                            End If
NextDr:
                        Next
                    Next
                Next
                If bw.CancellationPending Then Exit Sub
                ' Progress is reported once per financial year: with 3 years of 12 periods the
                ' first report is 12 / 36 * 100 - 1, about 32, and the last is 99.
                bw.ReportProgress(((PerAct / TotPer) * 100) - 1)
            Next
        Else
            ' Loop through all periods from start to end
            For YrN = InternalFromFinYr To InternalToFinYr
                For MQN = 1 To Args.PeriodMQMax
                    PerAct += 1
                    Yr = CommonFunctions.ToCalYr(YrN, MQN, "", 0)
                    MQ = CommonFunctions.ToCalMQ(MQN, "", 0)
                    strPer = CommonFunctions.ToPerStr(Yr, MQ)
                    PerDec = Yr + (MQ / 100)
                    LoadQuery(PerDec)

                    ' Same scan over the library plan's transactions for this period.
                    For Each T2 In LibTr.dtLibTransactions.Rows
                        For Each Dr In dtT.Rows
                            ' Check if object is active & current
                            If Dr("UserLineID").ToString <> T2.AccountID OrElse CInt(Dr("LineFunction")) <> AccountEnum Then GoTo NextDrL
                            PerActive = dtT.Columns.Contains(strPer) And T2.HistoricalYN = CommonFunctions.PeriodIsHistoric(Yr, MQ, ViewPlanYr, ViewPlanMQ)
                            If PerActive Then
                                If T2.CreditYN Then Sign = -1 Else Sign = 1
                                Dr(strPer) = CDec(Dr(strPer)) + (T2.Amount * CurrMultiplier * Sign)
                            End If
NextDrL:
                        Next
                    Next
                Next
                If bw.CancellationPending Then Exit Sub
                bw.ReportProgress(((PerAct / TotPer) * 100) - 1)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Runs three passes that must stay in this order: sign correction, then balances or year
    ''' totals, then the roll-up into parents, which uses the corrected and accumulated values.
    ''' </summary>
    Private Sub ProcessDtT()
        Dim Dr, DrP As DataRow                  ' actual data row, parent data row
        Dim j As Integer            ' level index
        Dim PerS As String          ' Period string
        Dim Col As Integer
        Dim YrN As Integer
        Dim FTY As UInteger
        Dim RevSign, SubSign, VarSign As Integer
        Dim sGrpBy As String = Args.PeriodType

        If bw.CancellationPending Then Exit Sub

        ' Inverse sign for reversed items. For items that can be rev must be net credits
        For Each Dr In dtT.Rows
            If CInt(Dr("LineFunction")) = AccountEnum Then
                If CBool(Dr("Reverse")) Then
                    RevSign = -1
                Else
                    RevSign = 1
                End If

                ' Set the Variance Sign to handle Expenses/Liabilities
                ' Income/Assets and within the special FinPosition Variable
                ' NegBal
                If CStr(Dr("LineType")) = "L" OrElse CStr(Dr("LineType")) = "I" Then
                    VarSign = -1
                Else
                    VarSign = 1
                End If

                For Col = TPerCol0 To TPerCol1
                    Dr(Col) = CDec(Dr(Col)) * RevSign * VarSign
                Next
            End If

        Next
        If bw.CancellationPending Then Exit Sub

        ' Sum the indivdual periods
        For Each Dr In dtT.Rows
            If CInt(Dr("LineFunction")) = AccountEnum Then
                ' Asset and liability lines become running balances, each period column adding the
                ' one before it. For the first period column the column before is ZeroVal, whose
                ' default of False adds 0.
                If CStr(Dr("LineType")) = "A" OrElse CStr(Dr("LineType")) = "L" Then
                    For Col = TPerCol0 To TPerCol1
                        Dr(Col) = CDec(Dr(Col - 1)) + CDec(Dr(Col))
                    Next

                    ' Take the balance at the end of each year
                    For YrN = ViewFromFinYr To ViewToFinYr
                        ' Point to end of the year column
                        PerS = YrN & sGrpBy & Right("0" & CStr(Args.PeriodMQEnd), Len(Format(Args.PeriodMQMax, "")))
                        Dr(YrN.ToString) = Dr(PerS)
                    Next
                Else
                    ' Sum the months of the year
                    For Col = TPerCol0 To TPerCol1
                        ' Other lines add each period into its financial-year column; periods in
                        ' years outside the view have no year column and are skipped.
                        FTY = CommonFunctions.ToFinYr(dtT.Columns(Col).ColumnName, Args.PeriodMQEnd)
                        PerS = FTY.ToString
                        If dtT.Columns.Contains(PerS) Then Dr(PerS) = CDec(Dr(PerS)) + CDec(Dr(Col))
                    Next

                    ' Sum the quarters of the year if required
                    If OwnerViewerControl.ColCumYN Then
                        For Col = TPerCol0 To TPerCol1
                            If CommonFunctions.ToFinMQ(dtT.Columns(Col).ColumnName, Args.PeriodMQEnd) > 1 Then
                                Dr(Col) = CDec(Dr(Col - 1)) + CDec(Dr(Col))
                            End If
                        Next
                    End If
                End If
            End If
        Next
        If bw.CancellationPending Then Exit Sub

        ' Perform Summations for Each Level working from BtmLevel to TopLevel
        j = BtmLevel
        Do
            For Each Dr In dtT.Rows
                If CInt(Dr("Level")) = j Then
                    DrP = dtT.Rows.Find(Dr("ParentID"))
                    If Not DrP Is Nothing Then
                        ' Subtract lines are taken away from their parent instead of added.
                        If CBool(Dr("Subtract")) Then SubSign = -1 Else SubSign = 1
                        ' Aggregate the varaibles through the levels
                        ' Sign reversal has been taken care of before
                        For Col = TPerCol0 To TPerCol1
                            DrP(Col) = CDec(DrP(Col)) + (CDec(Dr(Col)) * SubSign)
                        Next

                        ' Aggregate the years through the levels
                        For Col = TYrCol0 To TYrCol1
                            DrP(Col) = CDec(DrP(Col)) + (CDec(Dr(Col)) * SubSign)
                        Next
                    End If
                End If

            Next
            j -= 1
        Loop While j >= TopLevel

    End Sub

End Class
