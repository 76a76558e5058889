''' <summary>Templates: lines edited in RepTemplatesEditor, parents recomputed by RepTemplatesEngine,
''' templates made and deleted through NewRepTemplateDialog and RemoveRepLines.</summary>
Public Class TemplatesTests

    ''' <summary>
    ''' A short path to the project's My.Forms default instances, used by the helpers below.
    ''' </summary>
    Private Shared ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return Global.SolnoLix.My.MyProject.Forms
        End Get
    End Property

    Private Shared Function OpenEditor() As RepTemplatesEditor
        ' a fresh instance, bound to the project of this test (the lines class takes the
        ' connection when the form is made)
        Forms.RepTemplatesEditor = Nothing
        ' Reading the default instance right after setting it to Nothing makes a new form.
        Dim Ed As RepTemplatesEditor = Forms.RepTemplatesEditor
        Ed.Show()
        ' DoEvents lets the form finish loading before the test drives its controls.
        Application.DoEvents()
        Return Ed
    End Function

    ''' <summary>The New template button's dialog, filled in and confirmed.</summary>
    Private Shared Sub NewTemplate(ID As String, Name As String, Copy As Boolean, Optional Anglo As Boolean = False)
        ' The default instance is shown modeless, so the test can fill it in and click OK itself.
        Dim Dlg As NewRepTemplateDialog = Forms.NewRepTemplateDialog
        Dlg.Show()
        Application.DoEvents()
        Dlg.xtbNewTemplateID.Text = ID
        Dlg.xtbRepTemplateName.Text = Name
        ' Blank stays checked unless Copy is asked for; Anglo swaps the tree style only for a
        ' blank template, because ElseIf skips it when copying.
        If Copy Then
            Dlg.CheckBoxBlank.Checked = False
            Dlg.CheckBoxCopy.Checked = True
        ElseIf Anglo Then
            Dlg.CheckBoxTree.Checked = False
            Dlg.CheckBoxAnglo.Checked = True
        End If
        Dlg.btnOK.PerformClick()
        ' DoEvents after OK lets the editor take up the new template before the test reads it.
        Application.DoEvents()
    End Sub

    ''' <summary>FSI, description, level, the LineOrder and the position (in line order) of the parent.</summary>
    Private Shared Function StoredLines(ID As String) As String()
        ' A new lines object loads the rows, so the result comes from stored project data and not
        ' from the editor.
        Dim Lines As New RepTemplateLinesClass
        Assert.True(Lines.LoadRepTemplateLines(ID))
        Dim Rows As List(Of MainStorageDataSet.RepTemplateLinesRow) = Lines.dtRepTemplateLines.Rows.Cast(Of MainStorageDataSet.RepTemplateLinesRow).OrderBy(Function(r) r.LineOrder).ToList
        ' The parent is given as an index in LineOrder order, or -1 when no row has that
        ' ParentLineID; "F10|Sales|1|1|0" is a level-1 line whose parent is the first line.
        Return Rows.Select(Function(r) String.Format("{0}|{1}|{2}|{3}|{4}", r.FSI, r.Description1, r.Level, r.LineOrder,
                                                     Rows.FindIndex(Function(p) p.LineAutoID = r.ParentLineID))).ToArray
    End Function

    <Fact>
    Public Sub SumLineOverTwoAccountLinesIsStoredWithItsParents()
        TestProject.Create("Tpl")
        Dim Ed As RepTemplatesEditor = OpenEditor()
        Try
            NewTemplate("PL", "Profit", False)
            Assert.Equal("PL", Ed.tbRepTemplateID.Text)
            ' Three empty lines: row 0 becomes the sum line, and rows 1 and 2 become account lines
            ' indented under it.
            For i As Integer = 1 To 3
                Ed.tsbtnInsertLine.PerformClick()
            Next
            Dim Grid As DataGridView = Ed.DataGridView1
            Assert.Equal(3, Grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            Grid("Description1", 0).Value = "Result"
            ' Code 2 is the function that the combo test below shows as Sum.
            Grid(Ed.LineFunctionCol.Index, 0).Value = 2S
            For Each L As Object() In {New Object() {1, "F10", "Sales"}, New Object() {2, "F20", "Costs"}}
                Grid("FSI", CInt(L(0))).Value = L(1)
                Grid("Description1", CInt(L(0))).Value = L(2)
                Grid.CurrentCell = Grid("Description1", CInt(L(0)))
                ' Right indents the line holding the current cell, taking it from level 0 to level
                ' 1.
                Ed.tsbtnRight.PerformClick()
            Next
            ' Turned off only for this close and restored in Finally, so later tests start with
            ' the default setting.
            My.Settings.p_UseStructureAccounts = False
            Ed.Close()
        Finally
            My.Settings.p_UseStructureAccounts = True
        End Try

        ' as after a restart: read back from the project file
        Assert.Equal({"|Result|0|0|-1", "F10|Sales|1|1|0", "F20|Costs|1|2|0"}, StoredLines("PL"))
        Dim Templates As New RepTemplatesClass
        Templates.Load()
        ' The template's status must be 0 once the editor has closed.
        Assert.Equal(0, CInt(CType(Templates.dtRepTemplates.Rows.Find("PL"), MainStorageDataSet.RepTemplatesRow).StatusCode))
        ' accounts are off, so closing rebuilt them from the FSI lines
        Dim Accounts As New AccountsClass
        Accounts.Load()
        ' The IDs are sorted, so only the set of accounts is compared, not the table's row order.
        Assert.Equal({"F10", "F20"}, Accounts.dtAccounts.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("AccountID"))).OrderBy(Function(x) x).ToArray)
    End Sub

    <Fact>
    Public Sub CopyTakesTheLinesAndStyleAndDeleteRemovesTheTemplate()
        TestProject.Create("TplCopy")
        Dim Ed As RepTemplatesEditor = OpenEditor()
        ' BS is made in the Anglo style, and its code "A" must carry over to the copy.
        NewTemplate("BS", "Balance", False, Anglo:=True)
        Ed.tsbtnInsertLine.PerformClick()
        Ed.tsbtnInsertLine.PerformClick()
        Ed.DataGridView1("FSI", 0).Value = "A1"
        Ed.DataGridView1("FSI", 1).Value = "A2"

        ' Made as a copy while BS is open in the editor, so AB takes BS's lines and style.
        NewTemplate("AB", "Balance copy", True)
        Assert.Equal("AB", Ed.tbRepTemplateID.Text)
        Assert.Equal("A", CType(ServiceMasterData.dtRepTemplates.Rows.Find("AB"), MainStorageDataSet.RepTemplatesRow).RepStyle)
        ' Deleting the open copy brings the editor back to BS.
        Ed.RemoveRepLines()
        Assert.Equal("BS", Ed.tbRepTemplateID.Text)
        Ed.Close()

        Assert.Null(CType(ServiceMasterData.dtRepTemplates.Rows.Find("AB"), MainStorageDataSet.RepTemplatesRow))
        Assert.Empty(StoredLines("AB"))
        ' The FSI edits to BS were saved as two level-0 lines without parents.
        Assert.Equal({"A1||0|0|-1", "A2||0|1|-1"}, StoredLines("BS"))

        ' a copy made before the delete stands on its own lines
        Ed = OpenEditor()
        ' Copied again from BS, which is shown after the delete; the copy's stored lines must
        ' match the source's exactly.
        NewTemplate("BS3", "Again", True)
        Ed.Close()
        Dim Copied As String() = StoredLines("BS3")
        Assert.Equal(StoredLines("BS"), Copied)
    End Sub

    <Fact>
    Public Sub AngloParentsFollowAndTextLinesAreNeverParents()
        TestProject.Create("TplAnglo")
        ' Style "A" puts CF under the Anglo rule, and "T" puts TR under the tree rule.
        ServiceMasterData.dtRepTemplates.Rows.Add("CF", "Cash", "A", 1, "")
        ServiceMasterData.dtRepTemplates.Rows.Add("TR", "Tree", "T", 1, "")
        ServiceMasterData.UpdateRepTemplates()
        Dim Lines As New RepTemplateLinesClass
        For Each T As String In {"CF", "TR"}
            Dim Order As Short = 0
            ' Each spec row is FSI, level and line function; the function-3 lines (Note, Text) are
            ' the text lines, which must never become a parent.
            Dim Spec As Object()() = If(T = "CF",
                {New Object() {"F1", 2, 0S}, New Object() {"F2", 2, 0S}, New Object() {"Note", 1, 3S}, New Object() {"Sub", 1, 2S}, New Object() {"Total", 0, 2S}},
                {New Object() {"Note", 0, 3S}, New Object() {"Total", 0, 2S}, New Object() {"F1", 1, 0S}, New Object() {"Text", 1, 3S}, New Object() {"F2", 2, 0S}})
            For Each L As Object() In Spec
                Dim Row As MainStorageDataSet.RepTemplateLinesRow = Lines.dtRepTemplateLines.NewRepTemplateLinesRow
                Row.RepTemplateID = T : Row.FSI = CStr(L(0)) : Row.Description1 = "" : Row.Level = CByte(L(1))
                ' LineOrder counts up from 0 within each template, because Order is reset at the
                ' start of each one.
                Row.LineFunction = CShort(L(2)) : Row.LineOrder = Order
                Lines.dtRepTemplateLines.Rows.Add(Row)
                Order += 1S
            Next
        Next
        ' All ten lines are stored before the engine reads them.
        Assert.True(Lines.UpdateRepTemplateLines())

        Dim Engine As New RepTemplatesEngine
        ' Recomputes the parent links for the stored lines of both templates.
        Engine.RecalculateLines()

        ' Anglo looks forward past the text line; Tree looks back, past the text line of the upper level
        Assert.Equal({"F1||2|0|3", "F2||2|1|3", "Note||1|2|4", "Sub||1|3|4", "Total||0|4|-1"}, StoredLines("CF"))
        ' F2 at level 2 looks back past Text to F1 at index 2; F1 and Text skip the text line Note
        ' and take Total at index 1.
        Assert.Equal({"Note||0|0|-1", "Total||0|1|-1", "F1||1|2|1", "Text||1|3|1", "F2||2|4|2"}, StoredLines("TR"))
        ' Every template row must be left with status 0 after the recalculation.
        Assert.True(ServiceMasterData.dtRepTemplates.Rows.Cast(Of MainStorageDataSet.RepTemplatesRow).All(Function(r) r.StatusCode = 0))
    End Sub

    <Fact>
    Public Sub FunctionPickedInTheComboShowsItsTextAndIsStoredAsItsCode()
        TestProject.Create("TplCombo")
        Dim Ed As RepTemplatesEditor = OpenEditor()
        Try
            NewTemplate("PL", "Profit", False)
            Ed.tsbtnInsertLine.PerformClick()
            Ed.tsbtnInsertLine.PerformClick()
            Dim Grid As DataGridView = Ed.DataGridView1
            Grid("Description1", 0).Value = "Result"
            Grid.CurrentCell = Grid(Ed.LineFunctionCol.Index, 0)
            ' The edit goes through the grid's editing control as a user's would: begin the edit,
            ' pick the item by its text, mark the cell dirty, then commit.
            Grid.BeginEdit(True)
            Dim Combo As ComboBox = CType(Grid.EditingControl, ComboBox)
            Combo.SelectedIndex = Combo.FindStringExact("Sum")
            Grid.NotifyCurrentCellDirty(True)
            Assert.True(Grid.EndEdit())
            ' The cell formats the stored code as its text.
            Assert.Equal("Sum", Grid(Ed.LineFunctionCol.Index, 0).FormattedValue)
            Grid.CurrentCell = Grid("Description1", 1)
            My.Settings.p_UseStructureAccounts = False
            Ed.Close()
        Finally
            My.Settings.p_UseStructureAccounts = True
        End Try

        Dim Lines As New RepTemplateLinesClass
        Assert.True(Lines.LoadRepTemplateLines("PL"))
        ' The choice is stored as code 2, not as the text "Sum".
        Assert.Equal(2S, Lines.dtRepTemplateLines.Rows.Cast(Of MainStorageDataSet.RepTemplateLinesRow).Single(Function(r) r.Description1 = "Result").LineFunction)
    End Sub

End Class
