''' <summary>
''' Turns the imported spreadsheet preview into actual-value records in the HFI table. Each value is
''' validated, and every problem is logged through the parent import engine. PreFetchActuals is the
''' entry point: it scales numeric preview columns by the engine's currency multiple, then hands off
''' to one of three converters chosen by the engine's table layout. The flat converter makes one
''' output row per preview row, and the other two make one row per period column or per centre
''' column. Each converter clears the target table, walks the preview rows against the engine's
''' parallel field and header arrays, and adds a row only when the engine confirms its key is
''' unique. On normal completion the result comes from the engine's error flag, and the preview
''' table shared with the engine is changed in place along the way.
''' </summary>
Public Class ImportFromXlsActualsClass

    ''' <summary>
    ''' Target field that must hold a value in the flat layout; a null cell is logged instead of
    ''' being converted.
    ''' </summary>
    Private Const NumericFieldName1 As String = "Amount"
    ''' <summary>
    ''' Target field for the period. Its preview column is left out of currency scaling, and in the
    ''' flat layout it must arrive as text.
    ''' </summary>
    Private Const NumericFieldName2 As String = "PeriodDec"

    ''' <summary>
    ''' Same table object as the engine's dtPreview. The converters read it and also write shortened
    ''' and upper-cased values back into it.
    ''' </summary>
    Private dtPreview As DataTable
    ''' <summary>
    ''' Target table, taken from HFI. HFI is created by its field initializer before the constructor
    ''' body runs, so it exists when this is assigned.
    ''' </summary>
    Private dt As MainStorageDataSet.HFIDataTable
    ''' <summary>
    ''' Parent engine supplying the field map, layout and settings, conversion helpers, progress
    ''' display and the issue log.
    ''' </summary>
    Private ie As ImportFromExcelEngine

    ''' <summary>
    ''' Public owner of the target table, so the filled table is reachable through it after a
    ''' prefetch.
    ''' </summary>
    Public HFI As New HFIClass

    ''' <summary>
    ''' Captures the engine and its preview table once. If the engine later assigns a different
    ''' table to dtPreview, this instance keeps working on the one it captured here.
    ''' </summary>
    Public Sub New(ByVal Parent As ImportFromExcelEngine)
        ie = Parent
        dtPreview = ie.dtPreview
        dt = HFI.dtHFI
    End Sub

    ''' <summary>
    ''' Returns True only when the chosen converter finishes and the engine reports no errors. An
    ''' unknown layout logs UnknownModule and returns False.
    ''' </summary>
    Public Function PreFetchActuals() As Boolean
        ' ---PRECONDITIONS---
        ' All column Names and Headers must be correct & must have been prechecked by ImportEngineNET
        ' ---END-OF-PRECONDITIONS---
        Dim Ret As Boolean

        ie.ShowProgressInfo(True, 0, 0)

        ' Multiply Values by Currency Multiple
        For Each dc As DataColumn In dtPreview.Columns
            ' Only Double columns are scaled, and the column mapped to PeriodDec is skipped. The
            ' value passes through Decimal and is stored back into the Double column, so a cell of
            ' 12.5 with a multiple of 1000 becomes 12500. Because the scaling is written into the
            ' shared preview table, each call to this method scales the same cells again.
            If dc.DataType.Name = "Double" _
              And ie.GetFieldName(dc.ColumnName) <> NumericFieldName2 Then
                For Each DR As DataRow In dtPreview.Rows
                    ' Null cells are left alone, so the converters can still report them as
                    ' missing values.
                    If Not IsDBNull(DR(dc)) Then DR(dc) = CDec(DR(dc)) * ie.CurrencyMultiple
                Next
            End If
        Next

        ' The layout decides how preview cells map to output rows. Any value other than these
        ' three is rejected.
        Select Case ie.TableLayout
            Case "Flat"
                Ret = FromFlatPreviewToDt()
            Case "Periods"
                Ret = FromPeriodsAsColsPreviewToDt()
            Case "Centres"
                Ret = FromCentresAsColsPreviewToDt()
            Case Else
                ie.LogIssue("UnknownModule", "E", -1, "", "")
                Ret = False
        End Select
        ' Progress is hidden and SettingsModified is cleared whatever the result, including the
        ' early False returns inside the converters.
        ie.ShowProgressInfo(False, 0, 0)
        ie.SettingsModified = False
        Return Ret
    End Function

    ''' <summary>
    ''' Builds one output row per preview row. Each field is taken from ie.TableFields, with its
    ''' preview column named at the same index in ie.TableHeaders, so the two arrays must be
    ''' aligned. A row is still added when some of its fields logged errors, as long as its key is
    ''' unique; the failed fields are simply left unset.
    ''' </summary>
    Public Function FromFlatPreviewToDt() As Boolean

        ' Init function and declarations
        Dim DRDt As DataRow
        Dim DRPre As DataRow
        Dim RowNum As Integer
        ' Upper bound rather than count, because the field loop runs inclusively from 0.
        Dim maxCol As Integer = ie.TableFields.GetUpperBound(0)
        Dim fieldName As String = ""
        Dim Header As String = ""
        Dim FileRecords As Integer = dtPreview.Rows.Count
        Dim aDec As Decimal
        Dim X1 As String
        Dim blnX1 As Boolean

        ' Clear them. All rows of Prefetch table will be created here
        dt.Rows.Clear()

        ' Add the table records
        Try
            For Each DRPre In dtPreview.Rows
                ' Zero-based position in the preview. It is passed to every logged issue so the
                ' issue points at its source row.
                RowNum = dtPreview.Rows.IndexOf(DRPre)
                DRDt = dt.NewRow()
                For i = 0 To maxCol
                    fieldName = ie.TableFields(i)
                    Header = ie.TableHeaders(i)
                    ' Copy imported values to prefetch table
                    If dtPreview.Columns.Contains(Header) Then
                        ' If we need to check length (String fields)
                        If dt.Columns(fieldName).DataType.Name = "String" Then
                            ' A string longer than the target column's MaxLength is cut in the
                            ' preview row itself, so the checks below see the shortened value. The
                            ' cut is still logged as an error. Example: with MaxLength 10, a
                            ' 14-character value keeps its first 10 characters.
                            If Not IsDBNull(DRPre(Header)) Then
                                If Len(CStr(DRPre(Header))) > dt.Columns(fieldName).MaxLength Then
                                    DRPre(Header) = Left(DRPre(Header), dt.Columns(fieldName).MaxLength)
                                    ie.LogIssue("ValueTruncated", "E", RowNum, Header, "")
                                End If
                            End If
                        End If
                    End If

                    ' Validate and add all fields
                    Select Case fieldName
                        Case NumericFieldName1
                            ' Field Amount
                            ' Import field must not be empty
                            If IsDBNull(DRPre(Header)) Then
                                ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                            Else
                                ' CDec on a non-numeric cell throws. The outer Catch turns that
                                ' into a logged issue and ends the whole row loop.
                                DRDt(fieldName) = CDec(DRPre(Header))
                            End If

                        Case NumericFieldName2
                            ' Field PeriodDec
                            X1 = dtPreview.Columns(Header).DataType.Name
                            ' Only a text column is accepted here. The engine converts the text to
                            ' a period and signals an unparseable value with -1.
                            If X1 = "String" Then
                                ' Convert Import Text to periodDec
                                If IsDBNull(DRPre(Header)) Then
                                    ie.LogIssue("PeriodNotValid", "E", RowNum, Header, "")
                                Else
                                    aDec = ie.ToPeriodDec(CStr(DRPre(Header)))
                                    If aDec = -1 Then
                                        ie.LogIssue("PeriodNotValid", "E", RowNum, Header, "")
                                    Else
                                        DRDt(fieldName) = aDec
                                    End If
                                End If
                            Else
                                ' Any other column type raises an exception, which is logged as
                                ' Unknown below. The Try surrounds the row loop, so no further
                                ' rows are processed.
                                Throw New Exception("Unknown validation error")
                            End If

                        ' An account is copied only when it is non-null, non-empty and present in
                        ' the master account table.
                        Case "AccountID"
                            ' Field AccountID
                            If dtPreview.Columns.Contains(Header) Then
                                If IsDBNull(DRPre(Header)) Then
                                    ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                Else
                                    If CStr(DRPre(Header)) = "" Then
                                        ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                    Else
                                        ' Lets see if AccountID is in datamember
                                        If ServiceMasterData.dtAccounts.FindByAccountID(DRPre(Header)) Is Nothing Then
                                            ie.LogIssue("AcctNotValid", "E", RowNum, Header, "")
                                        Else
                                            DRDt(fieldName) = DRPre(Header)
                                        End If
                                    End If
                                End If
                            End If

                        Case "CentreID"
                            ' Field CentreID
                            If dtPreview.Columns.Contains(Header) Then
                                ' The centre is validated and copied only when the field is marked
                                ' obligatory. When it is optional, the output row gets no centre
                                ' value at all.
                                blnX1 = ie.TableFieldOblig(i)
                                If blnX1 Then
                                    If IsDBNull(DRPre(Header)) Then
                                        ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                    Else
                                        If CStr(DRPre(Header)) = "" Then
                                            ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                        Else
                                            ' Lets see if CentreID is in datamember
                                            If ServiceMasterData.dtCentres.FindByCentreID(DRPre(Header)) Is Nothing Then
                                                ie.LogIssue("CentreNotValid", "E", RowNum, Header, "")
                                            Else
                                                DRDt(fieldName) = DRPre(Header)
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                        Case "CreditYN"
                            ' Field CreditYN
                            If dtPreview.Columns.Contains(Header) Then
                                If IsDBNull(DRPre(Header)) Then
                                    ie.LogIssue("SideNotValid", "E", RowNum, Header, "")
                                Else
                                    ' Matching ignores case because the text is lowered first, and
                                    ' recognised codes are written back upper-cased into the
                                    ' preview. Example: "Cr" becomes "cr", matches the credit
                                    ' list, sets True and leaves "CR" in the preview. An empty
                                    ' string counts as debit, while a null cell is an error.
                                    X1 = CStr(DRPre(Header)).ToLower
                                    Select Case X1
                                        Case "1", "c", "cr", "ct", "ma"
                                            DRPre(Header) = CStr(DRPre(Header)).ToUpper
                                            DRDt(fieldName) = True
                                        Case "", "0", "d", "dt", "wn"
                                            DRPre(Header) = CStr(DRPre(Header)).ToUpper
                                            DRDt(fieldName) = False
                                        Case Else
                                            ie.LogIssue("SideNotValid", "E", RowNum, Header, "")
                                    End Select
                                End If
                            Else
                                ' With no CreditYN column in the preview, every row defaults to
                                ' debit.
                                DRDt(fieldName) = False
                            End If
                            ' Add all other fields
                        Case Else
                            ' Generic copy for the remaining fields. A null or empty value is an
                            ' error only for an obligatory field; otherwise it is skipped and the
                            ' output column stays unset.
                            blnX1 = dtPreview.Columns.Contains(Header)
                            If blnX1 Then
                                If IsDBNull(DRPre(Header)) Then
                                    blnX1 = ie.TableFieldOblig(i)
                                    If blnX1 Then
                                        ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                    End If
                                Else
                                    If CStr(DRPre(Header)) = "" Then
                                        blnX1 = ie.TableFieldOblig(i)
                                        If blnX1 Then
                                            ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                        End If
                                    Else
                                        DRDt(fieldName) = DRPre(Header)
                                    End If
                                End If
                            End If
                    End Select
                Next
                ' Add to Dt table
                blnX1 = ie.RowHasUniqueKey(DRDt, dt)
                ' The engine judges the key against the target table. A rejected row is logged and
                ' dropped, and the next preview row continues normally.
                If blnX1 Then
                    dt.Rows.Add(DRDt)
                Else
                    ie.LogIssue("KeyNotUnique", "E", RowNum, "", "")
                End If
                ' Progress is reported after each preview row, as the current index over the total
                ' row count.
                ie.ShowProgressInfo(True, RowNum, FileRecords)
            Next
        Catch ex As ConstraintException
            ' The catches sit outside the row loop, so the first exception stops the conversion
            ' and later rows are neither converted nor checked. A constraint violation is logged
            ' as a key clash, an ArgumentException as ValueTooLong, and anything else as Unknown,
            ' each against the current row.
            ie.LogIssue("KeyNotUnique", "E", RowNum, "", "")
        Catch ex As ArgumentException
            ie.LogIssue("ValueTooLong", "E", RowNum, Header, "")
        Catch ex As Exception
            ie.LogIssue("Unknown", "E", RowNum, Header, "")
        End Try

        ' If no errors, return true
        If ie.ErrorsFound Then
            ' Errors logged earlier also make the result False, including truncations logged in
            ' this method, even when every row was converted.
            Return False
        Else
            ' The Ready entry is logged only on success, at level "V" rather than "E".
            ie.LogIssue("Ready", "V", -1, "", "")
            Return True
        End If
    End Function

    ''' <summary>
    ''' Pivots a layout where each preview row holds account, centre and side columns followed by
    ''' period columns. One output row is made per period column, and all of them share that row's
    ''' account, centre and side. Only AccountID, CentreID and CreditYN may appear in the field map;
    ''' any other field logs an issue and returns False at once, leaving dt with the rows added so
    ''' far.
    ''' </summary>
    Public Function FromPeriodsAsColsPreviewToDt() As Boolean

        ' Init function and declarations
        Dim RowNum As Integer
        Dim maxCol As Integer = ie.TableFields.GetUpperBound(0)
        Dim fieldName As String = ""
        Dim Header As String = ""
        Dim FileRecords = dtPreview.Rows.Count
        Dim AccountID As String, CentreID As String
        Dim DRPre As DataRow
        Dim dcPre As DataColumn
        Dim DRDt As MainStorageDataSet.HFIRow
        Dim periodDec As Decimal
        Dim creditYN As Boolean
        Dim X1 As String

        ' Clear them. All rows of Prefetch table will be created here
        dt.Rows.Clear()

        ' Add the table records
        Try
            For Each DRPre In dtPreview.Rows
                RowNum = dtPreview.Rows.IndexOf(DRPre)
                ' Reset for each preview row so values never carry over from the previous row. A
                ' field that fails validation therefore leaves an empty account or centre in every
                ' row made for this preview row.
                AccountID = ""
                CentreID = ""
                creditYN = False
                For i = 0 To maxCol
                    fieldName = ie.TableFields(i)
                    Header = ie.TableHeaders(i)
                    ' Copy imported values to prefetch table
                    If dtPreview.Columns.Contains(Header) Then
                        ' If we need to check length (String fields)
                        If dt.Columns(fieldName).DataType.Name = "String" Then
                            If Not IsDBNull(DRPre(Header)) Then
                                If Len(CStr(DRPre(Header))) > dt.Columns(fieldName).MaxLength Then
                                    DRPre(Header) = Left(DRPre(Header), dt.Columns(fieldName).MaxLength)
                                    ie.LogIssue("ValueTruncated", "E", RowNum, Header, "")
                                End If
                            End If
                        End If
                    End If

                    ' Validate and add all fields
                    Select Case fieldName

                        Case "AccountID"
                            ' Field AccountID
                            If dtPreview.Columns.Contains(Header) Then
                                If IsDBNull(DRPre(Header)) Then
                                    ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                Else
                                    If CStr(DRPre(Header)) = "" Then
                                        ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                    Else
                                        ' Lets see if AccountID is in datamember
                                        If ServiceMasterData.dtAccounts.FindByAccountID(DRPre(Header)) Is Nothing Then
                                            ie.LogIssue("AcctNotValid", "E", RowNum, Header, "")
                                        Else
                                            AccountID = DRPre(Header)
                                        End If
                                    End If
                                End If
                            End If

                        Case "CentreID"
                            ' Field CentreID
                            If dtPreview.Columns.Contains(Header) Then
                                ' As in the flat layout, the centre is taken only when the field
                                ' is obligatory; otherwise CentreID stays empty.
                                If ie.TableFieldOblig(i) Then
                                    If IsDBNull(DRPre(Header)) Then
                                        ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                    Else
                                        If CStr(DRPre(Header)) = "" Then
                                            ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                        Else
                                            ' Lets see if CentreID is in datamember
                                            If ServiceMasterData.dtCentres.FindByCentreID(DRPre(Header)) Is Nothing Then
                                                ie.LogIssue("CentreNotValid", "E", RowNum, Header, "")
                                            Else
                                                CentreID = DRPre(Header)
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                        Case "CreditYN"
                            ' Field CreditYN
                            If dtPreview.Columns.Contains(Header) Then
                                If IsDBNull(DRPre(Header)) Then
                                    ie.LogIssue("SideNotValid", "E", RowNum, Header, "")
                                Else
                                    ' Same side codes as the flat layout. The result is kept in
                                    ' creditYN and applied to every period row built below.
                                    X1 = CStr(DRPre(Header)).ToLower
                                    Select Case X1
                                        Case "1", "c", "cr", "ct", "ma"
                                            DRPre(Header) = CStr(DRPre(Header)).ToUpper
                                            creditYN = True
                                        Case "", "0", "d", "dt", "wn"
                                            DRPre(Header) = CStr(DRPre(Header)).ToUpper
                                            creditYN = False
                                        Case Else
                                            ie.LogIssue("SideNotValid", "E", RowNum, Header, "")
                                    End Select
                                End If
                            Else
                                creditYN = False
                            End If

                        Case Else
                            ie.LogIssue("Unknown Validation Error", "E", RowNum, Header, "")
                            Return False
                    End Select
                Next

                ' Add rows from remaining columns (periods)
                For Each dcPre In dtPreview.Columns
                    ' Every preview column is tried as a period, including the fixed ones. Only
                    ' names that the engine turns into a value above zero count, so -1 and zero
                    ' are skipped. Example: a row with three period columns yields three output
                    ' rows with the same account, centre and side, each holding its own cell's
                    ' amount.
                    periodDec = ie.ToPeriodDec(dcPre.ColumnName)
                    If periodDec > 0 Then
                        ' An empty period cell is an error, and no row is made for that period.
                        If IsDBNull(DRPre(dcPre)) Then
                            ie.LogIssue("ReqValueNull", "E", RowNum, dcPre.ColumnName, "")
                        Else
                            ' Typed row from the HFI table. A cell that cannot become Decimal
                            ' throws, and the catches below end the loop. Double amounts here were
                            ' already scaled in PreFetchActuals.
                            DRDt = dt.NewHFIRow
                            DRDt.PeriodDec = periodDec
                            DRDt.AccountID = AccountID
                            DRDt.CentreID = CentreID
                            DRDt.CreditYN = creditYN
                            DRDt.Amount = CDec(DRPre(dcPre))
                            ' A key clash rejects only this period's row. The other periods of the
                            ' same preview row are still added.
                            If ie.RowHasUniqueKey(DRDt, dt) Then
                                dt.Rows.Add(DRDt)
                            Else
                                ie.LogIssue("KeyNotUnique", "E", RowNum, dcPre.ColumnName, "")
                            End If
                        End If
                    End If
                Next
                ie.ShowProgressInfo(True, RowNum, FileRecords)
            Next
        Catch ex As ConstraintException
            ' These catches log free-text messages instead of the short codes used by the flat
            ' layout; otherwise they behave the same way.
            ie.LogIssue("Error: KeyNotUnique", "E", RowNum, "", "")
        Catch ex As ArgumentException
            ie.LogIssue("Error: Value cannot be recognized or is too long", "E", RowNum, Header, "")
        Catch ex As Exception
            ie.LogIssue("Unknown error", "E", RowNum, Header, "")
        End Try

        ' If no errors, return true
        If ie.ErrorsFound Then
            ' As in the flat layout, any error logged earlier in the run gives False.
            Return False
        Else
            ie.LogIssue("Ready", "V", -1, "", "")
            Return True
        End If
    End Function

    ''' <summary>
    ''' Pivots a layout where each column beyond AccountID and CreditYN names a cost centre. One
    ''' output row is made per centre column, all for the single period ie.SelPeriod. The layout is
    ''' allowed only when the p_UseStructureCostCentres setting is on; otherwise the method returns
    ''' False without logging anything and without clearing dt.
    ''' </summary>
    Public Function FromCentresAsColsPreviewToDt() As Boolean

        ' Init function and declarations
        Dim RowNum As Integer
        Dim maxCol As Integer = ie.TableFields.GetUpperBound(0)
        Dim fieldName As String = ""
        Dim Header As String = ""
        Dim FileRecords As Integer
        Dim AccountID As String, CentreID As String
        Dim DRPre As DataRow
        Dim dcPre As DataColumn
        Dim DRDt As MainStorageDataSet.HFIRow
        Dim creditYN As Boolean
        Dim X1 As String

        ' Check if centres as Cols
        If Not My.Settings.p_UseStructureCostCentres Then
            Return False
        End If

        ' Counted only after the setting check, for the progress display.
        FileRecords = dtPreview.Rows.Count

        ' Clear them. All rows of Prefetch table will be created here
        dt.Rows.Clear()

        ' Add the table records
        Try
            For Each DRPre In dtPreview.Rows
                RowNum = dtPreview.Rows.IndexOf(DRPre)
                ' Reset for each preview row. CentreID needs no reset because it is set from each
                ' column name below.
                AccountID = ""
                creditYN = False
                For i = 0 To maxCol
                    fieldName = ie.TableFields(i)
                    Header = ie.TableHeaders(i)
                    ' Copy imported values to prefetch table
                    If dtPreview.Columns.Contains(Header) Then
                        ' If we need to check length (String fields)
                        If dt.Columns(fieldName).DataType.Name = "String" Then
                            If Not IsDBNull(DRPre(Header)) Then
                                If Len(CStr(DRPre(Header))) > dt.Columns(fieldName).MaxLength Then
                                    DRPre(Header) = Left(DRPre(Header), dt.Columns(fieldName).MaxLength)
                                    ie.LogIssue("ValueTruncated", "E", RowNum, Header, "")
                                End If
                            End If
                        End If
                    End If

                    ' Validate and add all fields
                    Select Case fieldName
                        Case "AccountID"
                            ' Field AccountID
                            If dtPreview.Columns.Contains(Header) Then
                                If IsDBNull(DRPre(Header)) Then
                                    ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                Else
                                    If CStr(DRPre(Header)) = "" Then
                                        ie.LogIssue("ReqValueNull", "E", RowNum, Header, "")
                                    Else
                                        ' Lets see if AccountID is in datamember
                                        If ServiceMasterData.dtAccounts.FindByAccountID(DRPre(Header)) Is Nothing Then
                                            ie.LogIssue("AcctNotValid", "E", RowNum, Header, "")
                                        Else
                                            AccountID = DRPre(Header)
                                        End If
                                    End If
                                End If
                            End If
                        Case "CreditYN"
                            ' Field CreditYN
                            If dtPreview.Columns.Contains(Header) Then
                                If IsDBNull(DRPre(Header)) Then
                                    ie.LogIssue("SideNotValid", "E", RowNum, Header, "")
                                Else
                                    X1 = CStr(DRPre(Header)).ToLower
                                    Select Case X1
                                        Case "1", "c", "cr", "ct", "ma"
                                            DRPre(Header) = CStr(DRPre(Header)).ToUpper
                                            creditYN = True
                                        Case "", "0", "d", "dt", "wn"
                                            DRPre(Header) = CStr(DRPre(Header)).ToUpper
                                            creditYN = False
                                        Case Else
                                            ie.LogIssue("SideNotValid", "E", RowNum, Header, "")
                                    End Select
                                End If
                            Else
                                creditYN = False
                            End If
                        ' CentreID is not accepted as a mapped field here, because the centres
                        ' come from the column names. Any field other than the two listed logs an
                        ' issue and returns False immediately.
                        Case Else
                            ie.LogIssue("Unknown error", "E", RowNum, Header, "")
                            Return False
                    End Select
                Next

                ' Add rows from remaining columns (centres)
                For Each dcPre In dtPreview.Columns
                    ' A column counts as a centre only if its name is an existing CentreID in the
                    ' master centre table. Any column whose name is not found, such as a mistyped
                    ' centre header, is skipped without an issue. Example: columns AccountID,
                    ' CreditYN, C1 and C2, with C1 and C2 known centres, give two rows per preview
                    ' row.
                    CentreID = dcPre.ColumnName
                    If Not ServiceMasterData.dtCentres.FindByCentreID(CentreID) Is Nothing Then
                        If IsDBNull(DRPre(dcPre)) Then
                            ie.LogIssue("ReqValueNull", "E", RowNum, CentreID, "")
                        Else
                            DRDt = dt.NewHFIRow
                            ' Every row gets the engine's selected period instead of a value from
                            ' the file.
                            DRDt.PeriodDec = ie.SelPeriod
                            DRDt.AccountID = AccountID
                            DRDt.CentreID = CentreID
                            DRDt.CreditYN = creditYN
                            DRDt.Amount = CDec(DRPre(dcPre))
                            ' A key clash rejects only this centre's row. The other centres of the
                            ' same preview row are still added.
                            If ie.RowHasUniqueKey(DRDt, dt) Then
                                dt.Rows.Add(DRDt)
                            Else
                                ie.LogIssue("KeyNotUnique", "E", RowNum, CentreID, "")
                            End If
                        End If
                    End If
                Next
                ie.ShowProgressInfo(True, RowNum, FileRecords)
            Next
        Catch ex As ConstraintException
            ' Any exception ends the remaining rows, as in the other layouts, and is logged
            ' against the current row.
            ie.LogIssue("Error: KeyNotUnique", "E", RowNum, "", "")
        Catch ex As ArgumentException
            ie.LogIssue("Error: Value cannot be recognized or is too long", "E", RowNum, Header, "")
        Catch ex As Exception
            ie.LogIssue("Unknown error", "E", RowNum, Header, "")
        End Try

        ' If no errors, return true
        If ie.ErrorsFound Then
            ' Earlier logged errors, including truncations, make the result False.
            Return False
        Else
            ie.LogIssue("Ready", "V", -1, "", "")
            Return True
        End If

    End Function

End Class
