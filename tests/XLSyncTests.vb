Imports GemBox.Spreadsheet

''' <summary>
''' Each test makes its own project folder, adds accounts, writes small workbooks, registers them in
''' dtLiveScanModels and scans them. Several tests empty that table at the end because it belongs to
''' ServiceMasterData rather than to the test.
''' </summary>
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
        ' Header names come from a ';'-separated setting, but only entries 0 and 3 are written.
        ' The header row therefore holds the first and fourth configured headers, then the labels
        ' for periods 1 and 2 of the start year.
        Dim Hdr() As String = My.Settings.p_OptionsScannerWbkHeadersCustom.Split(";"c)
        Dim Per1 As String = ToPerStr(CInt(My.Settings.p_PeriodYearStart), CByte(1))
        Dim Per2 As String = ToPerStr(CInt(My.Settings.p_PeriodYearStart), CByte(2))
        Dim xl As New ExcelFile
        Dim ws As ExcelWorksheet = xl.Worksheets.Add("Assumptions")
        ' GemBox cells are zero-based, so (1,1) is B2, and the header row begins at (1,2), which
        ' is C2; with WithTag False the sheet is identical apart from the missing tag.
        If WithTag Then ws.Cells(1, 1).Value = My.Settings.p_OptionsScannerWbkTag
        Dim Cols() As Object = {Hdr(0), Hdr(3), Per1, Per2}
        For c As Integer = 0 To 3 : ws.Cells(1, 2 + c).Value = Cols(c) : Next
        ' Each account row repeats its amount in both period columns, so one sheet yields four
        ' entries; WriteSheet(path, 100, 90) writes 4000 C 100 100 and 5000 D 90 90.
        Dim Rows()() As Object = {New Object() {"4000", "C", Amount4000, Amount4000}, New Object() {"5000", "D", Amount5000, Amount5000}}
        For r As Integer = 0 To 1
            For c As Integer = 0 To 3 : ws.Cells(2 + r, 2 + c).Value = Rows(r)(c) : Next
        Next
        xl.Save(FullPath)
    End Sub

    ''' <summary>
    ''' Fills every column of a new registration with starting values (unscanned, zero counts, not
    ''' available) and persists it. It then looks the row up again by its three-part key; callers
    ''' read ModelAutoID and StatusCode from the returned row.
    ''' </summary>
    Private Shared Function Register(ByVal Folder As String, ByVal Wbk As String) As MainStorageDataSet.LiveScanModelsRow
        Dim r As MainStorageDataSet.LiveScanModelsRow = ServiceMasterData.dtLiveScanModels.NewLiveScanModelsRow
        r.Folder = Folder : r.Workbook = Wbk : r.Worksheet = "Assumptions" : r.InUse = True
        r.DateModified = Date.Now : r.DateScanned = New Date(1900, 1, 1) : r.PeriodsCount = 0 : r.EntriesCount = 0
        r.HeadersCount = 0 : r.Available = False : r.StatusCode = 0 : r.StatusDescription = ""
        ServiceMasterData.dtLiveScanModels.Rows.Add(r)
        ServiceMasterData.PersistChangesInLiveScanModels(True)
        Return ServiceMasterData.dtLiveScanModels.Rows.Find(New Object() {Folder, Wbk, "Assumptions"})
    End Function

    ''' <summary>
    ''' Runs the register scan directly on the calling thread; the BackgroundWorker is only handed
    ''' over for progress and cancellation and is never started.
    ''' </summary>
    Private Shared Function Scan() As TrBwArgsClass
        Dim bw As New ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        Dim A As New TrBwArgsClass
        A.UseModuleScanner = True
        A.dtLiveScanModels = ServiceMasterData.dtLiveScanModels
        Dim TM As New TransactionsManager
        TM.ScanWorksheetRegister(bw, A, True)
        Return A
    End Function

    ''' <summary>
    ''' Loads both accounts over the period range 0 to 9999.99 and merges them. It keeps only
    ''' scanner rows of the given model and returns their amounts sorted by account, then period, so
    ''' a 100/90 sheet gives {100, 100, 90, 90}.
    ''' </summary>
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
        ' Four amounts, two accounts times two periods, each equal to the 100 written for both
        ' accounts.
        Assert.Equal({100D, 100D, 100D, 100D}, ScannerAmounts(Model.ModelAutoID))

        ' Rescanning the rewritten file must replace the entries rather than add to them: still
        ' four, now all 250.
        WriteSheet(FullPath, 250, 250)
        Scan()
        Assert.Equal({250D, 250D, 250D, 250D}, ScannerAmounts(Model.ModelAutoID))
    End Sub

    ''' <summary>Runs the message loop until the condition holds or the time is up.</summary>
    Private Shared Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 8) As Boolean
        ' DoEvents lets the form handle pending messages while the test waits, polling every 20
        ' ms; the condition is evaluated once more after the loop so the result reflects the final
        ' state.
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
        WriteSheet(Path.Combine(Folder, "second.xlsx"), 50, 30)
        Register("...\", "plan.xlsx") : Register("...\", "second.xlsx")
        Dim F As ScannerForm = My.Forms.ScannerForm
        F.Show()
        Try
            Assert.True(WaitFor(Function() F.DataGridView2.Rows.Count = 2))
            Dim Hdr() As String = My.Settings.p_OptionsScannerWbkHeadersCustom.Split(";"c)
            Dim Shown As List(Of String) = F.DataGridView2.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToList
            Assert.Equal({Hdr(0), Hdr(3), ToPerStr(CInt(My.Settings.p_PeriodYearStart), CByte(1)), ToPerStr(CInt(My.Settings.p_PeriodYearStart), CByte(2))}, Shown)
            ' the first period column follows the header columns
            Dim Col As Integer = My.Settings.OptionsScannerWbkHeaderIDs.Split(";"c).Length
            Assert.Equal(120D, CDec(F.DataGridView2(Col, 0).Value))
            ' another sheet selected: its own rows, numbered in the row header
            F.DataGridView1.ClearSelection() : F.DataGridView1.Rows(1).Selected = True
            Assert.True(WaitFor(Function() F.DataGridView2.Rows.Count = 2 AndAlso CDec(F.DataGridView2(Col, 0).Value) = 50D))
            Assert.Equal("2", CStr(F.DataGridView2.Rows(1).HeaderCell.Value))
        Finally
            F.Close()
        End Try
    End Sub

    Private Shared Function Model(ByVal Wbk As String) As MainStorageDataSet.LiveScanModelsRow
        Return CType(ServiceMasterData.dtLiveScanModels.Rows.Find(New Object() {"...\", Wbk, "Assumptions"}), MainStorageDataSet.LiveScanModelsRow)
    End Function

    Private Shared Function MainForm() As MainWindow
        Return Global.SolnoLix.My.MyProject.Forms.MainWindow
    End Function

    <Fact>
    Public Sub BrokenSheetsShowTheirStatusCodeAndAnIntegrityEntry()
        Dim Folder As String = TestProject.Create("XLStatus")
        AddAccounts()
        WriteSheet(Path.Combine(Folder, "gone.xlsx"), 100, 100)
        WriteSheet(Path.Combine(Folder, "notag.xlsx"), 100, 100, False)
        WriteSheet(Path.Combine(Folder, "unbalanced.xlsx"), 100, 90)
        For Each Wbk As String In {"gone.xlsx", "notag.xlsx", "unbalanced.xlsx"} : Register("...\", Wbk) : Next
        Dim Gone As MainStorageDataSet.LiveScanModelsRow = Model("gone.xlsx"), NoTag As MainStorageDataSet.LiveScanModelsRow = Model("notag.xlsx"), Unbalanced As MainStorageDataSet.LiveScanModelsRow = Model("unbalanced.xlsx")
        ' the list has seen the file before it goes
        Gone.Available = True
        File.Delete(Path.Combine(Folder, "gone.xlsx"))
        Scan()
        ' The expected codes pair 1 with the deleted file, 3 with the untagged sheet and 8 with
        ' the sheet whose amounts are 100 and 90.
        Assert.Equal({1, 3, 8}, {CInt(Gone.StatusCode), CInt(NoTag.StatusCode), CInt(Unbalanced.StatusCode)})
        ' an unbalanced sheet still gives its entries
        Assert.Equal(4, ScannerAmounts(Unbalanced.ModelAutoID).Length)

        ' A fresh IntegrityControl starts the grid empty, so after the check it holds exactly one
        ' line per broken sheet, in registration order.
        MainForm.IntegrityCtrl = New IntegrityControl
        Dim Engine As New IntegrityEngine
        Engine.TestXlSyncModule()
        Dim Grid As DataGridView = MainForm.IntegrityCtrl.dgvIntegrity
        Dim Lines As List(Of String) = Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(MainForm.IntegrityCtrl.DescriptionCol.Name).Value)).ToList
        Assert.Equal(3, Lines.Count)
        Assert.Contains("gone.xlsx", Lines(0))
        Assert.Contains("notag.xlsx", Lines(1))
        Assert.Contains("unbalanced.xlsx", Lines(2))
        ' Empties the in-memory registration table so the next test starts with no sheets.
        ServiceMasterData.dtLiveScanModels.Rows.Clear()
    End Sub

    <Fact>
    Public Sub FreeEditionRegistersAtMostEightSheets()
        Dim Folder As String = TestProject.Create("XLCap")
        Assert.True(LicEvaluator.LicEvaluated())   ' the start's licence check: FREE edition
        ' Writes nine tagged workbooks, one more than the eight the start is expected to register.
        For i As Integer = 1 To 9 : WriteSheet(Path.Combine(Folder, "plan" & i & ".xlsx"), i, i) : Next
        ' start: every tagged workbook of the project folder is registered, up to the cap
        AppFrame.AppStart()
        Assert.Equal(8, ServiceMasterData.dtLiveScanModels.Rows.Count)
        Assert.True(ServiceMasterData.dtLiveScanModels.Rows.Cast(Of MainStorageDataSet.LiveScanModelsRow).All(Function(r) r.Folder = "...\"))

        ' a ninth sheet is refused with the limit message
        Dim F As ScannerForm = My.Forms.ScannerForm
        F.Show()
        Dim Tmr As Timer = Nothing
        ' The two buttons pressed below should each be refused, which means exactly two recorded
        ' texts, both the limit message.
        Dim Texts As List(Of String) = AnswerMessageBoxes(Tmr)
        Try
            F.tsbtnAddSheets.PerformClick()
            F.tsbtnNewSheet.PerformClick()
        Finally
            Tmr.Stop()
            F.Close()
        End Try
        Assert.Equal({My.Resources.XlSyncFreeLimitReached, My.Resources.XlSyncFreeLimitReached}, Texts)
        ServiceMasterData.dtLiveScanModels.Rows.Clear()
    End Sub

    <Fact>
    Public Sub RemovingASheetOrTurningTheModuleOffDropsItsTransactions()
        Dim Folder As String = TestProject.Create("XLRemove")
        AddAccounts()
        WriteSheet(Path.Combine(Folder, "a.xlsx"), 100, 100)
        WriteSheet(Path.Combine(Folder, "b.xlsx"), 50, 50)
        Register("...\", "a.xlsx") : Register("...\", "b.xlsx")
        ' The IDs are taken before removal because the registration rows leave the table, while
        ' ScannerAmounts still needs them.
        Dim IdA As Long = Model("a.xlsx").ModelAutoID, IdB As Long = Model("b.xlsx").ModelAutoID
        Scan()
        MainForm.IntegrityCtrl = New IntegrityControl
        MainForm.IntegrityEng = New IntegrityEngine

        Dim F As ScannerForm = My.Forms.ScannerForm
        F.Show()
        Try
            ' Remove sheet: the selected registration and its transactions go, a rescan is asked
            F.DataGridView1.Rows(0).Selected = True
            ' The flag is reset first so that, after the click, the assertion proves the click
            ' itself raised it.
            ExecRqTrScanAll = False
            F.tsbtnRemoveSheet.PerformClick()
            Assert.True(ExecRqTrScanAll)
            ' Row 0 is a.xlsx, registered first, so only b.xlsx may remain.
            Assert.Equal({"b.xlsx"}, ServiceMasterData.dtLiveScanModels.Rows.Cast(Of MainStorageDataSet.LiveScanModelsRow).Select(Function(r) r.Workbook))
            Assert.Empty(ScannerAmounts(IdA))
            Assert.Equal(4, ScannerAmounts(IdB).Length)

            ' Module off: every XLSync transaction goes and the setting follows the button
            ExecRqTrScanAll = False
            ' Unchecking the button in code, without a click, must still turn the setting off,
            ' request a rescan and drop b.xlsx's remaining entries.
            F.tsbtnUseModule.Checked = False
            Assert.False(My.Settings.p_UseModuleScanner)
            Assert.True(ExecRqTrScanAll)
            Assert.Empty(ScannerAmounts(IdB))
        Finally
            F.Close()
        End Try
        ServiceMasterData.dtLiveScanModels.Rows.Clear()
    End Sub

End Class
