Imports GemBox.Spreadsheet

Public Class XLSyncTests

    ''' <summary>Adds accounts 4000 (income, credit side) and 5000 (expense, debit side).</summary>
    Private Shared Sub AddAccounts()
        ServiceMasterData.dtAccounts.Rows.Add("4000", "S1", "Sales", "", "I")
        ServiceMasterData.dtAccounts.Rows.Add("5000", "C1", "Costs", "", "E")
        ServiceMasterData.UpdateAccounts()
    End Sub

    ''' <summary>
    ''' Writes a sheet as the assumption-sheet wizard does: the tag at B2 and, from C2, the header
    ''' row and one row per account, then two period values per row.
    ''' </summary>
    Private Shared Sub WriteSheet(ByVal FullPath As String, ByVal Amount4000 As Double, ByVal Amount5000 As Double, Optional ByVal WithTag As Boolean = True)
        Dim Hdr() As String = My.Settings.p_OptionsScannerWbkHeadersCustom.Split(";"c)
        Dim Per1 As String = ToPerStr(CInt(My.Settings.p_PeriodYearStart), CByte(1))
        Dim Per2 As String = ToPerStr(CInt(My.Settings.p_PeriodYearStart), CByte(2))
        Dim xl As New ExcelFile
        Dim ws As ExcelWorksheet = xl.Worksheets.Add("Assumptions")
        If WithTag Then ws.Cells(1, 1).Value = My.Settings.p_OptionsScannerWbkTag
        Dim Cols() As Object = {Hdr(0), Hdr(3), Per1, Per2}
        For c As Integer = 0 To 3 : ws.Cells(1, 2 + c).Value = Cols(c) : Next
        Dim Rows()() As Object = {New Object() {"4000", "C", Amount4000, Amount4000}, New Object() {"5000", "D", Amount5000, Amount5000}}
        For r As Integer = 0 To 1
            For c As Integer = 0 To 3 : ws.Cells(2 + r, 2 + c).Value = Rows(r)(c) : Next
        Next
        xl.Save(FullPath)
    End Sub

    Private Shared Function Register(ByVal Folder As String, ByVal Wbk As String) As MainStorageDataSet.LiveScanModelsRow
        Dim r As MainStorageDataSet.LiveScanModelsRow = ServiceMasterData.dtLiveScanModels.NewLiveScanModelsRow
        r.Folder = Folder : r.Workbook = Wbk : r.Worksheet = "Assumptions" : r.InUse = True
        r.DateModified = Date.Now : r.DateScanned = New Date(1900, 1, 1) : r.PeriodsCount = 0 : r.EntriesCount = 0
        r.HeadersCount = 0 : r.Available = False : r.StatusCode = 0 : r.StatusDescription = ""
        ServiceMasterData.dtLiveScanModels.Rows.Add(r)
        ServiceMasterData.PersistChangesInLiveScanModels(True)
        Return ServiceMasterData.dtLiveScanModels.Rows.Find(New Object() {Folder, Wbk, "Assumptions"})
    End Function

    Private Shared Function Scan() As TrBwArgsClass
        Dim bw As New ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        Dim A As New TrBwArgsClass
        A.UseModuleScanner = True
        A.dtLiveScanModels = ServiceMasterData.dtLiveScanModels
        Dim TM As New TransactionsManager
        TM.ScanWorksheetRegister(bw, A, True)
        Return A
    End Function

    Private Shared Function ScannerAmounts(ByVal ModelID As Long) As Decimal()
        Dim Tr As New TransactionsClass
        Tr.LoadTransactionsByRangeAndAccount(0D, 9999.99D, "4000")
        Dim Tr2 As New TransactionsClass
        Tr2.LoadTransactionsByRangeAndAccount(0D, 9999.99D, "5000")
        Tr.dtTransactions.Merge(Tr2.dtTransactions)
        Return Tr.dtTransactions.Select(String.Format("ModuleID = {0} And ModelID = {1}", CInt(BizEnums.ModuleEnum.Scanner), ModelID), "AccountID, PeriodDec").Select(Function(r) CDec(r("Amount"))).ToArray
    End Function

    <Fact>
    Public Sub ScannedSheetGivesMatchingTransactionsAndFollowsAChangedCell()
        Dim Folder As String = TestProject.Create("XL")
        AddAccounts()
        Dim FullPath As String = Path.Combine(Folder, "plan.xlsx")
        WriteSheet(FullPath, 100, 100)
        Dim Model As MainStorageDataSet.LiveScanModelsRow = Register("...\", "plan.xlsx")
        Scan()
        Assert.Equal(0, Model.StatusCode)
        Assert.Equal({100D, 100D, 100D, 100D}, ScannerAmounts(Model.ModelAutoID))

        WriteSheet(FullPath, 250, 250)
        Scan()
        Assert.Equal({250D, 250D, 250D, 250D}, ScannerAmounts(Model.ModelAutoID))
    End Sub

    ''' <summary>Runs the message loop until the condition holds or the time is up.</summary>
    Private Shared Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 8) As Boolean
        Dim Until As Date = Date.Now.AddSeconds(Seconds)
        Do Until Condition() OrElse Date.Now > Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return Condition()
    End Function

    <Fact>
    Public Sub PreviewShowsTheCellsOfTheSelectedSheet()
        Dim Folder As String = TestProject.Create("XLPreview")
        AddAccounts()
        WriteSheet(Path.Combine(Folder, "plan.xlsx"), 120, 80)
        Register("...\", "plan.xlsx")
        Dim F As ScannerForm = My.Forms.ScannerForm
        F.Show()
        Try
            Assert.True(WaitFor(Function() F.DataGridView2.Rows.Count = 2))
            Dim Hdr() As String = My.Settings.p_OptionsScannerWbkHeadersCustom.Split(";"c)
            Dim Shown As List(Of String) = F.DataGridView2.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToList
            Assert.Equal({Hdr(0), Hdr(3), ToPerStr(CInt(My.Settings.p_PeriodYearStart), CByte(1)), ToPerStr(CInt(My.Settings.p_PeriodYearStart), CByte(2))}, Shown)
            Assert.Equal(120D, CDec(F.DataGridView2(2, 0).Value))
        Finally
            F.Close()
        End Try
    End Sub

End Class
