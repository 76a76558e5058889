Imports GemBox.Spreadsheet

''' <summary>Master data: accounts, cost centres and scenarios, stored through ServiceMasterData,
''' imported from Excel and regenerated from the templates.</summary>
Public Class MasterDataTests

    ''' <summary>
    ''' Reads one column of every row as a string and sorts the values, so the assertions do not
    ''' depend on the order in which rows were stored or loaded. A DBNull in the column would make
    ''' CStr throw, and a deleted row cannot be read, so the table must hold only live rows.
    ''' </summary>
    Private Shared Function Ids(dt As DataTable, col As String) As String()
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(col))).OrderBy(Function(x) x).ToArray
    End Function

    <Fact>
    Public Sub MasterDataRoundTripThroughServiceMasterData()
        TestProject.Create("Master")
        ' The values are positional, in the accounts table's column order: ID, FSI, the two
        ' descriptions and the type, followed by two more columns. Scenario rows below take four
        ' values and centre rows seven.
        ServiceMasterData.dtAccounts.Rows.Add("4000", "F1", "Sales", "", "I", 0, "")
        ServiceMasterData.dtAccounts.Rows.Add("5000", "F2", "Costs", "", "E", 0, "")
        ServiceMasterData.dtCentres.Rows.Add("HQ", "", "Head office", "Ann", "Corp", 0, "")
        ServiceMasterData.dtScenarios.Rows.Add("BASE", "Base case", 0, "")
        ' Each table is written by its own update call. Without these three calls, the reload
        ' further down would find nothing.
        ServiceMasterData.UpdateAccounts()
        ServiceMasterData.UpdateCostCentres()
        ServiceMasterData.UpdateScenarios()

        ' The change and the delete happen after the first save. The second UpdateAccounts
        ' therefore has to store a modification and a deletion, not fresh inserts.
        ServiceMasterData.dtAccounts.FindByAccountID("4000").Description1 = "Sales EU"
        ServiceMasterData.dtAccounts.FindByAccountID("5000").Delete()
        ServiceMasterData.UpdateAccounts()

        ' what a restart does: the tables are filled again from the project file
        ServiceMasterData.ReLoadMasterData()
        ' Only 4000 comes back, which shows the delete was stored. The edited description shows
        ' the modification was stored. Centres and scenarios, which the second update left alone,
        ' still return from the first save.
        Assert.Equal({"4000"}, Ids(ServiceMasterData.dtAccounts, "AccountID"))
        Assert.Equal("Sales EU", ServiceMasterData.dtAccounts.FindByAccountID("4000").Description1)
        Assert.Equal("Ann", ServiceMasterData.dtCentres.FindByCentreID("HQ").Manager)
        Assert.Equal({"BASE"}, Ids(ServiceMasterData.dtScenarios, "ScenarioID"))
    End Sub

    ''' <summary>The wizard's steps below its dialog: file, sheet, header row, preview.</summary>
    Private Shared Function Prefetch(ModuleName As String, FilePath As String, Fields As String, Required As String, Headers As String) As ImportFromExcelEngine
        ' The wizard is built and shown so the engine has its form: Engine.frm is used later to
        ' read issues and to close it. The engine is read back from the wizard after Show.
        Dim Wizard As New ImportFromExcelWizard
        Wizard.ModuleName = ModuleName
        Wizard.ImportEngine = New ImportFromExcelEngine(Wizard)
        Wizard.Show()
        Dim Engine As ImportFromExcelEngine = Wizard.ImportEngine
        Engine.xlFilePath = FilePath
        ' The generated workbook must contain the single sheet "Data"; otherwise the sheet name
        ' set on the next line would not exist.
        Assert.Equal({"Data"}, Engine.GetSheetNames().Cast(Of String).ToArray)
        Engine.SelSheetName = "Data"
        ' The settings strings are split on the pipe character into the field names, the required
        ' flags and the default headers.
        Engine.TableFields = Fields.Split("|"c)
        Engine.TableFieldOblig = Required.Split("|"c)
        Engine.TableHeaders = Headers.Split("|"c)
        ' The header row is looked up last, once the sheet and all three lists have been set.
        Engine.HdrRow = Engine.FindHeaderRow()
        Return Engine
    End Function

    <Fact>
    Public Sub ExcelImportStoresTheFileRowsOverTheSameIds()
        TestProject.Create("ImportScen")
        My.Settings.p_UseStructureScenarios = True
        ' BASE already exists with other text. The import must therefore overwrite it rather than
        ' add a second BASE, which the check that its description becomes "Base case" confirms.
        ServiceMasterData.dtScenarios.Rows.Add("BASE", "Old text", 0, "")
        ServiceMasterData.UpdateScenarios()

        ' The first array is the header row and each later array is one data row. BASE matches the
        ' stored scenario and HIGH is new.
        Dim FilePath As String = TestProject.Workbook("import.xlsx", {"Scenario ID", "Description"}, {"BASE", "Base case"}, {"HIGH", "Upside"})
        Dim Engine As ImportFromExcelEngine = Prefetch("Scenarios", FilePath, My.Settings.ImportExportScenariosFieldNames,
                                                       My.Settings.ImportExportScenariosFieldsRequired, My.Resources.ImportExportScenariosDefHeaders)
        ' PrefetchTable reads and checks the sheet first; PersistInDB then writes the rows. Both
        ' must return True, in this order.
        Assert.True(Engine.PrefetchTable())
        Assert.True(Engine.PersistInDB())

        ' A separate ScenariosClass loads from the project's storage. The check therefore sees
        ' what was written, not the in-memory table.
        Dim Stored As New ScenariosClass
        Stored.Load()
        Assert.Equal({"BASE", "HIGH"}, Ids(Stored.dtScenarios, "ScenarioID"))
        Assert.Equal("Base case", CType(Stored.dtScenarios.Rows.Find("BASE"), MainStorageDataSet.ScenariosRow).Description)
        ' A scenario import also requests a full recalculation.
        Assert.True(ServiceGlobalVariables.ExecRqTrRecalcAll)
        ' The wizard form shown inside Prefetch is closed here.
        Engine.frm.Close()
    End Sub

    <Fact>
    Public Sub ExcelImportRefusesEmptyOrRepeatedIdsAndWrongTypes()
        TestProject.Create("ImportBad")
        ' Each data row tests one rule. Row one has a lower-case type, row two repeats 4000, row
        ' three has type Q, and row four has no ID. These give KeyNotUnique, AcctTypeNotValid and
        ' ReqValueNull.
        Dim FilePath As String = TestProject.Workbook("import.xlsx", {"Account ID", "FSI", "Description 1", "Description 2", "Account type"},
                                              {"4000", "F1", "Sales", "", "i"}, {"4000", "F1", "Again", "", "I"},
                                              {"6000", "F3", "Odd", "", "Q"}, {"", "F2", "No id", "", "E"})
        Dim Engine As ImportFromExcelEngine = Prefetch("Accounts", FilePath, My.Settings.ImportExportAccountsFieldNames,
                                                       My.Settings.ImportExportAccountsFieldsRequired, My.Resources.ImportExportAccountsDefHeaders)
        Assert.False(Engine.PrefetchTable())
        ' Each row of the issues grid is flattened into its cell texts joined with "|". A cell
        ' whose value is not a string becomes Nothing, which String.Join writes as empty text.
        Dim Issues As String() = Engine.frm.dgvIssues.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) TryCast(c.Value, String)))).ToArray
        Assert.Contains(Issues, Function(i) i.Contains("KeyNotUnique"))
        Assert.Contains(Issues, Function(i) i.Contains("ReqValueNull"))
        Assert.Contains(Issues, Function(i) i.Contains("AcctTypeNotValid"))
        ' the lower-case type of the first row is taken as its capital
        Assert.Equal("I", Engine.MasterDataHelper.Accounts.dtAccounts.FindByAccountID("4000").AccountType)

        ' After a failed prefetch, PersistInDB also fails. The empty account table shows that not
        ' even the valid first row was written.
        Assert.False(Engine.PersistInDB())
        Dim Stored As New AccountsClass
        Stored.Load()
        Assert.Empty(Stored.dtAccounts.Rows)
        Engine.frm.Close()
    End Sub

    <Fact>
    Public Sub SwitchingAccountsOffRebuildsThemFromTheTemplates()
        TestProject.Create("AcctOff")
        ' Account 9999 appears in no template line, so rebuilding from the templates must remove
        ' it.
        ServiceMasterData.dtAccounts.Rows.Add("9999", "F9", "Manual", "", "A", 0, "")
        ServiceMasterData.UpdateAccounts()
        ServiceMasterData.dtRepTemplates.Rows.Add("PL", "P&L", "T", 0, "")
        ServiceMasterData.UpdateRepTemplates()
        Dim Lines As New RepTemplateLinesClass
        Dim Order As Short = 0
        ' FSI lines and account lines give accounts; sums, text, empty FSIs and statistics do not
        For Each L As Object() In {New Object() {"F10", "Sales", 0S, "I"}, New Object() {"F20", "Costs", 1S, "E"},
                                   New Object() {"F10", "Sales again", 0S, "I"}, New Object() {"F30", "Total", 2S, "I"},
                                   New Object() {"F40", "Note", 3S, "I"}, New Object() {"", "Blank", 0S, "I"},
                                   New Object() {"F50", "Heads", 0S, "X"}}
            ' Each tuple holds the FSI, the description, the line function and the line type.
            ' Order grows by one per tuple, so the lines keep their array order.
            Dim Row As MainStorageDataSet.RepTemplateLinesRow = Lines.dtRepTemplateLines.NewRepTemplateLinesRow
            Row.RepTemplateID = "PL" : Row.FSI = CStr(L(0)) : Row.Description1 = CStr(L(1)) : Row.Description2 = ""
            Row.LineFunction = CShort(L(2)) : Row.LineType = CStr(L(3)) : Row.LineOrder = Order : Row.Level = 0
            Lines.dtRepTemplateLines.Rows.Add(Row)
            Order += 1S
        Next
        ' UpdateRepTemplateLines returns whether the lines were stored.
        Assert.True(Lines.UpdateRepTemplateLines())

        ' The module is switched on before the form opens, so unchecking its button below is a
        ' real switch-off.
        My.Settings.p_UseStructureAccounts = True
        ' Clearing the flag first proves that switching the module off is what sets it again.
        ServiceGlobalVariables.ExecRqTrRecalcAll = False
        Dim Form As New BaseStructureForm
        Try
            Form.Show()
            ' Unchecking the button turns the setting off, makes the grid read-only and requests a
            ' full recalculation.
            Form.tsbtnUseModule.Checked = False
            Assert.False(My.Settings.p_UseStructureAccounts)
            Assert.True(Form.DataGridView1.ReadOnly)
            Assert.True(ServiceGlobalVariables.ExecRqTrRecalcAll)
        Finally
            Form.Close()
            ' The setting is switched back on in Finally, so it is restored even when an assertion
            ' fails.
            My.Settings.p_UseStructureAccounts = True
        End Try

        Dim Stored As New AccountsClass
        Stored.Load()
        ' Only F10 and F20 remain, and 9999 is gone. F10 keeps "Sales", the first of its two
        ' lines, not "Sales again".
        Assert.Equal({"F10", "F20"}, Ids(Stored.dtAccounts, "AccountID"))
        Assert.Equal("Sales", Stored.dtAccounts.FindByAccountID("F10").Description1)
        Assert.Equal("E", Stored.dtAccounts.FindByAccountID("F20").AccountType)
    End Sub

    <Fact>
    Public Sub AccountTypedIntoTheNewRowIsStoredWithItsValues()
        TestProject.Create("NewAcct")
        ServiceMasterData.dtAccounts.Rows.Add("4000", "F1", "Sales", "", "I", 0, "")
        ServiceMasterData.UpdateAccounts()
        My.Settings.p_UseStructureAccounts = True
        Dim Form As New BaseStructureForm
        Try
            Form.Show()
            ' DoEvents lets the form finish loading its grid before the button is clicked.
            Application.DoEvents()
            Dim Grid As DataGridView = Form.DataGridView1
            ' New puts the caret in the ID cell of a new row; the user types the ID, a description
            ' and picks the type
            Form.tsbtnNew.PerformClick()
            ' The new row's index is kept because TypeInto moves between columns but stays on the
            ' current row.
            Dim NewRow As Integer = Grid.CurrentCell.RowIndex
            TypeInto(Grid, "AccountID", "5000")
            TypeInto(Grid, "Description1", "Costs")
            TypeInto(Grid, "AccountType", "E")
            ' The combo cell stores "E" but displays "Expense".
            Assert.Equal("Expense", Grid("AccountType", NewRow).FormattedValue)
            ' Moving the caret to another row leaves the new row, which commits it. The stored
            ' values are checked after the form closes.
            Grid.CurrentCell = Grid("AccountID", 0)
        Finally
            Form.Close()
        End Try

        Dim Stored As New AccountsClass
        Stored.Load()
        Assert.Equal({"4000", "5000"}, Ids(Stored.dtAccounts, "AccountID"))
        Assert.Equal("Costs", Stored.dtAccounts.FindByAccountID("5000").Description1)
        Assert.Equal("E", Stored.dtAccounts.FindByAccountID("5000").AccountType)
    End Sub

    ''' <summary>Types Value into the cell of the current row and commits it, as the user does.</summary>
    Private Shared Sub TypeInto(Grid As DataGridView, Column As String, Value As String)
        ' BeginEdit(True) selects the cell's content so the typed value replaces it. Combo cells
        ' are set through SelectedValue, meaning the stored code such as "E", not the displayed
        ' text. EndEdit commits the cell but leaves the caret on the same row.
        Grid.CurrentCell = Grid(Column, Grid.CurrentCell.RowIndex)
        Grid.BeginEdit(True)
        If TypeOf Grid.EditingControl Is ComboBox Then CType(Grid.EditingControl, ComboBox).SelectedValue = Value Else Grid.EditingControl.Text = Value
        Grid.EndEdit()
    End Sub

    <Fact>
    Public Sub LeavingANewAccountWithAnEmptyOrTakenIdKeepsTheCaretWithTheMessage()
        TestProject.Create("NewBad")
        ServiceMasterData.dtAccounts.Rows.Add("4000", "F1", "Sales", "", "I", 0, "")
        ServiceMasterData.UpdateAccounts()
        My.Settings.p_UseStructureAccounts = True
        Dim Form As New BaseStructureForm
        Dim Tmr As Timer = Nothing
        ' AnswerMessageBoxes sets Tmr through its argument, and Finally depends on this when it
        ' stops Tmr. Texts receives the text of each message box, as the assertions against the
        ' message resources show.
        Dim Texts As List(Of String) = AnswerMessageBoxes(Tmr)
        Try
            Form.Show()
            Application.DoEvents()
            Dim Grid As DataGridView = Form.DataGridView1
            ' a new row left untouched is dropped without a word
            Form.tsbtnNew.PerformClick()
            Grid.CurrentCell = Grid("AccountID", 0)
            ' Two rows means account 4000 plus the grid's empty new-row line. The untouched new
            ' row has left no extra row behind.
            Assert.Equal(2, Grid.Rows.Count)
            Form.tsbtnNew.PerformClick()
            Dim NewRow As Integer = Grid.CurrentCell.RowIndex
            TypeInto(Grid, "Description1", "Costs")
            TypeInto(Grid, "AccountType", "E")
            ' Leaving with an empty ID gives exactly one message. The caret returns to column 0 of
            ' the new row.
            Grid.CurrentCell = Grid("AccountID", 0)
            Assert.Equal({My.Resources.StructureFormMsgFieldObligatory}, Texts)
            Assert.Equal(New Integer() {0, NewRow}, {Grid.CurrentCell.ColumnIndex, Grid.CurrentCell.RowIndex})
            ' An ID that is already taken gives the second message, and the caret again stays on
            ' the new row.
            TypeInto(Grid, "AccountID", "4000")
            Grid.CurrentCell = Grid("AccountID", 0)
            Assert.Equal(My.Resources.StructureFormMsgAlreadyExists, Texts.Last)
            Assert.Equal(NewRow, Grid.CurrentCell.RowIndex)
            TypeInto(Grid, "AccountID", "5000")
            Grid.CurrentCell = Grid("AccountID", 0)
            ' A free ID raises no further message, so the count stays at two.
            Assert.Equal(2, Texts.Count)
            ' stored as soon as the row is left, listed once
            Dim Stored As New AccountsClass
            Stored.Load()
            Assert.Equal({"4000", "5000"}, Ids(Stored.dtAccounts, "AccountID"))
            ' Three rows means 4000, 5000 and the new-row line, so 5000 is listed once.
            Assert.Equal(3, Grid.Rows.Count)
        Finally
            Tmr.Stop()
            Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeletingTheLastCentreLeavesNoEmptyRowBehind()
        TestProject.Create("DelLast")
        ServiceMasterData.dtCentres.Rows.Add("C1", "", "Head office", "Ann", "Corp", 0, "")
        ServiceMasterData.dtCentres.Rows.Add("C2", "", "Branch", "Bob", "Corp", 0, "")
        ServiceMasterData.UpdateCostCentres()
        My.Settings.p_UseStructureCostCentres = True
        ' Master data opened and closed once before
        Dim Form As New BaseStructureForm
        ' The form is opened and closed once, and the checks below run on a second instance.
        Form.Show()
        Form.Close()
        Form = New BaseStructureForm
        ServiceGlobalVariables.ExecRqTrRecalcAll = False
        Dim Tmr As Timer = Nothing
        Dim Texts As List(Of String) = AnswerMessageBoxes(Tmr)
        Try
            Form.Show()
            ' Tab index 1 holds the cost centre grid, DataGridView2.
            Form.TabControl1.SelectedIndex = 1
            Application.DoEvents()
            ' Row 1 is C2, the last centre.
            Form.DataGridView2.CurrentCell = Form.DataGridView2(0, 1)
            Form.tsbtnDelete.PerformClick()
            ' The delete asks for confirmation exactly once, and the helper answers it.
            Assert.Equal({My.Resources.StructureFormMsgDeleteRows}, Texts)
            Assert.Equal(0, Form.DataGridView2.CurrentCell.RowIndex)
            ' Only C1 and the empty new-row line remain. Convert.ToString turns the new row's
            ' Nothing into "", so no blank data row is left.
            Assert.Equal({"C1", ""}, Form.DataGridView2.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value)))
        Finally
            Tmr.Stop()
            Form.Close()
        End Try
        Dim Stored As New CentresClass
        Stored.Load()
        Assert.Equal({"C1"}, Ids(Stored.dtCentres, "CentreID"))
        ' the deleted centre's entries go with a full recalculation
        Assert.True(ServiceGlobalVariables.ExecRqTrRecalcAll)
    End Sub

    ''' <summary>Types Value into the given cell of the current row and commits it.</summary>
    Private Shared Sub TypeInto(Grid As DataGridView, Column As Integer, Value As String)
        ' This overload addresses the column by index and always sets the editing control's text.
        ' It therefore suits text cells only.
        Grid.CurrentCell = Grid(Column, Grid.CurrentCell.RowIndex)
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Value
        Grid.EndEdit()
    End Sub

    <Fact>
    Public Sub NewInAnEmptyGridAddsTheFirstAndFurtherCentres()
        ' The project starts with no centres, so the first New works on an empty grid.
        TestProject.Create("EmptyCentres")
        Dim Form As New BaseStructureForm
        Try
            Form.Show()
            Form.TabControl1.SelectedIndex = 1
            Application.DoEvents()
            Dim Grid As DataGridView = Form.DataGridView2
            For Each Id As String In {"C1", "C2"}
                Form.tsbtnNew.PerformClick()
                TypeInto(Grid, 0, Id)
                ' Column 0 takes the ID and column 2 the description, for example "Centre C1".
                TypeInto(Grid, 2, "Centre " & Id)
            Next
            ' Moving back to row 0 leaves the last new row, which commits it.
            Grid.CurrentCell = Grid(0, 0)
        Finally
            Form.Close()
        End Try
        Dim Stored As New CentresClass
        Stored.Load()
        Assert.Equal({"C1", "C2"}, Ids(Stored.dtCentres, "CentreID"))
    End Sub

    <Fact>
    Public Sub NewAfterAnExcelImportAddsOneRowAndChangesNoOther()
        TestProject.Create("ImportThenNew")
        My.Settings.p_UseStructureAccounts = True
        Dim Form As New BaseStructureForm
        Dim Tmr As Timer = Nothing
        ' The message texts are not checked here; the boxes only need to be answered.
        AnswerMessageBoxes(Tmr)
        Try
            Form.Show()
            Application.DoEvents()
            ' The import runs while the accounts form is already open.
            Dim FilePath As String = TestProject.Workbook("accounts.xlsx", {"Account ID", "FSI", "Description 1", "Description 2", "Account type"},
                                                          {"4000", "F1", "Sales", "", "I"}, {"5000", "F2", "Costs", "", "E"})
            Dim Engine As ImportFromExcelEngine = Prefetch("Accounts", FilePath, My.Settings.ImportExportAccountsFieldNames,
                                                           My.Settings.ImportExportAccountsFieldsRequired, My.Resources.ImportExportAccountsDefHeaders)
            Assert.True(Engine.PrefetchTable())
            Assert.True(Engine.PersistInDB())
            Engine.frm.Close()
            Dim Grid As DataGridView = Form.DataGridView1
            ' Index 2 shows that the open grid picked up both imported accounts, with the new-row
            ' line after them.
            Assert.Equal(2, Grid.NewRowIndex)
            Form.tsbtnNew.PerformClick()
            ' New puts the caret on that new-row line and inserts nowhere else.
            Assert.Equal(2, Grid.CurrentCell.RowIndex)
            TypeInto(Grid, 0, "6000")
            ' The imported rows keep their IDs and order, the typed 6000 follows them, and the
            ' new-row line stays last.
            Assert.Equal({"4000", "5000", "6000", ""}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value)))
        Finally
            Tmr.Stop()
            Form.Close()
        End Try
    End Sub

End Class
