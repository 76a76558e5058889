' Stand-in for GemBox.Spreadsheet (the commercial spreadsheet library, not available here): the worksheet
' collection, worksheets, rows, columns and view options, handing on to NPOI sheets.
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace Global.GemBox.Spreadsheet

    Public Class ExcelWorksheetCollection
        Implements IEnumerable(Of ExcelWorksheet)

        Private ReadOnly parent As ExcelFile
        Friend ReadOnly Visible As New List(Of ExcelWorksheet)
        ''' <summary>Names of loaded sheets beyond the free sheet limit: kept in the file, not shown.</summary>
        Private ReadOnly hiddenNames As New List(Of String)

        Friend Sub New(file As ExcelFile)
            parent = file
        End Sub

        Friend Sub AddLoaded(ws As ExcelWorksheet)
            Visible.Add(ws)
        End Sub

        Friend Sub AddHiddenName(name As String)
            hiddenNames.Add(name)
        End Sub

        ''' <summary>The sheet of that name (case-insensitive, as in Excel); throws when there is none.</summary>
        Default Public ReadOnly Property Item(name As String) As ExcelWorksheet
            Get
                Dim ws As ExcelWorksheet = Find(name)
                If ws Is Nothing Then Throw New ArgumentException("There is no worksheet named '" & name & "'.", NameOf(name))
                Return ws
            End Get
        End Property

        Public Function Contains(name As String) As Boolean
            Return Find(name) IsNot Nothing
        End Function

        Private Function Find(name As String) As ExcelWorksheet
            For Each ws As ExcelWorksheet In Visible
                If String.Equals(ws.Name, name, StringComparison.OrdinalIgnoreCase) Then Return ws
            Next
            Return Nothing
        End Function

        ''' <summary>Adds an empty sheet; throws for an invalid, too long (over 31 characters) or
        ''' duplicate name.</summary>
        Public Function Add(name As String) As ExcelWorksheet
            If name Is Nothing Then Throw New ArgumentNullException(NameOf(name))
            WorkbookUtil.ValidateSheetName(name)
            If Contains(name) OrElse hiddenNames.Exists(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase)) OrElse
               parent.Backends(0).Wb.GetSheetIndex(name) >= 0 Then
                Throw New ArgumentException("A worksheet named '" & name & "' already exists.", NameOf(name))
            End If
            Dim sheets As New List(Of ISheet)
            For Each b As Backend In parent.Backends
                sheets.Add(b.Wb.CreateSheet(name))
            Next
            Dim ws As New ExcelWorksheet(parent, sheets, Integer.MaxValue)
            Visible.Add(ws)
            Return ws
        End Function

        ''' <summary>The sheet shown (and selected) when the file is opened.</summary>
        Public WriteOnly Property ActiveWorksheet As ExcelWorksheet
            Set(value As ExcelWorksheet)
                ' This property is write-only in this stub, whereas GemBox also lets the active
                ' worksheet be read back.
                For i As Integer = 0 To parent.Backends.Count - 1
                    Dim wb As IWorkbook = parent.Backends(i).Wb
                    Dim ix As Integer = wb.GetSheetIndex(value.Sheets(i))
                    For j As Integer = 0 To wb.NumberOfSheets - 1
                        wb.GetSheetAt(j).IsSelected = (j = ix)
                    Next
                    wb.SetActiveSheet(ix)
                Next
            End Set
        End Property

        ''' <summary>Drops the last visible sheet (one the program added beyond the free limit).</summary>
        Friend Sub RemoveLast()
            Dim ws As ExcelWorksheet = Visible(Visible.Count - 1)
            Visible.RemoveAt(Visible.Count - 1)
            For i As Integer = 0 To parent.Backends.Count - 1
                Dim wb As IWorkbook = parent.Backends(i).Wb
                Dim wasActive As Boolean = wb.ActiveSheetIndex = wb.GetSheetIndex(ws.Sheets(i))
                wb.RemoveSheetAt(wb.GetSheetIndex(ws.Sheets(i)))
                If wasActive OrElse wb.ActiveSheetIndex >= wb.NumberOfSheets Then
                    For j As Integer = 0 To wb.NumberOfSheets - 1
                        wb.GetSheetAt(j).IsSelected = (j = 0)
                    Next
                    wb.SetActiveSheet(0)
                End If
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ExcelWorksheet) Implements IEnumerable(Of ExcelWorksheet).GetEnumerator
            Return Visible.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class ExcelWorksheet
        Friend ReadOnly Parent As ExcelFile
        ''' <summary>One NPOI sheet per backend of the parent, in the same order.</summary>
        Friend ReadOnly Sheets As List(Of ISheet)
        ''' <summary>Last row index the program may see (free limit on a loaded sheet).</summary>
        Friend ReadOnly RowCut As Integer
        ''' <summary>Rows this stand-in created (as opposed to rows read from the file).</summary>
        Private ReadOnly createdRows As New HashSet(Of Integer)
        Private ReadOnly patriarchs As New Dictionary(Of Integer, IDrawing)

        Public Event ExtractDataEvent As EventHandler(Of ExtractDataDelegateEventArgs)

        Friend Sub New(file As ExcelFile, npoiSheets As List(Of ISheet), lastVisibleRow As Integer)
            Parent = file
            Sheets = npoiSheets
            RowCut = lastVisibleRow
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Sheets(0).SheetName
            End Get
        End Property

        Public ReadOnly Property Cells As CellRange
            Get
                Dim b As Backend = Parent.Backends(0)
                Return New CellRange(Me, 0, 0, b.MaxRow, b.MaxCol)
            End Get
        End Property

        Public ReadOnly Property Rows As ExcelRowCollection
            Get
                Return New ExcelRowCollection(Me)
            End Get
        End Property

        Public ReadOnly Property Columns As ExcelColumnCollection
            Get
                Return New ExcelColumnCollection(Me)
            End Get
        End Property

        Public ReadOnly Property ViewOptions As WorksheetViewOptions
            Get
                Return New WorksheetViewOptions(Me)
            End Get
        End Property

        ''' <summary>The range spanning every cell present in the sheet (within the free limit);
        ''' Nothing when the sheet has none.</summary>
        Public Function GetUsedCellRange() As CellRange
            Dim r1 As Integer = -1, r2 As Integer = -1, c1 As Integer = Integer.MaxValue, c2 As Integer = -1
            Dim en As IEnumerator = Sheets(0).GetRowEnumerator()
            While en.MoveNext()
                Dim row As IRow = CType(en.Current, IRow)
                If row.RowNum > RowCut OrElse row.FirstCellNum < 0 OrElse row.LastCellNum <= 0 Then Continue While
                If r1 < 0 OrElse row.RowNum < r1 Then r1 = row.RowNum
                If row.RowNum > r2 Then r2 = row.RowNum
                c1 = Math.Min(c1, row.FirstCellNum)
                c2 = Math.Max(c2, row.LastCellNum - 1)
            End While
            If r1 < 0 Then Return Nothing
            Return New CellRange(Me, r1, c1, r2, c2)
        End Function

        ''' <summary>Writes the table from (startRow, startColumn), under a row of column names when
        ''' columnHeaders is True.</summary>
        Public Sub InsertDataTable(dataTable As DataTable, startRow As Integer, startColumn As Integer, columnHeaders As Boolean)
            Dim r As Integer = startRow
            If columnHeaders Then
                For j As Integer = 0 To dataTable.Columns.Count - 1
                    Cells(r, startColumn + j).Value = dataTable.Columns(j).ColumnName
                Next
                r += 1
            End If
            For Each dr As DataRow In dataTable.Rows
                For j As Integer = 0 To dataTable.Columns.Count - 1
                    Cells(r, startColumn + j).Value = dr(j)
                Next
                r += 1
            Next
        End Sub

        ''' <summary>
        ''' Reads up to numberOfRows rows from startRow into dataTable, stopping at the first empty row.
        ''' Each mapping reads the column whose letter is SourceColumn into the table column named
        ''' DataSetColumn. A value whose type is not the column's type (an empty cell included) raises
        ''' ExtractDataEvent: Continue stores e.DataTableValue, Cancel ends the extraction.
        ''' </summary>
        Public Sub ExtractToDataTable(dataTable As DataTable, numberOfRows As Integer, options As ExtractDataOptions,
                                      mapping As Data.Common.DataColumnMappingCollection, startRow As ExcelRow)
            Dim sh As ISheet = Sheets(0)
            For r As Integer = startRow.Index To startRow.Index + numberOfRows - 1
                If r > RowCut Then Exit For
                Dim row As IRow = sh.GetRow(r)
                If row Is Nothing Then Exit For
                Dim empty As Boolean = True
                For Each c As ICell In row.Cells
                    If ExcelCell.ReadValue(c) IsNot Nothing Then empty = False : Exit For
                Next
                If empty Then Exit For

                Dim dr As DataRow = dataTable.NewRow()
                For Each m As Data.Common.DataColumnMapping In mapping
                    Dim col As Integer = CellReference.ConvertColStringToIndex(m.SourceColumn)
                    Dim v As Object = ExcelCell.ReadValue(row.GetCell(col))
                    Dim dc As DataColumn = dataTable.Columns(m.DataSetColumn)
                    If v IsNot Nothing AndAlso v.GetType() Is dc.DataType Then
                        dr(dc) = v
                    Else
                        If ExtractDataEventEvent Is Nothing Then
                            Throw New InvalidOperationException("Cell " & m.SourceColumn & (r + 1) & " does not hold a value of type " & dc.DataType.Name & ".")
                        End If
                        Dim e As New ExtractDataDelegateEventArgs(dataTable.Rows.Count, v, m)
                        RaiseEvent ExtractDataEvent(Me, e)
                        If e.Action = ExtractDataEventAction.Cancel Then Return
                        dr(dc) = If(e.DataTableValue, DBNull.Value)
                    End If
                Next
                dataTable.Rows.Add(dr)
            Next
        End Sub

        ' ---------------------------------------------------------------- helpers for cells

        ''' <summary>False (and the overflow noted) for a row beyond the free limit of a loaded sheet.</summary>
        Friend Function CanWrite(row As Integer) As Boolean
            If row > RowCut Then
                Parent.WriteOverflow = True
                Return False
            End If
            Return True
        End Function

        Friend Function WritableRow(bi As Integer, row As Integer) As IRow
            Dim b As Backend = Parent.Backends(bi)
            If row > b.MaxRow Then
                b.Dropped = True
                Return Nothing
            End If
            Dim r As IRow = Sheets(bi).GetRow(row)
            If r Is Nothing Then
                r = Sheets(bi).CreateRow(row)
                createdRows.Add(row)
            End If
            Return r
        End Function

        Friend Function WritableCell(bi As Integer, row As Integer, col As Integer) As ICell
            Dim b As Backend = Parent.Backends(bi)
            If col > b.MaxCol Then
                b.Dropped = True
                Return Nothing
            End If
            Dim r As IRow = WritableRow(bi, row)
            If r Is Nothing Then Return Nothing
            Return If(r.GetCell(col), r.CreateCell(col))
        End Function

        Friend Function ReadCell(row As Integer, col As Integer) As ICell
            If row > RowCut Then Return Nothing
            Dim r As IRow = Sheets(0).GetRow(row)
            If r Is Nothing Then Return Nothing
            Return r.GetCell(col)
        End Function

        Friend Function Patriarch(bi As Integer) As IDrawing
            Dim p As IDrawing = Nothing
            If Not patriarchs.TryGetValue(bi, p) Then
                p = Sheets(bi).DrawingPatriarch
                If p Is Nothing Then p = Sheets(bi).CreateDrawingPatriarch()
                patriarchs(bi) = p
            End If
            Return p
        End Function

        ' ---------------------------------------------------------------- free limit

        Friend Function VisibleRowCount() As Integer
            Return ExcelFile.RowIndexes(Sheets(0)).LongCount(Function(i) i <= RowCut)
        End Function

        ''' <summary>Removes rows this stand-in created, last first, until the sheet holds no more
        ''' than the free row limit. Rows read from the file are never removed.</summary>
        Friend Sub TrimToLimit()
            Dim excess As Integer = VisibleRowCount() - ExcelFile.FreeRowLimit
            If excess <= 0 Then Return
            For Each i As Integer In createdRows.Where(Function(x) x <= RowCut).OrderByDescending(Function(x) x).Take(excess).ToList()
                For Each sh As ISheet In Sheets
                    Dim row As IRow = sh.GetRow(i)
                    If row Is Nothing Then Continue For
                    For Each c As ICell In row.Cells.ToList()
                        If c.CellComment IsNot Nothing Then c.RemoveCellComment()
                    Next
                    sh.RemoveRow(row)
                Next
                createdRows.Remove(i)
            Next
        End Sub
    End Class

    Public Class WorksheetViewOptions
        Private ReadOnly ws As ExcelWorksheet
        Friend Sub New(sheet As ExcelWorksheet)
            ws = sheet
        End Sub

        ''' <summary>
        ''' ShowGridLines, OutlineRowButtonsBelow and ShowOutlineSymbols are write-only in this
        ''' stub, whereas GemBox lets each of them be read back.
        ''' </summary>
        Public WriteOnly Property ShowGridLines As Boolean
            Set(value As Boolean)
                For Each sh As ISheet In ws.Sheets
                    sh.DisplayGridlines = value
                Next
            End Set
        End Property

        Public WriteOnly Property OutlineRowButtonsBelow As Boolean
            Set(value As Boolean)
                For Each sh As ISheet In ws.Sheets
                    sh.RowSumsBelow = value
                Next
            End Set
        End Property

        Public WriteOnly Property ShowOutlineSymbols As Boolean
            Set(value As Boolean)
                For Each sh As ISheet In ws.Sheets
                    sh.DisplayGuts = value
                Next
            End Set
        End Property
    End Class

    Public Class ExcelRowCollection
        Private ReadOnly ws As ExcelWorksheet
        Friend Sub New(sheet As ExcelWorksheet)
            ws = sheet
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As ExcelRow
            Get
                Return New ExcelRow(ws, index)
            End Get
        End Property
    End Class

    Public Class ExcelRow
        Private ReadOnly ws As ExcelWorksheet
        Friend ReadOnly Index As Integer
        Friend Sub New(sheet As ExcelWorksheet, rowIndex As Integer)
            ws = sheet
            Index = rowIndex
        End Sub

        ''' <summary>Outline (group) level of the row, 0 to 7.</summary>
        Public WriteOnly Property OutlineLevel As Integer
            Set(value As Integer)
                ' The setter is the only access in this stub; GemBox's ExcelRow.OutlineLevel can
                ' also be read.
                Dim level As Integer = Math.Max(0, Math.Min(value, 7))
                If Not ws.CanWrite(Index) Then Return
                For bi As Integer = 0 To ws.Sheets.Count - 1
                    Dim r As IRow = ws.WritableRow(bi, Index)
                    If r Is Nothing Then Continue For
                    Dim cur As Integer = r.OutlineLevel
                    While cur < level
                        ws.Sheets(bi).GroupRow(Index, Index)
                        cur += 1
                    End While
                    While cur > level
                        ws.Sheets(bi).UngroupRow(Index, Index)
                        cur -= 1
                    End While
                Next
            End Set
        End Property
    End Class

    Public Class ExcelColumnCollection
        Private ReadOnly ws As ExcelWorksheet
        Friend Sub New(sheet As ExcelWorksheet)
            ws = sheet
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As ExcelColumn
            Get
                Return New ExcelColumn(ws, index)
            End Get
        End Property

        ''' <summary>0 gives "A", 26 gives "AA".</summary>
        Public Shared Function ColumnIndexToName(columnIndex As Integer) As String
            Return CellReference.ConvertNumToColString(columnIndex)
        End Function
    End Class

    Public Class ExcelColumn
        Private ReadOnly ws As ExcelWorksheet
        Private ReadOnly ix As Integer
        Friend Sub New(sheet As ExcelWorksheet, index As Integer)
            ws = sheet
            ix = index
        End Sub

        ''' <summary>Width in 1/256 of a character, at most 255 characters.</summary>
        Public WriteOnly Property Width As Integer
            Set(value As Integer)
                ' The setter is the only access in this stub; GemBox's ExcelColumn.Width can also
                ' be read.
                Dim w As Integer = Math.Max(0, Math.Min(value, 255 * 256))
                For bi As Integer = 0 To ws.Sheets.Count - 1
                    Dim b As Backend = ws.Parent.Backends(bi)
                    If ix > b.MaxCol Then
                        b.Dropped = True
                    Else
                        ws.Sheets(bi).SetColumnWidth(ix, w)
                    End If
                Next
            End Set
        End Property
    End Class

End Namespace
