''' <summary>
''' Start-up and shutdown of the application: the unhandled-exception handlers, the splash screen
''' status and the loading of the project data (MyApplication_Startup calls AppStart once the
''' licence and update checks have passed and the database files exist).
''' </summary>
Module AppFrame

    'Exception handlers ----------------------------------------------------------------------------

    Public Sub RegisterExceptionHandlers()
        ' The UI thread's exceptions are the application framework's (MyApplication_UnhandledException).
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf AppDomainUnhandledException
    End Sub

    Public Sub UnregisterExceptionHandlers()
        RemoveHandler AppDomain.CurrentDomain.UnhandledException, AddressOf AppDomainUnhandledException
    End Sub

    ''' <summary>
    ''' An exception on any other thread: the runtime ends the application after this handler.
    ''' </summary>
    Private Sub AppDomainUnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception = TryCast(e.ExceptionObject, Exception)
        If ex Is Nothing Then ex = New Exception(e.ExceptionObject.ToString)
        ReportException(ex, Not e.IsTerminating)
    End Sub

    ''' <summary>
    ''' Writes the application log entry and shows FatalErrorDialog, which writes the error log.
    ''' </summary>
    Private Function ReportException(ByVal ex As Exception, ByVal CanContinue As Boolean) As DialogResult
        AppLog.WriteAppLog(AppLog.LogCatEnum.Err, "AppFrame", "UnhandledException", ex.Message)
        Try
            Using dlg As New FatalErrorDialog
                Return dlg.ShowDialog(ex, CanContinue)
            End Using
        Catch
            'the dialog could not be shown (e.g. no UI available): the error log is written already
            Return DialogResult.Abort
        End Try
    End Function

    'Splash screen ---------------------------------------------------------------------------------

    ''' <summary>
    ''' Shows the loading stage on the splash screen. The application framework may run the splash
    ''' on its own thread, so the call is marshalled to it.
    ''' </summary>
    Public Sub UpdateSplashStatus(ByVal Status As AppLoadStatusEnum)
        Dim SF As SplashScreen = TryCast(My.Application.SplashScreen, SplashScreen)
        If SF Is Nothing OrElse SF.IsDisposed Then Return
        Try
            If SF.IsHandleCreated AndAlso SF.InvokeRequired Then
                SF.Invoke(New Action(Of AppLoadStatusEnum)(AddressOf SF.ShowStatus), Status)
            Else
                SF.ShowStatus(Status)
            End If
        Catch ex As ObjectDisposedException
            'the splash closed meanwhile
        Catch ex As InvalidOperationException
        End Try
    End Sub

    ''' <summary>
    ''' Hides the splash screen before a modal dialog or message box is shown. The application
    ''' framework disposes it when the main window opens.
    ''' </summary>
    Public Sub CloseSplash()
        Dim SF As Form = My.Application.SplashScreen
        If SF Is Nothing OrElse SF.IsDisposed OrElse Not SF.IsHandleCreated Then Return
        Try
            If SF.InvokeRequired Then
                SF.Invoke(New MethodInvoker(AddressOf SF.Hide))
            Else
                SF.Hide()
            End If
        Catch ex As ObjectDisposedException
        Catch ex As InvalidOperationException
        End Try
    End Sub

    'Project loading -------------------------------------------------------------------------------

    ''' <summary>
    ''' Loads the current project: its settings, the master data and the workbooks of its folder,
    ''' then marks the project as loaded. MainWindow_Load starts the engines afterwards.
    ''' </summary>
    Public Sub AppStart()

        UpdateSplashStatus(AppLoadStatusEnum.LoadSettings)
        SettingsManager.LoadProjectSettings()

        UpdateSplashStatus(AppLoadStatusEnum.LoadMasterData)
        ServiceMasterData.ReLoadMasterData()

        UpdateSplashStatus(AppLoadStatusEnum.RegisterSheets)
        ScannerWbkAutoAdd.AutoRegisterWorkbooks()

        UpdateSplashStatus(AppLoadStatusEnum.StartEngine)
        'a recalculation left pending (new, switched or interrupted project) is requested again
        If My.Settings.AppNeedsRecalculate Then ExecRqTrRecalcAll = True

        ProjectDbLoaded = True
        AppLog.WriteAppLog("Project data loaded")

    End Sub

End Module
