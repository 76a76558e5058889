''' <summary>
''' Builds the report grid in the public dtX table for one report template: one row per template
''' line, one column per loaded period and one per viewed year. Refresh runs the steps in a fixed
''' order, which the code needs: PrepareVariables sets the year ranges, plan period and currency
''' factor, and PrepareDtX then creates the columns and lines. ScanEntries loads transactions period
''' by period through LoadQuery and adds each signed amount to the matching FSI or account lines.
''' ProcessDtX then fixes the signs, builds running or yearly totals, and rolls child lines into
''' their sum parents from the deepest level upward. The BackgroundWorker is checked between steps
''' so a cancel ends the run early.
''' </summary>
Public Class UniViewEngineX

#Region " Variables - Constants "

    ''' <summary>
    ''' ProcessDtX walks levels from this value down to 0, so a line whose Level is above 9 is never
    ''' added into its parent.
    ''' </summary>
    Private Const MaxLevel As Byte = 9
    Private Const AllowBaseLineToBeParent As Boolean = False
    ''' <summary>
    ''' The three LineType-marked constants are compared with the LineFunction column: 0 matches
    ''' transactions by FSI code, 1 matches by account ID, and 2 marks a line that gets its
    ''' children's totals.
    ''' </summary>
    Private Const FSIEnum As Integer = 0 'LineType
    Private Const AccountEnum As Integer = 1 'LineType
    Private Const SumEnum As Integer = 2 'LineType

#End Region

#Region " Variables - Data "

    Public dtX As New DataTable
    ''' <summary>
    ''' These hold column indexes into dtX: the first and last period column, and the first and last
    ''' year column. They are set in PrepareDtX and used by ProcessDtX.
    ''' </summary>
    Private XPerCol0, XPerCol1, XYrCol0, XYrCol1 As Integer
    ''' <summary>
    ''' The internal range sets which period columns are loaded, and the view range sets which year
    ''' columns exist. Loading starts at Args.PeriodYearStart, so running balances include movements
    ''' from before the first viewed year.
    ''' </summary>
    Private InternalFromFinYr, InternalToFinYr, ViewFromFinYr, ViewToFinYr As Integer
    Private ViewPlanYr As Integer
    Private ViewPlanMQ As Byte
    Private ViewPlanDec As Decimal
    Private FromSourceBYN As Boolean
    Private FromLibraryYN As Boolean
    Private SavedPlanID As String
    Private strPer As String
    ''' <summary>
    ''' This factor multiplies every transaction amount as it is added to the grid in ScanEntries.
    ''' </summary>
    Private CurrMultiplier As Decimal '6.0.0

#End Region

#Region " Variables - Objects "

    Private OwnerViewerControl As UniViewControl
    Private Args As New TrBwArgsClass
    Private bw As System.ComponentModel.BackgroundWorker
    Private Tr As New TransactionsClass
    Private LibTr As New LibraryTransactionsClass
    Private RepTemplateLines As New RepTemplateLinesClass

#End Region

    ''' <summary>
    ''' Only stores the owning control; all settings are read from it later, on each Refresh.
    ''' </summary>
    Public Sub New(ByRef OwnerControl As UniViewControl)
        OwnerViewerControl = OwnerControl
    End Sub

    ''' <summary>
    ''' Returns False when the year range or plan is invalid, or when the worker has been cancelled.
    ''' Each step also checks for a cancel on entry, so later steps do nothing after one.
    ''' </summary>
    Public Function Refresh(ByRef B As System.ComponentModel.BackgroundWorker, ByVal FromSourceB As Boolean) As Boolean
        bw = B
        FromSourceBYN = FromSourceB
        If PrepareVariables() = False Then Return False
        PrepareDtX()
        ScanEntries()
        ProcessDtX()
        If bw.CancellationPending Then Return False
        Return True
    End Function

    ''' <summary>
    ''' FromSourceBYN picks which of the control's two plan sources (library flag and saved plan ID)
    ''' this run reads.
    ''' </summary>
    Private Function PrepareVariables() As Boolean
        With OwnerViewerControl
            ViewFromFinYr = .ViewFromFinYr
            ViewToFinYr = .ViewToFinYr
            If FromSourceBYN Then
                FromLibraryYN = .LibraryYN2
                SavedPlanID = .SavedPlanID2
            Else
                FromLibraryYN = .LibraryYN1
                SavedPlanID = .SavedPlanID1
            End If

            ' Example: an internal multiple of 1000, a display multiplier of 1000 and an FX rate
            ' of 2 give 1000 / 1000 / 2 = 0.5, so each amount is halved.
            CurrMultiplier = Args.CurrencyInternalMultiple / .CurrencyMultiplier / .CurrencyFXRate

        End With

        'Sort out broken ranges:
        With Args
            InternalFromFinYr = .PeriodYearStart
            ' The view range is clamped to the years Args has data for. The internal range then
            ' runs from the first data year to the clamped view end.
            If ViewFromFinYr < InternalFromFinYr Then ViewFromFinYr = InternalFromFinYr
            If ViewToFinYr > .PeriodYearEnd Then ViewToFinYr = .PeriodYearEnd
            InternalToFinYr = ViewToFinYr
        End With

        ' After clamping, a range where the start is after the end means nothing can be shown.
        If ViewFromFinYr > ViewToFinYr Then Return False

        'Plan period:
        If FromLibraryYN Then
            ' Rows.Find needs a primary key on dtLibraryPlans. An unknown plan ID stops the
            ' refresh.
            Dim L1Row As System.Data.DataRow = Args.dtLibraryPlans.Rows.Find(SavedPlanID)
            If L1Row Is Nothing Then Return False
            ViewPlanDec = L1Row.Item("PlanStartPerDec")
            ViewPlanYr = Int(ViewPlanDec)
            ' The decimal holds year plus period/100. Example: 5.07 gives year 5 and period 7.
            ViewPlanMQ = (ViewPlanDec - ViewPlanYr) * 100
        Else
            ViewPlanYr = Args.PeriodYearPlan
            ViewPlanMQ = Args.PeriodMQPlan
        End If

        Return True

    End Function

    ''' <summary>
    ''' Fills Tr.dtTransactions or LibTr.dtLibTransactions for one period, filtered by cost centre
    ''' and/or scenario. Only CCStatus values 0 and 1 are handled.
    ''' </summary>
    Private Sub LoadQuery(ByVal PerDec As Decimal)
        If FromLibraryYN = False Then
            With OwnerViewerControl
                If .CCStatus = 0 And Args.UseStructureScenarios = False Then
                    Tr.LoadTransactions(PerDec)
                ElseIf .CCStatus = 1 And Args.UseStructureScenarios = False Then
                    Tr.LoadTransactionsByCC(PerDec, .CCID)
                ElseIf .CCStatus = 0 And Args.UseStructureScenarios = True Then
                    Tr.LoadTransactionsByScen(PerDec, .ScenID)
                ElseIf .CCStatus = 1 And Args.UseStructureScenarios = True Then
                    Tr.LoadTransactionsByCCAndScen(PerDec, .CCID, .ScenID)
                End If
            End With
        Else 'LIBRARY QUERY
            With OwnerViewerControl
                If .CCStatus = 0 And Args.UseStructureScenarios = False Then
                    LibTr.LoadLibTransactions(SavedPlanID, PerDec)
                ElseIf .CCStatus = 1 And Args.UseStructureScenarios = False Then
                    LibTr.LoadLibTransactionsByCC(SavedPlanID, PerDec, .CCID)
                ElseIf .CCStatus = 0 And Args.UseStructureScenarios = True Then
                    LibTr.LoadLibTransactionsByScen(SavedPlanID, PerDec, .ScenID)
                ElseIf .CCStatus = 1 And Args.UseStructureScenarios = True Then
                    LibTr.LoadLibTransactionsByCCAndScen(SavedPlanID, PerDec, .CCID, .ScenID)
                End If
            End With
        End If
    End Sub

    Private Sub PrepareDtX()
        'Prepare Transactions structure:
        Dim DC As DataColumn
        If bw.CancellationPending Then Exit Sub
        With dtX
            ' Reset drops all columns, rows and keys from the previous refresh before the
            ' structure is rebuilt.
            .Reset()
            .Columns.Add("RepID", Type.GetType("System.String"))
            .Columns.Add("LineID", Type.GetType("System.Int64"))
            .Columns.Add("FSI", Type.GetType("System.String"))
            .Columns.Add("UserLineID", Type.GetType("System.String"))
            .Columns.Add("LineName1", Type.GetType("System.String"))
            .Columns.Add("LineName2", Type.GetType("System.String"))
            .Columns.Add("Level", Type.GetType("System.Int16"))
            .Columns.Add("Order", Type.GetType("System.Int16"))
            .Columns.Add("ParentID", Type.GetType("System.String"))
            .Columns.Add("LineType", Type.GetType("System.String"))
            .Columns.Add("Subtract", Type.GetType("System.Boolean"))
            .Columns.Add("Reverse", Type.GetType("System.Boolean"))
            .Columns.Add("Hidden", Type.GetType("System.Boolean"))
            .Columns.Add("LineFunction", Type.GetType("System.Int16"))
            .Columns.Add("ThrLow1", Type.GetType("System.Decimal"))
            .Columns.Add("ThrLow2", Type.GetType("System.Decimal"))
            .Columns.Add("ThrHigh1", Type.GetType("System.Decimal"))
            .Columns.Add("ThrHigh2", Type.GetType("System.Decimal"))
            .Columns.Add("ThrIsAmount", Type.GetType("System.Boolean"))
            .Columns.Add("LineColour", Type.GetType("System.Int32"))
            .Columns.Add("LineStyle", Type.GetType("System.Int16"))
            .Columns.Add("StatusCode", Type.GetType("System.Int16"))
            .Columns.Add("ZeroVal", Type.GetType("System.Boolean"))
            ' The key on LineID lets ProcessDtX find a parent line with Rows.Find(ParentID).
            .PrimaryKey = New DataColumn() {.Columns("LineID")} 'fast search
            .Columns("ZeroVal").DefaultValue = 0

            ' The column count at this point is the index of the first period column, since the
            ' period columns are added straight after the fixed ones.
            XPerCol0 = dtX.Columns.Count
            ' Adds Args.PeriodMQMax columns per internal year, e.g. 2 years × 12 = 24 period
            ' columns. The names are built exactly as in ScanEntries, so its IndexOf lookups find
            ' them.
            For Y As Integer = InternalFromFinYr To InternalToFinYr
                Dim FinYr As Integer
                Dim FinMQ As Byte
                For P As Byte = 1 To Args.PeriodMQMax
                    FinYr = CommonFunctions.ToCalYr(Y, P, "", 0)
                    FinMQ = CommonFunctions.ToCalMQ(P, "", 0)
                    strPer = CommonFunctions.ToPerStr(FinYr, FinMQ)
                    DC = .Columns.Add(strPer, Type.GetType("System.Decimal"))
                    DC.DefaultValue = 0
                Next
            Next
            XPerCol1 = dtX.Columns.Count - 1 '3.1.0.71
            XYrCol0 = XPerCol1 + 1 '3.1.0.71
            ' Year columns are named by the plain year number and cover only the viewed years.
            ' ProcessDtX finds them by that name.
            For Y As Integer = ViewFromFinYr To ViewToFinYr
                DC = .Columns.Add(Y.ToString, Type.GetType("System.Decimal"))
                DC.DefaultValue = 0
            Next
            XYrCol1 = dtX.Columns.Count - 1 '3.1.0.71
        End With
        'Template Lines:
        RepTemplateLines.LoadRepTemplateLines(OwnerViewerControl.RepTempID)
        ' Copying the sorted view into a new table makes dtX rows follow template LineOrder. The
        ' level rollup and display both depend on this row order.
        RepTemplateLines.dtRepTemplateLines.DefaultView.Sort = "LineOrder"
        Dim dtRTLTemp As DataTable
        dtRTLTemp = RepTemplateLines.dtRepTemplateLines.DefaultView.ToTable
        ' Only these three view types add lines. Any other type leaves dtX with columns but no
        ' rows.
        Select Case OwnerViewerControl.RepViewType
            Case RepViewerCommon.ViewTypes.Bal, RepViewerCommon.ViewTypes.PL, RepViewerCommon.ViewTypes.Other
                Dim Row, XRow As DataRow
                For Each Row In dtRTLTemp.Rows
                    XRow = dtX.NewRow
                    XRow("RepID") = Row("RepTemplateID")
                    XRow("LineID") = Row("LineAutoID")
                    XRow("FSI") = Trim(Row("FSI").ToString) 'Not empty
                    XRow("UserLineID") = Trim(Row("UserLineID").ToString) 'Not empty
                    XRow("LineName1") = Trim(Row("Description1").ToString)
                    XRow("LineName2") = Trim(Row("Description2").ToString)
                    XRow("Level") = Row("Level")
                    XRow("Order") = Row("LineOrder")
                    XRow("ParentID") = Row("ParentLineID")
                    XRow("LineType") = Row("LineType")
                    XRow("Subtract") = Row("Subtract")
                    XRow("Reverse") = Row("Reverse")
                    XRow("Hidden") = Row("Hidden")
                    XRow("LineFunction") = Row("LineFunction")
                    XRow("ThrLow1") = Row("ThrLow1")
                    XRow("ThrLow2") = Row("ThrLow2")
                    XRow("ThrHigh1") = Row("ThrHigh1")
                    XRow("ThrHigh2") = Row("ThrHigh2")
                    XRow("ThrIsAmount") = Row("ThrIsAmount")
                    XRow("LineColour") = Row("LineColour")
                    XRow("LineStyle") = Row("LineStyle")
                    XRow("StatusCode") = Row("StatusCode")

                    dtX.Rows.Add(XRow)
                Next
        End Select
        RepTemplateLines = Nothing
        dtRTLTemp = Nothing

        Dim Ind As String 'Indent
        ' Indentation is prefixed after all rows exist, using each line's Level. From here on, the
        ' name columns include the indent.
        For Each Row As DataRow In dtX.Rows
            Ind = RepViewerCommon.IndentStr(Row("Level"))
            Row("LineName1") = Ind & Row("LineName1").ToString
            Row("LineName2") = Ind & Row("LineName2").ToString
        Next

    End Sub

    Private Sub ScanEntries()

        'Unit processing function, no inputs, no outputs

        'Body:
        Dim Col As Integer
        Dim LoadNo As Integer = 0 'UNITS ARE MQs or YRs
        ' This is the total number of period loads, used as the denominator for progress.
        Dim LoadNoFull As Integer = (InternalToFinYr - InternalFromFinYr + 1) * Args.PeriodMQMax
        Dim strFSI, FSICode As String
        Dim NewYRFlag As Boolean
        Dim Sign As Integer
        If bw.CancellationPending Then Exit Sub
        If FromLibraryYN = False Then
            For Y As Integer = InternalFromFinYr To InternalToFinYr
                Dim P As Byte
                Dim FinYr As Integer
                Dim FinMQ As Byte
                For P = 1 To Args.PeriodMQMax
                    LoadNo += 1
                    FinYr = CommonFunctions.ToCalYr(Y, P, "", 0)
                    FinMQ = CommonFunctions.ToCalMQ(P, "", 0)
                    strPer = CommonFunctions.ToPerStr(FinYr, FinMQ)
                    Col = dtX.Columns.IndexOf(strPer)
                    ' The flag is compared with each transaction's HistoricalYN, so a period keeps
                    ' only transactions whose flag agrees with this period's position against the
                    ' plan start period.
                    NewYRFlag = CommonFunctions.PeriodIsHistoric(FinYr, FinMQ, ViewPlanYr, ViewPlanMQ)
                    'Month sums/Year starts:
                    Dim PerDec As Decimal = FinYr + FinMQ / 100 '3.0.0.2 rev
                    LoadQuery(PerDec)
                    ' Every kept transaction is tested against every grid line. The same amount
                    ' can land on several lines if more than one line has a matching FSI code or
                    ' account ID.
                    For Each TrRow As SolnoLix.TransactionsDataSet.TransactionsRow In Tr.dtTransactions.Rows
                        If TrRow.HistoricalYN = NewYRFlag Then
                            ' Returns the account's FSI code, or the account ID when the account
                            ' has no FSI. For an unknown account it returns "".
                            FSICode = GetFSI(TrRow.AccountID, True, False)
                            For Each XRow As DataRow In dtX.Rows
                                strFSI = XRow("FSI").ToString
                                Dim LineFunc As Integer = XRow("LineFunction")
                                If (strFSI = FSICode AndAlso LineFunc = FSIEnum) _
                                    OrElse (strFSI = TrRow.AccountID AndAlso LineFunc = AccountEnum) Then
                                    ' Credits go in as negative and debits as positive. ProcessDtX
                                    ' later flips them for display by line type and the Reverse
                                    ' flag.
                                    If TrRow.CreditYN Then '6.0.0
                                        Sign = -1
                                    Else
                                        Sign = 1
                                    End If
                                    XRow(Col) = CDec(XRow(Col)) + TrRow.Amount * CurrMultiplier * Sign
                                End If
                            Next
                        End If
                    Next
                    If bw.CancellationPending Then Exit For
                    ' Example: after load 6 of 24, this reports 6/24 × 100 − 1 = 24. The last load
                    ' reports 99.
                    bw.ReportProgress((LoadNo / LoadNoFull) * 100 - 1) 'TEMP FIX
                Next
            Next
        Else 'LIBARY TRANSACTIONS

            For Y As Integer = InternalFromFinYr To InternalToFinYr
                Dim P As Byte
                Dim FinYr As Integer
                Dim FinMQ As Byte
                For P = 1 To Args.PeriodMQMax
                    LoadNo += 1
                    FinYr = CommonFunctions.ToCalYr(Y, P, "", 0)
                    FinMQ = CommonFunctions.ToCalMQ(P, "", 0)
                    strPer = CommonFunctions.ToPerStr(FinYr, FinMQ)
                    Col = dtX.Columns.IndexOf(strPer)
                    NewYRFlag = CommonFunctions.PeriodIsHistoric(FinYr, FinMQ, ViewPlanYr, ViewPlanMQ)
                    'Month sums/Year starts:
                    Dim PerDec As Decimal = FinYr + FinMQ / 100 '3.0.0.2 rev
                    LoadQuery(PerDec)
                    ' This is the same per-period matching as above, but reads the library
                    ' transaction table filled by LoadQuery.
                    For Each TrRow As SolnoLix.LibraryDataSet.LibraryTransactionsRow In LibTr.dtLibTransactions.Rows
                        If TrRow.HistoricalYN = NewYRFlag Then 'LIBRARY
                            FSICode = GetFSI(TrRow.AccountID, True, False)
                            For Each XRow As DataRow In dtX.Rows
                                strFSI = XRow("FSI").ToString
                                Dim LineFunc As Integer = XRow("LineFunction")
                                If (strFSI = FSICode AndAlso LineFunc = FSIEnum) _
                                    OrElse (strFSI = TrRow.AccountID AndAlso LineFunc = AccountEnum) Then
                                    If TrRow.CreditYN Then '3.0.0.0
                                        Sign = -1
                                    Else
                                        Sign = 1
                                    End If

                                    XRow(Col) = CDec(XRow(Col)) + TrRow.Amount * CurrMultiplier * Sign
                                End If
                            Next
                        End If
                    Next
                    If bw.CancellationPending Then Exit For
                    bw.ReportProgress((LoadNo / LoadNoFull) * 100 - 1) 'TEMP FIX
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. Signs are fixed first, then period and year totals are built, and only
    ''' then are children added into sum parents. Parents therefore receive finished, displayed-sign
    ''' values.
    ''' </summary>
    Private Sub ProcessDtX()

        'SUMMARY LINES:
        'Compute Summary lines fertig im dtX:
        Dim FinYr As Integer
        Dim PerFinYr As UInteger
        Dim PerYrStr As String
        Dim DBx As String
        Dim Row As DataRow
        Dim Col As Integer
        Dim LCounter As Integer
        Dim ParentRow As DataRow
        If bw.CancellationPending Then Exit Sub

        'Sum within:
        For Each Row In dtX.Rows
            ' Only FSI and account lines carry raw transaction amounts. Sum lines are filled later
            ' by the level rollup.
            If CInt(Row("LineFunction")) = 0 OrElse CInt(Row("LineFunction")) = 1 Then
                Dim Sign As Integer
                If CBool(Row("Reverse")) Then
                    Sign = -1
                Else
                    Sign = 1
                End If
                Dim Sign2 As Integer
                ' Liability (L) and income (I) lines are negated, as are Reverse lines. Example: a
                ' 100 credit on an L line is stored as −100, then −100 × 1 × −1 = 100.
                If CStr(Row("LineType")) = "L" OrElse CStr(Row("LineType")) = "I" Then
                    Sign2 = -1
                Else
                    Sign2 = 1
                End If
                For Col = XPerCol0 To XPerCol1
                    Row(Col) = CDec(Row(Col)) * Sign * Sign2
                Next
            End If
        Next

        If bw.CancellationPending Then Exit Sub

        'Sum periods (label has to be tested before):
        For Each Row In dtX.Rows
            If CInt(Row("LineFunction")) = 0 OrElse CInt(Row("LineFunction")) = 1 Then
                ' A and L lines are balances, so each period becomes a running total of all
                ' earlier loaded periods. Their year column takes the value of that year's closing
                ' period.
                If CStr(Row("LineType")) = "A" OrElse CStr(Row("LineType")) = "L" Then
                    'Continuous sum:
                    For Col = XPerCol0 To XPerCol1
                        Row(Col) = CDec(Row(Col - 1)) + CDec(Row(Col)) 'for each row separately
                    Next
                    For FinYr = ViewFromFinYr To ViewToFinYr
                        ' Builds the closing period's column name from the year, Args.PeriodType
                        ' and PeriodMQEnd, zero-padded to the digit count of PeriodMQMax. Example:
                        ' year 5, type "M", end 3, max 12 gives "5M03". This relies on the same
                        ' naming as ToPerStr.
                        DBx = FinYr & Args.PeriodType & Right("0" & Args.PeriodMQEnd, Len(Format(Args.PeriodMQMax, "")))
                        Row(FinYr.ToString) = Row(DBx)
                    Next
                Else
                    'Constant sum:
                    For Col = XPerCol0 To XPerCol1
                        ' Other lines are flows: each period is added to its financial year's
                        ' column. Periods in years outside the view have no year column and are
                        ' skipped by Contains.
                        PerFinYr = CommonFunctions.ToFinYr(dtX.Columns(Col).ColumnName, Args.PeriodMQEnd)
                        PerYrStr = PerFinYr.ToString
                        If dtX.Columns.Contains(PerYrStr) Then
                            Row(PerYrStr) = CDec(Row(PerYrStr)) + CDec(Row(Col))
                        End If
                    Next
                    ' With the control's cumulative option on, period values become year-to-date.
                    ' The running sum restarts whenever ToFinMQ returns 1, the first period of a
                    ' year.
                    If OwnerViewerControl.ColCumYN Then
                        For Col = XPerCol0 To XPerCol1
                            If CommonFunctions.ToFinMQ(dtX.Columns(Col).ColumnName, Args.PeriodMQEnd) > 1 Then
                                Row(Col) = CDec(Row(Col - 1)) + CDec(Row(Col)) 'continuous sum
                            End If
                        Next
                    End If
                End If
            End If
        Next

        If bw.CancellationPending Then Exit Sub

        'Levelled Sums:
        For LCounter = MaxLevel To 0 Step -1
            For Each Row In dtX.Rows
                If CInt(Row("Level")) = LCounter Then 'only actual

                    ' A line is rolled up only if its ParentID finds a row and that row is a sum
                    ' line. Lines under FSI or account parents keep their values to themselves.
                    ParentRow = dtX.Rows.Find(Row("ParentID"))
                    If Not ParentRow Is Nothing Then
                        If CInt(ParentRow("LineFunction")) = SumEnum Then
                            Dim Sign As Integer
                            ' The Subtract flag deducts the child from its parent instead of
                            ' adding it. This is applied to both the period columns and the year
                            ' columns.
                            If CBool(Row("Subtract")) Then
                                Sign = -1
                            Else
                                Sign = 1
                            End If
                            For Col = XPerCol0 To XPerCol1
                                ParentRow(Col) = CDec(ParentRow(Col)) + CDec(Row(Col)) * Sign
                            Next
                            For Col = XYrCol0 To XYrCol1
                                ParentRow(Col) = CDec(ParentRow(Col)) + CDec(Row(Col)) * Sign
                            Next
                        End If
                    End If
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' The two flags choose the fallback: the first returns the account ID when its FSI is blank,
    ''' and the second returns it when the account is not found (otherwise "").
    ''' </summary>
    Private Function GetFSI(ByVal AccountID As String, ByVal ReturnSameIfFSIUnassigned As Boolean, ByVal ReturnSameIfNoSuchAcct As Boolean) As String
        Dim Row As MainStorageDataSet.AccountsRow = Args.dtAccounts.Rows.Find(AccountID)
        If Row Is Nothing Then
            If ReturnSameIfNoSuchAcct Then
                Return AccountID 'Even the account code has to be returned
            Else
                Return ""
            End If
        Else
            GetFSI = Row.FSI
            If ReturnSameIfFSIUnassigned And GetFSI = "" Then Return AccountID
        End If
    End Function

End Class
