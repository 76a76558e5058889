Imports GemBox.Spreadsheet

''' <summary>
''' The free mode of the spreadsheet library as the program meets it: 150 rows a sheet.
''' </summary>
Public Class ExcelTests

    Private Shared Function BigTable() As DataTable
        Dim dt As New DataTable("Big")
        dt.Columns.Add("Name", GetType(String))
        dt.Columns.Add("Amount", GetType(Decimal))
        For i As Integer = 1 To 200 : dt.Rows.Add("Row " & i, CDec(i)) : Next
        Return dt
    End Function

    <Fact>
    Public Sub FreeLimitCutsASheetAt150RowsAndTellsTheUser()
        Dim Folder As String = TestProject.Create("XLFree")

        ' Publish to Excel of a table: the book's LimitReached handler tells the user, no warning sheet
        Dim Tmr As Timer = Nothing
        Dim Texts As List(Of String) = AnswerMessageBoxes(Tmr)
        PublishAnyTableToExcel.PublishToExcel("Big", BigTable())
        Dim Published As String = Directory.GetFiles(Folder, "Big*.xlsx", SearchOption.AllDirectories).Single
        Tmr.Stop()
        Assert.Equal({My.Resources.CreateInExcelMsgExportLimit}, Texts)
        Dim Book As ExcelFile = ExcelFile.Load(Published, LoadOptions.XlsxDefault)
        Assert.Equal({"Big"}, Book.Worksheets.Select(Function(w) w.Name))
        ' header row plus the first 149 data rows
        Assert.Equal(149, Book.Worksheets("Big").GetUsedCellRange.LastRowIndex)
        Assert.Equal("Row 149", CStr(Book.Worksheets("Big").Cells(149, 0).Value))

        ' the assumption-sheet writer (no book handlers): SpreadsheetInfo.FreeLimitReached is
        ' answered with ContinueAsTrial, so the book is still saved, cut at the limit
        Dim Grid As New DataGridView With {.AllowUserToAddRows = False}
        Dim Frm As New Form
        Frm.Controls.Add(Grid)
        Frm.Show()
        Grid.DataSource = BigTable()
        Texts = AnswerMessageBoxes(Tmr)
        Dim NewBook As New ExcelFile
        PublishToExcelClass.AnyDgvToExcel(Grid, NewBook.Worksheets.Add("Plan"), New PublishToExcelClass.Options With {.ShowToolTips = False})
        Dim Saved As String = Path.Combine(Folder, "plan.xlsx")
        NewBook.Save(Saved)
        Frm.Close()
        Tmr.Stop()
        ' (the handler is added again on every call, so an earlier writer in the same run adds messages)
        Assert.Equal({My.Resources.CreateInExcelMsgExportLimit}, Texts.Distinct)
        Dim Back As ExcelWorksheet = ExcelFile.Load(Saved, LoadOptions.XlsxDefault).Worksheets("Plan")
        ' the table starts at B2 (row 1): header plus 149 data rows
        Assert.Equal(150, Back.GetUsedCellRange.LastRowIndex)
        Assert.Equal("Row 149", CStr(Back.Cells(150, 1).Value))
    End Sub

End Class
