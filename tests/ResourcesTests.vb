Public Class ResourcesTests

    <Fact>
    Public Sub DefaultHeadersMatchTheFieldsTheImportPairsThemWith()
        TestProject.Create("Headers")
        With My.Settings
            For Each Pair As String() In {
                    New String() {.ImportExportAccountsFieldNames, .ImportExportAccountsCustomHeaders},
                    New String() {.ImportExportCentresFieldNames, .ImportExportCentresCustomHeaders},
                    New String() {.ImportExportScenariosFieldNames, .ImportExportScenariosCustomHeaders},
                    New String() {.ImportExportActualsFieldNames, .ImportExportActualsCustomHeaders},
                    New String() {.ImportExportActualsPeriodsAsColsFieldNames, .ImportExportActualsPeriodsAsColsCustomHeaders},
                    New String() {.ImportExportActualsCentresAsColsFieldNames, .ImportExportActualsCentresAsColsCustomHeaders},
                    New String() {.ImportExportRepTemplatesFieldNames, .ImportExportRepTemplatesCustomHeaders}}
                Assert.Equal(Pair(0).Split("|"c).Length, Pair(1).Split("|"c).Length)
            Next
            Assert.Equal(.OptionsScannerWbkHeaderIDs.Split(";"c).Length, .p_OptionsScannerWbkHeadersCustom.Split(";"c).Length)
        End With
    End Sub

End Class
