Imports System.Reflection

''' <summary>Versions: a saved plan version is a copy of the live transactions in the project's library.</summary>
Public Class VersionsTests

    <Fact>
    Public Sub SavedVersionHoldsTheLiveTransactionsUntilRemoved()
        EngineTests.NewEngineProject("Versions")
        EngineTests.AddActuals(2014.01D, "4000", True, 100D, 2014.03D, "5000", False, 60D)
        ExecRqTrActuals = True
        EngineTests.RunEngine()

        ' Add, as the Versions form does it after its dialog
        Dim Form As New VersionsForm
        Dim Add As MethodInfo = GetType(VersionsForm).GetMethod("AddTransactionsToLibrary", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.True(CBool(Add.Invoke(Form, {"V1"})))

        Dim Saved As New LibraryTransactionsClass
        Dim Live As New TransactionsClass
        For Each Per As Decimal In {2014.01D, 2014.02D, 2014.03D}
            Assert.True(Saved.LoadLibTransactions("V1", Per))
            Live.LoadTransactions(Per)
            Assert.Equal(Live.dtTransactions.Rows.Count, Saved.dtLibTransactions.Rows.Count)
            For Each t As TransactionsDataSet.TransactionsRow In Live.dtTransactions.Rows
                Dim Same = Saved.dtLibTransactions.Select(String.Format("AccountID='{0}' AND ModuleID={1} AND CreditYN={2}", t.AccountID, t.ModuleID, t.CreditYN))
                Assert.Single(Same)
                Assert.Equal(t.Amount, CDec(Same(0)("Amount")))
            Next
        Next
        Saved.LoadLibTransactions("V1", 2014.01D)
        Assert.Equal(100D, CDec(Saved.dtLibTransactions(0).Amount))

        ' Remove purges the version's transactions
        Assert.True(Saved.PurgeLibTransactions("V1"))
        Saved.LoadLibTransactions("V1", 2014.01D)
        Assert.Equal(0, Saved.dtLibTransactions.Rows.Count)
        Form.Dispose()
    End Sub

End Class
