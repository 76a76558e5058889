' Stand-in for GemBox.Spreadsheet (the commercial spreadsheet library, not available here): one NPOI
' workbook behind an ExcelFile, with its style, font and colour caches.
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace Global.GemBox.Spreadsheet

    ''' <summary>
    ''' Cells are styled one property at a time, so derived styles and fonts are cached by
    ''' (base index, change): HSSF allows only about 4000 styles. HSSF colours go through its
    ''' 56-entry palette: a new book takes over palette slots for its colours, a loaded one uses the
    ''' nearest existing colour so its own colours stay as they are.
    ''' </summary>
    Friend NotInheritable Class Backend
        Friend ReadOnly Wb As IWorkbook
        Friend ReadOnly IsHssf As Boolean
        Private ReadOnly loaded As Boolean
        ''' <summary>Set when a write fell outside the XLS grid and was left out of this workbook.</summary>
        Friend Dropped As Boolean
        Private ReadOnly styles As New Dictionary(Of String, ICellStyle)
        Private ReadOnly fonts As New Dictionary(Of String, IFont)
        Private ReadOnly formats As New Dictionary(Of String, Short)
        Private ReadOnly palIx As New Dictionary(Of Integer, Short)
        Private ReadOnly usedIx As New HashSet(Of Short)
        Private nextSlot As Short = &H3F

        Friend Sub New(workbook As IWorkbook, isLoaded As Boolean)
            Wb = workbook
            IsHssf = TypeOf workbook Is HSSFWorkbook
            loaded = isLoaded
        End Sub

        Friend ReadOnly Property MaxRow As Integer
            Get
                Return If(IsHssf, 65535, 1048575)
            End Get
        End Property

        Friend ReadOnly Property MaxCol As Integer
            Get
                Return If(IsHssf, 255, 16383)
            End Get
        End Property

        Friend Function DerivedStyle(baseStyle As ICellStyle, key As String, apply As Action(Of ICellStyle)) As ICellStyle
            Dim k As String = baseStyle.Index & "|" & key
            Dim st As ICellStyle = Nothing
            If Not styles.TryGetValue(k, st) Then
                st = Wb.CreateCellStyle()
                st.CloneStyleFrom(baseStyle)
                apply(st)
                styles(k) = st
            End If
            Return st
        End Function

        Friend Function DerivedFont(baseFont As IFont, key As String, apply As Action(Of IFont)) As IFont
            Dim k As String = baseFont.Index & "|" & key
            Dim f As IFont = Nothing
            If Not fonts.TryGetValue(k, f) Then
                f = Wb.CreateFont()
                f.FontName = baseFont.FontName
                f.FontHeight = baseFont.FontHeight
                f.IsBold = baseFont.IsBold
                f.IsItalic = baseFont.IsItalic
                f.IsStrikeout = baseFont.IsStrikeout
                f.Underline = baseFont.Underline
                f.TypeOffset = baseFont.TypeOffset
                f.Charset = baseFont.Charset
                f.Color = baseFont.Color
                If Not IsHssf Then
                    Dim xc As XSSFColor = CType(baseFont, XSSFFont).GetXSSFColor()
                    If xc IsNot Nothing Then CType(f, XSSFFont).SetColor(xc)
                End If
                apply(f)
                fonts(k) = f
            End If
            Return f
        End Function

        Friend Function FormatIndex(fmt As String) As Short
            Dim ix As Short
            If Not formats.TryGetValue(fmt, ix) Then
                ix = Wb.CreateDataFormat().GetFormat(fmt)
                formats(fmt) = ix
            End If
            Return ix
        End Function

        Friend Function XColor(c As Color) As XSSFColor
            Return New XSSFColor(New Byte() {c.R, c.G, c.B})
        End Function

        ''' <summary>HSSF palette index for an RGB colour.</summary>
        Friend Function ColorIndex(c As Color) As Short
            Dim rgb As Integer = c.ToArgb() And &HFFFFFF
            Dim ix As Short
            If palIx.TryGetValue(rgb, ix) Then Return ix
            Dim pal As HSSFPalette = CType(Wb, HSSFWorkbook).GetCustomPalette()
            Dim hc As NPOI.HSSF.Util.HSSFColor = pal.FindColor(c.R, c.G, c.B)
            If hc IsNot Nothing Then
                ix = hc.Indexed
            ElseIf Not loaded Then
                While nextSlot >= &HA AndAlso usedIx.Contains(nextSlot)
                    nextSlot -= 1S
                End While
                If nextSlot >= &HA Then
                    ix = nextSlot
                    pal.SetColorAtIndex(ix, c.R, c.G, c.B)
                    nextSlot -= 1S
                Else
                    ix = pal.FindSimilarColor(c.R, c.G, c.B).Indexed
                End If
            Else
                ix = pal.FindSimilarColor(c.R, c.G, c.B).Indexed
            End If
            usedIx.Add(ix)
            palIx(rgb) = ix
            Return ix
        End Function
    End Class

End Namespace
