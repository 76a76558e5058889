''' <summary>Actuals: HFI balances become transactions of module 1 through the engine.</summary>
Public Class ActualsTests

    <Fact>
    Public Sub ActualsBecomeModuleOneTransactionsWithTheirSign()
        EngineTests.NewEngineProject("Actuals")
        EngineTests.AddActuals(2014.01D, "4000", True, 100D, 2014.02D, "5000", False, 60D,
                               2014.01D, "1000", False, 40D, 2014.02D, "1000", False, 70D,
                               2014.01D, "2000", True, 500D, 2014.02D, "2000", True, 700D)
        ExecRqTrActuals = True
        EngineTests.RunEngine()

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
        EngineTests.AddActuals(2014.01D, "4000", True, 100D, 2014.01D, "9999", False, 5D)
        ExecRqTrActuals = True
        EngineTests.RunEngine()
        Assert.Equal({"1/1 4000 2014.01 Cr 100"}, EngineTests.StoredTransactions())

        My.Settings.p_UseModuleActuals = False
        ExecRqTrActuals = True
        EngineTests.RunEngine()
        Assert.Empty(EngineTests.StoredTransactions())
        My.Settings.p_UseModuleActuals = True
    End Sub

End Class
