''' <summary>
''' Watches the row selected in the scanner form's grid and loads that model's worksheet in the
''' background for preview. Every 2 seconds the tick compares the row's modified date and model id
''' with the last load, and starts a read only when either has changed. The completion handler binds
''' the reader's table to the form and copies the result's model id and error position into public
''' fields. The timer is stopped while a read runs and restarted when it finishes.
''' </summary>
Public Class ScannerPreviewEngine
    Private Const TmrIntervalInSec As Byte = 2

    Private SF As ScannerForm


    Private WithEvents Tmr As Timer
    Public PreviewExcelReader As ScannerExcelReaderClass


    Private WithEvents BW As System.ComponentModel.BackgroundWorker
    Private Terminating As Boolean
    Public SelModelId As Long
    Public ResultModelId As Long
    Public ErrorCode As Integer
    Public ErrorCol As Integer
    Public ErrorRow As Integer


    Dim PreviousModifiedDate As DateTime
    Dim CurrentModifiedDate As DateTime


    Public Sub New(ByVal SF As ScannerForm)
        Me.SF = SF
        Tmr = New Timer
        BW = New System.ComponentModel.BackgroundWorker
        PreviewExcelReader = New ScannerExcelReaderClass
    End Sub


    Public Sub Start()
        Tmr.Interval = 1000 * TmrIntervalInSec
        Tmr.Start()
    End Sub


    Public Sub Terminate()
        Tmr.Stop()
        Tmr.Enabled = False
        Terminating = True
    End Sub


    Private Sub Tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr.Tick
        If SF.DataGridView1.SelectedRows.Count > 0 Then
            CurrentModifiedDate = SF.DataGridView1.SelectedRows(0).Cells(SF.Modified.Index).Value
            ' A change of selection also triggers a read: if model 5 is selected while the last
            ' result was model 3, the preview reloads even though the date is not newer.
            If (CurrentModifiedDate > PreviousModifiedDate) Or (ResultModelId <> SelModelId) Then
                PreviousModifiedDate = CurrentModifiedDate
                RefreshPreviewWindow()
            End If
        End If
    End Sub


    Private Sub RefreshPreviewWindow()
        If SF.DataGridView1.SelectedRows.Count > 0 Then
            Dim ExcelFilePath, ExcelFolder, ExcelSheetName As String
            With SF.DataGridView1.SelectedRows(0)
                ExcelFolder = .Cells("Folder").Value.ToString
                If ExcelFolder = "...\" Then ExcelFolder = My.Settings.AppDbFolder
                ExcelFilePath = ExcelFolder & "\" & .Cells(SF.Workbook.Name).Value
                ExcelSheetName = .Cells(SF.Sheet.Name).Value
                SelModelId = .Cells(SF.ModelID.Name).Value
            End With

            ' The timer is stopped here and restarted on completion, so only one read runs at a
            ' time.
            If Not BW.IsBusy Then
                Tmr.Stop()
                With PreviewExcelReader
                    .FullPath = ExcelFilePath
                    .SheetName = ExcelSheetName
                    .ModelID = SelModelId
                End With
                ' The preview shows nothing while the read runs and is bound again when it
                ' succeeds.
                SF.bindingSource1.DataSource = Nothing
                BW.RunWorkerAsync(PreviewExcelReader)
            End If
        End If
    End Sub


    Private Sub BW_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW.DoWork
        Dim r As ScannerExcelReaderClass = CType(e.Argument, ScannerExcelReaderClass)
        ' No result is set; completion reads everything from PreviewExcelReader itself.
        r.SheetToDataTable()
    End Sub


    Private Sub BW_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW.RunWorkerCompleted
        If SF.IsDisposed Then Return
        If Terminating Then Return

        ' A cancelled or failed read leaves the preview unbound and the result fields unchanged,
        ' so a selection that still differs from ResultModelId is tried again on a later tick.
        If e.Cancelled = True Then
        ElseIf Not e.Error Is Nothing Then
        Else
            With PreviewExcelReader
                SF.bindingSource1.DataSource = .dtExcel
                ResultModelId = .ModelID
                ErrorCode = .ErrorCode
                ' An error position is kept only for status 7; otherwise -1 in both fields means
                ' there is no position.
                If ErrorCode = 7 Then
                    ErrorRow = .ErrorDtRow
                    ErrorCol = .ErrorDtCol
                Else
                    ErrorRow = -1
                    ErrorCol = -1
                End If
            End With
        End If
        Tmr.Start()
    End Sub


End Class
