' Turns scanned spreadsheet models into transaction entries and keeps those entries in step with
' the list of live models. For each model row, ScannerEntriesGenerator purges the model's old
' transactions and reads its worksheet through ScannerExcelReaderClass. It then turns every
' non-zero period cell into a debit or credit row in one shared TransactionsClass table, checks
' that debits and credits balance per period, and saves, writing status codes, texts and counts
' back onto the model row. DiscoverSheetsClass separately opens a workbook and lists the
' worksheets that contain the configured tag text, with the tag position and the used range.
Imports GemBox.Spreadsheet

Public Class ScannerEntriesGenerator

    ''' <summary>
    ''' Status texts indexed by the reader's error code, split from a semicolon-separated setting;
    ''' the text for code 7 is a format template that takes the error row and column.
    ''' </summary>
    Private ErrorTxt() As String
    ''' <summary>
    ''' One transactions object serves every method, so GenerateEntriesForModel fills its table
    ''' before TestModelIntegrity and ComputeDimension sum that same table.
    ''' </summary>
    Private Tr As New TransactionsClass
    Private dtTrRow As TransactionsDataSet.TransactionsRow
    Private ScanExcelSheet As ScannerExcelReaderClass

    Private CurRecPerStr As String
    ''' <summary>
    ''' Header IDs from a semicolon list; their count is where the entry loop starts reading
    ''' columns, so with three IDs columns 0 to 2 are skipped and column 3 onward are read as
    ''' periods.
    ''' </summary>
    Private HdrID() As String
    Private HdrCount As Integer
    Private Args As TrBwArgsClass
    Private bw As ComponentModel.BackgroundWorker


    ''' <summary>
    ''' Args and worker are used only when both are given; if either is missing, a new TrBwArgsClass
    ''' with its defaults is used and no worker is kept.
    ''' </summary>
    Sub New(Optional ByVal B As ComponentModel.BackgroundWorker = Nothing, _
            Optional ByVal A As TrBwArgsClass = Nothing)
        If A Is Nothing Or B Is Nothing Then
            Args = New TrBwArgsClass
            bw = Nothing
        Else
            Args = A
            bw = B
        End If

        ScanExcelSheet = New ScannerExcelReaderClass(Args)
        ErrorTxt = Args.ServiceScannerErrorTxt.Split(";"c)
        HdrID = Args.OptionsScannerWbkHeaderIDs.Split(";"c)
        ' UBound of a one-item split is 0, so a setting with no semicolon gives HdrCount 1.
        HdrCount = UBound(HdrID) + 1
    End Sub


    ''' <summary>
    ''' Purges the scanner transactions of each stored model whose ModelID matches no ModelAutoID in
    ''' Args.dtLiveScanModels, using a linear search per stored model that stops at the first match.
    ''' </summary>
    Sub CheckEntriesForDeletedWorksheets()
        Dim dtStrModels As New UniqueModelsClass
        Dim PrgFlg As Boolean = False
        dtStrModels.LoadUniqueModels(BizEnums.ModuleEnum.Scanner)

        For Each workingrowdt In dtStrModels.dtUniqueModels.Rows
            Dim dtWorkingRow As TransactionsDataSet.UniqueModelsRow = workingrowdt
            ' Reset for each stored model, otherwise a match found for one model would also spare
            ' the next.
            PrgFlg = False
            For Each workingrowla In Args.dtLiveScanModels.Rows
                Dim dtWorkingRow2 As MainStorageDataSet.LiveScanModelsRow = workingrowla
                If dtWorkingRow2.ModelAutoID = dtWorkingRow.ModelID Then
                    PrgFlg = True
                    Exit For
                End If
            Next
            If Not PrgFlg Then
                Tr.PurgeTransactionsByModel(BizEnums.ModuleEnum.Scanner, dtWorkingRow.ModelID)
            End If
        Next
    End Sub

    Sub DeleteEntriesByModel(ByVal ModelID As Long)
        Tr.PurgeTransactionsByModel(BizEnums.ModuleEnum.Scanner, ModelID)
    End Sub

    Sub DeleteAllXlSyncEntries()
        Tr.PurgeTransactionsByModule(BizEnums.ModuleEnum.Scanner)
    End Sub


    ''' <summary>
    ''' Rebuilds one model's entries: old entries are always purged, and new ones are generated only
    ''' when the model is in use and the scanner module is enabled; otherwise the row keeps its
    ''' earlier scan date, status and counts.
    ''' </summary>
    Sub GenerateEntriesForModel(ByRef ScannerDtRow As MainStorageDataSet.LiveScanModelsRow)
        Dim FolderStr As String = ScannerDtRow.Folder
        Dim FullPath As String
        ' A folder written as ...\ stands for the application database folder.
        If FolderStr = "...\" Then
            FolderStr = My.Settings.AppDbFolder
        End If
        FullPath = FolderStr & "\" & ScannerDtRow.Workbook

        ' Because the purge comes before the in-use test, a switched-off model ends up with no
        ' entries at all.
        Tr.PurgeTransactionsByModel(BizEnums.ModuleEnum.Scanner, ScannerDtRow.ModelAutoID)

        If ScannerDtRow.InUse And Args.UseModuleScanner Then
            ScannerDtRow.DateScanned = Date.Now
            ' Clearing the in-memory table means the integrity sums below cover only the rows
            ' added in this call for this model.
            Tr.dtTransactions.Rows.Clear()
            ScanExcelSheet.SheetToDataTable(FullPath, ScannerDtRow.Worksheet, False)
            ScannerDtRow.StatusCode = ScanExcelSheet.ErrorCode
            ' ErrorCode indexes ErrorTxt directly, so the setting needs a text for every code the
            ' reader can return.
            ScannerDtRow.StatusDescription = ErrorTxt(ScanExcelSheet.ErrorCode)

            ' Code 7 text carries placeholders, filled here with the reader's error row and
            ' column.
            If ScannerDtRow.StatusCode = 7 Then
                ScannerDtRow.StatusDescription = String.Format(ErrorTxt(ScanExcelSheet.ErrorCode), _
                                                               ScanExcelSheet.ErrorRow, _
                                                               ScanExcelSheet.ErrorCol)
            End If
            ' Counts are zeroed first so that a failed read does not keep the counts of an earlier
            ' scan.
            ScannerDtRow.PeriodsCount = 0
            ScannerDtRow.EntriesCount = 0
            If ScanExcelSheet.ErrorCode = 0 Then
                ScannerDtRow.PeriodsCount = ScanExcelSheet.FoundPeriodsCount
                ScannerDtRow.EntriesCount = ScanExcelSheet.FoundEntriesCount

                For Each row As DataRow In ScanExcelSheet.dtExcel.Rows
                    ' Each non-null, non-zero cell in a period column becomes one transaction
                    ' whose period comes from the column name, so a row with values in four
                    ' periods yields four entries.
                    For RecCount = HdrCount To ScanExcelSheet.dtExcel.Columns.Count - 1
                        If Not IsDBNull(row(RecCount)) Then
                            If row(RecCount) <> 0 Then
                                dtTrRow = Tr.dtTransactions.NewTransactionsRow
                                CurRecPerStr = ScanExcelSheet.dtExcel.Columns(RecCount).ColumnName
                                With dtTrRow
                                    .Descr1 = Convert.ToString(row("Descr1"))
                                    .PeriodDec = CommonFunctions.ToPerDec(CurRecPerStr)
                                    .AccountID = Convert.ToString(row("AccountID"))
                                    .CentreID = Convert.ToString(row("CentreID"))
                                    .ScenarioID = Convert.ToString(row("ScenarioID"))
                                    .ModuleID = BizEnums.ModuleEnum.Scanner
                                    .ModelID = ScannerDtRow.ModelAutoID
                                    .HistoricalYN = False

                                    ' Side counts as credit when its text is found inside this
                                    ' list, compared without case, so cr or Ma give credit; an
                                    ' empty Side is kept out by the first test and gives a debit.
                                    If row("Side").ToString <> "" And _
                                        InStr("C;Cr;CR;Ct;CT;Ma;MA", row("Side").ToString, CompareMethod.Text) > 0 Then
                                        .CreditYN = True
                                    Else
                                        .CreditYN = False
                                    End If

                                    ' The cell value is stored with its sign unchanged; direction
                                    ' is carried by CreditYN.
                                    .Amount = CType(row(RecCount), Decimal)
                                End With
                                Tr.dtTransactions.Rows.Add(dtTrRow)

                            End If
                        End If
                    Next
                Next
                ' The Boolean result is not used here; an imbalance shows only as StatusCode 8 set
                ' by ComputeDimension, and the entries are saved either way.
                TestModelIntegrity(ScannerDtRow)
                Tr.UpdateTransactions()
                AppLog.WriteAppLog(AppLog.LogCatEnum.Info, "ScannerEntriesGenerator", "GenerateEntriesForModel", _
                                       "Completed for: " & ScannerDtRow.ModelAutoID)
            End If
        Else
            'these models will eventually be deleted
        End If
    End Sub

    ''' <summary>
    ''' Checks that debits equal credits for every period from PeriodYearStart to PeriodYearEnd,
    ''' grouped by whichever structures are in use, returning False at the first group out of
    ''' tolerance and True when all pass.
    ''' </summary>
    Private Function TestModelIntegrity(ByRef ScannerDtRow As MainStorageDataSet.LiveScanModelsRow) As Boolean
        Dim returnValue As Decimal
        Dim calYrNow As Integer
        Dim calMqNow As Integer
        Dim decYrNow As Decimal
        Dim filterStrDt As String = ""
        Dim filterStrCr As String = ""
        Dim IntegrityCC As Boolean = My.Settings.p_IntegrityOnCCLevel

        For calYr = Args.PeriodYearStart To Args.PeriodYearEnd
            For calMq = 1 To Args.PeriodMQMax
                calYrNow = CommonFunctions.ToCalYr(calYr, calMq, Args.PeriodType, Args.PeriodMQEnd)
                calMqNow = CommonFunctions.ToCalMQ(calMq, Args.PeriodType, Args.PeriodMQEnd)
                ' The period key is calendar year plus period number over 100, so year Y with
                ' period 11 gives Y.11, which the filters compare with PeriodDec.
                decYrNow = CDec(calYrNow + calMqNow / 100)

                ' Load transactions
                '1. No specific
                If (Not Args.UseStructureCostCentres Or Not IntegrityCC) And _
                    Not Args.UseStructureScenarios Then

                    ' Cost centres count only when both the structure and the p_IntegrityOnCCLevel
                    ' setting are on; with neither structure, each period is balanced as a whole.
                    filterStrDt = String.Format("(PeriodDec = '{0}') And (CreditYN = {1})", _
                                                 decYrNow, 0)
                    filterStrCr = String.Format("(PeriodDec = '{0}') And (CreditYN = {1})", _
                                                 decYrNow, 1)
                    returnValue = ComputeDimension(ScannerDtRow, filterStrDt, filterStrCr)
                    If returnValue <> 0 Then
                        Return False
                    End If

                    '2. Specific Centre
                ElseIf Args.UseStructureCostCentres And IntegrityCC And _
                    Not Args.UseStructureScenarios Then
                    ' Each centre in Args.dtCentres is balanced on its own; entries whose CentreID
                    ' is not in that table are not checked in this branch.
                    For Each workingrowcc In Args.dtCentres.Rows
                        Dim CCrow As MainStorageDataSet.CostCentresRow = workingrowcc
                        filterStrDt = String.Format("(PeriodDec = '{0}') And (CentreID = '{1}') And (CreditYN = {2})", _
                                                     decYrNow, CCrow.CentreID, 0)
                        filterStrCr = String.Format("(PeriodDec = '{0}') And (CentreID = '{1}') And (CreditYN = {2})", _
                                                     decYrNow, CCrow.CentreID, 1)
                        returnValue = ComputeDimension(ScannerDtRow, filterStrDt, filterStrCr)
                        If returnValue <> 0 Then
                            Return False
                        End If
                    Next

                    '3. Specific Scenario
                ElseIf (Not Args.UseStructureCostCentres Or Not IntegrityCC) And _
                    Args.UseStructureScenarios Then
                    ' Each scenario in Args.dtScenarios is balanced on its own, and afterwards
                    ' entries with an empty ScenarioID are balanced as one more group.
                    For Each workingrowsc In Args.dtScenarios.Rows
                        Dim SCrow As MainStorageDataSet.ScenariosRow = workingrowsc

                        filterStrDt = String.Format("(PeriodDec = '{0}') And (ScenarioID = '{1}') And (CreditYN = {2})", _
                                                     decYrNow, SCrow.ScenarioID, 0)
                        filterStrCr = String.Format("(PeriodDec = '{0}') And (ScenarioID = '{1}') And (CreditYN = {2})", _
                                                     decYrNow, SCrow.ScenarioID, 1)
                        returnValue = ComputeDimension(ScannerDtRow, filterStrDt, filterStrCr)
                        If returnValue <> 0 Then
                            Return False
                        End If
                    Next
                    '4. Empty Scenario
                    filterStrDt = String.Format("(PeriodDec = '{0}') And (ScenarioID = '{1}') And (CreditYN = {2})", _
                                                 decYrNow, "", 0)
                    filterStrCr = String.Format("(PeriodDec = '{0}') And (ScenarioID = '{1}') And (CreditYN = {2})", _
                                                 decYrNow, "", 1)
                    returnValue = ComputeDimension(ScannerDtRow, filterStrDt, filterStrCr)
                    If returnValue <> 0 Then
                        Return False
                    End If

                    '5. Specific Scenario & Centre
                ElseIf Args.UseStructureCostCentres And IntegrityCC And _
                    Args.UseStructureScenarios Then
                    For Each workingrowcc In Args.dtCentres.Rows
                        Dim CCrow As MainStorageDataSet.CostCentresRow = workingrowcc
                        For Each workingrowsc In Args.dtScenarios.Rows
                            Dim SCrow As MainStorageDataSet.ScenariosRow = workingrowsc

                            filterStrDt = String.Format("(PeriodDec = '{0}') And (CentreID = '{1}') And (ScenarioID = '{2}') And (CreditYN = {3})", _
                                                         decYrNow, CCrow.CentreID, SCrow.ScenarioID, 0)
                            filterStrCr = String.Format("(PeriodDec = '{0}') And (CentreID = '{1}') And (ScenarioID = '{2}') And (CreditYN = {3})", _
                                                         decYrNow, CCrow.CentreID, SCrow.ScenarioID, 1)
                            returnValue = ComputeDimension(ScannerDtRow, filterStrDt, filterStrCr)
                            If returnValue <> 0 Then
                                Return False
                            End If
                        Next
                        ' After a centre's scenarios, that centre's entries with an empty
                        ' ScenarioID form one more group.
                        filterStrDt = String.Format("(PeriodDec = '{0}') And (CentreID = '{1}') And (ScenarioID = '{2}') And (CreditYN = {3})", _
                                                     decYrNow, CCrow.CentreID, "", 0)
                        filterStrCr = String.Format("(PeriodDec = '{0}') And (CentreID = '{1}') And (ScenarioID = '{2}') And (CreditYN = {3})", _
                                                     decYrNow, CCrow.CentreID, "", 1)
                        returnValue = ComputeDimension(ScannerDtRow, filterStrDt, filterStrCr)
                        If returnValue <> 0 Then
                            Return False
                        End If
                    Next
                End If
            Next

        Next

        ' Reached only when every group in every period is within tolerance.
        Return True
    End Function


    ''' <summary>
    ''' Sums Amount over the debit filter and over the credit filter; Compute returns DBNull when no
    ''' row matches, which counts as 0. A difference within p_IntegrityAccuracy returns 0; otherwise
    ''' the row gets StatusCode 8 and the difference is returned, so debits 100.00, credits 99.98
    ''' and a tolerance of 0.01 give 0.02 and code 8.
    ''' </summary>
    Private Function ComputeDimension(ByRef ScannerDtRow As MainStorageDataSet.LiveScanModelsRow, ByVal filterStrDt As String, ByVal filterStrCr As String) As Decimal
        Dim DTval As Object = Tr.dtTransactions.Compute("Sum(Amount)", filterStrDt)
        Dim DTamnt As Decimal

        If IsDBNull(DTval) Then
            DTamnt = 0
        Else
            DTamnt = CType(DTval, Decimal)
        End If


        Dim CRval As Object = Tr.dtTransactions.Compute("Sum(Amount)", filterStrCr)
        Dim CRamnt As Decimal
        If IsDBNull(CRval) Then
            CRamnt = 0
        Else
            CRamnt = CType(CRval, Decimal)
        End If

        Dim RetValue As Decimal = DTamnt - CRamnt

        If Math.Abs(RetValue) > My.Settings.p_IntegrityAccuracy Then
            ScannerDtRow.StatusCode = 8
            Return RetValue
        End If
        Return 0

    End Function
End Class

''' <summary>
''' Lists the worksheets of one workbook that contain the scanner tag text, one row per such sheet
''' in dtWbk.
''' </summary>
Public Class DiscoverSheetsClass
    Public dtWbk As DataTable
    Private tagRow As Integer
    Private tagColumn As Integer

    Sub New()
        ' Columns are added without a type, so they are String columns and the integers stored
        ' later are kept as text.
        dtWbk = New DataTable
        dtWbk.Reset()
        dtWbk.Columns.Add("Sheet")
        dtWbk.Columns.Add("TagRow")
        dtWbk.Columns.Add("TagColumn")
        dtWbk.Columns.Add("LastRow")
        dtWbk.Columns.Add("LastColumn")
        dtWbk.Columns.Add("Entries")
        dtWbk.Columns.Add("Periods")
        dtWbk.Columns.Add("Status")
    End Sub

    ''' <summary>
    ''' Returns False when the file is missing, fails to load, or has no sheet containing the tag.
    ''' Rows from an earlier call stay when the file is missing or fails to load, because the table
    ''' is cleared only after a load succeeds.
    ''' </summary>
    Function Discover(ByVal FullPath As String) As Boolean
        Dim FoundTag As Boolean = False
        Dim workingrow As DataRow
        Dim wbk As ExcelFile = New ExcelFile
        Dim foundRow As Integer
        Dim foundColumn As Integer
        If Not System.IO.File.Exists(FullPath) Then
            Return False
        End If
        Try
            Dim FInfo As New System.IO.FileInfo(FullPath)
            ' The extension comparison ignores case. Any other extension leaves the workbook
            ' empty, so no sheet is found and False is returned.
            If FInfo.Extension.ToLower = ".xls" Then
                wbk.LoadXls(FullPath)
            ElseIf FInfo.Extension.ToLower = ".xlsx" Or FInfo.Extension.ToLower = ".xlsm" Then
                wbk.LoadXlsx(FullPath, XlsxOptions.PreserveKeepOpen)
            End If
        Catch ex As Exception
            Return False
        End Try
        dtWbk.Rows.Clear()
        For Each worksheet As ExcelWorksheet In wbk.Worksheets
            ' A sheet with no used cells gives Nothing here and is skipped.
            If worksheet.GetUsedCellRange IsNot Nothing Then
                worksheet.GetUsedCellRange.FindText(My.Settings.p_OptionsScannerWbkTag, False, True, foundRow, foundColumn)
                ' The tag position found inside the used range is stored with that range's last
                ' row and column, and Entries, Periods and Status start at 0.
                If foundRow > -1 And foundColumn > -1 Then
                    workingrow = dtWbk.NewRow()
                    workingrow.Item("Sheet") = worksheet.Name
                    workingrow.Item("TagRow") = foundRow
                    workingrow.Item("TagColumn") = foundColumn
                    workingrow.Item("LastRow") = worksheet.GetUsedCellRange.LastRowIndex
                    workingrow.Item("LastColumn") = worksheet.GetUsedCellRange.LastColumnIndex
                    workingrow.Item("Entries") = 0
                    workingrow.Item("Periods") = 0
                    workingrow.Item("Status") = 0
                    dtWbk.Rows.Add(workingrow)
                    FoundTag = True
                End If
            End If
        Next
        Return FoundTag
    End Function

End Class
