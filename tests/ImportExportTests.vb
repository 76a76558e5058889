Imports System.Globalization

''' <summary>
''' Text import and export: ImportExportWizard stepped as a user steps it, its Finish button
''' handing the chosen file, separator, mapping and scale on to ImportExportEngine.
''' </summary>
Public Class ImportExportTests

    ''' <summary>
    ''' Default form instances of the program; RunWizard and the direct engine call reach the wizard
    ''' and the forms it uses through them.
    ''' </summary>
    Private Shared ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return Global.SolnoLix.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Positions in the wizard's module checklist, also the keys of Stored; Accounts To Templates
    ''' walks all five in that order.
    ''' </summary>
    Private Const Accounts As Integer = 0, Centres As Integer = 1, Scenarios As Integer = 2, Actuals As Integer = 3, Templates As Integer = 4

    ''' <summary>
    ''' Runs the wizard: action (0 import, 1 export), module, file, ';' with a header row, scale
    ''' index, then Finish. Message boxes on the way are answered with Answer and their texts
    ''' collected in Boxes. Returns the log, or Nothing when Finish left the mapping page.
    ''' </summary>
    Private Shared Function RunWizard(Action As Integer, Modul As Integer, FilePath As String, Optional Scale As Integer = 0,
                                      Optional Answer As DialogResult = DialogResult.OK, Optional Boxes As List(Of String) = Nothing,
                                      Optional Later As DialogResult = DialogResult.None) As String
        ' The default instance is used, so its text boxes are the ones ImportExportEngine reads,
        ' as the direct ImportRepTemplates call later relies on.
        Dim W As ImportExportWizard = Forms.ImportExportWizard
        W.Show()
        Application.DoEvents()
        ' Page by page: action, module (checked and selected), path and scale index, separator and
        ' header row; each Forward moves one page on.
        W.ListBox1.SelectedIndex = Action
        W.btnForward.PerformClick()
        W.CheckedListBox1.SetItemChecked(Modul, True)
        W.CheckedListBox1.SelectedIndex = Modul
        W.btnForward.PerformClick()
        W.TextBoxPath.Text = FilePath
        W.ComboBoxScale.SelectedIndex = Scale
        W.btnForward.PerformClick()
        W.TextBoxSepChr.Text = ";"
        W.CheckBoxHeaderRow.Checked = True
        W.btnForward.PerformClick()
        Dim Tmr As Timer = Nothing
        ' Message boxes are answered only while Finish runs; in the two-template case the first
        ' gets Answer and later ones Later, and all their texts are kept.
        Dim Texts As List(Of String) = AnswerMessageBoxes(Tmr, Answer, Later)
        W.btnOK.PerformClick()
        Tmr.Stop()
        If Boxes IsNot Nothing Then Boxes.AddRange(Texts)
        Dim Log As String = Nothing
        ' The log is read only when Finish reached the last tab; staying on the mapping page, as
        ' with a missing obligatory column, returns Nothing.
        If W.TabControl1.SelectedIndex = W.TabControl1.TabPages.Count - 1 Then Log = W.TextBoxLog.Text
        W.Close()
        Application.DoEvents()
        ' the engine asks after the editor and actuals forms through their default instances
        Forms.RepTemplatesEditor = Nothing
        Forms.ActualsForm = Nothing
        Return Log
    End Function

    Private Shared Function WriteFile(ParamArray Lines As String()) As String
        ' A random eight-character name in the temp folder keeps the files of different calls
        ' apart; called with no lines, it writes an empty file that serves as an export target.
        Dim FilePath As String = Path.Combine(Path.GetTempPath(), "SolnoLixIE" & Guid.NewGuid.ToString("N").Substring(0, 8) & ".txt")
        File.WriteAllLines(FilePath, Lines)
        Return FilePath
    End Function

    ''' <summary>The stored rows of a module, in the fields the text files carry, sorted.</summary>
    Private Shared Function Stored(Modul As Integer) As String()
        ' Reloads master data from the store first, so the rows reflect what an import wrote.
        ServiceMasterData.ReLoadMasterData()
        Dim DT As DataTable, Fields As String
        Select Case Modul
            Case Accounts : DT = ServiceMasterData.dtAccounts : Fields = My.Settings.ImportExportAccountsFieldNames
            Case Centres : DT = ServiceMasterData.dtCentres : Fields = My.Settings.ImportExportCentresFieldNames
            Case Scenarios : DT = ServiceMasterData.dtScenarios : Fields = My.Settings.ImportExportScenariosFieldNames
            Case Actuals
                Dim H As New HFIClass
                H.LoadHFI()
                DT = H.dtHFI : Fields = My.Settings.ImportExportActualsFieldNames
            Case Else
                Dim L As New RepTemplateLinesClass
                L.LoadRepTemplateLines()
                DT = L.dtRepTemplateLines : Fields = My.Settings.ImportExportRepTemplatesFieldNames
        End Select
        ' Each row becomes its export fields joined by |, each formatted invariantly with up to
        ' six decimals, e.g. amount 1.5 gives 1.5 and 2250 gives 2250.
        Dim Rows As IEnumerable(Of String) = DT.Rows.Cast(Of DataRow).Select(
            Function(r) String.Join("|", Fields.Split("|"c).Select(Function(f) String.Format(CultureInfo.InvariantCulture, "{0:0.######}", r(f)))))
        ' Templates also add one ID|Description|RepStyle line per template row.
        If Modul = Templates Then Rows = Rows.Concat(ServiceMasterData.dtRepTemplates.Rows.Cast(Of MainStorageDataSet.RepTemplatesRow).Select(Function(t) t.RepTemplateID & "|" & t.Description & "|" & t.RepStyle))
        ' Ordinal order keeps the comparison independent of culture.
        Return Rows.OrderBy(Function(s) s, StringComparer.Ordinal).ToArray
    End Function

    <Fact>
    Public Sub EachKindExportedAndImportedIntoANewProjectGivesTheSameRows()
        TestProject.Create("IEFrom")
        ' One source per module in checklist order, so Sources(m) belongs to module m.
        Dim Sources As String() = {
            WriteFile("Account ID;FSI;Description 1;Description 2;Account type", "4000;S1;Sales;Revenue;I", "5000;C1;Costs;;E"),
            WriteFile("Centre ID;Parent ID;Description;Manager;Business unit", "C1;;Head office;Ann;HQ", "C2;C1;Branch;Bob;"),
            WriteFile("Scenario ID;Description", "BUD;Budget", "FC1;Forecast 1"),
            WriteFile("Period;Account ID;Centre ID;Project ID;Credit;Amount", "2011.01;4000;C1;;C;1.5", "2011.02;5000;C2;P1;D;2250"),
            WriteFile("Template ID;FSI;Line ID;Description 1;Level;Line order;Line type;Subtract",
                      "PL;[Header];;Profit and loss;;-1;A;", "PL;S1;L1;Sales;1;1;;0", "PL;C1;L2;Costs;1;2;;1")}
        Dim Before As New List(Of String())
        Dim Exported(4) As String
        For m As Integer = Accounts To Templates
            Assert.Contains("All the records have been imported successfully.", RunWizard(0, m, Sources(m)))
            Before.Add(Stored(m))
            Assert.Equal(If(m = Templates, 3, 2), Before(m).Length)
            Exported(m) = WriteFile()
            ' actuals go out in thousands (the export asks to confirm the range first)
            Dim Boxes As New List(Of String)
            ' Scale index 1 (thousands) on actuals: 1.5 goes out as 0.0015 and 2250 as 2.25, as
            ' checked below.
            Assert.Contains("All the records have been exported successfully.", RunWizard(1, m, Exported(m), If(m = Actuals, 1, 0), Boxes:=Boxes))
            Assert.Equal(If(m = Actuals, {My.Resources.ImportExportEngineMsgConfirmExportRangeAll}, New String() {}), Boxes)
        Next
        ' Commas are turned into points so the check also holds where the decimal separator is a
        ' comma.
        Assert.Equal({"Period;Account ID;Centre ID;Project ID;Credit;Amount", "2011.01;4000;C1;;C;0.0015", "2011.02;5000;C2;P1;D;2.25"},
                     File.ReadAllLines(Exported(Actuals)).Select(Function(l) l.Replace(",", ".")))

        TestProject.Create("IETo")
        For m As Integer = Accounts To Templates
            ' Re-importing with the same scale multiplies back, 0.0015 x 1000 = 1.5, so every
            ' module must match the first project's rows.
            Assert.Contains("All the records have been imported successfully.", RunWizard(0, m, Exported(m), If(m = Actuals, 1, 0)))
            Assert.Equal(Before(m), Stored(m))
        Next
    End Sub

    <Fact>
    Public Sub AMissingObligatoryFieldStopsTheImport()
        TestProject.Create("IEOblig")
        ' no column for a required field: the wizard stays on the mapping page with its message
        Dim Boxes As New List(Of String)
        ' A file lacking a required column: Finish shows the obligatory-field message and stays on
        ' the mapping page, so RunWizard returns Nothing.
        Assert.Null(RunWizard(0, Accounts, WriteFile("Account ID;Description 1", "4000;Sales"), Boxes:=Boxes))
        Assert.Equal({My.Resources.ImportExportWizMsgFieldObligatory}, Boxes)
        ' an empty required value, text or number: every such line is logged, nothing is stored
        Dim Log As String = RunWizard(0, Accounts, WriteFile("Account ID;FSI;Description 1;Description 2;Account type", "4000;S1;;x;I", "4100;S1;Other;;E", ";S2;Third;;E"))
        Assert.Contains("Line: 1 Error: One of the compulsory fields is empty." & vbCrLf & "Line: 3 Error: One of the compulsory fields is empty.", Log)
        Assert.Contains("The system will not be updated with partially imported data.", Log)
        Assert.Empty(Stored(Accounts))
        ' An empty Amount is the empty compulsory number.
        Log = RunWizard(0, Actuals, WriteFile("Period;Account ID;Centre ID;Project ID;Credit;Amount", "2011.01;4000;C1;;C;"))
        Assert.Contains("Line: 1 Error: One of the compulsory fields is empty.", Log)
        Assert.Empty(Stored(Actuals))
        ' a template file that cannot be read reports failure; an export that cannot be written too
        Forms.ImportExportWizard.TextBoxPath.Text = Path.Combine(Path.GetTempPath(), "SolnoLixNoSuchFile.txt")
        Forms.ImportExportWizard.TextBoxSepChr.Text = ";"
        Assert.False(New ImportExportEngine().ImportRepTemplates())
        Boxes.Clear()
        ' Export into a folder that does not exist: the failure shows as a box, and the log lacks
        ' the integrity-complete line.
        Log = RunWizard(1, Actuals, Path.Combine(Path.GetTempPath(), "SolnoLixNoSuchFolder", "out.txt"), Boxes:=Boxes)
        Assert.Contains("Export procedure internal error!", Boxes)
        Assert.DoesNotContain(My.Resources.ImportExportEngineLogIntegrityComplete, Log)
    End Sub

    <Fact>
    Public Sub AnExistingTemplateIsReplacedOnlyWhenTheUserSaysYes()
        TestProject.Create("IETpl")
        Dim Header As String = "Template ID;FSI;Description 1;Level;Line order"
        ' Reads the lines of one template as FSI|Description 1, to see whether an import replaced
        ' them.
        Dim Lines = Function(ID As String) As String()
                        Dim L As New RepTemplateLinesClass
                        L.LoadRepTemplateLines(ID)
                        Return L.dtRepTemplateLines.Rows.Cast(Of MainStorageDataSet.RepTemplateLinesRow).Select(Function(r) r.FSI & "|" & r.Description1).ToArray
                    End Function
        RunWizard(0, Templates, WriteFile(Header, "PL;S1;Sales;1;1"))
        Dim Boxes As New List(Of String)
        ' Answering No to the already-exists question for PL aborts the import and keeps the Sales
        ' line.
        Dim Log As String = RunWizard(0, Templates, WriteFile(Header, "PL;C1;Costs;1;1"), Answer:=DialogResult.No, Boxes:=Boxes)
        Assert.Equal({String.Format(My.Resources.ImportExportWizMsgTemplateAlreadyExists, "PL")}, Boxes)
        Assert.Contains("Import operation aborted by the user.", Log)
        Assert.Equal({"S1|Sales"}, Lines("PL"))
        ' Yes replaces PL's lines with the file's Costs line.
        RunWizard(0, Templates, WriteFile(Header, "PL;C1;Costs;1;1"), Answer:=DialogResult.Yes)
        Assert.Equal({"C1|Costs"}, Lines("PL"))
        ' two templates in the file: yes to the first, no to the second keeps both as they were
        RunWizard(0, Templates, WriteFile(Header, "BS;A1;Assets;1;1"))
        Boxes.Clear()
        ' PL is asked first and answered Yes, BS second and answered No; the No aborts the whole
        ' import, so PL keeps Costs although its question got Yes.
        Log = RunWizard(0, Templates, WriteFile(Header, "PL;S1;Sales;1;1", "BS;L1;Loans;1;1"), Answer:=DialogResult.Yes, Boxes:=Boxes, Later:=DialogResult.No)
        Assert.Equal(2, Boxes.Count)
        Assert.Contains("Import operation aborted by the user.", Log)
        Assert.Equal({"C1|Costs"}, Lines("PL"))
        Assert.Equal({"A1|Assets"}, Lines("BS"))
    End Sub

    <Fact>
    Public Sub ActualsReadCreditCodesAndScaleAmounts()
        TestProject.Create("IEAct")
        ' Codes C, cr, CT, ma and 1 must read as credit; D, 0, x and empty as debit, matching the
        ' expected flags in account order A0 to A8.
        Dim Codes As String() = {"C", "cr", "CT", "ma", "1", "D", "0", "x", ""}
        Dim Lines As New List(Of String) From {"Account ID;Period;Centre ID;Credit;Amount"}
        For i As Integer = 0 To Codes.Length - 1
            ' Line i gets account Ai and amount i.5, so A0 to A2 carry 0.5, 1.5 and 2.5.
            Lines.Add(String.Format("A{0};2011.01;C1;{1};{0}.5", i, Codes(i)))
        Next
        ' columns in another order than the table's, matched by header; amounts in millions
        Assert.Contains("All the records have been imported successfully.", RunWizard(0, Actuals, WriteFile(Lines.ToArray), 2))
        Dim H As New HFIClass
        H.LoadHFI()
        ' Sorting by AccountID gives A0 to A8 in written order, since each ID has one digit.
        Dim Rows = H.dtHFI.Rows.Cast(Of MainStorageDataSet.HFIRow).OrderBy(Function(r) r.AccountID).ToList
        Assert.Equal({True, True, True, True, True, False, False, False, False}, Rows.Select(Function(r) r.CreditYN))
        ' Scale index 2 multiplies by a million: 0.5 becomes 500000, 1.5 becomes 1500000.
        Assert.Equal({500000D, 1500000D, 2500000D}, Rows.Take(3).Select(Function(r) r.Amount))
        ' The file has no Project ID column, so that field stays DBNull.
        Assert.True(Rows.All(Function(r) r.PeriodDec = 2011.01D AndAlso r.CentreID = "C1" AndAlso IsDBNull(r("ProjectID"))))
    End Sub

End Class
