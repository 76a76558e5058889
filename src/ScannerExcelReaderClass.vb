' Reads a block of rows from one worksheet of an Excel workbook into dtExcel, using the
' GemBox.Spreadsheet library. The constructor builds dtMapping with one row per configured header
' followed by one row per generated period. It then gives dtExcel one column per mapping row in
' the same order, so mapping row H describes dtExcel column H. DoSheetToDt, reached through either
' SheetToDataTable overload, loads the file, finds the tag cell, matches the cells in the tag's
' row to mapping rows, then copies each later row whose AccountID value is a key of dtAccounts.
' Results and failures are reported through the public output fields, with ErrorCode 0 on success.
Imports GemBox.Spreadsheet

Public Class ScannerExcelReaderClass

    ' Cell References
    Private TagRow As Integer = -1
    Private TagCol As Integer = -1

    ''' <summary>
    ''' Filled by DoSheetToDt: C1 and C2 bound the used columns, R1 is the row below the tag and R2
    ''' the last used row; R1 and R2 also drive the progress calculation.
    ''' </summary>
    Private R1, C1 As Integer           ' Tag Coordinates 0-based
    Private R2, C2 As Integer           ' Max Range coordinates 0-based

    Private RowCount, ColCount As Integer
    Private dtRow As DataRow

    Private HdrCustom() As String
    Private HdrID() As String
    ''' <summary>
    ''' Number of header IDs; only the first HdrCount rows of dtMapping are headers, and the rows
    ''' after them are periods.
    ''' </summary>
    Private HdrCount As Integer

    ''' <summary>
    ''' 0-based worksheet column holding account codes, or -1 until step 3 sets it.
    ''' </summary>
    Private ActColIx As Integer

    Private TagDiscovered As Boolean

    ' Interface Inputs
    Public FullPath As String
    Public SheetName As String
    Public ShowProgress As Boolean = False       ' Default: no progress reporting

    ' Interface Outputs
    Public ModelID As Long
    Public dtMapping As New DataTable
    Public dtExcel As New DataTable
    ''' <summary>
    ''' Values set below: -1 not yet finished, 0 success, 1 missing or unreadable file, 2 unknown
    ''' sheet, 3 tag not found, 4 no period columns, 5 no AccountID column, 7 text in a period
    ''' column, 9 other failure while copying rows.
    ''' </summary>
    Public ErrorCode As Integer = -1
    Public FoundPeriodsCount As Integer = 0
    Public FoundEntriesCount As Integer = 0

    ' Error Reporting
    Public ErrorRow As Integer
    ''' <summary>
    ''' ErrorRow and ErrorCol are 1-based worksheet positions; ErrorDtRow and ErrorDtCol, set only
    ''' for code 7, are 0-based dtExcel positions.
    ''' </summary>
    Public ErrorCol As Integer
    Public ErrorDtRow As Integer
    Public ErrorDtCol As Integer

    Private PeriodStr As String

    Private Args As TrBwArgsClass


    ' Constructor
    Public Sub New(Optional ByVal A As TrBwArgsClass = Nothing)

        If A Is Nothing Then
            Me.Args = New TrBwArgsClass
        Else
            Me.Args = A
        End If


        ' -------------------------------------------------------------------------------------------
        ' Configure dtMapping Datable that maps CSV headers against TrBudgetwise headers
        ' -------------------------------------------------------------------------------------------
        If Len(Args.OptionsScannerWbkHeadersCustom) < 2 Then Args.OptionsScannerWbkHeadersCustom = Args.OptionsScannerWbkHeaders

        ' A custom header list shorter than two characters, such as an empty one, falls back to
        ' the default header list.
        With Args

            ' Both lists are semicolon separated and paired by position, so HdrCustom needs at
            ' least as many entries as HdrID for the header loop below to index it.
            HdrCustom = .OptionsScannerWbkHeadersCustom.Split(";")
            HdrID = .OptionsScannerWbkHeaderIDs.Split(";")

            HdrCount = UBound(HdrID) + 1

        End With

        ' Configure Column Map Dt
        With dtMapping
            .Reset()
            .Clear()

            .Columns.Add("HdrID", Type.GetType("System.String"))
            .Columns.Add("HdrCustom", Type.GetType("System.String"))
            .Columns.Add("DataNumeric", Type.GetType("System.Boolean"))
            .Columns.Add("HdrFound", Type.GetType("System.Boolean"))
            .Columns.Add("MapXlCol", Type.GetType("System.Int32"))       ' Excel ColIx

            ' HdrCustom is the key searched by Rows.Find in step 2, so every custom header and
            ' period string must be distinct; a duplicate makes Rows.Add throw a
            ' ConstraintException.
            .PrimaryKey = New DataColumn() {.Columns("HdrCustom")}

            ' Headers
            For I As Integer = 0 To HdrCount - 1
                ' Header rows start as text (DataNumeric False), not found, with MapXlCol -1.
                .Rows.Add(New Object() {HdrID(I), HdrCustom(I), False, False, -1})
            Next

            ' Pre-Defined Periods
            Dim Yyyy, Mq As Integer
            ' One numeric row per year and per index 1 to PeriodMQMax; a two-year range with
            ' PeriodMQMax 12 gives 24 period rows after the headers, each keyed by the same string
            ' used as its ID.
            For Yyyy = Args.PeriodYearStart To Args.PeriodYearEnd
                For Mq = 1 To Args.PeriodMQMax
                    PeriodStr = ToPerStr(ToCalYr(Yyyy, Mq), ToCalMQ(Mq))
                    .Rows.Add(New Object() {PeriodStr, PeriodStr, True, False, -1})
                Next Mq
            Next Yyyy
            ' ---------------------------------------------------------------------------
        End With


        ' -------------------------------------------------------------------------------------------
        ' Configure dtExcel Datable that will extract Entry and return data from Excel Worksheet
        ' -------------------------------------------------------------------------------------------
        With dtExcel
            .Reset()

            ' Columns follow dtMapping row order and are named by HdrID, Decimal for periods and
            ' String for headers; step 4 relies on this order when it indexes both tables with the
            ' same H.
            For I As Integer = 0 To dtMapping.Rows.Count - 1
                If dtMapping(I)("DataNumeric") Then
                    .Columns.Add(dtMapping.Rows(I)("HdrID"), Type.GetType("System.Decimal"))
                Else
                    .Columns.Add(dtMapping.Rows(I)("HdrID"), Type.GetType("System.String"))
                End If
            Next

        End With


    End Sub

    Public Sub SheetToDataTable()
        DoSheetToDt()
    End Sub

    Public Sub SheetToDataTable(ByVal Path As String, ByVal WorksheetName As String, _
                                Optional Progress As Boolean = False)

        ' Parameters
        FullPath = Path
        SheetName = WorksheetName
        ShowProgress = Progress

        DoSheetToDt()

    End Sub

    ''' <summary>
    ''' Runs the four steps in order; each early failure sets ErrorCode and returns at once, leaving
    ''' dtExcel empty because it is cleared first.
    ''' </summary>
    Private Sub DoSheetToDt()

        Dim EF As New ExcelFile

        Dim fi As IO.FileInfo

        Dim MapRow As DataRow

        ErrorCode = -1

        dtExcel.Rows.Clear()

        If Not IO.File.Exists(FullPath) Then

            ErrorCode = 1 ' File not found
            Return

        Else

            fi = New IO.FileInfo(FullPath)

            Try
                ' The extension check ignores case, and any other extension loads nothing
                ' into EF.
                If fi.Extension.ToLower = ".xls" Then
                    EF.LoadXls(FullPath)
                ElseIf fi.Extension.ToLower = ".xlsx" Or fi.Extension.ToLower = ".xlsm" Then
                    EF.LoadXlsx(FullPath, XlsxOptions.PreserveMakeCopy)
                End If

            Catch ex As Exception
                ErrorCode = 1 ' File not found
                Return
            End Try

        End If


        ' Access Sheet
        Dim Xsht As ExcelWorksheet

        Try
            Xsht = EF.Worksheets(SheetName)

        Catch ex As Exception
            ErrorCode = 2              ' Worksheet Name not found
            Return
        End Try


        ' #### STEP 1: FIND ANCHOR TAG ####
        TagDiscovered = False

        ' GetUsedCellRange is Nothing for an empty sheet, which leaves TagDiscovered False and
        ' gives code 3.
        If Xsht.GetUsedCellRange IsNot Nothing Then

            C1 = Xsht.GetUsedCellRange.FirstColumnIndex
            C2 = Xsht.GetUsedCellRange.LastColumnIndex

            ' On a match FindText writes the 0-based row and column of the tag into TagRow and
            ' TagCol.
            If Xsht.GetUsedCellRange.FindText(Args.OptionsScannerWbkTag, False, True, TagRow, TagCol) Then
                TagDiscovered = True
            End If

        End If

        If TagDiscovered = False Then
            ErrorCode = 3 ' Tag Not Found
            Return
        End If


        ' #### STEP 2: MAP DATA COLUMNS TO AREA COLUMNS ####

        For Each Row As DataRow In dtMapping.Rows
            Row("HdrFound") = False
            Row("MapXlCol") = -1
        Next


        Dim Xcel As ExcelCell
        Dim C As Integer

        FoundPeriodsCount = 0

        If TagDiscovered Then
            ' Each used column of the tag row is matched by exact text against HdrCustom; a match
            ' records the column, and matched period rows are counted. If two cells carry the same
            ' text, the later column is kept.
            For C = C1 To C2
                Xcel = Xsht.Cells(TagRow, C)

                If Not Xcel.Value Is Nothing Then
                    MapRow = dtMapping.Rows.Find(Xcel.Value.ToString)
                    If Not MapRow Is Nothing Then
                        MapRow("HdrFound") = True
                        MapRow("MapXlCol") = C
                        If MapRow("DataNumeric") Then FoundPeriodsCount += 1
                    End If
                End If
            Next
        End If

        ' No Periods Found: Bail
        If FoundPeriodsCount = 0 Then
            ErrorCode = 4
            Return
        End If


        ' #### STEP 3: DETERMINE ACCOUNT_ID EXCEL COLUMN ####
        Dim Rw As Integer

        ActColIx = -1

        ' Only header rows are searched for the AccountID ID; if no header has that ID, ActColIx
        ' stays -1 and no error is set here.
        For Rw = 0 To HdrCount - 1
            If dtMapping.Rows(Rw)("HdrID") = "AccountID" Then
                If dtMapping.Rows(Rw)("HdrFound") = True Then
                    ActColIx = dtMapping.Rows(Rw)("MapXlCol")
                Else
                    ErrorCode = 5 ' No Account Code Column
                    Return
                End If
            End If
        Next

        ' #### STEP 4: DETERMINE ROW RANGE, SCAN AND WRITE TO TARGET DT ####
        If ShowProgress Then MainWindow.MainProgressBar.Value = 10

        ' Data rows run from the one below the tag to the last used row of the sheet.
        R1 = TagRow + 1
        R2 = Xsht.GetUsedCellRange.LastRowIndex
        Dim ActCode As String
        dtExcel.Rows.Clear()
        ErrorCode = 0 ' No Error

        Try

            For Rw = R1 To R2
                If Not Xsht.Cells(Rw, ActColIx).Value Is Nothing Then

                    ActCode = Xsht.Cells(Rw, ActColIx).Value.ToString

                    ' dtAccounts is keyed by account code; rows with an empty account cell or a
                    ' code not found there are skipped and not counted.
                    If Not dtAccounts.Rows.Find(ActCode) Is Nothing Then
                        ' NOTE: We only try extract Data Rows if a valid Account Code is identified

                        dtRow = dtExcel.NewRow()

                        For H As Integer = 0 To dtExcel.Columns.Count - 1

                            ' Columns whose header was not found, and empty cells, stay DBNull in
                            ' the new row.
                            If dtMapping(H)("HdrFound") Then

                                C = dtMapping(H)("MapXlCol")
                                Xcel = Xsht.Cells(Rw, C)

                                If Not Xcel.Value Is Nothing Then
                                    ' Found Cell with Xcel.Value

                                    If dtMapping(H)("DataNumeric") Then

                                        ' Check Cell Type
                                        If Xcel.Value.GetType Is Type.GetType("System.String") Then
                                            ' Text in a period column records code 7 and its
                                            ' positions without stopping the scan; the assignment
                                            ' below converts numeric text, and text it cannot
                                            ' convert throws, so the catch keeps code 7 and these
                                            ' positions. Once set, code 7 remains the result even
                                            ' if the scan completes.
                                            ErrorCode = 7 ' Invalid Value, Numerical Expected
                                            ErrorRow = Rw + 1
                                            ErrorCol = C + 1

                                            ' Index this row will take once added, as it is not
                                            ' yet in dtExcel.
                                            ErrorDtRow = dtExcel.Rows.Count
                                            ErrorDtCol = H

                                        End If

                                        dtRow(H) = Xcel.Value

                                    Else
                                        dtRow(H) = Xcel.Value.ToString

                                    End If

                                End If

                            End If

                        Next

                        dtExcel.Rows.Add(dtRow)

                    End If

                End If

                ' Maps the row range onto roughly 9 to 89 after the 10 set before the scan: with
                ' R1 5, R2 105 and Rw 55, (50 / 100) * 80 + 10 - 1 gives 49. The R2 > R1 test
                ' keeps the divisor above zero when only one row follows the tag.
                If ShowProgress AndAlso R2 > R1 Then _
                    MainWindow.MainProgressBar.Value = ((Rw - R1) / (R2 - R1)) * 80 + 10 - 1

            Next

            ' Set only when the loop completes; after an exception it keeps its previous value.
            FoundEntriesCount = dtExcel.Rows.Count

        Catch ex As Exception
            ' An earlier code 7 is kept; otherwise the failure becomes code 9 at the 1-based
            ' current row and the column last read.
            If ErrorCode = 0 Then
                ErrorCode = 9 ' Unexpected Failure
                ErrorRow = Rw + 1
                ErrorCol = C + 1
            End If

        End Try


        ' Reached after both a completed scan and a caught failure; the early returns above happen
        ' before the bar was raised to 10.
        If ShowProgress Then _
            MainWindow.MainProgressBar.Value = 0

    End Sub

End Class
