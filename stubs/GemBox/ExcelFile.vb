' Stand-in for GemBox.Spreadsheet (the commercial spreadsheet library, not available here): ExcelFile,
' LoadOptions and the free limit, handing on to NPOI (HSSF for .xls, XSSF for .xlsx/.xlsm).
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace Global.GemBox.Spreadsheet

    Public NotInheritable Class LoadOptions
        Friend ReadOnly IsXls As Boolean
        Private Sub New(xls As Boolean)
            IsXls = xls
        End Sub
        Public Shared ReadOnly Property XlsDefault As New LoadOptions(True)
        Public Shared ReadOnly Property XlsxDefault As New LoadOptions(False)
    End Class

    ''' <summary>
    ''' A workbook. A new book is kept both as an HSSF and an XSSF workbook (every write goes to both),
    ''' so its format is decided only when it is saved. A loaded book is one NPOI workbook and is
    ''' written back as itself, other sheets included.
    ''' Free mode: the program may read and write at most 150 rows a sheet and 5 sheets a workbook.
    ''' Rows and sheets of a loaded file beyond the limit are invisible to the program but kept in the
    ''' file; rows and sheets the program adds beyond it are dropped when the book is saved.
    ''' </summary>
    Public Class ExcelFile
        Friend Const FreeRowLimit As Integer = 150
        Friend Const FreeSheetLimit As Integer = 5
        ''' <summary>A sheet this full (4/5 of the row limit) or a book with the limit's sheet count is "near".</summary>
        Private Const NearRows As Integer = FreeRowLimit * 4 \ 5

        Friend Backends As New List(Of Backend)
        Private sheetsColl As ExcelWorksheetCollection
        ''' <summary>Set when the program wrote to a row beyond the limit of a loaded sheet.</summary>
        Friend WriteOverflow As Boolean

        Public Event LimitNear As EventHandler(Of LimitEventArgs)
        Public Event LimitReached As EventHandler(Of LimitEventArgs)
        Public Event IoWarning As EventHandler(Of IoWarningEventArgs)

        Public Sub New()
            Backends.Add(New Backend(New XSSFWorkbook(), False))
            Backends.Add(New Backend(New HSSFWorkbook(), False))
            sheetsColl = New ExcelWorksheetCollection(Me)
        End Sub

        Public ReadOnly Property Worksheets As ExcelWorksheetCollection
            Get
                Return sheetsColl
            End Get
        End Property

        Public Shared Function Load(path As String, options As LoadOptions) As ExcelFile
            Dim f As New ExcelFile
            f.LoadFrom(path, options.IsXls)
            Return f
        End Function

        Public Sub LoadXls(path As String)
            LoadFrom(path, True)
        End Sub

        Public Sub LoadXlsx(path As String, options As XlsxOptions)
            LoadFrom(path, False)
        End Sub

        ''' <summary>Saves in the format the extension names: .xls, .xlsx or .xlsm.</summary>
        Public Sub Save(path As String)
            Select Case IO.Path.GetExtension(path).ToLowerInvariant()
                Case ".xls" : SaveAs(path, "xls")
                Case ".xlsx" : SaveAs(path, "xlsx")
                Case ".xlsm" : SaveAs(path, "xlsm")
                Case Else : Throw New NotSupportedException("Unsupported file format: " & path)
            End Select
        End Sub

        Public Sub SaveXls(path As String)
            SaveAs(path, "xls")
        End Sub

        Public Sub SaveXlsx(path As String)
            SaveAs(path, "xlsx")
        End Sub

        ' ---------------------------------------------------------------- loading

        Private Sub LoadFrom(path As String, xls As Boolean)
            Dim ms As New MemoryStream
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                fs.CopyTo(ms)
            End Using
            ms.Position = 0
            Dim wb As IWorkbook
            If xls Then wb = New HSSFWorkbook(ms) Else wb = New XSSFWorkbook(ms)
            Dim b As New Backend(wb, True)

            ' Free limit on reading: the first 5 sheets are seen, each up to its 150th row.
            Dim over As Boolean = wb.NumberOfSheets > FreeSheetLimit
            Dim near As Boolean = wb.NumberOfSheets = FreeSheetLimit
            Dim cuts As New List(Of Integer)
            For i As Integer = 0 To Math.Min(wb.NumberOfSheets, FreeSheetLimit) - 1
                Dim rows As List(Of Integer) = RowIndexes(wb.GetSheetAt(i))
                If rows.Count > FreeRowLimit Then
                    over = True
                    cuts.Add(rows(FreeRowLimit - 1))
                Else
                    If rows.Count >= NearRows Then near = True
                    cuts.Add(Integer.MaxValue)
                End If
            Next
            If over Then
                OnLimitReached("reading " & IO.Path.GetFileName(path), False)
            ElseIf near Then
                RaiseEvent LimitNear(Me, New LimitEventArgs)
            End If

            Backends = New List(Of Backend) From {b}
            WriteOverflow = False
            sheetsColl = New ExcelWorksheetCollection(Me)
            For i As Integer = 0 To wb.NumberOfSheets - 1
                If i < FreeSheetLimit Then
                    sheetsColl.AddLoaded(New ExcelWorksheet(Me, New List(Of ISheet) From {wb.GetSheetAt(i)}, cuts(i)))
                Else
                    sheetsColl.AddHiddenName(wb.GetSheetName(i))
                End If
            Next
        End Sub

        Friend Shared Function RowIndexes(sh As ISheet) As List(Of Integer)
            Dim l As New List(Of Integer)
            Dim en As IEnumerator = sh.GetRowEnumerator()
            While en.MoveNext()
                l.Add(CType(en.Current, IRow).RowNum)
            End While
            l.Sort()
            Return l
        End Function

        ''' <summary>LimitReached when the book has handlers for it (the operation then goes on with
        ''' the limit applied), otherwise SpreadsheetInfo.FreeLimitReached, which throws unless a
        ''' handler chooses to continue. Returns whether a warning worksheet is wanted.</summary>
        Private Function OnLimitReached(what As String, saving As Boolean) As Boolean
            If LimitReachedEvent IsNot Nothing Then
                Dim e As New LimitEventArgs
                RaiseEvent LimitReached(Me, e)
                Return saving AndAlso e.WriteWarningWorksheet
            End If
            SpreadsheetInfo.OnFreeLimitReached(Me, what)
            Return False
        End Function

        ' ---------------------------------------------------------------- saving

        Private Sub SaveAs(path As String, kind As String)
            Dim b As Backend
            If Backends.Count = 2 Then
                b = If(kind = "xls", Backends(1), Backends(0))
            Else
                b = Backends(0)
                If b.IsHssf <> (kind = "xls") Then
                    Throw New NotSupportedException("A workbook loaded as " & If(b.IsHssf, "XLS", "XLSX") & " cannot be saved as " & kind.ToUpperInvariant() & ".")
                End If
            End If
            Dim bi As Integer = Backends.IndexOf(b)

            ApplyLimitOnSave(b, bi, IO.Path.GetFileName(path))

            If b.IsHssf AndAlso b.Dropped Then
                RaiseEvent IoWarning(Me, New IoWarningEventArgs("Cells outside the XLS grid (256 columns, 65,536 rows) were not saved."))
            End If
            If Not b.IsHssf Then
                CType(b.Wb, XSSFWorkbook).WorkbookType = If(kind = "xlsm", XSSFWorkbookType.XLSM, XSSFWorkbookType.XLSX)
            End If
            Dim ms As New MemoryStream
            b.Wb.Write(ms, True)
            Using fs As New FileStream(path, FileMode.Create, FileAccess.Write, FileShare.None)
                ms.Position = 0
                ms.CopyTo(fs)
            End Using
        End Sub

        Private Sub ApplyLimitOnSave(b As Backend, bi As Integer, fileName As String)
            Dim list As List(Of ExcelWorksheet) = sheetsColl.Visible
            Dim over As Boolean = WriteOverflow OrElse list.Count > FreeSheetLimit
            Dim near As Boolean = list.Count = FreeSheetLimit
            For Each ws As ExcelWorksheet In list
                Dim n As Integer = ws.VisibleRowCount()
                If n > FreeRowLimit Then over = True
                If n >= NearRows Then near = True
            Next
            If Not over Then
                If near Then RaiseEvent LimitNear(Me, New LimitEventArgs)
                Return
            End If

            Dim warn As Boolean = OnLimitReached("writing " & fileName, True)

            ' Sheets the program added beyond the 5th are dropped (loaded books show at most 5).
            While list.Count > FreeSheetLimit
                sheetsColl.RemoveLast()
            End While
            For Each ws As ExcelWorksheet In list
                ws.TrimToLimit()
            Next
            WriteOverflow = False

            If warn AndAlso b.Wb.GetSheetIndex("Warning") < 0 Then
                Dim sh As ISheet = b.Wb.CreateSheet("Warning")
                sh.CreateRow(0).CreateCell(0).SetCellValue("This workbook was written in the free mode of GemBox.Spreadsheet: data beyond " &
                    FreeRowLimit & " rows a sheet or " & FreeSheetLimit & " sheets a workbook was not saved.")
            End If
        End Sub

    End Class

End Namespace
