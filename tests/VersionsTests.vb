Imports System.Reflection

''' <summary>Versions: a saved plan version is a copy of the live transactions in the project's library.</summary>
Public Class VersionsTests

    ''' <summary>
    ''' Builds a project with two actuals (100 on account 4000 in 2014.01 and 60 on account 5000 in
    ''' 2014.03) and runs the engine. It then saves version V1 the way the form does, checks the
    ''' saved copy period by period, and purges it.
    ''' </summary>
    <Fact>
    Public Sub SavedVersionHoldsTheLiveTransactionsUntilRemoved()
        EngineTests.NewEngineProject("Versions")
        EngineTests.AddActuals(2014.01D, "4000", True, 100D, 2014.03D, "5000", False, 60D)
        ExecRqTrActuals = True
        EngineTests.RunEngine()

        ' Add, as the Versions form does it after its dialog
        Dim Form As New VersionsForm
        ' AddTransactionsToLibrary is a private instance method, so it is reached through
        ' reflection with NonPublic and Instance; Invoke returns Object, hence the CBool before
        ' requiring True.
        Dim Add As MethodInfo = GetType(VersionsForm).GetMethod("AddTransactionsToLibrary", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.True(CBool(Add.Invoke(Form, {"V1"})))

        Dim Saved As New LibraryTransactionsClass
        Dim Live As New TransactionsClass
        ' 2014.02 has no actual of its own, so the middle period checks that the saved copy
        ' matches whatever the live table holds there, empty or not.
        For Each Per As Decimal In {2014.01D, 2014.02D, 2014.03D}
            Assert.True(Saved.LoadLibTransactions("V1", Per))
            Live.LoadTransactions(Per)
            Assert.Equal(Live.dtTransactions.Rows.Count, Saved.dtLibTransactions.Rows.Count)
            For Each t As TransactionsDataSet.TransactionsRow In Live.dtTransactions.Rows
                ' Each live row needs exactly one saved row with the same account, module and
                ' credit flag, and an equal amount; AccountID is quoted in the filter because it
                ' is text, the other two are not.
                Dim Same = Saved.dtLibTransactions.Select(String.Format("AccountID='{0}' AND ModuleID={1} AND CreditYN={2}", t.AccountID, t.ModuleID, t.CreditYN))
                Assert.Single(Same)
                Assert.Equal(t.Amount, CDec(Same(0)("Amount")))
            Next
        Next
        Saved.LoadLibTransactions("V1", 2014.01D)
        ' Spot check against the known input: the first saved row for January carries the 100
        ' entered on account 4000.
        Assert.Equal(100D, CDec(Saved.dtLibTransactions(0).Amount))

        ' Remove purges the version's transactions
        Assert.True(Saved.PurgeLibTransactions("V1"))
        Saved.LoadLibTransactions("V1", 2014.01D)
        ' Reloading after the purge must find no rows for V1 in January.
        Assert.Equal(0, Saved.dtLibTransactions.Rows.Count)
        ' The form is only created, never shown, so disposing it is all the cleanup it needs.
        Form.Dispose()
    End Sub

    <Fact>
    Public Sub SearchBoxFiltersVersionsByIdOrName()
        EngineTests.NewEngineProject("VersionsSearch")
        Dim Form As VersionsForm = My.Forms.VersionsForm
        Form.Show()
        For Each v As String() In {New String() {"Budget", "First budget"}, New String() {"Forecast", "Spring forecast"}, New String() {"Q3", "50% O'Brien"}}
            ' The answer for the Add dialog is set up before tsbtnNew is clicked, because that
            ' click is what opens the dialog; the callback fills ID and description and confirms
            ' with OK.
            AnswerDialog(Of VersionsAddPlanDialog)(DialogResult.OK, Sub(d)
                                                                        d.tbPlanID.Text = v(0)
                                                                        d.tbPlanDescr.Text = v(1)
                                                                        d.btnOK.PerformClick()
                                                                    End Sub)
            Form.tsbtnNew.PerformClick()
        Next
        ' Lists the PlanID of every real grid row, skipping the new-row placeholder, joined by
        ' commas, so both the set and the order are checked.
        Dim Shown As Func(Of String) = Function() String.Join(",", From r As DataGridViewRow In Form.DataGridView1.Rows Where Not r.IsNewRow Select CStr(r.Cells("PlanID").Value))
        Assert.Equal("Budget,Forecast,Q3", Shown())
        ' "SPRING" occurs only in the description "Spring forecast", so this proves the search
        ' covers descriptions and ignores case.
        Form.tsTextBoxFind.Text = "SPRING"      ' a name, in any case
        Assert.Equal("Forecast", Shown())
        Form.tsTextBoxFind.Text = "bud"         ' an ID
        Assert.Equal("Budget", Shown())
        ' The third plan's description holds a percent sign and an apostrophe, so the typed text
        ' must be matched literally rather than as filter syntax.
        Form.tsTextBoxFind.Text = "0% o'"       ' wildcards and quotes match as typed
        Assert.Equal("Q3", Shown())
        ' Clearing the search must bring back all three plans in their original order.
        Form.tsbtnClear.PerformClick()
        Assert.Equal("Budget,Forecast,Q3", Shown())
        Form.Close()
    End Sub

    <Fact>
    Public Sub RemovedVersionLeavesNoBlankRowWhenVersionsIsOpenedAgain()
        EngineTests.NewEngineProject("VersionsRemove")
        ' Opening and closing the form once first means the form used below is a second instance,
        ' which is the situation this test covers.
        My.Forms.VersionsForm.Show()
        My.Forms.VersionsForm.Close()
        Dim Form As VersionsForm = My.Forms.VersionsForm
        Form.Show()
        For Each v As String In {"A", "B"}
            AnswerDialog(Of VersionsAddPlanDialog)(DialogResult.OK, Sub(d)
                                                                        d.tbPlanID.Text = v
                                                                        d.tbPlanDescr.Text = v
                                                                        d.btnOK.PerformClick()
                                                                    End Sub)
            Form.tsbtnNew.PerformClick()
        Next
        Dim Tmr As Timer = Nothing
        ' Every confirmation box is answered Yes and its text recorded; Tmr comes back by
        ' reference so the Finally block can stop it.
        Dim Texts As List(Of String) = AnswerMessageBoxes(Tmr, DialogResult.Yes)
        ' Unlike the earlier Shown, this one includes the placeholder row and turns an empty cell
        ' into "", so a stray blank row next to B would read "B,".
        Dim Shown As Func(Of String) = Function() String.Join(",", From r As DataGridViewRow In Form.DataGridView1.Rows Select Convert.ToString(r.Cells("PlanID").Value))
        Try
            Form.DataGridView1.Rows(0).Selected = True
            Form.tsbtnDelete.PerformClick()
            Assert.Equal("B", Shown())
            Form.DataGridView1.Rows(0).Selected = True
            Form.tsbtnDelete.PerformClick()
            ' An empty result means no PlanID is left in the grid after both removals.
            Assert.Equal("", Shown())
            Assert.Equal({My.Resources.LibraryFormMsgRemove, My.Resources.LibraryFormMsgRemove}, Texts)
        Finally
            ' Stopping the timer in Finally keeps it from answering boxes after a failed
            ' assertion.
            Tmr.Stop()
            Form.Close()
        End Try
    End Sub

End Class
