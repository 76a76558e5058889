' Moves accounts, cost centres, scenarios, actuals rows and report templates between in-memory
' DataTables and delimited text files chosen in the import/export wizard. Every import fills a
' table through ImportFromFile and every export writes one through ExportToFile; both take the
' file path, separator, header flag, field list and column mapping from ImportExportWizard. After
' ImportFromFile succeeds, each import method saves through its own data class. If it fails, the
' method either reloads master data or returns without saving. Progress goes to MainWindow's
' progress bar and status label, and messages go to the wizard's log box. CancelReq is shared with
' the UI and is polled during ImportActuals.
Imports BizCtrlsLib
Imports GemBox.Spreadsheet

Public Class ImportExportEngine

    ''' <summary>
    ''' Marks the one synthetic line per template that ExportRepTemplates adds to carry the
    ''' template's description and style. ImportRepTemplates matches it case-insensitively, turns it
    ''' back into template fields and drops it before saving.
    ''' </summary>
    Private Const RepTemplateHeaderStr As String = "[Header]"

    ''' <summary>
    ''' Polled after each Application.DoEvents in both ImportActuals loops. If the UI sets it to
    ''' True, the import returns False before either UpdateHFI call, so nothing is saved.
    ''' </summary>
    Public CancelReq As Boolean = False

    ''' <summary>
    ''' Clears the accounts table and refills it from the file alone. On failure it calls
    ''' ReLoadMasterData to bring back the cleared rows. On success it calls PurgeAccounts, then
    ''' UpdateAccounts, and flags a full recalculation.
    ''' </summary>
    Public Function ImportAccounts() As Boolean
        ServiceMasterData.dtAccounts.Rows.Clear()
        If Not ImportFromFile(ServiceMasterData.dtAccounts) Then
            ServiceMasterData.ReLoadMasterData()
            Return False
        Else
            ServiceMasterData.PurgeAccounts()
            ServiceMasterData.UpdateAccounts()
            ServiceGlobalVariables.ExecRqTrRecalcAll = True
            Return True
        End If
    End Function

    ''' <summary>
    ''' Follows the same clear, import, then reload-or-purge-and-save sequence as ImportAccounts,
    ''' applied to the cost centre table.
    ''' </summary>
    Public Function ImportCostCentres() As Boolean
        ServiceMasterData.dtCentres.Rows.Clear()
        If Not ImportFromFile(ServiceMasterData.dtCentres) Then
            ServiceMasterData.ReLoadMasterData()
            Return False
        Else
            ServiceMasterData.PurgeCostCentres()
            ServiceMasterData.UpdateCostCentres()
            ServiceGlobalVariables.ExecRqTrRecalcAll = True
            Return True
        End If
    End Function

    ''' <summary>
    ''' Follows the same clear, import, then reload-or-purge-and-save sequence as ImportAccounts,
    ''' applied to the scenario table.
    ''' </summary>
    Public Function ImportScenarios() As Boolean
        ServiceMasterData.dtScenarios.Rows.Clear()
        If Not ImportFromFile(ServiceMasterData.dtScenarios) Then
            ServiceMasterData.ReLoadMasterData()
            Return False
        Else
            ServiceMasterData.PurgeScenarios()
            ServiceMasterData.UpdateScenarios()
            ServiceGlobalVariables.ExecRqTrRecalcAll = True
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the file into a fresh actuals table and checks each row. It then loads the stored rows
    ''' in the imported period range and finds stored rows that clash with imported ones. Clashing
    ''' stored rows are deleted if the user allows it. The deletions are saved first, then the
    ''' imported rows.
    ''' </summary>
    Public Function ImportActuals() As Boolean

        Dim ActuIEn As HFIClass = New HFIClass
        Dim StartPeriod As Decimal
        Dim EndPeriod As Decimal
        Dim curz As Integer
        Dim total As Integer

        Dim curp As HFIClass = New HFIClass
        Dim curi As Integer
        Dim curRow As MainStorageDataSet.HFIRow

        Dim crp As Integer
        Dim crp_old As Integer

        Dim LogDataOverwritten As String
        crp_old = 0
        crp = 0
        LogDataOverwritten = My.Resources.ImportExportEngineLogDataOverwritten
        Dim t1 As String = My.Resources.MainStatusLblValidatingData
        ' Reset so that a cancel left over from an earlier run does not stop this one at the first
        ' DoEvents.
        CancelReq = False
        ' Becomes True after the first "Yes". Later conflicts are then deleted without asking
        ' again.
        Dim Overwrite As Boolean = False

        With ActuIEn
            .dtHFI.Rows.Clear()
            If Not ImportFromFile(.dtHFI) Then
                Return False
            End If

            ' An empty file returns success before Compute runs. Min over no rows yields DBNull,
            ' which CDec cannot convert.
            If .dtHFI.Rows.Count = 0 Then
                Return True
            End If

            ' The lowest and highest imported PeriodDec bound the stored rows fetched at LoadHFI.
            ' For example, imported periods 3, 5 and 4 give the range 3 to 5.
            StartPeriod = CDec(.dtHFI.Compute("Min(PeriodDec)", ""))
            EndPeriod = CDec(.dtHFI.Compute("Max(PeriodDec)", ""))

        End With
        With MainWindow
            .MainProgressBar.Visible = True
            .MainProgressBar.Value = 0
            .MainStatusLabel.Text = t1
        End With

        ImportExportWizard.TextBoxLog.Text &= vbCrLf & My.Resources.ImportExportEngineLogValidatingData & vbCrLf

        curz = 0
        total = ActuIEn.dtHFI.Rows.Count

        For Each curRow In ActuIEn.dtHFI.Rows
            curz = curz + 1

            ' With structural cost centres on, one row with a null or empty CentreID aborts the
            ' whole import before anything is saved. This check also guarantees that the CentreID
            ' read in the conflict test is never null.
            If My.Settings.p_UseStructureCostCentres Then
                If curRow.IsCentreIDNull Then
                    ImportExportWizard.TextBoxLog.Text &= vbCrLf & My.Resources.ImportExportEngineLogEmptyCC & vbCrLf
                    Return False
                Else
                    If curRow.CentreID = "" Then
                        ImportExportWizard.TextBoxLog.Text &= vbCrLf & My.Resources.ImportExportEngineLogEmptyCC & vbCrLf
                        Return False
                    End If
                End If

            End If

            ' An unmapped or empty CreditYN column leaves the field null, so it is set to debit
            ' here.
            If curRow.IsCreditYNNull Then
                curRow.CreditYN = False
            End If


            ' "/" is floating division. For example, row 37 of 200 gives Int(18.5) = 18. The bar
            ' is only written when the whole percentage changes.
            crp = Int(curz / total * 100)
            If crp <> crp_old Then
                crp_old = crp
                MainWindow.MainProgressBar.Value = crp
            End If
            ' Lets the form repaint and handle a cancel click that sets CancelReq.
            Application.DoEvents()
            If CancelReq Then
                Return False
            End If
        Next
        ' Resets crp_old so that the first percentage of the conflict phase is always shown.
        MainWindow.MainProgressBar.Value = 0
        crp_old = 0

        curp.LoadHFI(StartPeriod, EndPeriod)

        curz = curp.dtHFI.Rows.Count

        If curz > 0 Then

            ' Walks from the last index down, so a deletion that removes a row cannot shift rows
            ' not yet visited.
            For curi = curz - 1 To 0 Step -1

                Dim curp_row As MainStorageDataSet.HFIRow

                curp_row = curp.dtHFI(curi)

                Dim Conflict As Boolean = False

                Dim curRow_loc As MainStorageDataSet.HFIRow

                ' A stored row conflicts when an imported row has the same PeriodDec and
                ' AccountID. With cost centres on, its CentreID must also be null or equal to the
                ' imported one. For example, imported (5, A1, C1) against stored (5, A1, C2)
                ' conflicts only when cost centres are off.
                For Each curRow_loc In ActuIEn.dtHFI.Rows
                    If curRow_loc.PeriodDec = curp_row.PeriodDec Then

                        If curRow_loc.AccountID = curp_row.AccountID Then
                            If My.Settings.p_UseStructureCostCentres Then
                                'CC considered
                                If curp_row.IsCentreIDNull Then
                                    Conflict = True
                                    Exit For
                                Else
                                    If curRow_loc.CentreID = curp_row.CentreID Then
                                        Conflict = True
                                        Exit For
                                    End If
                                End If

                            Else
                                Conflict = True
                                Exit For
                            End If
                        End If

                    End If

                Next

                ' Answering "No" returns before either UpdateHFI call, so the stored data stays
                ' unchanged.
                If Conflict Then
                    If Not Overwrite Then
                        Dim result As MsgBoxResult = MsgBox(My.Resources.ImportExportEngineMsgImportDataAlreadyExists, _
                                                          MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, _
                                                         My.Application.Info.Title)
                        If result = MsgBoxResult.Yes Then
                            Overwrite = True
                            ImportExportWizard.TextBoxLog.Text &= My.Resources.ImportExportEngineLogDataOverwrittenBrief & vbCrLf
                        Else
                            ImportExportWizard.TextBoxLog.Text &= vbCrLf & My.Resources.ImportExportEngineLogOperationAborted & vbCrLf
                            Return False
                        End If
                    End If

                    If Overwrite Then
                        curp_row.Delete()
                    End If


                End If

                ' Because the loop runs backwards, this counts rows already visited. With 50 rows,
                ' curi 49 gives 2% and curi 0 gives 100%.
                crp = Int((curz - curi) / curz * 100)
                If crp <> crp_old Then
                    crp_old = crp
                    MainWindow.MainProgressBar.Value = crp
                    MainWindow.MainStatusLabel.Text = t1 & " (" & crp & "%)"
                End If

                Application.DoEvents()
                If CancelReq Then
                    Return False
                End If

            Next

            ' Conflicting stored rows are removed first. A failure here returns before the
            ' imported rows are saved.
            If Not curp.UpdateHFI Then
                Return False
            End If
        End If


        If Not ActuIEn.UpdateHFI() Then
            Return False
        End If

        ImportExportWizard.TextBoxLog.Text &= vbCrLf & My.Resources.ImportExportEngineLogIntegrityComplete & vbCrLf


        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady

        ' Reloads the actuals view if that form is open, then flags actuals-dependent processing.
        If CommonFunctions.FormIsLoaded(ActualsForm.Name) > 0 Then
            ActualsForm.ForceReloadView()
        End If

        ServiceGlobalVariables.ExecRqTrActuals = True

        Return True

    End Function

    ''' <summary>
    ''' Loads template lines from the file and asks once about each existing template that has lines
    ''' in it. It then purges the confirmed templates' stored lines and creates any missing template
    ''' records. Header lines are copied into template records and removed, then lines and templates
    ''' are saved. Finally it recalculates template lines and reloads the active module.
    ''' </summary>
    Public Function ImportRepTemplates() As Boolean

        Dim CurTemplate As String = ""
        If CommonFunctions.FormIsLoaded(RepTemplatesEditor.Name) > 0 Then
            With RepTemplatesEditor
                CurTemplate = .tbRepTemplateID.Text
            End With
        End If

        Dim ReLin As RepTemplateLinesClass = New RepTemplateLinesClass
        With ReLin
            .dtRepTemplateLines.Rows.Clear()
            If ImportFromFile(.dtRepTemplateLines) Then

                'get rid of conflicts
                Dim Confirmed As New List(Of String)
                MainWindow.MainProgressBar.Visible = False
                MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblValidatingData

                For Each rrow As MainStorageDataSet.RepTemplatesRow In ServiceMasterData.dtRepTemplates.Rows
                    ' Single quotes are doubled so that an ID containing an apostrophe stays valid
                    ' in the filter. For example, AB'C becomes 'AB''C'.
                    Dim countrows As Integer = CInt(.dtRepTemplateLines.Compute("Count(RepTemplateID)", "RepTemplateID = '" & rrow.RepTemplateID.Replace("'", "''") & "'"))

                    If countrows > 0 Then
                        Dim msgBoxStr As String = String.Format(My.Resources.ImportExportWizMsgTemplateAlreadyExists, rrow.RepTemplateID)
                        Dim result As MsgBoxResult = MsgBox(msgBoxStr, _
                                                            MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, _
                                                            My.Application.Info.Title)

                        If result = MsgBoxResult.Yes Then
                            ' Only templates that appear in the file are purged, once every one
                            ' of them is confirmed. The first "No" aborts the whole import.
                            Confirmed.Add(rrow.RepTemplateID)

                        Else
                            ImportExportWizard.TextBoxLog.Text &= vbCrLf & "Import operation aborted by the user." & vbCrLf
                            Return False

                        End If

                    End If

                Next
                ' Purging starts only after every prompt got "Yes", so an abort leaves stored
                ' lines intact.
                For Each ID As String In Confirmed
                    If Not .PurgeRepTemplateLines(ID) Then
                        MsgBox("Internal sql error")
                        Return False
                    End If
                Next

                ' Rows.Find looks up the template by primary key. A missing template is added with
                ' its ID in the first two columns, "T", 1 and an empty string. Every template with
                ' at least one imported line gets StatusCode 1.
                For Each curRow As MainStorageDataSet.RepTemplateLinesRow In .dtRepTemplateLines.Rows
                    Dim crow As MainStorageDataSet.RepTemplatesRow
                    crow = CType(ServiceMasterData.dtRepTemplates.Rows.Find(curRow.RepTemplateID), MainStorageDataSet.RepTemplatesRow)
                    If crow Is Nothing Then
                        crow = CType(ServiceMasterData.dtRepTemplates.Rows.Add(curRow.RepTemplateID, curRow.RepTemplateID, "T", 1, ""), MainStorageDataSet.RepTemplatesRow)
                    End If
                    crow.StatusCode = 1
                    ' A header line sets the template description from Description1. RepStyle
                    ' becomes "A" only when LineType is exactly "A"; "a" or any other value gives
                    ' "T".
                    If curRow.FSI.ToLower = RepTemplateHeaderStr.ToLower Then
                        crow.Description = curRow.Description1
                        If curRow.LineType = "A" Then
                            crow.RepStyle = "A"
                        Else
                            crow.RepStyle = "T"
                        End If
                    End If
                Next

                Dim t As Integer
                ' Header lines are removed before saving so they are not stored as template lines.
                ' Rows added by import are removed outright by Delete, so the loop goes backwards.
                For t = .dtRepTemplateLines.Rows.Count - 1 To 0 Step -1
                    Dim lrow As MainStorageDataSet.RepTemplateLinesRow = .dtRepTemplateLines.Item(t)
                    If lrow.FSI.ToLower = RepTemplateHeaderStr.ToLower Then
                        lrow.Delete()
                    End If
                Next
                ' Lines are saved before the template records at UpdateRepTemplates.
                If Not .UpdateRepTemplateLines Then
                    Return False
                End If

                ServiceMasterData.UpdateRepTemplates()

            Else
                Return False
            End If

        End With
        Dim tdat As RepTemplatesEngine
        tdat = New RepTemplatesEngine
        tdat.RecalculateLines()
        tdat = Nothing

        ' Simplified accounts are regenerated only when structural accounts are off.
        If Not My.Settings.p_UseStructureAccounts Then
            Dim accgen As AccountsGenerator
            accgen = New AccountsGenerator
            accgen.PopulateSimplifiedAccounts()
            accgen = Nothing
        End If
        MainWindow.ReloadActiveModule()


        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady


        Return True

    End Function


    ''' <summary>
    ''' Returns ExportToFile's result for the accounts table. The next two methods do the same for
    ''' cost centres and scenarios.
    ''' </summary>
    Public Function ExportAccounts() As Boolean
        If ExportToFile(ServiceMasterData.dtAccounts) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ExportCostCentres() As Boolean
        If ExportToFile(ServiceMasterData.dtCentres) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ExportScenarios() As Boolean
        If ExportToFile(ServiceMasterData.dtScenarios) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' If the actuals form is open, it exports that form's current view after the user clicks OK.
    ''' ToTable keeps the view's row filter and sort. Otherwise it loads all stored actuals, sorted
    ''' by period, account and centre. Cancelling either prompt logs an abort and returns False.
    ''' </summary>
    Public Function ExportActuals() As Boolean
        Dim result As MsgBoxResult
        Dim HFIClass As HFIClass
        If CommonFunctions.FormIsLoaded(ActualsForm.Name) > 0 Then
            result = MsgBox(My.Resources.ImportExportEngineMsgConfirmExportRangeSel, _
                                               MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, _
                                               My.Application.Info.Title)
            If result = MsgBoxResult.Ok Then
                If ExportToFile(ActualsForm.HFI.dtHFI.DefaultView.ToTable) Then
                    ImportExportWizard.TextBoxLog.Text &= vbCrLf & My.Resources.ImportExportEngineLogIntegrityComplete & vbCrLf
                    Return True
                Else
                    Return False
                End If
            End If


        Else
            result = MsgBox(My.Resources.ImportExportEngineMsgConfirmExportRangeAll, _
                                               MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, _
                                               My.Application.Info.Title)

            If result = MsgBoxResult.Ok Then
                HFIClass = New HFIClass
                With HFIClass

                    ' The sort is set before loading; the view follows later changes, so ToTable
                    ' returns the rows in this order.
                    .dtHFI.DefaultView.Sort = "PeriodDec, AccountID, CentreID"
                    .dtHFI.Rows.Clear()
                    .LoadHFI()
                    If ExportToFile(.dtHFI.DefaultView.ToTable) Then
                        ImportExportWizard.TextBoxLog.Text &= vbCrLf & My.Resources.ImportExportEngineLogIntegrityComplete & vbCrLf
                        Return True
                    Else
                        Return False
                    End If

                End With
            End If
        End If

        ' This point is reached only when a prompt was not answered OK, because both OK paths
        ' return earlier.
        If result <> MsgBoxResult.Ok Then
            ImportExportWizard.TextBoxLog.Text &= vbCrLf & My.Resources.ImportExportEngineLogOperationAborted & vbCrLf
        End If

        Return False

    End Function

    ''' <summary>
    ''' Closes the template open in the editor and loads every template line. It adds one header
    ''' line per template and writes them all sorted by template and line order. It then reopens the
    ''' template that was being viewed.
    ''' </summary>
    Public Function ExportRepTemplates() As Boolean

        Dim CurTemplate As String = ""
        If CommonFunctions.FormIsLoaded(RepTemplatesEditor.Name) > 0 Then
            With RepTemplatesEditor
                CurTemplate = .tbRepTemplateID.Text
                .CloseViewedTemplate()
            End With
        End If

        Dim ReLin As RepTemplateLinesClass = New RepTemplateLinesClass
        With ReLin
            .dtRepTemplateLines.DefaultView.Sort = "RepTemplateID, LineOrder"
            .dtRepTemplateLines.Rows.Clear()
            .LoadRepTemplateLines()


            For Each rrow As MainStorageDataSet.RepTemplatesRow In ServiceMasterData.dtRepTemplates.Rows
                Dim newRow As MainStorageDataSet.RepTemplateLinesRow
                newRow = .dtRepTemplateLines.NewRepTemplateLinesRow()
                newRow.RepTemplateID = rrow.RepTemplateID
                newRow.FSI = RepTemplateHeaderStr
                newRow.Description1 = rrow.Description
                newRow.LineType = rrow.RepStyle
                ' A LineOrder of -1 sorts the header ahead of any line with order 0 or more, so it
                ' leads each template's block.
                newRow.LineOrder = -1
                .dtRepTemplateLines.Rows.Add(newRow)
            Next
            If Not ExportToFile(.dtRepTemplateLines.DefaultView.ToTable) Then
                Return False
            End If

        End With
        If CommonFunctions.FormIsLoaded(RepTemplatesEditor.Name) > 0 Then
            With RepTemplatesEditor
                .OpenTemplate(CurTemplate)
            End With
        End If
        Return True

    End Function

    ''' <summary>
    ''' Reads the wizard's file one line at a time. A header row is used only to count columns. Each
    ''' line is split on the separator and must have the same column count as the first line read.
    ''' MappingArray(i) gives the file column for target field i, and -1 means unmapped. Empty
    ''' compulsory fields are logged but reading continues, so all of them are reported. Any
    ''' exception stops reading, and rows already added stay in DT.
    ''' </summary>
    Private Function ImportFromFile(ByRef DT As DataTable) As Boolean
        Dim InFileColumns As Integer
        Dim InsValue As String
        Dim InStr As String

        Dim InStrs() As String
        Dim curRow As DataRow
        Dim FieldNo As Integer
        Dim GoodOrBad As Boolean = True
        Dim InpSt As System.IO.StreamReader = Nothing
        Dim count As Integer = 0
        Dim recno As Integer = 0
        Dim i, j, rline As Integer
        Dim CurChr As Char = ImportExportWizard.TextBoxSepChr.Text

        With ImportExportWizard


            .TextBoxLog.Text = ""

            ' A missing file replaces the log with a message and returns before any reader is
            ' opened.
            If Not System.IO.File.Exists(.TextBoxPath.Text) Then
                .TextBoxLog.Text = "The specified file does not exist!" & vbCrLf
                GoodOrBad = False
                Return False
            End If

            MainWindow.MainProgressBar.Visible = False
            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReadingFile
            MainWindow.Refresh()

            Try
                ' Byte-order-mark detection lets the reader read back the UTF-16 files that
                ' ExportToFile writes.
                InpSt = New System.IO.StreamReader(.TextBoxPath.Text, True)

                If .CheckBoxHeaderRow.Checked Then 'headers are present so we must find out how many fields must be mapped
                    InStr = InpSt.ReadLine()
                    InStrs = InStr.Split(CurChr)
                    InFileColumns = UBound(InStrs) + 1
                End If

                While InpSt.Peek <> -1
                    rline += 1
                    InStr = InpSt.ReadLine()
                    InStrs = InStr.Split(CurChr)

                    ' Without a header row, the first data line sets the expected column count.
                    If Not .CheckBoxHeaderRow.Checked And rline = 1 Then 'no headers present, so only one row available
                        InFileColumns = UBound(InStrs) + 1
                    End If

                    ' For example, if 5 columns are expected, "a;b;c" splits into 3 and is
                    ' rejected. This surfaces as "Inappropriate file structure" at that line.
                    If InFileColumns <> UBound(InStrs) + 1 Then
                        Throw New System.Exception("File structure inconsistent")
                    End If

                    'trimming values here
                    For n As Integer = 0 To UBound(InStrs)
                        InStrs(n) = Trim(InStrs(n))
                    Next

                    curRow = DT.NewRow()

                    ' Loops over target fields, not file columns. A MappingArray value past the
                    ' line's last column throws and is caught by the general handler.
                    For i = 0 To UBound(.TableFields)
                        If .MappingArray(i) = -1 Then
                            Select Case DT.Columns.Item(.TableFields(i)).ColumnName
                                Case "CreditYN"
                                    curRow.Item(.TableFields(i)) = False
                            End Select

                        Else
                            InsValue = InStrs(.MappingArray(i))

                            ' Only marks failure; it does not stop the loop.
                            If Not ValidateItemStr(InsValue, rline, i) Then
                                GoodOrBad = False
                            End If
                            ' An empty value of a non-text field, as export writes a null one, stays null.
                            If InsValue = "" And DT.Columns.Item(.TableFields(i)).DataType IsNot GetType(String) Then Continue For
                            Select Case DT.Columns.Item(.TableFields(i)).DataType.ToString
                                Case "System.String"
                                    curRow.Item(.TableFields(i)) = InsValue
                                Case "System.Decimal"
                                    ' Currency style in the current culture accepts symbols,
                                    ' thousands separators and parentheses. In en-US, "(1,234.50)"
                                    ' parses as -1234.50.
                                    curRow.Item(.TableFields(i)) = Decimal.Parse(InsValue, System.Globalization.NumberStyles.Currency)
                                Case "System.Byte"
                                    curRow.Item(.TableFields(i)) = Byte.Parse(InsValue, System.Globalization.NumberStyles.Number)
                                Case "System.Int16"
                                    curRow.Item(.TableFields(i)) = Int16.Parse(InsValue, System.Globalization.NumberStyles.Number)
                                Case "System.Int32"
                                    curRow.Item(.TableFields(i)) = Int32.Parse(InsValue, System.Globalization.NumberStyles.Number)
                                Case "System.Boolean"
                                    ' Val gives 0 for non-numeric text, so "abc" becomes False.
                                    ' "2" becomes True.
                                    curRow.Item(.TableFields(i)) = Convert.ToBoolean(Val(InsValue))
                                Case "System.DateTime"
                                    curRow.Item(.TableFields(i)) = Date.Parse(InsValue)
                                Case Else
                                    MsgBox("Internal error: unrecognized format in import file: " & _
                                            DT.Columns.Item(.TableFields(i)).DataType.ToString)

                                    ' Falls back to the raw string; the DataTable then converts it
                                    ' or throws.
                                    curRow.Item(.TableFields(i)) = InsValue
                            End Select


                            Select Case DT.Columns.Item(.TableFields(i)).ColumnName
                                Case "Amount"
                                    ' For example, 12.5 in the file with a CurrencyMultiple of
                                    ' 1000 is stored as 12500.
                                    curRow.Item(.TableFields(i)) *= .CurrencyMultiple

                                Case "CreditYN"
                                    ' This overrides the Boolean parse above. "1", "c", "cr", "ct"
                                    ' and "ma" mean credit in any case; anything else, including
                                    ' the "D" that export writes, means debit.
                                    Select Case InsValue.ToLower
                                        Case "1", "c", "cr", "ct", "ma"
                                            curRow.Item(.TableFields(i)) = True
                                        Case Else
                                            curRow.Item(.TableFields(i)) = False
                                    End Select

                            End Select

                        End If
                    Next


                    ' Adding a row with a duplicate key raises ConstraintException. Values too
                    ' long or of the wrong form raise ArgumentException when assigned. Both are
                    ' logged with rline, which counts data lines only and excludes any header
                    ' line.
                    DT.Rows.Add(curRow)
                    count += 1
                End While

            Catch ex As ConstraintException
                ' The specific handlers come before the general Exception handler so they can log
                ' their own messages.
                GoodOrBad = False
                .TextBoxLog.Text &= "Line: " & rline & " " & "Error: The key field value is not unique." & vbCrLf

            Catch ex As ArgumentException
                GoodOrBad = False
                .TextBoxLog.Text &= "Line: " & rline & " " & "Error: The imported value contains invalid characters or is too long." & vbCrLf

            Catch ex As Exception
                GoodOrBad = False
                .TextBoxLog.Text &= "Line: " & rline & " " & "Error: Inappropriate file structure." & vbCrLf

            Finally
                ' Runs on success and on failure. The count covers rows added before any error.
                .TextBoxLog.Text &= vbCrLf & "Imported " & count & " records." & vbCrLf & vbCrLf
                If GoodOrBad Then
                    .TextBoxLog.Text &= "All the records have been imported successfully." & vbCrLf & vbCrLf

                Else
                    .TextBoxLog.Text &= "Error importing file: The wizard failed to import all or some of the records." & vbCrLf
                    .TextBoxLog.Text &= "The system will not be updated with partially imported data." & vbCrLf
                    .TextBoxLog.Text &= "Please correct your import file and repeat the procedure." & vbCrLf
                End If

            End Try

            ' InpSt is Nothing when opening failed. Any error from closing it here is ignored.
            Try
                Erase InStrs
                InpSt.Close()
                InpSt.Dispose()
            Catch ex As Exception

            End Try

            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady

            If GoodOrBad Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' j is the target field index, not the file column. Only an empty value in a compulsory field
    ''' fails. Other values are checked when they are parsed.
    ''' </summary>
    Private Function ValidateItemStr(ByVal CurItem As String, ByVal r As Integer, ByVal j As Integer) As Boolean

        With ImportExportWizard

            If .TableFieldOblig(j) And (CurItem = "") Then
                .TextBoxLog.Text &= "Line: " & r & " " & "Error: One of the compulsory fields is empty." & vbCrLf
                Return False

            End If

        End With

        Return True

    End Function


    ''' <summary>
    ''' Overwrites the file in UTF-16. Output columns come from ListBox2's item count, and
    ''' MappingArray(i) gives the table field for output column i. This is the reverse of its use on
    ''' import. Null values are written as empty fields.
    ''' </summary>
    Private Function ExportToFile(ByRef DT As DataTable) As Boolean


        Dim OutStr As String
        Dim CurField As String
        Dim CurValue As String
        Dim CurChr As Char = ImportExportWizard.TextBoxSepChr.Text

        Dim OutSt As System.IO.StreamWriter = Nothing
        Dim GoodOrBad As Boolean = True
        Dim i As Integer
        Dim rline As Integer
        Dim RowCount As Integer
        Dim crp As Integer
        Dim crp_old As Integer
        crp = 0
        crp_old = 0

        MainWindow.MainProgressBar.Visible = True
        MainWindow.MainProgressBar.Value = 0
        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblWritingFile
        MainWindow.Refresh()

        With ImportExportWizard


            .TextBoxLog.Text = ""
            Try
                OutSt = New System.IO.StreamWriter(.TextBoxPath.Text, False, System.Text.Encoding.Unicode)
                OutStr = ""

                If .CheckBoxHeaderRow.Checked Then
                    For i = 0 To ImportExportWizard.ListBox2.Items.Count - 1
                        If i = 0 Then
                            OutStr = .TableHeaders(.MappingArray(i))
                        Else
                            OutStr = OutStr & CurChr & .TableHeaders(.MappingArray(i))
                        End If
                    Next
                    OutSt.WriteLine(OutStr)
                End If

                If DT.Rows.Count > 0 Then
                    RowCount = DT.Rows.Count
                    For rline = 0 To DT.Rows.Count - 1
                        OutStr = ""
                        For i = 0 To ImportExportWizard.ListBox2.Items.Count - 1
                            CurField = .TableFields(.MappingArray(i))
                            If Not IsDBNull(DT(rline)(CurField)) Then
                                Select Case DT.Columns.Item(CurField).DataType.ToString
                                    Case "System.String"
                                        CurValue = Trim(CStr(DT(rline).Item(CurField)))
                                    ' Converts True to "1" and False to "0". CreditYN is replaced
                                    ' below.
                                    Case "System.Boolean"
                                        Dim BoolValue As Byte
                                        BoolValue = Convert.ToByte(DT(rline).Item(CurField))
                                        CurValue = BoolValue.ToString()

                                    Case "System.Decimal"
                                        ' For example, a stored 12500 with a CurrencyMultiple of
                                        ' 1000 is written as 12.5.
                                        If DT.Columns.Item(CurField).ColumnName = "Amount" Then
                                            ' Amount is written divided by CurrencyMultiple, as import multiplies it.
                                            CurValue = Convert.ToString(DT(rline).Item(CurField) / .CurrencyMultiple)
                                        Else
                                            ' Formatted in the current culture, matching the
                                            ' culture-based parse on import.
                                            CurValue = DT(rline).Item(CurField).ToString()
                                        End If
                                    Case Else
                                        CurValue = Trim(DT(rline).Item(CurField).ToString())
                                End Select
                                Select Case DT.Columns.Item(CurField).ColumnName
                                    Case "CreditYN"
                                        ' Writes "C" for credit and "D" for debit. Import reads
                                        ' "c" as True and "d" as False.
                                        If DT(rline).Item(CurField) = True Then
                                            CurValue = "C"
                                        Else
                                            CurValue = "D"
                                        End If
                                End Select
                                ' Prevents a value from adding a column on re-import. With
                                ' separator ";", "A;B" is written as "A:B".
                                CurValue = CurValue.Replace(CurChr, ":")
                            Else
                                CurValue = ""
                            End If

                            If i = 0 Then
                                OutStr = CurValue
                            Else
                                OutStr = OutStr & CurChr & CurValue
                            End If
                        Next
                        OutSt.WriteLine(OutStr)

                        ' With 3 rows, the bar shows 33, 66 and then 100.
                        crp = Int((rline + 1) / RowCount * 100)
                        If crp <> crp_old Then
                            crp_old = crp
                            MainWindow.MainProgressBar.Value = crp
                        End If
                    Next
                End If

                .TextBoxLog.Text &= "All the records have been exported successfully."
            Catch ex As Exception
                GoodOrBad = False
                MsgBox("Export procedure internal error!", MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
        End With


        ' OutSt is Nothing when creating the writer failed. Any error from closing it here is
        ' ignored.
        Try
            OutSt.Close()
            OutSt.Dispose()
        Catch ex As Exception

        End Try

        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady

        Return GoodOrBad

    End Function

End Class
