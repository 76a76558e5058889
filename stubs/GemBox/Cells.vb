' Stand-in for GemBox.Spreadsheet (the commercial spreadsheet library, not available here): cell ranges,
' cells, values, styles, fonts, fills, borders and comments, handing on to NPOI cells.
Imports System.Text.RegularExpressions
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel

Namespace Global.GemBox.Spreadsheet

    Public Class CellRange
        Private ReadOnly ws As ExcelWorksheet
        Private ReadOnly r1, c1, r2, c2 As Integer

        Friend Sub New(sheet As ExcelWorksheet, firstRow As Integer, firstColumn As Integer, lastRow As Integer, lastColumn As Integer)
            ws = sheet
            r1 = firstRow
            c1 = firstColumn
            r2 = lastRow
            c2 = lastColumn
        End Sub

        ''' <summary>The cell at (row, column) relative to the range's first cell; never Nothing.</summary>
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As ExcelCell
            Get
                Return New ExcelCell(ws, r1 + row, c1 + column)
            End Get
        End Property

        Public ReadOnly Property FirstRowIndex As Integer
            Get
                Return r1
            End Get
        End Property

        Public ReadOnly Property LastRowIndex As Integer
            Get
                Return r2
            End Get
        End Property

        Public ReadOnly Property FirstColumnIndex As Integer
            Get
                Return c1
            End Get
        End Property

        Public ReadOnly Property LastColumnIndex As Integer
            Get
                Return c2
            End Get
        End Property

        ''' <summary>Searches row by row for a cell whose text is (or, without matchEntireCell,
        ''' contains) text. Sets row and column to the cell found, or both to -1.</summary>
        Public Function FindText(text As String, matchCase As Boolean, matchEntireCell As Boolean, ByRef row As Integer, ByRef column As Integer) As Boolean
            Dim cmp As StringComparison = If(matchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim sh As ISheet = ws.Sheets(0)
            For r As Integer = Math.Max(r1, sh.FirstRowNum) To Math.Min(Math.Min(r2, sh.LastRowNum), ws.RowCut)
                Dim xr As IRow = sh.GetRow(r)
                If xr Is Nothing OrElse xr.FirstCellNum < 0 Then Continue For
                For c As Integer = Math.Max(c1, xr.FirstCellNum) To Math.Min(c2, xr.LastCellNum - 1)
                    Dim v As Object = ExcelCell.ReadValue(xr.GetCell(c))
                    If v Is Nothing Then Continue For
                    Dim s As String = v.ToString()
                    If (matchEntireCell AndAlso String.Equals(s, text, cmp)) OrElse
                       (Not matchEntireCell AndAlso s.IndexOf(text, cmp) >= 0) Then
                        row = r
                        column = c
                        Return True
                    End If
                Next
            Next
            row = -1
            column = -1
            Return False
        End Function

        Public Function GetSubrangeAbsolute(firstRow As Integer, firstColumn As Integer, lastRow As Integer, lastColumn As Integer) As CellRange
            Return New CellRange(ws, firstRow, firstColumn, lastRow, lastColumn)
        End Function

        ''' <summary>"B2" gives row 1, column 1 (0-based). Throws on anything that is not a cell
        ''' reference.</summary>
        Public Shared Sub PositionToRowColumn(position As String, ByRef row As Integer, ByRef column As Integer)
            Dim m As Match = Regex.Match(If(position, ""), "^([A-Za-z]{1,3})([0-9]{1,7})$")
            If Not m.Success Then Throw New ArgumentException("Invalid cell position: " & position, NameOf(position))
            Dim c As Integer = CellReference.ConvertColStringToIndex(m.Groups(1).Value.ToUpperInvariant())
            Dim r As Integer = Integer.Parse(m.Groups(2).Value) - 1
            If c < 0 OrElse c > 16383 OrElse r < 0 OrElse r > 1048575 Then
                Throw New ArgumentOutOfRangeException(NameOf(position), "Cell position out of range: " & position)
            End If
            row = r
            column = c
        End Sub
    End Class

    Public Class ExcelCell
        Private ReadOnly ws As ExcelWorksheet
        Private ReadOnly r, c As Integer

        Friend Sub New(sheet As ExcelWorksheet, row As Integer, column As Integer)
            ws = sheet
            r = row
            c = column
        End Sub

        ''' <summary>
        ''' Read: Double (number), DateTime (number with a date format), String, Boolean, the cached
        ''' result of a formula, the error text (e.g. "#N/A"), or Nothing for a blank or missing cell.
        ''' Write: String, Boolean, DateTime, any number (stored as Double), DBNull or Nothing (blank).
        ''' </summary>
        Public Property Value As Object
            Get
                Return ReadValue(ws.ReadCell(r, c))
            End Get
            Set(v As Object)
                If Not ws.CanWrite(r) Then Return
                For bi As Integer = 0 To ws.Sheets.Count - 1
                    Dim cell As ICell = ws.WritableCell(bi, r, c)
                    If cell Is Nothing Then Continue For
                    If v Is Nothing OrElse TypeOf v Is DBNull Then
                        cell.SetBlank()
                    ElseIf TypeOf v Is String Then
                        If CStr(v) = "" Then cell.SetBlank() Else cell.SetCellValue(CStr(v))
                    ElseIf TypeOf v Is Boolean Then
                        cell.SetCellValue(CBool(v))
                    ElseIf TypeOf v Is DateTime Then
                        Dim d As DateTime = CDate(v)
                        cell.SetCellValue(d)
                        Dim st As ICellStyle = cell.CellStyle
                        If Not DateUtil.IsADateFormat(st.DataFormat, st.GetDataFormatString()) Then
                            Dim fmt As String = If(d.TimeOfDay = TimeSpan.Zero, "yyyy-mm-dd", "yyyy-mm-dd hh:mm:ss")
                            Dim b As Backend = ws.Parent.Backends(bi)
                            cell.CellStyle = b.DerivedStyle(st, "fmt:" & fmt, Sub(ns) ns.DataFormat = b.FormatIndex(fmt))
                        End If
                    ElseIf TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is Short OrElse TypeOf v Is UShort OrElse
                           TypeOf v Is Integer OrElse TypeOf v Is UInteger OrElse TypeOf v Is Long OrElse TypeOf v Is ULong OrElse
                           TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal Then
                        cell.SetCellValue(Convert.ToDouble(v))
                    Else
                        cell.SetCellValue(v.ToString())
                    End If
                Next
            End Set
        End Property

        Public ReadOnly Property Style As CellStyle
            Get
                Return New CellStyle(Me)
            End Get
        End Property

        Public ReadOnly Property Comment As ExcelComment
            Get
                Return New ExcelComment(Me)
            End Get
        End Property

        ''' <summary>Sets the given sides' line style and colour.</summary>
        Public Sub SetBorders(borders As MultipleBorders, borderColor As Color, lineStyle As LineStyle)
            Dim bs As BorderStyle = If(lineStyle = LineStyle.Thin, BorderStyle.Thin, BorderStyle.None)
            ChangeStyle("border:" & CInt(borders) & ":" & borderColor.ToArgb() & ":" & CInt(lineStyle),
                Sub(b, st)
                    Dim hx As Short = 0
                    Dim xc As XSSFColor = Nothing
                    If b.IsHssf Then hx = b.ColorIndex(borderColor) Else xc = b.XColor(borderColor)
                    Dim xs As XSSFCellStyle = TryCast(st, XSSFCellStyle)
                    If (borders And MultipleBorders.Top) <> 0 Then
                        st.BorderTop = bs
                        If b.IsHssf Then st.TopBorderColor = hx Else xs.SetTopBorderColor(xc)
                    End If
                    If (borders And MultipleBorders.Bottom) <> 0 Then
                        st.BorderBottom = bs
                        If b.IsHssf Then st.BottomBorderColor = hx Else xs.SetBottomBorderColor(xc)
                    End If
                    If (borders And MultipleBorders.Left) <> 0 Then
                        st.BorderLeft = bs
                        If b.IsHssf Then st.LeftBorderColor = hx Else xs.SetLeftBorderColor(xc)
                    End If
                    If (borders And MultipleBorders.Right) <> 0 Then
                        st.BorderRight = bs
                        If b.IsHssf Then st.RightBorderColor = hx Else xs.SetRightBorderColor(xc)
                    End If
                End Sub)
        End Sub

        ' ---------------------------------------------------------------- helpers

        Friend Shared Function ReadValue(cell As ICell) As Object
            If cell Is Nothing Then Return Nothing
            Dim t As CellType = cell.CellType
            If t = CellType.Formula Then t = cell.CachedFormulaResultType
            Select Case t
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return DateUtil.GetJavaDate(cell.NumericCellValue)
                    Return cell.NumericCellValue
                Case CellType.String
                    Dim s As String = cell.StringCellValue
                    If s = "" Then Return Nothing
                    Return s
                Case CellType.Boolean
                    Return cell.BooleanCellValue
                Case CellType.Error
                    Return FormulaError.ForInt(cell.ErrorCellValue).String
                Case Else
                    Return Nothing
            End Select
        End Function

        ''' <summary>Gives the cell, in every backend, the style derived from its current one by the
        ''' change named key (cached per workbook).</summary>
        Friend Sub ChangeStyle(key As String, apply As Action(Of Backend, ICellStyle))
            If Not ws.CanWrite(r) Then Return
            For bi As Integer = 0 To ws.Sheets.Count - 1
                Dim cell As ICell = ws.WritableCell(bi, r, c)
                If cell Is Nothing Then Continue For
                Dim b As Backend = ws.Parent.Backends(bi)
                cell.CellStyle = b.DerivedStyle(cell.CellStyle, key, Sub(st) apply(b, st))
            Next
        End Sub

        Friend Sub ChangeFont(key As String, apply As Action(Of Backend, IFont))
            ChangeStyle("font:" & key,
                Sub(b, st) st.SetFont(b.DerivedFont(st.GetFont(b.Wb), key, Sub(f) apply(b, f))))
        End Sub

        Friend Sub SetComment(text As String)
            If Not ws.CanWrite(r) Then Return
            For bi As Integer = 0 To ws.Sheets.Count - 1
                Dim cell As ICell = ws.WritableCell(bi, r, c)
                If cell Is Nothing Then Continue For
                Dim b As Backend = ws.Parent.Backends(bi)
                Dim helper As ICreationHelper = b.Wb.GetCreationHelper()
                If cell.CellComment IsNot Nothing Then
                    cell.CellComment.String = helper.CreateRichTextString(text)
                Else
                    Dim anchor As IClientAnchor = helper.CreateClientAnchor()
                    Dim col1 As Integer = If(c + 4 > b.MaxCol, c - 3, c + 1)
                    anchor.Col1 = col1
                    anchor.Col2 = col1 + 3
                    anchor.Row1 = r
                    anchor.Row2 = Math.Min(r + 4, b.MaxRow)
                    Dim cm As IComment = ws.Patriarch(bi).CreateCellComment(anchor)
                    cm.String = helper.CreateRichTextString(text)
                    cell.CellComment = cm
                End If
            Next
        End Sub
    End Class

    Public Class CellStyle
        Private ReadOnly cell As ExcelCell
        Friend Sub New(owner As ExcelCell)
            cell = owner
        End Sub

        ''' <summary>
        ''' Write-only in this stub, unlike GemBox.Spreadsheet, where NumberFormat can also be read.
        ''' </summary>
        Public WriteOnly Property NumberFormat As String
            Set(value As String)
                cell.ChangeStyle("fmt:" & value, Sub(b, st) st.DataFormat = b.FormatIndex(value))
            End Set
        End Property

        ''' <summary>
        ''' Write-only in this stub, unlike GemBox.Spreadsheet, where HorizontalAlignment can also
        ''' be read.
        ''' </summary>
        Public WriteOnly Property HorizontalAlignment As HorizontalAlignmentStyle
            Set(value As HorizontalAlignmentStyle)
                Dim a As NPOI.SS.UserModel.HorizontalAlignment
                Select Case value
                    Case HorizontalAlignmentStyle.Left : a = NPOI.SS.UserModel.HorizontalAlignment.Left
                    Case HorizontalAlignmentStyle.Center : a = NPOI.SS.UserModel.HorizontalAlignment.Center
                    Case HorizontalAlignmentStyle.Right : a = NPOI.SS.UserModel.HorizontalAlignment.Right
                    Case Else : a = NPOI.SS.UserModel.HorizontalAlignment.General
                End Select
                cell.ChangeStyle("align:" & CInt(value), Sub(b, st) st.Alignment = a)
            End Set
        End Property

        ''' <summary>Indent level (XLS allows at most 15).</summary>
        Public WriteOnly Property Indent As Integer
            Set(value As Integer)
                cell.ChangeStyle("indent:" & value, Sub(b, st) st.Indention = CShort(Math.Max(0, Math.Min(value, If(b.IsHssf, 15, 250)))))
            End Set
        End Property

        Public ReadOnly Property Font As ExcelFont
            Get
                Return New ExcelFont(cell)
            End Get
        End Property

        Public ReadOnly Property FillPattern As FillPattern
            Get
                Return New FillPattern(cell)
            End Get
        End Property
    End Class

    Public Class ExcelFont
        Public Const BoldWeight As Integer = 700
        Private ReadOnly cell As ExcelCell
        Friend Sub New(owner As ExcelCell)
            cell = owner
        End Sub

        ''' <summary>Font size in twips (1/20 point): 240 is 12 pt.</summary>
        Public WriteOnly Property Size As Integer
            Set(value As Integer)
                cell.ChangeFont("size:" & value, Sub(b, f) f.FontHeight = value)
            End Set
        End Property

        ''' <summary>400 is normal, 700 (BoldWeight) bold.</summary>
        Public WriteOnly Property Weight As Integer
            Set(value As Integer)
                cell.ChangeFont("weight:" & value, Sub(b, f) f.IsBold = value >= 600)
            End Set
        End Property

        ''' <summary>
        ''' Write-only in this stub, unlike GemBox.Spreadsheet, where the font colour can also be
        ''' read.
        ''' </summary>
        Public WriteOnly Property Color As Color
            Set(value As Color)
                cell.ChangeFont("color:" & value.ToArgb(),
                    Sub(b, f)
                        If b.IsHssf Then f.Color = b.ColorIndex(value) Else CType(f, XSSFFont).SetColor(b.XColor(value))
                    End Sub)
            End Set
        End Property
    End Class

    Public Class FillPattern
        Private ReadOnly cell As ExcelCell
        Friend Sub New(owner As ExcelCell)
            cell = owner
        End Sub

        Public Sub SetSolid(fillColor As Color)
            cell.ChangeStyle("fill:" & fillColor.ToArgb(),
                Sub(b, st)
                    st.FillPattern = NPOI.SS.UserModel.FillPattern.SolidForeground
                    If b.IsHssf Then
                        st.FillForegroundColor = b.ColorIndex(fillColor)
                    Else
                        CType(st, XSSFCellStyle).SetFillForegroundColor(b.XColor(fillColor))
                    End If
                End Sub)
        End Sub
    End Class

    Public Class ExcelComment
        Private ReadOnly cell As ExcelCell
        Friend Sub New(owner As ExcelCell)
            cell = owner
        End Sub

        ''' <summary>
        ''' Write-only in this stub, unlike GemBox.Spreadsheet, where the comment text can also be
        ''' read.
        ''' </summary>
        Public WriteOnly Property Text As String
            Set(value As String)
                cell.SetComment(value)
            End Set
        End Property
    End Class

End Namespace
