''' <summary>
''' Checks resource-backed texts and settings. For every import/export kind, the pipe-separated
''' field-name list and its custom-header list must hold the same number of entries, and so must the
''' scanner's semicolon-separated header IDs and custom headers. Setting the terms dialog's language
''' combo to index 1 must switch its title, body and checkbox to Polish.
''' </summary>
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
                ' Only the counts are compared: "A|B|C" against "X|Y|Z" passes, while a header
                ' list one entry short fails; the entries themselves are not checked.
                Assert.Equal(Pair(0).Split("|"c).Length, Pair(1).Split("|"c).Length)
            Next
            Assert.Equal(.OptionsScannerWbkHeaderIDs.Split(";"c).Length, .p_OptionsScannerWbkHeadersCustom.Split(";"c).Length)
        End With
    End Sub

    <Fact>
    Public Sub PolskiInTheTermsDialogShowsPolishTermsAndTexts()
        Dim Terms As New TermsForm
        Try
            Terms.ComboBoxLang.SelectedIndex = 1
            Assert.StartsWith("Warunki licencji SolnoLix", Terms.RichTextBox1.Text)
            Assert.Contains("zainstalować", Terms.RichTextBox1.Text)
            Assert.Equal("Przeczytałem i akceptuję warunki licencji", Terms.CheckBoxAccept.Text)
        Finally
            ' Clears the resource culture that the combo change may have set, so later tests read
            ' the default texts again.
            My.Resources.Culture = Nothing
            Terms.Dispose()
        End Try
    End Sub

End Class
