''' <summary>
''' Polls every configured live-scan model on a 3-second timer, refreshes each row's file date and
''' availability, and sends at most one changed workbook per tick to a background worker for
''' reading. The worker's completion handler writes the reader's status and counts back to the model
''' row, runs the integrity check and restarts the timer, so reads never overlap. The table of
''' remembered file dates, shared by the tick and the completion handler, decides which workbooks
''' count as changed. Start must be called before anything runs; after Terminate, completions no
''' longer restart the timer.
''' </summary>
Public Class ScannerListEngine
    Private Const TmrIntervalInSec As Byte = 3

    ''' <summary>
    ''' Never assigned, so it holds DateTime's default minimum; a model with no remembered date
    ''' therefore counts as modified on its first pass.
    ''' </summary>
    Dim OldDate As DateTime
    Dim SF As ScannerForm
    Private WithEvents Tmr As Timer
    Private ListStatusExcelReader As ScannerExcelReaderClass
    Private dtPreviousModifiedDate As DataTable
    Private WithEvents BW As System.ComponentModel.BackgroundWorker
    Private Terminating As Boolean
    Private UpdateCyclePending As Boolean
    Dim CurrentModifiedDate As DateTime
    Dim ErrorTxt() As String

    Public Sub New(ByVal SF As ScannerForm)
        Me.SF = SF
        Tmr = New Timer
        BW = New System.ComponentModel.BackgroundWorker
        ListStatusExcelReader = New ScannerExcelReaderClass
        ' Remembered file dates, keyed by model id for Rows.Find.
        dtPreviousModifiedDate = New DataTable
        With dtPreviousModifiedDate
            .Columns.Add("ModelID", GetType(Long))
            .Columns.Add("PrevModifDate", GetType(DateTime))
            .PrimaryKey = New DataColumn() {.Columns("ModelID")}
        End With
        ' Indexed by the reader's ErrorCode, as in ScannerEntriesGenerator.
        ErrorTxt = My.Resources.ServiceScannerErrorTxt.Split(";"c)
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
        ' Starting a busy BackgroundWorker throws, so a tick that arrives during a read does
        ' nothing.
        If BW.IsBusy Then Return
        RefreshListOnTimer()
    End Sub

    Private Sub RefreshListOnTimer()
        Dim ExcelFilePath As String = ""
        Dim ModifiedStatus As Boolean
        Dim ImportStarted As Boolean = False
        Dim counter As Integer = 0
        Dim total As Integer = ServiceMasterData.dtLiveScanModels.Rows.Count

        For Each r As MainStorageDataSet.LiveScanModelsRow In ServiceMasterData.dtLiveScanModels.Rows
            counter = counter + 1
            ModifiedStatus = False
            Dim ExcelFolder As String = r.Folder
            ' The "...\" folder value stands for the application's database folder.
            If ExcelFolder = "...\" Then ExcelFolder = My.Settings.AppDbFolder
            ExcelFilePath = ExcelFolder & "\" & r.Workbook
            With r
                If IO.File.Exists(ExcelFilePath) Then
                    Dim fi As New IO.FileInfo(ExcelFilePath)
                    .DateModified = fi.LastWriteTime
                    ' Null scan dates and in-use flags get defaults so later code can read the
                    ' row's fields.
                    If .IsDateScannedNull Then .DateScanned = New Date(1900, 1, 1)
                    If .IsInUseNull Then .InUse = False
                    ' A file counts as changed when it is newer than the remembered date, or when
                    ' the model was unavailable and its file has reappeared.
                    If (.DateModified > GetPrevModifDate(.ModelAutoID)) Or Not .Available Then
                        SetPrevModifDate(.ModelAutoID, .DateModified)
                        ModifiedStatus = True
                        .Available = True
                    End If
                Else
                    ' Only the change from available to missing sets status 1 and runs the
                    ' integrity check; later ticks with the file still missing leave the row
                    ' alone.
                    If .Available = True Then
                        .Available = False
                        .StatusCode = 1
                        .StatusDescription = ErrorTxt(1)
                        SolnoLix.MainWindow.IntegrityEng.TestXlSyncModule()
                    End If
                End If
            End With

            If ModifiedStatus Then
                If Not ImportStarted Then
                    ImportStarted = True
                    ' 1000 * 0.6 gives 600 ms, so ticks come faster while changes keep turning up;
                    ' the interval goes back to 3 seconds on the first tick that finds nothing
                    ' changed.
                    Tmr.Interval = 1000 * 0.6
                    MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblUpdating
                    MainWindow.MainProgressBar.Visible = True
                End If
                With ListStatusExcelReader
                    Tmr.Stop()
                    .FullPath = ExcelFilePath
                    .SheetName = r.Worksheet
                    .ModelID = r.ModelAutoID
                    BW.RunWorkerAsync(ListStatusExcelReader)
                End With
                ' Shows how far through the model list the scan has got, e.g. model 3 of 12 gives
                ' 25.
                MainWindow.MainProgressBar.Value = Math.Min(CInt(counter / total * 100), 100)
                ' Only one workbook is read per tick; models after this one are checked on the
                ' tick after the worker finishes.
                Exit For
            End If
        Next

        If Not ImportStarted Then
            Tmr.Interval = 1000 * TmrIntervalInSec
            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
        End If
    End Sub


    Private Function GetPrevModifDate(ByVal ModelID As Long) As Date
        Dim dr As DataRow = dtPreviousModifiedDate.Rows.Find(ModelID)
        If dr Is Nothing Then Return OldDate
        Return CDate(dr("PrevModifDate"))
    End Function


    Private Sub SetPrevModifDate(ByVal ModelID As Long, ByVal PrevModifDate As DateTime)
        Dim dr As DataRow = dtPreviousModifiedDate.Rows.Find(ModelID)
        If dr Is Nothing Then
            dtPreviousModifiedDate.Rows.Add(ModelID, PrevModifDate)
        Else
            dr("PrevModifDate") = PrevModifDate
        End If
    End Sub


    Private Sub BW_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW.DoWork
        Dim r As ScannerExcelReaderClass = CType(e.Argument, ScannerExcelReaderClass)
        r.SheetToDataTable()
        ' The model id is passed back as the result so completion can find the matching row.
        e.Result = r.ModelID
    End Sub


    Private Sub BW_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW.RunWorkerCompleted
        ' Both early returns skip Tmr.Start, leaving polling stopped once the form is gone or
        ' Terminate was called.
        If SF.IsDisposed Then Return
        If Terminating Then Return
        If e.Cancelled = True Then
        ElseIf Not e.Error Is Nothing Then
            ' Resetting the remembered date to 1900 makes the next tick see the file as newer and
            ' read it again.
            SetPrevModifDate(ListStatusExcelReader.ModelID, New Date(1900, 1, 1))
        Else
            Dim ResultId As Long = CType(e.Result, Long)
            Dim LiveScanModelR As MainStorageDataSet.LiveScanModelsRow = CommonFunctions.GetLiveScanModelRow(ResultId)
            If Not LiveScanModelR Is Nothing Then
                With LiveScanModelR
                    If .ModelAutoID <> ListStatusExcelReader.ModelID Then
                        SetPrevModifDate(.ModelAutoID, New Date(1900, 1, 1))
                    End If
                    ' Once a row has status 8, later reads leave its status code in place; any
                    ' other code is replaced by the reader's.
                    If .StatusCode <> 8 Then
                        .StatusCode = CByte(ListStatusExcelReader.ErrorCode)
                        .StatusDescription = ErrorTxt(ListStatusExcelReader.ErrorCode)
                    End If
                    Select Case .StatusCode
                        Case 0 'Normal status reading
                            .PeriodsCount = ListStatusExcelReader.FoundPeriodsCount
                            .EntriesCount = ListStatusExcelReader.FoundEntriesCount
                        Case 7
                            ' For status 7 the message text is filled in with the reader's error
                            ' row and column.
                            .StatusDescription = String.Format(ErrorTxt(ListStatusExcelReader.ErrorCode), _
                                CStr(ListStatusExcelReader.ErrorRow), _
                                CStr(ListStatusExcelReader.ErrorCol))
                            .PeriodsCount = 0
                            .EntriesCount = 0
                        Case 8
                            .PeriodsCount = 0
                            .EntriesCount = 0
                            .StatusDescription = ErrorTxt(.StatusCode)
                        Case Else
                            .PeriodsCount = 0
                            .EntriesCount = 0
                    End Select
                End With
            End If
            MainWindow.IntegrityEng.TestXlSyncModule()
        End If
        ' Polling resumes after every completed read, whether it succeeded, failed or was
        ' cancelled.
        Tmr.Start()
    End Sub


End Class
