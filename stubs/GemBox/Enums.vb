' Stand-in for GemBox.Spreadsheet (the commercial spreadsheet library, not available here): the
' enums, event argument types and SpreadsheetInfo the program uses. The work is handed on to NPOI.

Namespace Global.GemBox.Spreadsheet

    Public Enum XlsxOptions
        PreserveMakeCopy
        PreserveKeepOpen
    End Enum

    Public Enum ExtractDataOptions
        StopAtFirstEmptyRow
    End Enum

    Public Enum ExtractDataEventAction
        [Continue]
        Cancel
    End Enum

    Public Enum ExtractDataError
        WrongType = 0
    End Enum

    ''' <summary>What to do when the free limit is reached (SpreadsheetInfo.FreeLimitReached).
    ''' The stand-in has no trial mode: ContinueAsTrial goes on with the limit still applied.</summary>
    Public Enum FreeLimitReachedAction
        ThrowException
        ContinueAsTrial
    End Enum

    <Flags>
    Public Enum MultipleBorders
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
        Outside = 15
    End Enum

    Public Enum LineStyle
        None
        Thin
    End Enum

    Public Enum HorizontalAlignmentStyle
        General
        Left
        Center
        Right
    End Enum

    ''' <summary>Arguments of ExcelFile.LimitNear and ExcelFile.LimitReached. When a save hits the
    ''' free limit and WriteWarningWorksheet stays True, a warning worksheet is added to the file.</summary>
    Public Class LimitEventArgs
        Inherits EventArgs
        Public Property WriteWarningWorksheet As Boolean = True
    End Class

    Public Class IoWarningEventArgs
        Inherits EventArgs
        Private ReadOnly msg As String
        Friend Sub New(message As String)
            msg = message
        End Sub
        Public ReadOnly Property WarningMsg As String
            Get
                Return msg
            End Get
        End Property
    End Class

    Public Class FreeLimitEventArgs
        Inherits EventArgs
        Public Property FreeLimitReachedAction As FreeLimitReachedAction = FreeLimitReachedAction.ThrowException
    End Class

    Public Class ExtractDataDelegateEventArgs
        Inherits EventArgs
        Private ReadOnly rowIx As Integer
        Private ReadOnly xlValue As Object
        Private ReadOnly map As Data.Common.DataColumnMapping
        Friend Sub New(dataTableRow As Integer, excelValue As Object, mapping As Data.Common.DataColumnMapping)
            rowIx = dataTableRow
            xlValue = excelValue
            map = mapping
        End Sub
        Public Property Action As ExtractDataEventAction = ExtractDataEventAction.Cancel
        Public Property DataTableValue As Object
        Public ReadOnly Property DataTableRow As Integer
            Get
                Return rowIx
            End Get
        End Property
        Public ReadOnly Property ErrorID As ExtractDataError
            Get
                Return ExtractDataError.WrongType
            End Get
        End Property
        Public ReadOnly Property ExcelValue As Object
            Get
                Return xlValue
            End Get
        End Property
        Public ReadOnly Property Mapping As Data.Common.DataColumnMapping
            Get
                Return map
            End Get
        End Property
    End Class

    ''' <summary>Licence entry point. The stand-in runs only in free mode: SetLicense accepts any key
    ''' and the free limit (150 rows a sheet, 5 sheets a workbook) stays in force.</summary>
    Public NotInheritable Class SpreadsheetInfo
        Private Sub New()
        End Sub

        Public Shared Event FreeLimitReached As EventHandler(Of FreeLimitEventArgs)

        Public Shared Sub SetLicense(key As String)
        End Sub

        ''' <summary>Raises FreeLimitReached; throws when the action stays ThrowException.</summary>
        Friend Shared Sub OnFreeLimitReached(sender As Object, what As String)
            Dim e As New FreeLimitEventArgs
            RaiseEvent FreeLimitReached(sender, e)
            If e.FreeLimitReachedAction = FreeLimitReachedAction.ThrowException Then
                Throw New InvalidOperationException("Free limit reached (" & what & "): GemBox.Spreadsheet in free mode reads and writes at most " &
                    ExcelFile.FreeRowLimit & " rows a sheet and " & ExcelFile.FreeSheetLimit & " sheets a workbook.")
            End If
        End Sub
    End Class

End Namespace
