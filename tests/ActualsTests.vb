''' <summary>Actuals: HFI balances become transactions of module 1 through the engine.</summary>
Public Class ActualsTests

    <Fact>
    Public Sub ActualsBecomeModuleOneTransactionsWithTheirSign()
        EngineTests.NewEngineProject("Actuals")
        ' Each group of four is period, account, credit flag and amount. The balances of 1000 (40,
        ' 70) and 2000 (500, 700) give the changes 40, 30, -70 and 500, 200, -700 expected below.
        EngineTests.AddActuals(2014.01D, "4000", True, 100D, 2014.02D, "5000", False, 60D,
                               2014.01D, "1000", False, 40D, 2014.02D, "1000", False, 70D,
                               2014.01D, "2000", True, 500D, 2014.02D, "2000", True, 700D)
        ' Raising this request flag is what makes RunEngine process the actuals; RunEngine waits
        ' until the engine has cleared it.
        ExecRqTrActuals = True
        EngineTests.RunEngine()

        ' Both lists are sorted, StoredTransactions with Sort and the expected array with OrderBy,
        ' so only which entries exist is compared, not the order they were written in.
        Dim Stored As List(Of String) = EngineTests.StoredTransactions()
        ' income and expenses as entered; balances as the change from the previous period
        ' (an asset falls back to zero after its last balance), liabilities as credits
        Assert.Equal({"1/1 4000 2014.01 Cr 100", "1/1 5000 2014.02 Dt 60",
                      "1/2 1000 2014.01 Dt 40", "1/2 1000 2014.02 Dt 30", "1/2 1000 2014.03 Dt -70",
                      "1/2 2000 2014.01 Cr 500", "1/2 2000 2014.02 Cr 200", "1/2 2000 2014.03 Cr -700"}.OrderBy(Function(x) x).ToArray,
                     Stored.ToArray)
    End Sub

    <Fact>
    Public Sub UnknownAccountsAreSkippedAndTheModuleSwitchPurges()
        EngineTests.NewEngineProject("ActualsOff")
        ' 9999 is not among the accounts NewEngineProject creates, so only the 4000 row yields a
        ' transaction.
        EngineTests.AddActuals(2014.01D, "4000", True, 100D, 2014.01D, "9999", False, 5D)
        ExecRqTrActuals = True
        EngineTests.RunEngine()
        Assert.Equal({"1/1 4000 2014.01 Cr 100"}, EngineTests.StoredTransactions())

        ' With the actuals module switched off, a new actuals request leaves no module 1
        ' transactions, removing those the first run wrote.
        My.Settings.p_UseModuleActuals = False
        ExecRqTrActuals = True
        EngineTests.RunEngine()
        Assert.Empty(EngineTests.StoredTransactions())
        ' My.Settings outlives this test, so the switch is turned back on for the tests that
        ' follow.
        My.Settings.p_UseModuleActuals = True
    End Sub

    <Fact>
    Public Sub NonNumericAmountGetsTheMessageAndANumberAfterItIsStored()
        EngineTests.NewEngineProject("ActualsGrid")
        My.Settings.p_UseStructureCostCentres = False   ' the entity total is then the editable view
        My.Forms.ActualsForm = Nothing   ' a fresh instance, whose HFI takes this project's connection
        Dim F As ActualsForm = My.Forms.ActualsForm
        F.Show()
        Dim g As DataGridView = F.DataGridView1
        ' The grid is not ready when Show returns; the loop pumps messages until it is bound,
        ' enabled and has more than one row, or until 15 seconds pass, after which the row lookup
        ' below fails.
        Dim Until As Date = Date.Now.AddSeconds(15)
        Do Until (g.DataSource IsNot Nothing AndAlso g.Enabled AndAlso g.Rows.Count > 1) OrElse Date.Now > Until
            Application.DoEvents()
        Loop
        Dim Tmr As Timer = Nothing
        ' The timer set here answers each message box as it opens, and the returned list gathers
        ' their texts; it is stopped in Finally so a failed assertion does not leave it running.
        Dim Texts As List(Of String) = AnswerMessageBoxes(Tmr)
        Try
            ' Selects the 2014M01 cell in the row of account 4000; First throws if that row is
            ' missing.
            g.CurrentCell = g("2014M01", g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ActID").Value) = "4000").Index)
            g.BeginEdit(True)
            ' A non-numeric text is refused on EndEdit and nothing reaches HFI; the next text is
            ' then typed into the same editing control without a new BeginEdit.
            g.EditingControl.Text = "abc"
            g.EndEdit()
            Assert.Empty(StoredHFI())
            g.EditingControl.Text = "123"
            g.EndEdit()
        Finally
            Tmr.Stop()
            F.Close()
        End Try
        ' Exactly one message, from the rejected abc; the accepted 123 is stored for centre
        ' [NotUsed] because cost centres are switched off.
        Assert.Equal({My.Resources.ActualsFormMsgNumValidError}, Texts)
        Assert.Equal({"2014.01 4000 [NotUsed] Cr 123"}, StoredHFI())
    End Sub

    ' ---- Import from Excel (ImportFromExcelWizard("Actuals") with ImportFromExcelEngine and ImportFromXlsActualsClass)

    ''' <summary>
    ''' Opens the wizard as Actuals > Import from Excel does and, while it runs, picks each file
    ''' (Steps: path, layout index, period or Nothing) as the user does, previews and, when Import,
    ''' imports. Returns the issues (ID@cell) after each preview and, in Headers, the preview
    ''' grid's headers after the last one.
    ''' </summary>
    Private Shared Function RunWizard(ByVal Import As Boolean, ByRef Headers As String, ByVal ParamArray Steps As Object()) As List(Of String)
        Dim Issues As New List(Of String)
        Dim Hdrs As String = ""
        AnswerDialog(Of ImportFromExcelWizard)(DialogResult.Cancel,
            Sub(w)
                ' Steps come in threes: Steps(i) is the path, Steps(i + 1) the layout index and
                ' Steps(i + 2) the period or Nothing; layout and period are set before the path
                ' and the sheet lookup.
                For i As Integer = 0 To Steps.Length - 1 Step 3
                    w.ComboBoxLayout.SelectedIndex = CInt(Steps(i + 1))
                    If Steps(i + 2) IsNot Nothing Then w.NumericUpDownMQ.Value = CDec(Steps(i + 2))
                    w.tbFilePath.Text = CStr(Steps(i))
                    w.ImportEngine.xlFilePath = CStr(Steps(i))
                    ' GetSheetNames is private, so it is invoked through reflection once the path
                    ' is in both the text box and the engine.
                    GetType(ImportFromExcelWizard).GetMethod("GetSheetNames", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, Nothing)
                    w.btnPreview.PerformClick()
                    ' One string per preview: each issue row as its ID (column 1) and cell (column
                    ' 2) joined by @, rows joined by |, e.g. NumberExpected@F3|AcctNotValid@B4; a
                    ' clean sheet gives Ready@.
                    Issues.Add(String.Join("|", From r As DataGridViewRow In w.dgvIssues.Rows Select CStr(r.Cells(1).Value) & "@" & CStr(r.Cells(2).Value)))
                    If Import Then
                        ' Import must be enabled after the preview, or the step fails here before
                        ' clicking.
                        Assert.True(w.btnImport.Enabled)
                        w.btnImport.PerformClick()
                    End If
                Next
                Hdrs = String.Join(",", From c As DataGridViewColumn In w.dgvPreview.Columns Skip 1 Select c.HeaderText)
            End Sub)
        Assert.True(New ImportFromExcelWizard().ShowDialog("Actuals"))
        Headers = Hdrs
        Return Issues
    End Function

    ''' <summary>
    ''' Loads every HFI row and formats it in the invariant culture as period with two decimals,
    ''' account, centre, Cr or Dt, and amount without trailing zeros, e.g. 2014.01 4000 CC1 Cr 100,
    ''' sorted so tests compare sets.
    ''' </summary>
    Private Shared Function StoredHFI() As String()
        Dim HFI As New HFIClass
        HFI.LoadHFI()
        Return (From r As MainStorageDataSet.HFIRow In HFI.dtHFI.Rows
                Select String.Format(Globalization.CultureInfo.InvariantCulture, "{0:0.00} {1} {2} {3} {4:0.##}", r.PeriodDec, r.AccountID, r.CentreID, If(r.CreditYN, "Cr", "Dt"), r.Amount)).OrderBy(Function(x) x).ToArray
    End Function

    ''' <summary>
    ''' The four rows each successful actuals import in these tests must leave, already in the
    ''' sorted order StoredHFI returns.
    ''' </summary>
    Private Shared ReadOnly Expected As String() = {"2014.01 4000 CC1 Cr 100", "2014.01 5000 CC1 Dt 60", "2014.02 4000 CC1 Cr 110", "2014.02 5000 CC1 Dt 65"}

    <Fact>
    Public Sub FlatSheetImportsIntoHFIFromItsHeaderRow()
        EngineTests.NewEngineProject("ImportFlat")
        Dim Xlsx As String = TestProject.Workbook("flat.xlsx",
            {"Actuals"}, {}, {"Period", "Account ID", "Centre ID", "Project ID", "Credit", "Amount"},
            {"2014M01", "4000", "CC1", Nothing, "C", 100.0}, {"2014M02", "4000", "CC1", Nothing, "C", 110.0},
            {"2014M01", "5000", "CC1", Nothing, "D", 60.0}, {"2014M02", "5000", "CC1", Nothing, "D", 65.0})
        Dim Hdrs As String = ""
        ' One file, layout 0, no period: the columns are read from the sheet's header row and the
        ' preview must report only Ready.
        Dim Issues As List(Of String) = RunWizard(True, Hdrs, Xlsx, 0, Nothing)
        Assert.Equal({"Ready@"}, Issues)
        Assert.Equal(Expected, StoredHFI())
        ' A finished import raises the actuals request, so the engine will turn the new HFI rows
        ' into transactions.
        Assert.True(ExecRqTrActuals)
    End Sub

    <Fact>
    Public Sub BadNumberAndUnknownAccountAreListedNotImported()
        EngineTests.NewEngineProject("ImportBad")
        Dim Xls As String = TestProject.Workbook("bad.xls",
            {"Period", "Account ID", "Centre ID", "Project ID", "Credit", "Amount"},
            {"2014M01", "4000", "CC1", Nothing, "C", 100.0},
            {"2014M02", "4000", "CC1", Nothing, "C", "abc"},
            {"2014M03", "9999", "CC1", Nothing, "C", 120.0})
        Dim Xls00 As String = TestProject.Workbook("bad00.xls",
            {"Period", "Account ID", "Centre ID", "Project ID", "Credit", "Amount"},
            {"2014M00", "4000", "CC1", Nothing, "C", 130.0})
        Dim Hdrs As String = ""
        ' Preview only, with the header in row 1: the text amount of 2014M02 sits in F3 (Amount is
        ' the sixth column) and account 9999 in B4.
        Dim Issues As List(Of String) = RunWizard(False, Hdrs, Xls, 0, Nothing)
        ' the text amount is read as 0 with a warning; the unknown account and a period 00 are errors that block the import
        Assert.StartsWith("NumberExpected@F3|AcctNotValid@B4", Issues(0))
        ' A month 00 is rejected at A2, the period cell of the first data row; with Import False
        ' nothing is stored either way.
        Assert.StartsWith("PeriodNotValid@A2", RunWizard(False, Hdrs, Xls00, 0, Nothing)(0))
        Assert.Empty(StoredHFI())
    End Sub

    <Fact>
    Public Sub PeriodsAndCentresAsColumnsImportTheSameValues()
        EngineTests.NewEngineProject("ImportCols")
        Dim Xls As String = TestProject.Workbook("periods.xls",
            {"Account ID", "Centre ID", "Credit", "2014M01", "2014M02"},
            {"4000", "CC1", "C", 100.0, 110.0}, {"5000", "CC1", "D", 60.0, 65.0})
        Dim Xlsx As String = TestProject.Workbook("centres.xlsx",
            {"Account ID", "Credit", "CC1"}, {"4000", "C", 110.0}, {"5000", "D", 65.0})
        Dim Hdrs As String = ""
        ' the centres sheet holds the chosen period (2) only; it overwrites the same values
        Dim Issues As List(Of String) = RunWizard(True, Hdrs, Xls, 1, Nothing, Xlsx, 2, 2D)
        Assert.Equal({"Ready@", "Ready@"}, Issues)
        Assert.Equal(Expected, StoredHFI())
        ' the preview grid shows the columns of the last sheet, not those of the first
        Assert.Equal("[A] Account ID,[B] Credit,[C] CC1", Hdrs)
    End Sub

    <Fact>
    Public Sub CustomHeaderNameEditedInTheWizardIsUsedAndKept()
        EngineTests.NewEngineProject("ImportHeaders")
        Dim Xlsx As String = TestProject.Workbook("betrag.xlsx",
            {"Period", "Account ID", "Centre ID", "Credit", "Betrag"}, {"2014M01", "4000", "CC1", "C", 100.0})
        Dim CanImport As Boolean
        AnswerDialog(Of ImportFromExcelWizard)(DialogResult.Cancel,
            Sub(w)
                w.ImportEngine.xlFilePath = Xlsx
                GetType(ImportFromExcelWizard).GetMethod("GetSheetNames", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, Nothing)
                ' the user types the sheet's header for Amount into the hosted header form
                Dim g As DataGridView = My.Forms.HeadersSetupForm.DataGridViewFields
                ' Row 5 of the header grid is Amount, the sixth field of the actuals layout, so
                ' its custom header becomes Betrag.
                g.CurrentCell = g(My.Forms.HeadersSetupForm.CustomHeadersCol.Name, 5)
                g.BeginEdit(True)
                g.EditingControl.Text = "Betrag"
                g.EndEdit()
                w.btnPreview.PerformClick()
                ' The state of the button is recorded before clicking, so the assertion below
                ' tells a disabled Import apart from an import that stored nothing.
                CanImport = w.btnImport.Enabled
                If CanImport Then w.btnImport.PerformClick()
            End Sub)
        Assert.True(New ImportFromExcelWizard().ShowDialog("Actuals"))
        Assert.True(CanImport)
        Assert.Equal({"2014.01 4000 CC1 Cr 100"}, StoredHFI())
        ' The custom headers are kept as one pipe-joined setting, with Amount's slot now holding
        ' Betrag and Project ID kept although the sheet has no such column.
        Assert.Equal("Period|Account ID|Centre ID|Project ID|Credit|Betrag", My.Settings.ImportExportActualsCustomHeaders)
    End Sub

    ' ---- Publish to Excel (PublishAnyTableToExcel)

    <Fact>
    Public Sub PublishedWorkbookHoldsTheGridAndIsOpened()
        TestProject.Create("Publish")
        ' a grid as ActualsForm builds it: named columns bound to a table through DataPropertyName
        Dim dt As New DataTable
        dt.Columns.Add("ActID", GetType(String))
        dt.Columns.Add("2014M01", GetType(Decimal))
        dt.Rows.Add("4000", 1234D)
        dt.Rows.Add("5000", 56D)
        Dim f As New Form
        Dim g As New DataGridView
        f.Controls.Add(g)
        ' Column names equal the table's column names so DataPropertyName binds them; only ActID
        ' gets a header text (Account) that differs from its name.
        For Each c As DataColumn In dt.Columns
            g.Columns.Add(c.ColumnName, If(c.ColumnName = "ActID", "Account", c.ColumnName))
            g.Columns(c.ColumnName).DataPropertyName = c.ColumnName
        Next
        ' Without the new-row line the grid holds exactly the table's two rows.
        g.AllowUserToAddRows = False
        g.DataSource = dt
        f.Show()
        ' One message pump lets the shown form bind and lay out the grid before it is published.
        Application.DoEvents()
        ' XdgOpened runs the publish and returns the path it was asked to open, which must be the
        ' written workbook.
        Dim Opened As String = XdgOpened(Sub() PublishAnyTableToExcel.PublishToExcel("Actuals", g, "Actuals-By period"))
        f.Close()

        Dim Folder As String = Path.Combine(My.Settings.AppDbFolder, My.Settings.SettingsPublishToExcelCustomSubFolder)
        ' Single fails unless exactly one Actuals file lies in this new project's publish folder.
        Dim Written As String = Directory.GetFiles(Folder, "Actuals*.*").Single
        Assert.Equal(Written, Opened)
        Dim wb As New GemBox.Spreadsheet.ExcelFile
        If Written.EndsWith(".xls") Then wb.LoadXls(Written) Else wb.LoadXlsx(Written, GemBox.Spreadsheet.XlsxOptions.PreserveMakeCopy)
        Dim ws As GemBox.Spreadsheet.ExcelWorksheet = wb.Worksheets("Actuals")
        ' GemBox cells are zero-based: the title sits at (1, 1), the headers in row 3 come from
        ' the header text (Account, not ActID), and the data start in row 4.
        Assert.Equal("Actuals-By period", CStr(ws.Cells(1, 1).Value))
        Assert.Equal({"Account", "2014M01"}, {CStr(ws.Cells(3, 1).Value), CStr(ws.Cells(3, 2).Value)})
        Assert.Equal({"4000", "5000"}, {CStr(ws.Cells(4, 1).Value), CStr(ws.Cells(5, 1).Value)})
        Assert.Equal({1234.0, 56.0}, {CDbl(ws.Cells(4, 2).Value), CDbl(ws.Cells(5, 2).Value)})
    End Sub

End Class
