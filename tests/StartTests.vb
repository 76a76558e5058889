Imports System.Deployment.Application

Public Class StartTests

    <Fact>
    Public Sub FreeEditionPassesTheLicenceCheck()
        ' The free key alone must pass evaluation and leave the edition set to FREE.
        My.Settings.AppLicKey = LicEvaluator.AppLicFreeKey
        Assert.True(LicEvaluator.LicEvaluated())
        Assert.Equal(AppEditionEnum.FREE, AppEdition)
    End Sub

    <Fact>
    Public Sub KeysThatDoNotCheckOutAreRefused()
        Dim Key As New AppLicKeyClass
        For Each k As String In {"", "ABC", "0OIV0OIV0OIV0OIV0OIV0OIV0OIV0OI", "123456789ABCDEFGHJKLMNPQRSTUWXY",
                                 "123456789ABCDEFGHJKLMNPQRSTUWXYZ12"}
            ' Each string is tried as a key with a fixed holder and must be refused; k is passed
            ' as the failure message, so a failure names the key that got through.
            Assert.False(Key.ValidateLicence(LicEvaluator.SStr, "Holder", k), k)
        Next
        ' An empty holder is refused as well.
        Assert.False(Key.ValidateLicence(LicEvaluator.SStr, "", "123456789ABCDEFGHJKLMNPQRSTUWXY"))
    End Sub

    <Fact>
    Public Sub AppStartLoadsTheProject()
        TestProject.Create("Start")
        ' Stored in the project first and then blanked in memory, so the assertion below can pass
        ' only if AppStart reloads the project settings.
        My.Settings.p_EntityNameShort = "ACME"
        SettingsManager.PersistProjectSettings()

        My.Settings.p_EntityNameShort = ""
        ' With AppNeedsRecalculate set and both result flags reset, AppStart is expected to load
        ' the database and raise ExecRqTrRecalcAll.
        My.Settings.AppNeedsRecalculate = True
        ProjectDbLoaded = False
        ExecRqTrRecalcAll = False
        AppFrame.AppStart()

        Assert.Equal("ACME", My.Settings.p_EntityNameShort)
        Assert.True(ProjectDbLoaded)
        Assert.True(ExecRqTrRecalcAll)
    End Sub

    <Fact>
    Public Sub MainWindowOpensTheLoadedProjectInReports()
        TestProject.Create("Main")
        Dim W As MainWindow = TestProject.ShowMainWindow()
        Try
            ' ShowMainWindow waits until ActiveToolStripItem is set; the first module opened must
            ' be Reports, with master data enabled.
            Assert.Equal(W.tsbtnReports.Name, W.ActiveToolStripItem)
            Assert.True(RepViewerFormIsLoaded)
            Assert.True(W.tsbtnMasterData.Enabled)
        Finally
            W.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProjectClosesUnderTheModalNewProjectWizard()
        TestProject.Create("Modal")
        Dim W As MainWindow = TestProject.ShowMainWindow()
        Dim Stuck As Boolean = False
        ' Without the mend the module ignores Close and the wait never ends: the guard ends it, so the test fails instead.
        Dim Guard As New Timer With {.Interval = 10000}
        AddHandler Guard.Tick, Sub()
                                   ' On timeout the guard marks the test stuck, clears the viewer
                                   ' flag and re-enables every open form, so that the modal wait
                                   ' can end and the asserts fail.
                                   Guard.Stop() : Stuck = True : RepViewerFormIsLoaded = False
                                   For Each F As Form In Application.OpenForms : F.Enabled = True : Next
                               End Sub
        Try
            ' SetupAndOpenNewProject closes the open project from the wizard's FormClosed, the wizard still modal.
            AnswerDialog(Of NewProjectWizard)(DialogResult.Cancel, Sub(f)
                                                                      ' The guard starts only once the wizard is up, and
                                                                      ' the project database is closed while the wizard is
                                                                      ' still modal.
                                                                      Guard.Start()
                                                                      DatabaseManager.CloseEntityDb()
                                                                  End Sub)
            ' ShowDialog blocks here until the timer cancels the wizard.
            Call New NewProjectWizard().ShowDialog()
            Assert.False(Stuck)
            ' The reports viewer must be gone after the project has closed.
            Assert.False(RepViewerFormIsLoaded)
        Finally
            ' AppSwitchingDb is reset because closing the project can leave it set for later
            ' tests.
            Guard.Dispose() : AppSwitchingDb = False
            W.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CloseProjectLeavesOnlyWhatNeedsNoProject()
        TestProject.Create("Close")
        Dim W As MainWindow = TestProject.ShowMainWindow()
        Try
            W.CloseDbToolStripMenuItem.PerformClick()
            ' With no project open, master data is disabled and the period indicator is hidden.
            Assert.False(W.tsbtnMasterData.Enabled)
            Assert.False(W.tsddbtnPeriod.Visible)
        Finally
            AppSwitchingDb = False
            W.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnhandledErrorReachesTheErrorLog()
        Dim Folder As String = TestProject.Create("Err")
        AppLog.Initialize()
        AppFrame.RegisterExceptionHandlers()
        ' Logging and the handlers are set up as at start, and the answer timer picks Ignore on
        ' every fatal-error dialog until it is stopped.
        Dim Answers As Timer = AnswerDialog(Of FatalErrorDialog)(DialogResult.Ignore, EveryOne:=True)
        Try
            ' Sends the exception down the UI thread's unhandled-exception path, which opens the
            ' fatal-error dialog.
            Application.OnThreadException(New InvalidOperationException("Boom 42"))
            Application.DoEvents()   ' the dialog's end leaves a message that would close the next one at once
        Finally
            Answers.Stop()
            AppFrame.UnregisterExceptionHandlers()
        End Try
        ' one report, the application framework's: a second one kept the program running after Close
        Assert.Single(Directory.GetFiles(Path.Combine(Folder, "Errors")).SelectMany(Function(f) File.ReadAllLines(f)), Function(l) l.Contains("Boom 42"))
    End Sub

    <Fact>
    Public Sub UpdateCheckOffersOnlyANewerVersion()
        Dim Server As String = Path.Combine(Path.GetTempPath(), "SolnoLixUpdate" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Server)
        ' A new temporary folder is named as the deployment folder through the environment
        ' variable, and the version.txt written into it is what the check compares against.
        Environment.SetEnvironmentVariable("SOLNOLIX_DEPLOYMENT_FOLDER", Server)
        Try
            Dim Current As Version = ApplicationDeployment.CurrentDeployment.CurrentVersion
            Dim Offered As String = Nothing
            My.Settings.AppUpdateCheckOnStartupYN = True

            File.WriteAllText(Path.Combine(Server, "version.txt"), Current.ToString)
            ' A last-check date of MinValue means no earlier check can hold this one back.
            My.Settings.AppUpdateLastCheck = Date.MinValue
            AnswerDialog(Of UpdateAvailableForm)(DialogResult.No, Sub(f) Offered = f.lblAvailableVersion.Text)
            Assert.False(UpdateEngine.CheckForNewVersion(True, False))
            ' When the offered version equals the installed one, the check returns False and no
            ' update dialog opens, so Offered stays Nothing.
            Assert.Null(Offered)

            Dim Newer As New Version(Current.Major, Current.Minor, Current.Build, Current.Revision + 1)
            File.WriteAllText(Path.Combine(Server, "version.txt"), Newer.ToString)
            My.Settings.AppUpdateLastCheck = Date.MinValue
            Assert.False(UpdateEngine.CheckForNewVersion(True, False))
            ' The dialog shows Major.Minor.Revision and leaves Build out; the call still returns
            ' False because the offer was answered No.
            Assert.Contains(String.Format("{0}.{1}.{2}", Newer.Major, Newer.Minor, Newer.Revision), Offered)
        Finally
            ' Clears the variable so that later tests do not see this folder.
            Environment.SetEnvironmentVariable("SOLNOLIX_DEPLOYMENT_FOLDER", Nothing)
        End Try
    End Sub

End Class
