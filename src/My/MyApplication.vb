Imports System.IO
Imports System.Threading
Imports System.Globalization
Imports SolnoLix.AppConst

Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(
                sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) _
                Handles Me.Startup
            ' Every path that leaves this sub before Cancel is reset, a failed licence or a
            ' pending update, ends the application without creating the main form.
            e.Cancel = True 'the app is loaded only after the licence and update checks
            BizControls.myCommon.BizCtrlsUC = 19653472
            'controls UI Language is set with the Application Options value
            BizControls.myCommon.BizCtrlsUILang = My.Settings.OptionsUILang
            'can avoid the opening of the "License Activation" window
            GemBox.Spreadsheet.SpreadsheetInfo.SetLicense("FREE-LIMITED-KEY")
            'Se imposto un valore < 2 viene segnalata l'eccezione 'lunghezza non valida'
            If Len(My.Settings.OptionsUILang) > 1 Then Thread.CurrentThread.CurrentUICulture = New CultureInfo(My.Settings.OptionsUILang)
            System.Windows.Forms.Application.EnableVisualStyles()
            AppFrame.RegisterExceptionHandlers() 'intercept all the unhandled exceptions
            AppLog.Initialize() 'inizializzo logging
            AppLog.WriteAppLog("Application started")
            'Licence have to be evaluated before initializing data
            If Not LicEvaluator.LicEvaluated() Then
                'licence not valid: the app is not loaded
            Else
                AppLog.WriteAppLog("Licence ok")
                AppFrame.UpdateSplashStatus(AppLoadStatusEnum.CheckForUpdates)
                ' Cancel is still True here, so the application closes and the splash screen never
                ' gives way to the main window.
                If UpdateEngine.CheckForNewVersion(True, False) Then Exit Sub 'we dont start the app since the update will be applied when restarting
                ' Cancel is cleared before the database checks, so the main window opens even when
                ' the project data is missing or not configured.
                e.Cancel = False
                With My.Settings
                    'cerco il database principale e libreria: se non ci sono esco
                    If .AppDbMainStorageConnString <> "" And .AppDbLibraryConnString <> "" Then
                        ' The connection strings are only tested for being non-empty; what decides
                        ' loading is whether these two files exist.
                        Dim AppDbMain As String = .AppDbFolder & "\" & .AppDbFileMainStorage
                        Dim AppDbLibrary As String = .AppDbFolder & "\" & .AppDbFileLibrary
                        If File.Exists(AppDbMain) And File.Exists(AppDbLibrary) Then
                            AppLog.WriteAppLog("Project data loading")
                            AppFrame.AppStart()
                        Else
                            MsgBox(My.Resources.AppDbNotFound, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                            ' The main window still opens after this, with ProjectDbLoaded False.
                            DatabaseManager.ResetEntityDb()
                            ServiceGlobalVariables.ProjectDbLoaded = False  'il db del progetto corrente non e' stato caricato
                            AppLog.WriteAppLog("Project data not found")
                        End If
                    Else
                        ServiceGlobalVariables.ProjectDbLoaded = False
                        AppLog.WriteAppLog("Project data not specified")
                    End If
                End With
            End If
        End Sub

        Private Sub MyApplication_Shutdown(
                sender As Object, e As EventArgs) _
                Handles Me.Shutdown
            AppLog.WriteAppLog()
            AppFrame.UnregisterExceptionHandlers()
        End Sub

        Private Sub MyApplication_UnhandledException(
                sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) _
                Handles Me.UnhandledException
            ' The application closes once the fatal error dialog is dismissed.
            e.ExitApplication = True 'dont continue the app run
            FatalErrorDialog.ShowDialog(e.Exception, False) 'report the exception
            ' Unregistered before this handler's own log entry is written.
            AppFrame.UnregisterExceptionHandlers() 'prevents double reporting in logs
            AppLog.WriteAppLog(AppLog.LogCatEnum.Err, "UI Exception", "", e.Exception.Message)
            AppLog.WriteAppLog()
        End Sub
    End Class
End Namespace
