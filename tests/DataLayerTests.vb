''' <summary>
''' Creates a project, which must leave its .bcd and .bcl files, then saves HFI rows for 2014.01,
''' 2014.02, 2014.12 and 2015.01 and reloads the range 2014.02 to 2014.12, which must return exactly
''' its two bound periods.
''' </summary>
Public Class DataLayerTests

    <Fact>
    Public Sub NewProjectStoresRowsThroughTheAdapters()
        Dim Folder As String = TestProject.Create("Data")
        Assert.True(File.Exists(Path.Combine(Folder, "Data.bcd")))
        Assert.True(File.Exists(Path.Combine(Folder, "Data.bcl")))

        Dim HFI As New HFIClass
        For Each Per As Decimal In {2014.01D, 2014.02D, 2014.12D, 2015.01D}
            Dim Row As MainStorageDataSet.HFIRow = HFI.dtHFI.NewHFIRow
            Row.PeriodDec = Per : Row.AccountID = "A100" : Row.CentreID = "" : Row.CreditYN = False : Row.Amount = Per
            HFI.dtHFI.Rows.Add(Row)
        Next
        Assert.True(HFI.UpdateHFI())

        Dim Reread As New HFIClass
        Assert.True(Reread.LoadHFI(2014.02D, 2014.12D))
        Assert.Equal({2014.02D, 2014.12D}, Reread.dtHFI.Select("", "PeriodDec").Select(Function(r) CDec(r("PeriodDec"))).ToArray)
    End Sub

End Class
