Imports GemBox.Spreadsheet

''' <summary>
''' Class used exclusively by the even handler of ImportFromExcelWizzard
''' </summary>
''' <remarks></remarks>
Public Class ImportFromExcelEngine
    'Data fields common to all Modules
    Private Const NumericFieldName1 = "Amount"
    Private Const NumericFieldName2 = "PeriodDec"
    Public Const xlRowNameCol = "xlRowNameColumn"
    Public CurrencyMultiple As Decimal = Decimal.One
    Public SelPeriod As Decimal
    Public TableFields() As String = {}
    Public TableHeaders() As String = {}
    Public TableFieldOblig() As String = {}
    Public HdrRow As Integer
    Public ModuleName As String
    Public TableLayout As String
    Public xlFilePath As String
    Public SelSheetName As String
    'Data for Preview
    Public dtPreview As New System.Data.DataTable
    Public PreFetchError As String = ""
    Public ErrorsFound As Boolean = False
    ''' <summary>
    ''' WithEvents lets the IoWarning and Limit handlers below receive workbook events.
    ''' </summary>
    Private WithEvents WbkFile As New ExcelFile
    ''' <summary>
    ''' Assigning SelSheet also wires ExtractDataEvent to SelSheet_ExtractDataEvent for the newly
    ''' selected sheet.
    ''' </summary>
    Private WithEvents SelSheet As ExcelWorksheet
    Public mapping As New Data.Common.DataColumnMappingCollection
    'Pointers to frm objects and other components
    Public frm As ImportFromExcelWizard
    Public DataFound As Boolean = False
    Public SettingsModified As Boolean = True
    'Module specific objects
    Public MasterDataHelper As ImportFromXlsMasterDataClass
    Public ActualsHelper As ImportFromXlsActualsClass

    ''' <summary>
    ''' Constructor sets pointer to form and Module Name, then creates object
    ''' </summary>
    ''' <remarks></remarks>
    Sub New(ByVal form As ImportFromExcelWizard)

        frm = form
        ModuleName = form.ModuleName
        'Create an instance of a Helper Class depending on the currently selected Module
        Select Case ModuleName
            Case "Accounts", "Centres", "Scenarios"
                MasterDataHelper = New ImportFromXlsMasterDataClass(Me)
            Case "Actuals"
                ActualsHelper = New ImportFromXlsActualsClass(Me)
        End Select
    End Sub

    ''' <summary>
    ''' Load the workbook into the WbkFile object and return the names of its worksheets
    ''' </summary>
    ''' <returns>List of sheet names, Nothing if the workbook could not be loaded</returns>
    ''' <remarks></remarks>
    Public Function GetSheetNames() As ArrayList
        Dim Result As New ArrayList
        Dim fInfo As System.IO.FileInfo

        Try
            'Load source file with GemBox component
            fInfo = New System.IO.FileInfo(xlFilePath)
            ' Only these extensions are loaded, ignoring case.
            If fInfo.Extension.ToLower = ".xls" Then
                WbkFile.LoadXls(xlFilePath)
            ElseIf fInfo.Extension.ToLower = ".xlsx" Or fInfo.Extension.ToLower = ".xlsm" Then
                WbkFile.LoadXlsx(xlFilePath, XlsxOptions.PreserveMakeCopy)
            End If
        Catch
            ' A load failure returns Nothing, not an empty list.
            Return Nothing
        End Try
        For Each ws In WbkFile.Worksheets
            Result.Add(ws.Name)
        Next
        Return Result
    End Function

    ''' <summary>
    '''  Find the Row Number of the header row corresponding to the user selected sheet
    ''' </summary>
    ''' <returns>Row Number if Found, 1 if not Found</returns>
    ''' <remarks></remarks>
    Public Function FindHeaderRow() As Integer
        Dim xRow As Integer
        Dim xCol As Integer
        Dim i As Integer
        Dim Oblig As Boolean
        Dim FirstOblig As String = ""
        DataFound = False

        ' NoData is logged up front and stays in the issue list on every exit except a successful
        ' find.
        LogIssue("NoData", "I")
        If SelSheetName <> "" And WbkFile IsNot Nothing Then
            SelSheet = WbkFile.Worksheets(SelSheetName)
        End If
        If SelSheet Is Nothing Or TableHeaders.Length = 0 Then Return 1
        For i = 0 To TableHeaders.Length - 1
            ' TableFieldOblig holds strings that Convert.ToBoolean must parse, such as "True" or
            ' "False". Any other text throws here.
            Oblig = Convert.ToBoolean(TableFieldOblig(i))
            If Oblig Then
                FirstOblig = TableHeaders(i)
                Exit For
            End If
        Next
        ' Without a compulsory header there is no text to search for, so the header row falls back
        ' to 1.
        If FirstOblig = "" Then Return 1
        ShowProgressInfo(True)
        If SelSheet.GetUsedCellRange IsNot Nothing Then
            If SelSheet.GetUsedCellRange.FindText(FirstOblig, False, True, xCol, xRow) Then
                If xCol > -1 And xCol < 100 Then
                    DataFound = True
                    ShowProgressInfo(False)
                    ' This also logs "Reset", which removes the provisional NoData entry logged at
                    ' the start. A successful search therefore leaves an empty issue list.
                    ClearPrefetchData()
                    ' Returns the found zero-based index plus one, so a match at index 4 gives 5.
                    ' A match at index 100 or beyond counts as not found, and the default 1 is
                    ' returned.
                    Return xCol + 1
                End If
            End If
        End If
        ShowProgressInfo(False)
        Return 1
    End Function

    ''' <summary>
    ''' Prefetch the first 150 data rows from the selected worksheet from the corresponding table.  
    ''' Update the Preview DataGridView
    ''' </summary>
    ''' <returns>True if successfull, Return False when no data on sheet/table or fix <> OK or range invalid</returns>
    ''' <remarks> Use the ExcelWorksheet.ExtractToDataTable method. Rows beyond the 150 are ignored with a warning message.
    ''' Only Cells with header in the Row HdrRow will be considered a valid field in the Table.
    ''' </remarks>
    Function PrefetchTable() As Boolean
        Dim FirstColIx As Integer
        Dim LastColIx As Integer
        Dim FirstDataRowIx As Integer
        Dim LastDataRowIx As Integer
        Dim xlCol As Integer
        Dim xlCell As ExcelCell
        Dim Hdr As String
        Dim HdrType As Type = Nothing
        Dim ex As Exception
        Dim xl As Integer
        Dim row As Integer

        If SelSheetName <> "" And WbkFile IsNot Nothing Then
            SelSheet = WbkFile.Worksheets(SelSheetName)
        End If
        If SelSheet Is Nothing Then Return False
        If TableHeaders.Length = 0 Then Return False
        ' Clearing also resets the issue list and ErrorsFound. The columns must be rebuilt from
        ' scratch on each run, or every header would be reported as a duplicate.
        ClearPrefetchData()
        If SelSheet.GetUsedCellRange IsNot Nothing Then
            FirstColIx = SelSheet.GetUsedCellRange.FirstColumnIndex
            LastColIx = SelSheet.GetUsedCellRange.LastColumnIndex
            FirstDataRowIx = SelSheet.GetUsedCellRange.FirstRowIndex
            LastDataRowIx = SelSheet.GetUsedCellRange.LastRowIndex
            ' HdrRow is one-based and the used range is zero-based, so HdrRow - 1 is the header's
            ' index. The header row must lie inside the used range, or there is nothing to
            ' preview.
            If FirstDataRowIx > HdrRow - 1 Or LastDataRowIx < HdrRow - 1 Then
                LogIssue("NoData", "I")
                Return False
            End If
            ' The cap is a zero-based row index, not a count of data rows. Sheet row 150 is the
            ' last row read, so the rows above and including the header reduce the preview. HdrRow
            ' 1 leaves 149 data rows.
            If LastDataRowIx > 149 Then
                LogIssue("TooManyRows", "W")
                LastDataRowIx = 149
            End If
            'First create the columns for the DataTable
            dtPreview.Columns.Add(xlRowNameCol, Type.GetType("System.Int32"))
            For xlCol = FirstColIx To LastColIx
                'Build the mapping collection for extraction
                xlCell = SelSheet.Cells(HdrRow - 1, xlCol)
                If xlCell.Value IsNot Nothing Then
                    Hdr = xlCell.Value
                    If HeaderIsValid(Hdr, HdrType) Then
                        ' A repeated header keeps its first column. Each later copy is logged as a
                        ' warning and left out of the mapping, so its values are never extracted.
                        If dtPreview.Columns.Contains(Hdr) Then
                            LogIssue("ColHdrNotUnique", "W", HdrRow - 1, "", ExcelColumnCollection.ColumnIndexToName(xlCol))
                        Else
                            ' The mapping is keyed by column letter and maps to the header text.
                            ' LogIssue relies on it to convert between a sheet column and a
                            ' preview column.
                            mapping.Add(ExcelColumnCollection.ColumnIndexToName(xlCol), Hdr)
                            dtPreview.Columns.Add(Hdr, HdrType)
                        End If
                    End If
                End If
                'update the progress meter
                ShowProgressInfo(True, xlCol, LastColIx)
            Next
            'Now populate the DataTable with the parameters from the sheet
            Try
                ' Extraction starts at zero-based row HdrRow, which is the row just below the
                ' header. The row count is the capped last index minus the header. For example,
                ' HdrRow 3 with the last index capped at 149 gives 149 - 3 + 1 = 147 rows.
                SelSheet.ExtractToDataTable(dtPreview, LastDataRowIx - HdrRow + 1, ExtractDataOptions.StopAtFirstEmptyRow, mapping, SelSheet.Rows(HdrRow))
            Catch ex
                LogIssue("Unknown error when extracting from Excel", "E")
            End Try
            ShowProgressInfo(False)
        End If
        'Test for significant data output
        If dtPreview.Columns.Count < 2 Or dtPreview.Rows.Count = 0 Then
            LogIssue("NoData", "I")
            Return False
        End If
        'Return w/o Prefetch when errors where found
        If ErrorsFound Then Return False
        ' Set the value of the RowName columns
        For row = 0 To dtPreview.Rows.Count - 1
            ' Column 0 holds the one-based sheet row of each data row. With HdrRow 3, data row 0
            ' is sheet row 4. LogIssue uses the same HdrRow + dtRow + 1 rule, so both views agree.
            dtPreview.Rows(row)(0) = row + HdrRow + 1
        Next
        'Test for missing compulsory fields
        For xl = 0 To TableFields.Length - 1
            ' TableFields, TableHeaders and TableFieldOblig are parallel arrays indexed together.
            ' TableHeaders and TableFieldOblig must have at least as many entries as TableFields.
            If Convert.ToBoolean(TableFieldOblig(xl)) AndAlso Not dtPreview.Columns.Contains(TableHeaders(xl)) Then
                LogIssue("ReqColMissing", "E", -1, TableHeaders(xl))
                Return False
            End If
        Next
        frm.Refresh()
        'call the appropriate specialized methods
        Select Case ModuleName
            Case "Accounts", "Centres", "Scenarios"
                Return MasterDataHelper.PreFetchMasterData()
            Case "Actuals"
                Return ActualsHelper.PreFetchActuals()
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Clear all Data resulting from the Prefetch, including cleaning the Issue ListBox and DataGridView
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ClearPrefetchData()

        mapping.Clear()
        dtPreview.Rows.Clear()
        dtPreview.Columns.Clear()
        LogIssue("Reset")
    End Sub

    ''' <summary>
    ''' Test wheather an Excel column header matches any entry of TableHeaders and return the corresponding Type. 
    ''' </summary>
    ''' <param name="xlHeaderStr">The column header to be validated</param>
    ''' <param name="HeaderType">the .Net type corresponding to the column header depending on the table field type</param>
    ''' <returns>True if valid, otherwise False</returns>
    ''' <remarks>If LayoutType = Flat, no header is considered valid, if LayoutType = Periods, any valid period header is considered valid, if LayoutType = Centres, 
    ''' any col header matching any centre in ServiceMasterData.dtCentres is considered valid.</remarks>
    Private Function HeaderIsValid(ByVal xlHeaderStr As String, ByRef HeaderType As Type) As Boolean
        Dim i As Integer
        Dim CentreID As String

        If xlHeaderStr = "" Then Return False
        'search the field list for a match to the column header, needs to be case insensitive
        For i = 0 To TableHeaders.Length - 1
            ' Matching ignores case and the first matching entry wins. Only the Amount field is
            ' typed Double, and every other listed field becomes String.
            If TableHeaders(i).ToLower = xlHeaderStr.ToLower Then
                If TableFields(i) = NumericFieldName1 Then
                    HeaderType = Type.GetType("System.Double")
                Else
                    HeaderType = Type.GetType("System.String")
                End If
                Return True
            End If
        Next
        'if column header is not in the field list and LayoutType specific test for period or centre string
        Select Case TableLayout
            Case "Flat"
                Return False
            Case "Periods"
                ' In a Periods layout, any valid period header becomes a numeric column.
                If TestForPeriod(xlHeaderStr) Then
                    HeaderType = Type.GetType("System.Double")
                    Return True
                Else
                    Return False
                End If
            Case "Centres"
                CentreID = xlHeaderStr
                ' A header longer than the CentreID column can hold cannot be a centre, so it is
                ' rejected before the lookup.
                If Len(CentreID) > ServiceMasterData.dtCentres.CentreIDColumn.MaxLength Then
                    Return False
                Else
                    If ServiceMasterData.dtCentres.FindByCentreID(CentreID) IsNot Nothing Then
                        HeaderType = Type.GetType("System.Double")
                        Return True
                    Else
                        Return False
                    End If
                End If
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Verify if the string PeriodStr conforms to the regional settings and ToFinYr() test. 
    ''' </summary>
    ''' <param name="PeriodStr">Workbook Column header to be Tested</param>
    ''' <returns>True if Conforms, False if not</returns>
    ''' <remarks></remarks>
    Private Function TestForPeriod(ByVal PeriodStr As String) As Boolean
        ' The header layout is a four-character year, one period-type character, then a one- or
        ' two-character index. "2014M03" splits into "2014", "M" and "03".
        Dim ValStr As String = Left(PeriodStr, 4)
        Dim PdTypeStr As String = Mid(PeriodStr, 5, 1)
        Dim PdIxStr As String = Mid(PeriodStr, 6)
        Dim pYY As Integer = 0
        Dim pIx As Byte = 0
        Dim FinYr As Integer = 0

        If Len(ValStr) = 4 Then
            pYY = Val(ValStr)
        Else
            Return False
        End If
        If Len(PdIxStr) = 1 Or Len(PdIxStr) = 2 Then
            pIx = Val(PdIxStr)
        Else
            Return False
        End If
        If PdTypeStr.ToLower <> My.Settings.p_PeriodType.ToLower Then
            Return False
        End If
        ' Non-numeric parts give 0 through Val and are rejected here along with years outside
        ' 2000-2099. Quarters are further limited to 1-4 below.
        If pYY < 2000 Or pYY > 2099 Or pIx > 12 Or pIx < 1 Then
            Return False
        End If
        If PdTypeStr.ToLower = "q" And pIx > 4 Then
            Return False
        End If
        FinYr = ToFinYr(pYY, pIx, "", 0)
        ' Even a well-formed period is rejected when its fiscal year falls outside the configured
        ' year range.
        If FinYr < My.Settings.p_PeriodYearStart Or FinYr > My.Settings.p_PeriodYearEnd Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Call back event to extract master data from the sheet to the data table. 
    ''' </summary>
    ''' <param name="sender">Sender object, not used.</param>
    ''' <param name="e">Event data.</param>
    ''' <remarks>Only the following transformation is performed: a number in the period column is converted to a period string.
    ''' Numeric fields that cannot be read receive zero, all other sheet values are converted to strings</remarks>
    Private Sub SelSheet_ExtractDataEvent(ByVal sender As System.Object, ByVal e As GemBox.Spreadsheet.ExtractDataDelegateEventArgs) Handles SelSheet.ExtractDataEvent
        Dim Ty As String

        ' Only events with ErrorID 0 are handled here. The column type checked below was fixed by
        ' HeaderIsValid when the preview column was created.
        If e.ErrorID = 0 Then
            Ty = dtPreview.Columns(e.Mapping.DataSetColumn).DataType.Name
            Select Case Ty
                Case "Double"
                    ' An empty numeric cell becomes 0 silently. A non-empty unreadable value also
                    ' becomes 0, but is logged as a NumberExpected warning.
                    If e.ExcelValue Is Nothing Then
                        e.DataTableValue = Decimal.Zero
                        e.Action = ExtractDataEventAction.Continue
                    Else
                        PreFetchError = "NumberExpected"
                        LogIssue("NumberExpected", "W", e.DataTableRow, e.Mapping.DataSetColumn, e.Mapping.SourceColumn)
                        e.DataTableValue = Decimal.Zero
                        e.Action = ExtractDataEventAction.Continue
                    End If
                Case "String"
                    Select Case e.Mapping.DataSetColumn
                        Case NumericFieldName2 'this is a String type field in which we automatically add the numeric content to the string because it can only be = to a Period Number
                            If e.ExcelValue Is Nothing Then
                                e.DataTableValue = DBNull.Value
                            ElseIf e.ExcelValue.GetType.Name = "Double" Then
                                ' A numeric period cell such as 2014.03 is turned into its period
                                ' string. When the number is out of range, ToPeriodStr returns "".
                                e.DataTableValue = ToPeriodStr(e.ExcelValue)
                            Else
                                e.DataTableValue = CStr(e.ExcelValue)
                            End If
                            e.Action = ExtractDataEventAction.Continue
                        Case Else 'this is any other string fiel
                            If e.ExcelValue Is Nothing Then
                                e.DataTableValue = DBNull.Value
                            Else
                                e.DataTableValue = CStr(e.ExcelValue)
                            End If
                            e.Action = ExtractDataEventAction.Continue
                    End Select
                Case Else
                    PreFetchError = "Unknown"
                    LogIssue("Unknown Error", "E", e.DataTableRow, e.Mapping.DataSetColumn, e.Mapping.SourceColumn)
                    ' Cancel stops the whole extraction. The "E" issue logged above then makes
                    ' PrefetchTable return False.
                    e.Action = ExtractDataEventAction.Cancel
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each field from TableFields can be represented by one or more possible Headers through TableHeaders (both are matched trough the array index no. through TableMapping).
    ''' This method finds for a given Custom Header the corresponding field name.
    ''' </summary>
    ''' <param name="CustomHdr">Custom Header String</param>
    ''' <returns>Field Name string</returns>
    ''' <remarks></remarks>
    Public Function GetFieldName(ByVal CustomHdr As String) As String
        Dim i As Integer

        If TableHeaders.Length = 0 Then Return ""
        For i = 0 To TableHeaders.Length - 1
            ' This match is case-sensitive, unlike HeaderIsValid. A header that differs only in
            ' case returns "".
            If TableHeaders(i) = CustomHdr Then Return TableFields(i)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Convert the String PeriodStr (of the form YYYYX00 where X = FinYrParam.p_PeriodType) into its numerical representation YYYY especting on X code.
    ''' </summary>
    ''' <param name="PeriodStr">Period string</param>
    ''' <returns>Period number if successfull, -1 if conversion failed</returns>
    ''' <remarks></remarks>
    Public Function ToPeriodDec(ByVal PeriodStr As String) As Decimal
        Dim SepChr As Char = Mid(PeriodStr, 5, 1)
        Dim Parts() As String
        Dim sYY, sIx As String
        Dim yy As Integer
        Dim ix As Byte
        Dim FinYr As Integer

        ' The fifth character must equal the configured period type, ignoring case. Only then is
        ' the split guaranteed to yield at least two parts.
        If SepChr.ToString.ToUpper <> My.Settings.p_PeriodType.ToUpper Then Return -1
        Parts = PeriodStr.Split(SepChr)
        sYY = Parts(0)
        sIx = Parts(1)
        yy = Val(sYY)
        ix = Val(sIx)
        If yy < 2000 Or yy > 2099 Then Return -1
        If ix < 1 Or ix > 12 Or (ix > 4 And SepChr.ToString.ToLower = "q") Then Return -1
        FinYr = ToFinYr(yy, ix, "", 0)
        If FinYr < My.Settings.p_PeriodYearStart Or FinYr > My.Settings.p_PeriodYearEnd Then
            Return -1
        Else
            ' The period index is stored as hundredths, so "2014M03" becomes 2014 + 3/100 =
            ' 2014.03.
            Return CDec(yy) + CDec(ix / 100)
        End If
    End Function

    ''' <summary>
    ''' Convert the number PeriodDec into its string representation format YYYYX00, where X depends on the value of Settings p_PeriodType.
    ''' </summary>
    ''' <param name="PeriodDec">Period number</param>
    ''' <returns>String if success and "" if conversion failed</returns>
    Public Function ToPeriodStr(ByVal PeriodDec As Decimal) As String
        Dim SepChr As Char = My.Settings.p_PeriodType
        Dim nPeriodPos As Byte = If(SepChr = "M", 2, 1)
        Dim yy As Integer = Convert.ToInt32(Int(PeriodDec))
        Dim ix As Byte
        Dim FinYr As Integer

        If yy < 2000 Or yy > 2099 Then Return ""
        ' This reverses ToPeriodDec: 2014.03 gives ix 3.
        ix = Convert.ToByte((PeriodDec - yy) * 100)
        If ix < 1 Or ix > 12 Or (ix > 4 And SepChr.ToString.ToLower = "q") Then Return ""
        FinYr = ToFinYr(yy, ix, "", 0)
        If FinYr < My.Settings.p_PeriodYearStart Or FinYr > My.Settings.p_PeriodYearEnd Then
            Return ""
        Else
            ' An upper-case M pads the index to two digits, so 3 becomes "03". Other types keep
            ' one digit, so Q with 2 gives "2014Q2". Returns "" when the year, index or fiscal
            ' year is out of range.
            Return yy & SepChr & Right("0" & ix.ToString, nPeriodPos)
        End If
    End Function

    ''' <summary>
    ''' Test wether an imported data row has an unique primary key
    ''' Key field values not provided are considered to be DBNull on ImportToDB, so here a DB null in the corresponding datatable field is OK
    ''' </summary>
    ''' <param name="row">The row to check</param>
    ''' <param name="dt">The table object to check</param>
    ''' <returns>False, if a matching row is already present in the DataTable, otherwise True</returns>
    ''' <remarks></remarks>
    Public Function RowHasUniqueKey(ByVal row As DataRow, ByVal dt As System.Data.DataTable) As Boolean
        'Note: the table's primarykey array is given in order as they appear in the method's declaration for the DataTable.Rows.Find method 
        Dim DtPrimaryKey() As System.Data.DataColumn = dt.PrimaryKey
        Dim KeyValues As New ArrayList
        Dim i As Integer

        'linst all primary key values
        For i = 0 To DtPrimaryKey.GetUpperBound(0)
            KeyValues.Add(row.Item(DtPrimaryKey(i)))
        Next
        'Perform the lookup in the table
        'If only key column = Nothing, it means all columns are empty (this is equivalent to DBNull.Value)
        If dt.Rows.Contains(KeyValues.ToArray()) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Persist the data in the Prefetch datatable first by deleting all matching existing records and the writing the prefetch records.
    ''' </summary>
    ''' <returns>True if success, False is SQL error</returns>
    ''' <remarks></remarks>
    Public Function PersistInDB() As Boolean
        Dim Acc As AccountsClass = Nothing
        Dim Ctr As CentresClass = Nothing
        Dim Scn As ScenariosClass = Nothing
        Dim dr As MainStorageDataSet.AccountsRow            'step 1
        Dim ccr As MainStorageDataSet.CostCentresRow        'step 1
        Dim scr As MainStorageDataSet.ScenariosRow          'step 1
        Dim hfi As MainStorageDataSet.HFIRow                'step 1+2
        Dim ex As Exception

        ' Any error-level issue blocks persisting, including errors logged after the preview.
        If ErrorsFound Then Return False
        ShowProgressInfo(True)
        Select Case ModuleName
            Case "Accounts"
                If My.Settings.p_UseStructureAccounts Then
                    Acc = MasterDataHelper.Accounts
                    Acc.taAccounts.Connection.Open()
                    Acc.taAccounts.Transaction = Acc.taAccounts.Connection.BeginTransaction()
                    Try
                        ' Existing records are purged for every imported row, then the imported rows
                        ' are written, in one transaction: an exception in either rolls both back
                        ' and returns False, so the stored records stay as they were.
                        For Each dr In Acc.dtAccounts.Rows
                            Acc.PurgeByAccountId(dr.AccountID)
                            ShowProgressInfo(True, Acc.dtAccounts.Rows.IndexOf(dr), Acc.dtAccounts.Rows.Count)
                        Next
                        Acc.taAccounts.Update(Acc.dtAccounts)
                        Acc.taAccounts.Transaction.Commit()
                    Catch ex
                        Acc.taAccounts.Transaction.Rollback()
                        MsgBox("SQL error deleting records.", MsgBoxStyle.Critical, My.Application.Info.Title)
                        ShowProgressInfo(False)
                        LogIssue("Operation aborted.", "E")
                        Return False
                    Finally
                        Acc.taAccounts.Transaction = Nothing
                        Acc.taAccounts.Connection.Close()
                    End Try
                    Acc = Nothing
                    ' Master data is reloaded so that later lookups, such as centre headers in
                    ' HeaderIsValid, see the imported records.
                    ServiceMasterData.ReLoadMasterData()
                    ServiceGlobalVariables.ExecRqTrRecalcAll = True
                Else
                    MsgBox("Accounts are generated automatically and cannot be imported by the user.", MsgBoxStyle.Critical, My.Application.Info.Title)
                    ShowProgressInfo(False)
                    LogIssue("Operation aborted.", "E")
                    Return False
                End If

            Case "Centres"
                If My.Settings.p_UseStructureCostCentres Then
                    Ctr = MasterDataHelper.Centres
                    Ctr.taCentres.Connection.Open()
                    Ctr.taCentres.Transaction = Ctr.taCentres.Connection.BeginTransaction()
                    Try
                        For Each ccr In Ctr.dtCentres.Rows
                            Ctr.PurgeByCentreId(ccr.CentreID)
                            ShowProgressInfo(True, Ctr.dtCentres.Rows.IndexOf(ccr), Ctr.dtCentres.Rows.Count)
                        Next
                        Ctr.taCentres.Update(Ctr.dtCentres)
                        Ctr.taCentres.Transaction.Commit()
                    Catch ex
                        Ctr.taCentres.Transaction.Rollback()
                        MsgBox("SQL error deleting records.", MsgBoxStyle.Critical, My.Application.Info.Title)
                        ShowProgressInfo(False)
                        LogIssue("Operation aborted.", "E")
                        Return False
                    Finally
                        Ctr.taCentres.Transaction = Nothing
                        Ctr.taCentres.Connection.Close()
                    End Try
                    Ctr = Nothing
                    ServiceMasterData.ReLoadMasterData()
                    ServiceGlobalVariables.ExecRqTrRecalcAll = True
                Else
                    MsgBox("Cost centres are not used and cannot be imported by the user.", MsgBoxStyle.Critical, My.Application.Info.Title)
                    ShowProgressInfo(False)
                    LogIssue("Operation aborted.", "E")
                    Return False
                End If

            Case "Scenarios"
                If My.Settings.p_UseStructureScenarios Then
                    Scn = MasterDataHelper.Scenarios
                    Scn.taScenarios.Connection.Open()
                    Scn.taScenarios.Transaction = Scn.taScenarios.Connection.BeginTransaction()
                    Try
                        For Each scr In Scn.dtScenarios.Rows
                            Scn.PurgeByScenarioId(scr.ScenarioID)
                            ShowProgressInfo(True, Scn.dtScenarios.Rows.IndexOf(scr), Scn.dtScenarios.Rows.Count)
                        Next
                        Scn.taScenarios.Update(Scn.dtScenarios)
                        Scn.taScenarios.Transaction.Commit()
                    Catch ex
                        Scn.taScenarios.Transaction.Rollback()
                        MsgBox("SQL error deleting records.", MsgBoxStyle.Critical, My.Application.Info.Title)
                        ShowProgressInfo(False)
                        LogIssue("Operation aborted.", "E")
                        Return False
                    Finally
                        Scn.taScenarios.Transaction = Nothing
                        Scn.taScenarios.Connection.Close()
                    End Try
                    Scn = Nothing
                    ServiceMasterData.ReLoadMasterData()
                    ServiceGlobalVariables.ExecRqTrRecalcAll = True
                Else
                    MsgBox("Scenarios are not used and cannot be imported by the user.", MsgBoxStyle.Critical, My.Application.Info.Title)
                    ShowProgressInfo(False)
                    LogIssue("Operation aborted.", "E")
                    Return False
                End If

            Case "Actuals"
                ActualsHelper.HFI.taHFI.Connection.Open()
                ActualsHelper.HFI.taHFI.Transaction = ActualsHelper.HFI.taHFI.Connection.BeginTransaction()
                Try
                    'First delete all HFI rows matching the geography and period
                    If My.Settings.p_UseStructureCostCentres Then
                        For Each hfi In ActualsHelper.HFI.dtHFI.Rows
                            ActualsHelper.HFI.PurgeHFIRows(hfi.PeriodDec, hfi.AccountID, hfi.CentreID)
                            ShowProgressInfo(True, ActualsHelper.HFI.dtHFI.Rows.IndexOf(hfi), ActualsHelper.HFI.dtHFI.Rows.Count)
                        Next
                    Else
                        For Each hfi In ActualsHelper.HFI.dtHFI.Rows
                            ActualsHelper.HFI.PurgeHFIRows(hfi.PeriodDec, hfi.AccountID)
                            ShowProgressInfo(True, ActualsHelper.HFI.dtHFI.Rows.IndexOf(hfi), ActualsHelper.HFI.dtHFI.Rows.Count)
                        Next
                    End If
                    ActualsHelper.HFI.taHFI.Update(ActualsHelper.HFI.dtHFI)
                    ActualsHelper.HFI.taHFI.Transaction.Commit()
                Catch ex
                    ActualsHelper.HFI.taHFI.Transaction.Rollback()
                    MsgBox("SQL error deleting records.", MsgBoxStyle.Critical, My.Application.Info.Title)
                    ShowProgressInfo(False)
                    LogIssue("Operation aborted.", "E")
                    Return False
                Finally
                    ActualsHelper.HFI.taHFI.Transaction = Nothing
                    ActualsHelper.HFI.taHFI.Connection.Close()
                End Try
                ServiceGlobalVariables.ExecRqTrActuals = True
        End Select
        ShowProgressInfo(False)
        LogIssue("Success", "V")
        'Reload the active module
        MainWindow.ReloadActiveModule()
        Return True
    End Function


    ''' <summary>
    ''' Add an Issue entryt to the Issue ListBox based on the type of issue. 
    ''' </summary>
    ''' <param name="IssueID">Issue ID Code (can be "Reset" to clear the DGV or an ID imot the reserved "Message" column)</param>
    ''' <param name="IssueType">V for "Valid", I for info, W for Warning, E for Error</param>
    ''' <remarks>The IssueString corresponding to the individual ID tag is read from the form's message list. The DGV shows the xl spreadsheet cell and row number
    ''' for the realted issue if available</remarks>
    Public Sub LogIssue(ByVal IssueID As String, Optional ByVal IssueType As String = "", Optional ByVal dtRow As Integer = -1, Optional ByVal dtColName As String = "", Optional ByVal xlColName As String = "")
        Dim MessageStr As String = IssueID
        Dim ImgCode As System.Drawing.Image
        Dim RefCode As String
        Dim xlRow As Integer
        Dim xlRowStr As String
        Dim gvResult As Integer
        Dim MsgItem As Object

        If IssueID = "Reset" Then
            frm.dgvIssues.Rows.Clear()
            ErrorsFound = False
            frm.TabPageIssues.Text = String.Format(frm.TabPageIssuesTag, 0)
            Exit Sub
        End If

        'select the image for the issue type
        Select Case IssueType
            Case "V"
                ImgCode = My.Resources.bulb_green_16
            Case "I"
                ImgCode = My.Resources.bulb_blue_16
            Case "W"
                ImgCode = My.Resources.bulb_orange_16
            Case "E"
                ImgCode = My.Resources.bulb_red_16
                ' Only errors set ErrorsFound, which blocks both the preview and persisting.
                ErrorsFound = True
            Case Else
                ImgCode = My.Resources.bulb_lightgrey_16
        End Select

        'get the text message from the message list
        For Each MsgItem In frm.ListBoxMessages.Items
            ' Message entries take the form "ID|text". When no entry matches, the ID itself is
            ' shown.
            Dim parts() As String = CStr(MsgItem).Split("|"c)
            If parts(0) = IssueID Then
                MessageStr = parts(1)
                Exit For
            End If
        Next

        'build the cell reference
        If dtRow = -1 Then
            xlRow = -1
            xlRowStr = ""
        Else
            ' Converts a preview row to its one-based sheet row. With HdrRow 3, dtRow 0 gives row
            ' 4, so the reference reads like "C4".
            xlRow = HdrRow + dtRow + 1
            xlRowStr = xlRow
        End If
        ' Whichever of the two column names is missing is filled in from the mapping, when the
        ' mapping has it.
        If dtColName = "" Then
            If xlColName <> "" And mapping.Contains(xlColName) Then
                dtColName = mapping(xlColName).DataSetColumn
            End If
        ElseIf xlColName = "" Then
            If mapping.IndexOfDataSetColumn(dtColName) <> -1 Then
                xlColName = mapping.GetByDataSetColumn(dtColName).SourceColumn
            End If
        End If
        RefCode = xlColName & xlRowStr
        With frm
            gvResult = .dgvIssues.Rows.Add(ImgCode, IssueID, RefCode, MessageStr, xlRow, xlColName, dtRow, dtColName)
            .dgvIssues.Rows(gvResult).Cells(.MsgTextColumn.Name).ToolTipText = MessageStr
            .TabPageIssues.Text = String.Format(.TabPageIssuesTag, .dgvIssues.Rows.Count)
        End With
    End Sub

    ''' <summary>
    ''' Event triggered when the component encounters a problem while reading this workbok.
    ''' </summary>
    ''' <param name="sender">Sender object, not used.</param>
    ''' <param name="e">Event data.</param>
    ''' <remarks>The warning message is logged as an error.</remarks>
    Private Sub WbkFile_IoWarning(ByVal sender As System.Object, ByVal e As GemBox.Spreadsheet.IoWarningEventArgs) Handles WbkFile.IoWarning
        ' Load warnings count as errors, so any warning blocks the import.
        LogIssue(e.WarningMsg, "E")
    End Sub

    ''' <summary>
    ''' Event triggered when maximum rows per worksheet or number format is near the allowed limit.
    ''' </summary>
    ''' <param name="sender">Sender object, not used.</param>
    ''' <param name="e">Event data, used to set a value that determines whether to write "warning" worksheets that should inform users about the limit overrun.</param>
    ''' <remarks>Here disable the worksheet messages.</remarks>
    Private Sub WbkFile_LimitNear(ByVal sender As System.Object, ByVal e As GemBox.Spreadsheet.LimitEventArgs) Handles WbkFile.LimitNear
        ' Turning this off keeps GemBox from adding a warning worksheet to the workbook.
        e.WriteWarningWorksheet = False
    End Sub

    ''' <summary>
    ''' Event triggered when maximum rows per worksheet or number format exceeds the allowed limit.
    ''' </summary>
    ''' <param name="sender">Sender object, not used.</param>
    ''' <param name="e">Event data, used to set a value that determines whether to write "warning" worksheets that should inform users about the limit overrun.</param>
    ''' <remarks>A warning is logged and the worksheet messages are disabled.</remarks>
    Private Sub WbkFile_LimitReached(ByVal sender As System.Object, ByVal e As GemBox.Spreadsheet.LimitEventArgs) Handles WbkFile.LimitReached
        LogIssue("TooManyRows", "W")
        e.WriteWarningWorksheet = False
    End Sub

    ''' <summary>
    ''' If OnOff = True (start mode operation), show the progress information and the progress bar.
    ''' If OnOff = False (End mode) clear the information and hide the progress bar.
    ''' </summary>
    ''' <param name="OnOff">True if start of activity, False if End of activity</param>
    ''' <param name="ix">Current itnem no. being processes. Display is only updated on whole percent steps</param>
    ''' <param name="ii">Max no of items to be processed. If 0, only the information text is shown</param>
    ''' <remarks></remarks>
    Public Sub ShowProgressInfo(ByVal OnOff As Boolean, Optional ByVal ix As Integer = 0, Optional ByVal ii As Integer = 0)

        If OnOff Then
            If ii > 0 Then
                ' The display updates only when the tenths digit of the percentage is zero. With
                ' ii 200, ix 4 gives 2.0% and updates, while ix 5 gives 2.5% and is skipped.
                If Int(ix / ii * 100) = Int(ix / ii * 1000) / 10 Then
                    frm.LabelInfo.Text = frm.LabelInfo.Tag
                    frm.ProgressBar1.Visible = True
                    frm.ProgressBar1.Value = Math.Min(CInt(ix / ii * 100), 100)
                    frm.FlowLayoutPanel2.Refresh()
                End If
            Else
                frm.LabelInfo.Text = frm.LabelInfo.Tag
                frm.Refresh()
            End If
        Else
            frm.LabelInfo.Text = ""
            frm.ProgressBar1.Visible = False
        End If
    End Sub
End Class
