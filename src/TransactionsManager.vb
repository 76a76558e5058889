' Runs the transaction recalculation cycle on a timer. Each tick turns request flags in
' ServiceGlobalVariables into work flags on the shared TrBwArgs object, then starts a background
' worker. The worker clears transactions, generates actuals, scans workbooks and generates period
' close, in that order. Progress events update the main window's status label and progress bar. On
' completion, flags that were not finished become requests again, views are marked for reset or
' recalc, and the timer restarts only while Enabled; TurnOff cancels the worker and waits until
' TrManIsBusy clears.
Option Explicit On
Option Strict On
Imports System.ComponentModel
Imports System.Data.SqlServerCe

Public Class TransactionsManager
    ''' <summary>
    ''' When set, progress and completion handlers skip all UI work, and TurnOff drops the timer.
    ''' </summary>
    Public EventLockTerminating As Boolean = False
    Private Const ScannerModuleNameTag As String = "Scanner"
    Public ScannerLock As Boolean = False

    ''' <summary>
    ''' One worker instance is reused for every run, so IsBusy decides whether a tick starts work or
    ''' cancels it.
    ''' </summary>
    Public WithEvents TrBW As New ComponentModel.BackgroundWorker
    ''' <summary>
    ''' The same args object is passed to the worker and read back in RunWorkerCompleted, so flags
    ''' left set by DoWork carry over into the completion logic.
    ''' </summary>
    Public TrBwArgs As New TrBwArgsClass
    Public WithEvents ScanTmr As New Timer
    ''' <summary>
    ''' Gates the timer restart in RunWorkerCompleted; TurnOn and TurnOff set it.
    ''' </summary>
    Public Enabled As Boolean = False

    Public Sub New()
        TrBW.WorkerReportsProgress = True
        TrBW.WorkerSupportsCancellation = True
        ' The setting is in seconds and Interval is in milliseconds, so a setting of 5 gives 5000.
        ScanTmr.Interval = My.Settings.ScannerTimerInterval * 1000
    End Sub
    Private Sub TimerEventProcessor(ByVal myObject As Object,
                                    ByVal myEventArgs As EventArgs) Handles ScanTmr.Tick

        ' Stopped so ticks cannot pile up while work runs; RunWorkerCompleted or CancelProcessing
        ' starts it again.
        ScanTmr.Stop()

        ' Each request block follows one pattern: if the worker is busy, cancel it and return with
        ' the request flag still set so a later tick retries; otherwise turn the request into work
        ' flags and clear it.
        If ServiceGlobalVariables.ExecRqTrClearAll = True Then
            If TrBW.IsBusy Then
                CancelProcessing()
                Return
            Else
                TrBwArgs.DoTrClearAll = True
                ServiceGlobalVariables.ExecRqTrClearAll = False
            End If
        End If

        ' A full recalculation sets every stage and requests a view reset rather than a recalc.
        If ServiceGlobalVariables.ExecRqTrRecalcAll Then
            If TrBW.IsBusy Then
                CancelProcessing()
                Return
            Else
                TrBwArgs.DoTrClearAll = True
                TrBwArgs.DoTrActuals = True
                TrBwArgs.DoTrScanAll = True
                TrBwArgs.DoTrYearClose = True
                TrBwArgs.DoViewsResetAll = True
                ServiceGlobalVariables.ExecRqTrRecalcAll = False
            End If
        End If

        If ServiceGlobalVariables.ExecRqTrActuals Then
            If TrBW.IsBusy Then
                CancelProcessing()
                Return
            Else
                TrBwArgs.DoTrActuals = True
                TrBwArgs.DoTrYearClose = True
                TrBwArgs.DoViewsRecalcAll = True
                ServiceGlobalVariables.ExecRqTrActuals = False
            End If
        End If

        If ServiceGlobalVariables.ExecRqTrScanAll Then
            If TrBW.IsBusy Then
                CancelProcessing()
                Return
            Else
                TrBwArgs.DoTrScanAll = True
                TrBwArgs.DoTrYearClose = True
                TrBwArgs.DoViewsRecalcAll = True
                ServiceGlobalVariables.ExecRqTrScanAll = False
            End If
        End If

        If ServiceGlobalVariables.ExecRqTrYearClose Then
            If TrBW.IsBusy Then
                CancelProcessing()
                Return
            Else
                TrBwArgs.DoTrYearClose = True
                TrBwArgs.DoViewsRecalcAll = True
                ServiceGlobalVariables.ExecRqTrYearClose = False
            End If
        End If

        ' Runs whenever the worker is idle, even with no request pending, so each tick still does
        ' an unforced scan that picks up changed workbooks.
        If TrBW.IsBusy = False Then
            'run baby run
            TrBwArgs.ResetArgs()
            ServiceGlobalVariables.TrManIsBusy = True
            TrBW.RunWorkerAsync(TrBwArgs)
        End If
        'timer restarted after worker completes
    End Sub
    Private Sub CancelProcessing()
        'async cancel
        TrBW.CancelAsync()
        'set scanner timer to run again in a few moments
        ScanTmr.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Every stage checks CancellationPending before it starts, so a
    ''' cancel takes effect between stages or inside stages that poll the worker.
    ''' </summary>
    Private Sub TrBW_DoWork(ByVal sender As Object,
                            ByVal e As System.ComponentModel.DoWorkEventArgs) Handles TrBW.DoWork

        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim A As TrBwArgsClass = CType(e.Argument, TrBwArgsClass)

        'PREPROCCESS ActivityManager PROGRESS CODES: (used as states)
        ' 0 = clear filter
        ' 1 = actuals
        ' 2 = scanner
        ' 3 = close
        'most intensive ops are run syncronously within these sub routines
        Dim WR_LinesChanged As Boolean = False

        If A.DoTrClearAll And Not worker.CancellationPending Then
            worker.ReportProgress(0, 0)
            ClearTransactions()
            ' Cleared only after the purge finishes, so a cancel before this point leaves the flag
            ' set and RunWorkerCompleted re-posts it.
            A.DoTrClearAll = False
        End If

        If A.DoTrActuals And Not worker.CancellationPending Then
            Dim AG As New ActualsEntriesGenerator
            AG.GenerateEntries(worker, A)
        End If

        If Not worker.CancellationPending Then
            ' The scan always runs when not cancelled, and DoTrScanAll forces every in-use
            ' workbook to be rescanned.
            WR_LinesChanged = ScanWorksheetRegister(worker, A, A.DoTrScanAll)
            If WR_LinesChanged = True Then
                ' A changed workbook makes period close and a view recalc necessary even when
                ' neither was requested.
                A.DoTrYearClose = True
                A.DoViewsRecalcAll = True
            End If
        End If

        If A.DoTrYearClose And Not worker.CancellationPending Then
            Dim PG As New PeriodCloseGenerator
            PG.GenerateEntries(worker, A)
        End If

        e.Result = A

        ' Marking Cancel makes RunWorkerCompleted take the Cancelled branch and flag the app as
        ' needing recalculation.
        If worker.CancellationPending Then e.Cancel = True
    End Sub
    Private Sub TrBW_ProgressChanged(ByVal sender As Object,
                                     ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles TrBW.ProgressChanged

        If EventLockTerminating Then
            Exit Sub
        Else
            ' UserState carries the stage code 0 to 3 listed in DoWork; any other code leaves the
            ' status text unchanged.
            Dim ProgressStateCode As Integer = CInt(e.UserState)

            With MainWindow
                Select Case ProgressStateCode
                    Case 0
                        .MainStatusLabel.Text = My.Resources.MainStatusLblTrManClear
                    Case 1
                        .MainStatusLabel.Text = My.Resources.MainStatusLblTrManActuals
                    Case 2
                        .MainStatusLabel.Text = My.Resources.MainStatusLblTrManScanner
                    Case 3
                        .MainStatusLabel.Text = My.Resources.MainStatusLblTrManYearClose
                End Select

                .MainProgressBar.Visible = True
                ' The value must lie in the bar's range; the scanner reports count divided by
                ' total, times 100, minus 1.
                .MainProgressBar.Value = e.ProgressPercentage
            End With
        End If
    End Sub
    Private Sub TrBW_RunWorkerCompleted(ByVal sender As Object,
                                        ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles TrBW.RunWorkerCompleted

        ' During shutdown, only the busy flag and the recalc setting are updated, so TurnOff's
        ' wait loop can end without touching the UI or restarting the timer.
        If EventLockTerminating Then
            'Critical
            ServiceGlobalVariables.TrManIsBusy = False
            My.Settings.AppNeedsRecalculate = True
            Exit Sub
        End If

        ' Unfinished stages become requests for the next tick. For example, a cancel after
        ' clearing but before actuals leaves DoTrActuals set, so ExecRqTrActuals is raised again.
        With TrBwArgs
            If .DoTrClearAll Then ServiceGlobalVariables.ExecRqTrClearAll = True
            If .DoTrActuals Then ServiceGlobalVariables.ExecRqTrActuals = True
            If .DoTrScanAll Then ServiceGlobalVariables.ExecRqTrScanAll = True
            If .DoTrYearClose Then ServiceGlobalVariables.ExecRqTrYearClose = True
        End With

        If e.Cancelled = True Then
            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblTrManCalcNeeded
            My.Settings.AppNeedsRecalculate = True
        ElseIf e.Error IsNot Nothing Then
            MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblTrManCalcNeeded
            My.Settings.AppNeedsRecalculate = True
        Else
            ' A reset takes precedence: when both flags are set, only the reset is applied and the
            ' recalc flag stays set.
            If TrBwArgs.DoViewsResetAll = True Then
                TrBwArgs.DoViewsResetAll = False
                SetViewFlags(True)
                MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
            ElseIf TrBwArgs.DoViewsRecalcAll = True Then
                TrBwArgs.DoViewsRecalcAll = False
                SetViewFlags(False)
                MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
            End If
            If TrBwArgs.xlSyncListChanged Then
                TrBwArgs.xlSyncListChanged = False
                'assume there are lines that need to be recalculated
                MainWindow.IntegrityEng.TestXlSyncModule()
            End If
            My.Settings.AppNeedsRecalculate = False
        End If
        ' Cleared before the restart because TurnOff polls this flag to know the worker has
        ' finished.
        ServiceGlobalVariables.TrManIsBusy = False
        If Enabled Then ScanTmr.Start()
    End Sub

    Private Sub ClearTransactions()
        Dim TAS As New TransactionsClass
        TAS.PurgeAllTransactions()
    End Sub
    ''' <summary>
    ''' Returns True when at least one workbook was scanned. It also updates each live model row's
    ''' modified date, availability and status as it goes.
    ''' </summary>
    Public Function ScanWorksheetRegister(ByVal bw As System.ComponentModel.BackgroundWorker,
                                          ByVal Args As TrBwArgsClass,
                                          Optional ByVal ForceScan As Boolean = False) As Boolean

        Dim StatusDescriptions As String = ""
        StatusDescriptions = Args.ServiceScannerErrorTxt
        ' Index 1 of this semicolon-separated text is used for the missing-file status, so the
        ' text needs at least two parts.
        Dim CurrentDescriptions() As String = StatusDescriptions.Split(";"c)

        'REGISTER WORKBOOKS
        Dim FilePath As String = ""
        Dim FoundFile As System.IO.FileInfo
        Dim WorkbooksCalc As Integer = Args.dtLiveScanModels.Rows.Count
        Dim WorkbooksCount As Integer = 0

        ' With the scanner module off, the scan-all flag is cleared so it is not re-posted, and no
        ' model row is touched.
        If Args.UseModuleScanner = False Then
            Args.DoTrScanAll = False
            ScanWorksheetRegister = False
            Exit Function
        Else
            ScanWorksheetRegister = False
        End If

        For Each LiveModel As MainStorageDataSet.LiveScanModelsRow In Args.dtLiveScanModels.Rows
            WorkbooksCount += 1
            Dim PerformSCAN As Boolean = False

            'Search for workbook expected
            Dim SearchFolder As String = LiveModel.Folder
            ' This folder value stands for the application database folder.
            If SearchFolder = "...\" Then SearchFolder = My.Settings.AppDbFolder
            FilePath = SearchFolder & "\" & LiveModel.Workbook
            With LiveModel
                If System.IO.File.Exists(FilePath) Then
                    'file is heare
                    FoundFile = New System.IO.FileInfo(FilePath)
                    .DateModified = FoundFile.LastWriteTime
                    ' A missing scan date defaults to 1900, so any real modified date triggers a
                    ' scan.
                    If .IsDateScannedNull Then .DateScanned = New Date(1900, 1, 1)
                    If .IsInUseNull Then .InUse = False

                    If .InUse Then

                        ' An in-use workbook is scanned when it changed since its last scan, when
                        ' a scan is forced, or when it was previously unavailable and has
                        ' reappeared.
                        If .DateModified > .DateScanned Then
                            PerformSCAN = True
                        ElseIf ForceScan = True Then
                            PerformSCAN = True
                        ElseIf .Available = False Then
                            PerformSCAN = True
                            .Available = True
                        End If
                    End If
                Else
                    ' A missing file is flagged only on the change from available to unavailable,
                    ' so the status is not rewritten on every tick.
                    If .Available = True Then
                        .Available = False
                        Args.xlSyncListChanged = True

                        .StatusCode = 1
                        .StatusDescription = CurrentDescriptions(1)
                    End If
                End If
            End With

            If PerformSCAN = True Then
                'in order for the scanner to do its thing
                ' we need the integrity
                ' and it ALSO while its processing model, it also will correct
                ' if necessary the LineItemSyncList
                ' FINALLY IS, the ScannerEntriesGenerator is to do some maintenance
                ' on the Period Open/Close recordsets, setting and clearign needs recalcs
                Dim SG As New ScannerEntriesGenerator(bw, Args)
                SG.GenerateEntriesForModel(LiveModel)
                SG = Nothing
                ScanWorksheetRegister = True
                Args.xlSyncListChanged = True
            End If

            If ScanWorksheetRegister = True Then
                ' Reported only once something has been scanned. For example, the 2nd of 3
                ' workbooks gives 2/3*100-1, about 65.67, which rounds to 66.
                bw.ReportProgress(Convert.ToInt32(CDbl(WorkbooksCount / WorkbooksCalc) * 100 - 1), 2)
            End If

            If bw.CancellationPending Then Exit For
        Next

        ' The forced flag is cleared only when the loop finished without a cancel; otherwise
        ' RunWorkerCompleted re-posts the scan request.
        If ForceScan And Not bw.CancellationPending Then Args.DoTrScanAll = False

    End Function

    Public Sub SetViewFlags(ByVal ForceReset As Boolean)
        ' Nothing is marked when the report viewer is not loaded, and the global view requests
        ' stay set.
        If FormIsLoaded(RepViewerForm.Name) = 0 Then Exit Sub

        If RepViewerForm.RVD Is Nothing Then Exit Sub

        For Each ViewToRecalc As RepViewDocker In RepViewerForm.RVD
            If ViewToRecalc IsNot Nothing Then
                If ForceReset Then
                    ViewToRecalc.NeedsReset = True
                Else
                    ViewToRecalc.NeedsRecalc = True
                End If
            End If
        Next

        ' Clears the view requests once every open view carries its own flag; a reset also clears
        ' the reset request.
        ServiceGlobalVariables.ExecRqViewsRecalcAll = False
        If ForceReset Then
            ServiceGlobalVariables.ExecRqViewsResetAll = False
        End If
    End Sub
    Public Sub TurnOn()
        Enabled = True
        ScanTmr.Start()
    End Sub
    Public Sub TurnOff()
        Enabled = False
        ScanTmr.Stop()
        TrBW.CancelAsync()
        ' Sleeps while pumping messages so RunWorkerCompleted can run on the UI thread and clear
        ' TrManIsBusy; without DoEvents this loop would not end.
        Do Until ServiceGlobalVariables.TrManIsBusy = False
            System.Threading.Thread.Sleep(1000)
            Application.DoEvents()
        Loop
        If EventLockTerminating Then
            ScanTmr = Nothing
        End If
    End Sub

End Class
