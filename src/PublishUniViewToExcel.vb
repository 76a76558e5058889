' Exports the report grid shown in the viewer's active docker to a GemBox spreadsheet, saves it as
' xls or xlsx and opens it. RepQuickToExcel checks the viewer state and fills the module-level
' fields (control, grid, source table, sheet name, path, format), then calls CreateExcel, so
' CreateExcel relies on those fields being set first. CreateExcel writes the title rows, then one
' sheet column per visible bound grid column with all its visible rows, then optional outline
' levels, and finally saves the file. ApplyFormatting colours each data cell by view type. The
' workbook event handlers set WbkInternalErrorYN, which CreateExcel polls to abandon the export
' without saving.
Imports GemBox.Spreadsheet

Module PublishUniViewToExcel

    Private InXlsFormat As Boolean
    Private ExcelFilePath As String
    ''' <summary>
    ''' Placeholders are {0} the B value, {1} the D value and {2} the R value as a percent;
    ''' ApplyFormatting uses it for cell comments in xlsx output only.
    ''' </summary>
    Private CommentStr As String = "versus: {0}," & vbNewLine & "var: {1} ({2})"
    ''' <summary>
    ''' Module-level, so it outlives one export; CreateExcel resets it before writing.
    ''' </summary>
    Private WbkInternalErrorYN As Boolean = False
    Private dtSource As DataTable
    Private SelGrid As DataGridView
    Private SheetName As String
    Private SelViewCtrl As UniViewControl
    ''' <summary>
    ''' Passed to PublishLocation.PublishUnderFileName and read after that call to choose the output
    ''' format.
    ''' </summary>
    Private Ext As String

    Private avd As RepViewDocker

    ''' <summary>
    ''' Every guard below ends the export silently, with no message and nothing written.
    ''' </summary>
    Public Sub RepQuickToExcel()

        'check if form with params selection is opened
        If CommonFunctions.FormIsLoaded(RepViewerForm.Name) = False Then Exit Sub

        avd = RepViewerForm.ActiveViewDocker
        If avd Is Nothing Then Exit Sub

        If avd.State <> RepViewDocker.StateEnum.StateOK Then Exit Sub
        SelViewCtrl = avd.UVC

        If SelViewCtrl Is Nothing Then Exit Sub

        ' Proceeds only when the error text is exactly "OK" and the integrity flag is set.
        If Not (SelViewCtrl.ErrorTxt = "OK" AndAlso SelViewCtrl.IntegrityYN) Then
            Exit Sub
        End If

        'delegate resizing to application's module 
        SelViewCtrl.ResetColAndRowSizes()

        'retrieve data from ViewControl
        SelGrid = SelViewCtrl.DataGridView1
        dtSource = TryCast(SelViewCtrl.bindingSource1.DataSource, DataTable)
        ' Excel limits worksheet names to 31 characters.
        SheetName = Left(SelViewCtrl.RepViewID, 31)
        ExcelFilePath = PublishLocation.PublishUnderFileName(SelViewCtrl.RepViewID, Ext)

        ' An empty path ends the export before any workbook is built.
        If ExcelFilePath = "" Then
            Exit Sub
        End If

        ' Both ".xls" and "xls" select the old format; any other extension, such as ".xlsx",
        ' writes xlsx.
        If Ext.TrimStart("."c) = "xls" Then
            InXlsFormat = True
        Else
            InXlsFormat = False
        End If

        CreateExcel()

    End Sub


    ''' <summary>
    ''' GemBox cell indexes are zero-based and the first sheet column used is 1. Without an entity
    ''' name the title is on row 1, headers on row 3 and data from row 4; with one, the entity name
    ''' is on row 1, the title on row 2, headers on row 4 and data from row 5.
    ''' </summary>
    Private Sub CreateExcel()

        Dim dtColName As String
        Dim iWb As Integer, jWb As Integer
        Dim jDg As Integer
        Dim RowsInWb As Integer

        Dim t As Type

        Const FIRST_DATA_ROW = 3 'first row for data, leaving room for header

        ' Holds the header row; data rows are written at iWbLastRow + jWb, with jWb starting at 1.
        Dim iWbLastRow As Integer = FIRST_DATA_ROW
        Dim iWbLastCol As Integer

        Dim pfclWb As ExcelFile = New ExcelFile()

        Dim aSheetWb As ExcelWorksheet = pfclWb.Worksheets.Add(SheetName)

        ' connect events needed for the case of exporting to XLS and its limits:
        ' format limits (#columns, #rows) are causing output problems, WB code writes warnings 
        AddHandler pfclWb.LimitNear, AddressOf WbkLimitNear
        AddHandler pfclWb.LimitReached, AddressOf WbkLimitReached
        AddHandler pfclWb.IoWarning, AddressOf WbkInternalError
        ' The handlers above may set this flag while cells are written or the file is saved.
        WbkInternalErrorYN = False 'used to catch error further below


        With aSheetWb
            .ViewOptions.ShowGridLines = False
        End With '===============================

        If My.Settings.p_EntityNameFull <> "" Then
            iWbLastRow += 1
            With aSheetWb.Cells(iWbLastRow - 3, 1)
                .Value = My.Settings.p_EntityNameFull
                ' GemBox font sizes are in twentieths of a point, so 220 is 11 pt and the 240
                ' below is 12 pt.
                .Style.Font.Size = 220
            End With
        End If

        With aSheetWb.Cells(iWbLastRow - 2, 1)
            .Value = RepViewerForm.Params.RepViewID & " - " & RepViewerForm.Params.RepViewDescr
            .Style.Font.Size = 240
            .Style.Font.Weight = ExcelFont.BoldWeight
        End With

        'loop through columns of datagridview 
        RowsInWb = dtSource.Rows.Count

        ' The first visible column raises this to 0, which is written to sheet column 1.
        iWbLastCol = -1 ' in order to be able to use FOR-EACH
        For Each dgCol As DataGridViewColumn In SelGrid.Columns

            With dgCol

                'select visible datasagridview
                If .Visible And .DataPropertyName <> "" Then
                    iWbLastCol += 1

                    'xls format allows only 256 columns
                    If InXlsFormat And (1 + iWbLastCol) = 256 Then
                        Exit For
                    End If

                    'put first row with names in excel sheet (heading 2)
                    aSheetWb.Columns(1 + iWbLastCol).Width = 32 * dgCol.Width

                    With aSheetWb.Cells(iWbLastRow, 1 + iWbLastCol)
                        .Value = dgCol.HeaderText

                        If dgCol.HeaderCell.ToolTipText <> "" Then
                            .Comment.Text = dgCol.HeaderCell.ToolTipText
                        End If

                        dtColName = dgCol.DataPropertyName

                        ' The grid column's DataPropertyName must name a column of dtSource; the
                        ' type found here also drives the number format of the data cells.
                        t = dtSource.Columns.Item(dtColName).DataType

                        If t.Name = "Decimal" Then
                            .Style.HorizontalAlignment = HorizontalAlignmentStyle.Right
                        End If

                        .Style.FillPattern.SetSolid(SelGrid.ColumnHeadersDefaultCellStyle.BackColor)
                        .Style.Font.Weight = ExcelFont.BoldWeight

                        'workaround for a bug in GemBox.Spreadsheet version to 4.1 and maybe in other versions
                        .Style.Font.Color = SelGrid.ColumnHeadersDefaultCellStyle.ForeColor

                        .SetBorders(MultipleBorders.Outside, Color.LightGray, LineStyle.Thin)

                    End With

                    ' Restarted for every grid column; each pass skips the same Hidden rows, so
                    ' values of one source row land on the same sheet row in every column.
                    jWb = 0
                    ' Rows with LineFunction 3 go through the second branch below, which fills
                    ' only the line-name columns.
                    For jDg = 0 To RowsInWb - 1

                        'select visible and not empty property name
                        'select visible rows, zijn daarvan ook totaalregels
                        If Not CBool(dtSource(jDg).Item("Hidden")) And CInt(dtSource(jDg).Item("LineFunction")) <> 3 Then
                            jWb += 1 'increase row number in Excel by 1

                            With aSheetWb.Cells(iWbLastRow + jWb, 1 + iWbLastCol)
                                ' Line-name columns are indented by the row's Level; other Decimal
                                ' columns get a percent format when the column name contains "R"
                                ' (e.g. a name ending in "R") and a thousands format otherwise.
                                Select Case dgCol.Name
                                    Case "LineName1", "LineName2"
                                        .Style.Indent = CInt(dtSource(jDg).Item("Level"))
                                        .Value = Trim(dtSource(jDg).Item(dtColName).ToString())
                                    Case Else
                                        If t.Name = "Decimal" Then
                                            If dgCol.Name.Contains("R") Then
                                                .Style.NumberFormat = "0.0%"
                                            Else
                                                .Style.NumberFormat = "#,##0"
                                            End If
                                        End If
                                        .Value = dtSource(jDg).Item(dtColName)
                                End Select

                                .Style.FillPattern.SetSolid(dgCol.DefaultCellStyle.BackColor)
                                .SetBorders(MultipleBorders.Outside, Color.LightGray, LineStyle.Thin)

                                ' Called after the column back colour is set, so any fill it
                                ' applies replaces that colour.
                                ApplyFormatting(jDg, dtColName, aSheetWb.Cells(iWbLastRow + jWb, 1 + iWbLastCol))

                            End With 'aSheetWb.Cells(iWbLastRow + jWb, 1 + iWbLastCol)
                        End If

                        ' For these rows, only the line-name columns receive a value; the other
                        ' cells stay empty but still get the fill, borders and formatting.
                        If Not CBool(dtSource(jDg).Item("Hidden")) And CInt(dtSource(jDg).Item("LineFunction")) = 3 Then
                            jWb += 1 'increase row number in Excel by 1

                            With aSheetWb.Cells(iWbLastRow + jWb, 1 + iWbLastCol)

                                Select Case dgCol.Name
                                    Case "LineName1", "LineName2"
                                        .Style.Indent = CInt(dtSource(jDg).Item("Level"))
                                        .Value = Trim(dtSource(jDg).Item(dtColName).ToString())
                                    Case Else
                                End Select

                                .Style.FillPattern.SetSolid(dgCol.DefaultCellStyle.BackColor)
                                .SetBorders(MultipleBorders.Outside, Color.LightGray, LineStyle.Thin)

                                '---------- color coding -------------------------------------------
                                ApplyFormatting(jDg, dtColName, aSheetWb.Cells(iWbLastRow + jWb, 1 + iWbLastCol))

                            End With 'aSheetWb.Cells(iWbLastRow + jWb, 1 + iWbLastCol)

                        End If

                        ' Checked after each row, so a workbook warning aborts the export without
                        ' saving.
                        If WbkInternalErrorYN Then
                            Exit Sub
                        End If

                    Next 'dtSourceRow

                End If 'visible


            End With 'dgcol


        Next

        ' Last written column index, used for the range below.
        iWb = iWbLastCol

        'set outline for horizontal rows
        If My.Settings.OptionsExcelOutline Then

            jWb = 0
            ' Counts only the Hidden filter, the same rule that placed data rows above, so each
            ' outline level lands on the row written for that source row.
            For jDg = 0 To RowsInWb - 1

                'select visible rows, zijn daarvan ook totaalregels
                If Not CBool(dtSource(jDg).Item("Hidden")) Then
                    jWb += 1 'increase row number in Excel by 1
                    ' Excel supports at most seven outline levels, so deeper levels are clamped to
                    ' 7.
                    aSheetWb.Rows(iWbLastRow + jWb).OutlineLevel = Math.Min(CInt(dtSource(jDg).Item("Level")), 7)

                    If WbkInternalErrorYN Then
                        Exit Sub
                    End If

                End If

            Next 'dtSourceRow

            ' Outline buttons go below the group for comparison views with temp style "A" and
            ' above for other comparison views; all remaining view types hide the outline symbols.
            Select Case SelViewCtrl.RepViewType
                Case DatasetTreeCtrl.RepViewTypeEnum.RepMultiPeriodComparison, _
                    DatasetTreeCtrl.RepViewTypeEnum.RepMultiselModelComparison, _
                    DatasetTreeCtrl.RepViewTypeEnum.RepPivotComparison
                    Dim tempStyle As String = SelViewCtrl.RepTempStyle
                    If tempStyle = "A" Then
                        aSheetWb.ViewOptions.OutlineRowButtonsBelow = True
                    Else
                        aSheetWb.ViewOptions.OutlineRowButtonsBelow = False
                    End If
                Case DatasetTreeCtrl.RepViewTypeEnum.RepSerialComparisonCondFmt
                    aSheetWb.ViewOptions.OutlineRowButtonsBelow = False
                Case Else
                    aSheetWb.ViewOptions.ShowOutlineSymbols = False
            End Select

        End If

        'create subrange of the written area
        Dim rngSheet As CellRange = aSheetWb.Cells.GetSubrangeAbsolute(iWbLastRow, 1, iWbLastRow + RowsInWb, 1 + iWb - 1)
        With rngSheet

        End With

        ' A workbook warning raised during outlining or earlier skips the save and the opening of
        ' the file.
        If WbkInternalErrorYN Then
            Exit Sub
        Else
            Try ',-------------- save the file --------------------------

                If InXlsFormat Then
                    pfclWb.SaveXls(ExcelFilePath)
                Else
                    pfclWb.SaveXlsx(ExcelFilePath)
                End If

                System.Threading.Thread.Sleep(200)

            Catch ex As System.Exception
                ' On a failed save the user is told and the file is not opened.
                MsgBox(My.Resources.CreateInExcelMsgFileSaveProblem, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End Try

            CommonFunctions.OpenExcelProcess(ExcelFilePath)

        End If


    End Sub

    ''' <summary>
    ''' i is the row index in dtSource, not the sheet row. The view type comes from the viewer's
    ''' params panel, not from SelViewCtrl. Pivot comparison colours by thresholds,
    ''' conditional-format serial comparison keeps its fills, and every other view uses the row's
    ''' LineColour.
    ''' </summary>
    Private Sub ApplyFormatting(ByVal i As Integer, ByVal dtColName As String, ByVal cell As ExcelCell)

        Dim viewType As DatasetTreeCtrl.RepViewTypeEnum = RepViewerForm.ParamsPanelCtrl.Params.RepViewType
        If viewType = DatasetTreeCtrl.RepViewTypeEnum.RepPivotComparison Then

            ' Only Decimal columns whose names contain "A" are threshold-coloured; the B, D and R
            ' values are expected in the next three table columns, at offsets +1, +2 and +3. Any
            ' other cell in a pivot view is filled WhiteSmoke.
            If dtColName.Contains("A") And dtSource.Columns.Item(dtColName).DataType = Type.GetType("System.Decimal") Then

                'locate corresponding columns
                Dim ixColName As Integer = dtSource.Columns.IndexOf(dtColName)
                Dim ixValA As Decimal = dtSource(i)(ixColName)
                Dim ixValB As Decimal = dtSource(i)(ixColName + 1)
                Dim ixValD As Decimal = dtSource(i)(ixColName + 2)
                Dim ixValR As Decimal = dtSource(i)(ixColName + 3)
                ' Thresholds are read per row, so each line can have its own limits.
                Dim LowDiff1 As Decimal = dtSource(i).Item("ThrLow1")
                Dim LowDiff2 As Decimal = dtSource(i).Item("ThrLow2")
                Dim HighDiff1 As Decimal = dtSource(i).Item("ThrHigh1")
                Dim HighDiff2 As Decimal = dtSource(i).Item("ThrHigh2")
                Dim DiffIsAmount As Boolean = dtSource(i).Item("ThrIsAmount")

                Dim commentExplanation As String
                ' Cell comments are written only in xlsx output.
                If Not InXlsFormat Then

                    commentExplanation = String.Format(CommentStr _
                        , FormatNumber(ixValB, 2, TriState.True, TriState.False, TriState.True) _
                        , FormatNumber(ixValD, 2, TriState.True, TriState.False, TriState.True) _
                        , FormatPercent(ixValR, 1))
                    cell.Comment.Text = commentExplanation
                End If

                ' Base colour, kept when no threshold is crossed.
                cell.Style.FillPattern.SetSolid(My.Settings.OptionsThrColor0)

                ' Compares the amount A when ThrIsAmount is set, else the ratio R. With ThrLow2
                ' -500, ThrLow1 -100, ThrHigh1 100 and ThrHigh2 500, A 600 gives colour 2, A 200
                ' gives colour 1 and A 50 keeps colour 0. The second-level test runs first, so it
                ' wins when both apply.
                If DiffIsAmount Then
                    If ixValA >= HighDiff2 Or ixValA <= LowDiff2 Then
                        cell.Style.FillPattern.SetSolid(My.Settings.OptionsThrColor2)
                    ElseIf ixValA >= HighDiff1 Or ixValA <= LowDiff1 Then
                        cell.Style.FillPattern.SetSolid(My.Settings.OptionsThrColor1)
                    End If
                Else
                    If ixValR >= HighDiff2 Or ixValR <= LowDiff2 Then
                        cell.Style.FillPattern.SetSolid(My.Settings.OptionsThrColor2)
                    ElseIf ixValR >= HighDiff1 Or ixValR <= LowDiff1 Then
                        cell.Style.FillPattern.SetSolid(My.Settings.OptionsThrColor1)
                    End If
                End If

                ' Rows with LineFunction 3 are filled WhiteSmoke, whatever the threshold result.
                If CInt(dtSource(i).Item("LineFunction")) = 3 Then
                    cell.Style.FillPattern.SetSolid(Color.WhiteSmoke)
                End If

            Else
                cell.Style.FillPattern.SetSolid(Color.WhiteSmoke)
            End If

        ElseIf viewType = DatasetTreeCtrl.RepViewTypeEnum.RepSerialComparisonCondFmt Then
            'do nothing
        Else

            ' LineColour holds an ARGB integer; the value of LineColourEnum.None leaves the fill
            ' set by CreateExcel.
            If CInt(dtSource(i).Item("LineColour")) <> RepViewer.LineColourEnum.None Then
                cell.Style.FillPattern.SetSolid(Color.FromArgb(CInt(dtSource(i).Item("LineColour"))))
            End If

        End If


    End Sub

    ''' <summary>
    ''' Stops GemBox from adding its own warning worksheet to the file.
    ''' </summary>
    Private Sub WbkLimitNear(sender As Object, e As LimitEventArgs)
        e.WriteWarningWorksheet = False

    End Sub

    ''' <summary>
    ''' Also suppresses the warning worksheet, but tells the user that the export limit was reached.
    ''' </summary>
    Private Sub WbkLimitReached(sender As Object, e As LimitEventArgs)
        e.WriteWarningWorksheet = False
        MsgBox(My.Resources.CreateInExcelMsgExportLimit, MsgBoxStyle.Information, My.Application.Info.Title)

    End Sub

    Private Sub WbkInternalError(sender As Object, e As IoWarningEventArgs)
        ' Shows only the first warning of an export; the flag makes CreateExcel stop at its next
        ' check.
        If Not WbkInternalErrorYN Then
            MsgBox(e.WarningMsg, MsgBoxStyle.Information, My.Application.Info.Title)
            WbkInternalErrorYN = True
        End If

    End Sub

End Module 'PublishUniViewToExcel
