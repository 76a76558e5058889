Imports SolnoLix.BrataVelAssumptionSheet
Imports GemBox.Spreadsheet
Imports System.Windows.Forms

Public Class PublishToExcelClass
#Region "Addition Classes"

    Public Class Options
        Public ShowColumnHeaders As Boolean = True
        Public StartRowIx As Integer = 1
        Public StartColumnIx As Integer = 1
        Public Title As String = String.Empty   'if empty, no title will be shown
        Public ShowTableGrid As Boolean = True
        Public ShowGridLines As Boolean = False
        Public IsXls As Boolean = True
        Public ShowToolTips As Boolean = True
        Public CommonScenStr As String = String.Empty   'if empty, no check for common scenario will be done
    End Class


#End Region

#Region "Publish DataGridView to Excel"

    Public Shared Sub AnyDgvToExcel(ByVal dgv As DataGridView, ByVal sheet As ExcelWorksheet, ByVal options As Options)
        If dgv Is Nothing OrElse sheet Is Nothing Then Exit Sub

        'Define page options
        Dim maxCol As Integer
        Dim dgvCell As DataGridViewCell
        Dim dgvCol As DataGridViewColumn
        Dim rowix As Integer
        Dim colIx As Integer
        Dim addToColIx As Integer
        Dim addToRowIx As Integer
        Dim sheetCell As ExcelCell

        Dim rowscount As Integer

        If options.IsXls Then
            maxCol = &H100     'old size
        Else
            maxCol = &H4000     'new size
        End If
        rowscount = dgv.Rows.Count
        If rowscount = 0 Then Exit Sub
        ' Mono's GetFirstColumn/GetLastColumn/GetNextColumn return Nothing, so the visible columns are listed here in display order.
        Dim visCols As List(Of DataGridViewColumn) = dgv.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        'Create Excel File by applying GemBox, set the FreeLimitReached event handler
        AddHandler SpreadsheetInfo.FreeLimitReached, AddressOf LimitReached

        With sheet
            .ViewOptions.ShowGridLines = options.ShowGridLines
        End With

        sheetCell = Nothing
        If options.Title = String.Empty Then
            'no Title
            addToColIx = 0
            addToRowIx = 0
        Else
            'Title
            addToColIx = 0
            addToRowIx = 3
            sheetCell = sheet.Cells(options.StartRowIx, options.StartColumnIx)
            sheetCell.Value = options.Title
            sheetCell.Style.Font.Size = 240
            sheetCell.Style.Font.Weight = 700
        End If

        'Output ColumnHeaders
        If options.ShowColumnHeaders Then
            dgvCol = visCols(0)
            For colIx = addToColIx + options.StartColumnIx To maxCol - 1
                sheet.Columns(colIx).Width = dgvCol.Width * &H20
                sheetCell = sheet.Cells(options.StartRowIx + addToRowIx, colIx)
                With sheetCell
                    .Value = dgvCol.HeaderText
                    If options.ShowToolTips AndAlso dgvCol.HeaderCell.ToolTipText <> "" Then .Comment.Text = dgvCol.HeaderCell.ToolTipText
                    If dgvCol.ValueType.Name = "Decimal" Then .Style.HorizontalAlignment = HorizontalAlignmentStyle.Right
                    .Style.FillPattern.SetSolid(dgvCol.HeaderCell.InheritedStyle.BackColor)
                    If dgvCol.HeaderCell.InheritedStyle.Font.Bold Then .Style.Font.Weight = ExcelFont.BoldWeight
                    .Style.Font.Color = dgvCol.HeaderCell.InheritedStyle.ForeColor
                    .SetBorders(MultipleBorders.Bottom Or MultipleBorders.Left Or MultipleBorders.Right Or MultipleBorders.Top, Color.LightGray, LineStyle.Thin)
                End With
                If dgvCol Is visCols(visCols.Count - 1) Then Exit For
                dgvCol = visCols(visCols.IndexOf(dgvCol) + 1)
            Next colIx
        End If

        'Output Cells
        dgvCol = visCols(0)
        For colIx = addToColIx + options.StartColumnIx To maxCol - 1
            sheet.Columns(colIx).Width = dgvCol.Width * &H20
            If options.ShowColumnHeaders Then
                rowix = 0
            Else
                rowix = -1
            End If
            For lrix As Integer = 0 To rowscount - 1
                If dgv.Rows(lrix).Visible Then
                    rowix += 1
                    sheetCell = sheet.Cells(options.StartRowIx + addToRowIx + rowix, colIx)
                    dgvCell = dgv(dgvCol.Name, lrix)
                    With sheetCell
                        If dgvCol.ValueType.Name = "Decimal" Then .Style.NumberFormat = "#,##0"
                        .Value = dgvCell.Value
                        If options.CommonScenStr <> "" AndAlso (dgvCol.Name = AssumptionSheetWizard.ScenarioID.Name OrElse dgvCol.Name = AssumptionSheetWizard.ScenarioDescr.Name) Then
                            If Not IsDBNull(dgvCell.Value) AndAlso CStr(dgvCell.Value) = options.CommonScenStr Then
                                .Value = ""
                            End If
                        End If
                        If options.ShowToolTips AndAlso dgvCell.ToolTipText <> "" Then .Comment.Text = dgvCell.ToolTipText
                        .Style.Font.Color = dgvCell.InheritedStyle.ForeColor
                        If dgvCell.InheritedStyle.Font.Bold Then .Style.Font.Weight = ExcelFont.BoldWeight
                        If options.ShowTableGrid Then .Style.FillPattern.SetSolid(dgvCell.InheritedStyle.BackColor)
                        If options.ShowTableGrid Then .SetBorders(MultipleBorders.Bottom Or MultipleBorders.Left Or MultipleBorders.Right Or MultipleBorders.Top, Color.LightGray, LineStyle.Thin)
                    End With
                End If
            Next
            If dgvCol Is visCols(visCols.Count - 1) Then Exit For
            dgvCol = visCols(visCols.IndexOf(dgvCol) + 1)
        Next colIx

    End Sub

    Private Shared Sub LimitReached(ByVal sender As Object, ByVal e As GemBox.Spreadsheet.FreeLimitEventArgs)
        e.FreeLimitReachedAction = FreeLimitReachedAction.ContinueAsTrial
        MsgBox(My.Resources.CreateInExcelMsgExportLimit, MsgBoxStyle.Information, My.Application.Info.Title)
    End Sub

#End Region

End Class
