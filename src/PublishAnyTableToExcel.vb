' Writes either a DataTable or the visible contents of a DataGridView to a new Excel workbook,
' then saves and opens it. Each PublishToExcel overload stores its source in shared module fields,
' sets the other source to Nothing, and calls CreateExcelFile. CreateExcelFile gets the path and
' extension from PublishLocation, lets CreateExcelReport fill one worksheet, and saves in .xls or
' .xlsx form. The workbook's event handlers can raise WbkInternalErrorYN, which stops the filling
' and skips the save. Because all state lives in module fields, one export must finish before the
' next one starts.
Imports GemBox.Spreadsheet

Module PublishAnyTableToExcel
    Private RepName As String
    Private FilePath As String
    Private Ext As String
    Private InXlsFormat As Boolean
    Private RepTitle As String
    Private dtSource As DataTable
    Private dgvSource As DataGridView
    Private WbkInternalErrorYN As Boolean = False

    Public Sub PublishToExcel(ByVal ReportName As String, ByVal DataTable As DataTable, Optional Title As String = "")
        If DataTable Is Nothing Then Exit Sub
        dtSource = DataTable
        dgvSource = Nothing
        RepName = ReportName
        RepTitle = Title
        CreateExcelFile()
    End Sub

    Public Sub PublishToExcel(ByVal ReportName As String, ByVal DataGridView As DataGridView, Optional Title As String = "")
        If DataGridView Is Nothing Then Exit Sub
        dtSource = Nothing
        dgvSource = DataGridView
        RepName = ReportName
        RepTitle = Title
        CreateExcelFile()
    End Sub

    Private Sub CreateExcelFile()
        Dim ef As New ExcelFile
        FilePath = PublishLocation.PublishUnderFileName(RepName, Ext)
        ' An empty path means the dialog was cancelled or no usable name was found, so nothing is
        ' written.
        If FilePath = "" Then Exit Sub
        ' The extension may arrive with a leading dot (from the dialog) or without one (from
        ' settings), so the dot is stripped before comparing.
        If Ext.TrimStart(".") = "xls" Then InXlsFormat = True Else InXlsFormat = False
        CreateExcelReport(ef)
        If WbkInternalErrorYN Then Exit Sub
        Try
            If InXlsFormat Then ef.SaveXls(FilePath) Else ef.SaveXlsx(FilePath)
            Threading.Thread.Sleep(200)
        Catch ex As Exception
            MsgBox(My.Resources.CreateInExcelMsgFileSaveProblem, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End Try
        OpenExcelProcess(FilePath)
    End Sub

    Private Sub CreateExcelReport(ByVal Wbk As ExcelFile)
        Dim TitleRow As Integer
        Dim HeaderRow As Integer
        Dim RowsCount As Integer
        Dim ColsCount As Integer
        Dim ColName As String
        Dim ColType As System.Type
        ' Excel limits worksheet names to 31 characters.
        Dim wsheet As ExcelWorksheet = Wbk.Worksheets.Add(Left(RepName, 31))
        AddHandler Wbk.LimitNear, AddressOf WbkLimitNear
        AddHandler Wbk.LimitReached, AddressOf WbkLimitReached
        AddHandler Wbk.IoWarning, AddressOf WbkInternalError
        WbkInternalErrorYN = False
        With wsheet
            .ViewOptions.ShowGridLines = False
        End With
        Dim a As ExcelCell
        ' TitleRow serves as the starting column (0 or 1) and HeaderRow as the header row (0 or
        ' 3), so a title lands at row 1, column 1 and the data is shifted one column right.
        If RepTitle = "" Then
            TitleRow = 0
            HeaderRow = 0
        Else
            TitleRow = 1
            HeaderRow = 3
            a = wsheet.Cells(HeaderRow - 2, TitleRow)
            a.Value = RepTitle
            ' The library measures font size in twentieths of a point, so 240 is 12 point.
            a.Style.Font.Size = 240
            a.Style.Font.Weight = ExcelFont.BoldWeight
        End If
        If dgvSource Is Nothing Then
            If Not dtSource Is Nothing Then wsheet.InsertDataTable(dtSource, HeaderRow, TitleRow, True)
        Else
            RowsCount = dgvSource.Rows.Count
            If RowsCount = 0 Then Exit Sub
            ' Starting at -1 places the first visible, bound column exactly at offset TitleRow.
            ColsCount = -1
            For Each c As DataGridViewColumn In dgvSource.Columns
                If c.Visible And c.DataPropertyName <> "" Then
                    ColsCount += 1
                    ' The .xls format has only 256 columns, so index 256 falls outside the sheet.
                    If InXlsFormat And TitleRow + ColsCount = 256 Then Exit For
                    wsheet.Columns(TitleRow + ColsCount).Width = 32 * c.Width
                    a = wsheet.Cells(HeaderRow, TitleRow + ColsCount)
                    a.Value = c.HeaderText
                    If c.HeaderCell.ToolTipText <> "" Then a.Comment.Text = c.HeaderCell.ToolTipText
                    ColName = c.DataPropertyName
                    ColType = If(c.ValueType, If(dgvSource(c.Name, 0).Value, "").GetType) ' Mono leaves bound columns untyped
                    If ColType.Name = "Decimal" Then a.Style.HorizontalAlignment = HorizontalAlignmentStyle.Right
                    a.Style.FillPattern.SetSolid(dgvSource.ColumnHeadersDefaultCellStyle.BackColor)
                    a.Style.Font.Weight = ExcelFont.BoldWeight
                    a.Style.Font.Color = dgvSource.ColumnHeadersDefaultCellStyle.ForeColor
                    a.SetBorders(MultipleBorders.Left + MultipleBorders.Top + MultipleBorders.Right + MultipleBorders.Bottom, Color.LightGray, LineStyle.Thin)
                    ' rx counts only visible rows, so hidden rows leave no gaps: with row 1
                    ' hidden, rows 0 and 2 land at HeaderRow+1 and HeaderRow+2.
                    Dim rx As Integer = 0
                    For r As Integer = 0 To RowsCount - 1
                        If dgvSource.Rows(r).Visible Then
                            rx += 1
                            a = wsheet.Cells(HeaderRow + rx, TitleRow + ColsCount)
                            If ColType.Name = "Decimal" Then a.Style.NumberFormat = "#,##0"
                            a.Value = dgvSource(c.Name, r).Value
                            a.Style.FillPattern.SetSolid(dgvSource(c.Name, r).InheritedStyle.BackColor)
                            a.SetBorders(MultipleBorders.Left + MultipleBorders.Top + MultipleBorders.Right + MultipleBorders.Bottom, Color.LightGray, LineStyle.Thin)
                            ' The check runs after each cell, so filling stops at the first
                            ' internal error, and CreateExcelFile then skips saving.
                            If WbkInternalErrorYN Then Exit Sub
                        End If
                    Next
                End If
            Next
        End If
    End Sub

    Private Sub WbkLimitNear(ByVal sender As Object, ByVal e As GemBox.Spreadsheet.LimitEventArgs)
        e.WriteWarningWorksheet = False
    End Sub

    Private Sub WbkLimitReached(ByVal sender As Object, ByVal e As GemBox.Spreadsheet.LimitEventArgs)
        e.WriteWarningWorksheet = False
        MsgBox(My.Resources.CreateInExcelMsgExportLimit, MsgBoxStyle.Information, My.Application.Info.Title)
    End Sub

    Private Sub WbkInternalError(ByVal sender As Object, ByVal e As GemBox.Spreadsheet.IoWarningEventArgs)
        ' Only the first warning of an export is shown.
        If Not WbkInternalErrorYN Then
            MsgBox(e.WarningMsg, MsgBoxStyle.Information, My.Application.Info.Title)
            WbkInternalErrorYN = True
        End If
    End Sub
End Module
