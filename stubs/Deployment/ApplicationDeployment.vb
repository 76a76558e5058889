' Stand-in for System.Deployment.Application.ApplicationDeployment (ClickOnce, System.Deployment.dll).
' This is a stand-in for the ClickOnce deployment host: the program is network-deployed only when the
' environment variable SOLNOLIX_DEPLOYMENT_FOLDER names an existing folder, which then plays the update
' server. Its version.txt gives the available version (line 1) and optionally the minimum required version
' (line 2); an update copies the folder's other files over the program folder. DataDirectory is the program folder.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices

Namespace Global.System.Deployment.Application

    Public Delegate Sub DeploymentProgressChangedEventHandler(sender As Object, e As DeploymentProgressChangedEventArgs)
    Public Delegate Sub CheckForUpdateCompletedEventHandler(sender As Object, e As CheckForUpdateCompletedEventArgs)

    Public NotInheritable Class ApplicationDeployment

        Private Const FolderVariable As String = "SOLNOLIX_DEPLOYMENT_FOLDER"
        Private Const VersionFile As String = "version.txt"
        ' Left in the program folder by an update; its presence makes the next run the first run.
        Private Const FirstRunMarker As String = "ClickOnceHost.firstrun"

        Private Shared _current As ApplicationDeployment

        Private ReadOnly _serverFolder As String
        Private ReadOnly _currentVersion As Version
        Private ReadOnly _isFirstRun As Boolean
        Private _checkWorker As BackgroundWorker
        Private _updateWorker As BackgroundWorker

        Public Event CheckForUpdateProgressChanged As DeploymentProgressChangedEventHandler
        Public Event CheckForUpdateCompleted As CheckForUpdateCompletedEventHandler
        Public Event UpdateProgressChanged As DeploymentProgressChangedEventHandler
        Public Event UpdateCompleted As AsyncCompletedEventHandler

        Private Sub New(serverFolder As String, program As Assembly)
            _serverFolder = serverFolder
            _currentVersion = program.GetName().Version
            Dim marker As String = Path.Combine(DataDirectory, FirstRunMarker)
            If File.Exists(marker) Then
                _isFirstRun = True
                File.Delete(marker)
            End If
        End Sub

        Private Shared Function ServerFolder() As String
            Dim folder As String = Environment.GetEnvironmentVariable(FolderVariable)
            If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Return Nothing
            Return folder
        End Function

        Public Shared ReadOnly Property IsNetworkDeployed As Boolean
            Get
                Return ServerFolder() IsNot Nothing
            End Get
        End Property

        ' The running version is the entry assembly's, or the caller's where there is no entry assembly (a test host's app domain).
        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            <MethodImpl(MethodImplOptions.NoInlining)>
            Get
                Dim folder As String = ServerFolder()
                If folder Is Nothing Then Throw New InvalidDeploymentException("Application identity is not set.")
                If _current Is Nothing OrElse Not String.Equals(_current._serverFolder, folder) Then
                    _current = New ApplicationDeployment(folder, If(Assembly.GetEntryAssembly(), Assembly.GetCallingAssembly()))
                End If
                Return _current
            End Get
        End Property

        ''' <summary>
        ''' In ClickOnce, CurrentVersion is the deployment's published version from its manifest,
        ''' which can differ from the assembly version. This stub returns the version of the entry
        ''' or calling assembly.
        ''' </summary>
        Public ReadOnly Property CurrentVersion As Version
            Get
                Return _currentVersion
            End Get
        End Property

        Public ReadOnly Property IsFirstRun As Boolean
            Get
                Return _isFirstRun
            End Get
        End Property

        ''' <summary>
        ''' In ClickOnce this is a per-deployment data folder kept apart from the program files.
        ''' This stub returns the program's base directory, which is also the folder CopyUpdate
        ''' writes into.
        ''' </summary>
        Public ReadOnly Property DataDirectory As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
            End Get
        End Property

#Region "Check"
        Public Function CheckForDetailedUpdate() As UpdateCheckInfo
            Return CheckForDetailedUpdate(True)
        End Function

        Public Function CheckForDetailedUpdate(persistUpdateCheckResult As Boolean) As UpdateCheckInfo
            Dim lines() As String
            Try
                lines = File.ReadAllLines(Path.Combine(_serverFolder, VersionFile))
            Catch ex As IOException
                Throw New DeploymentDownloadException("Downloading " & VersionFile & " from the deployment folder failed.", ex)
            End Try
            Dim available As Version = Version.Parse(lines(0).Trim())
            Dim minimum As Version = Nothing
            If lines.Length > 1 AndAlso lines(1).Trim() <> "" Then minimum = Version.Parse(lines(1).Trim())
            Return New UpdateCheckInfo(available > _currentVersion,
                                       minimum IsNot Nothing AndAlso minimum > _currentVersion,
                                       available, minimum, UpdateFiles().Sum(Function(f) f.Length))
        End Function

        ''' <summary>
        ''' The real method reports progress while it downloads the deployment manifests. This stub
        ''' reads the version file on a worker thread and reports a single step at 100 %, with the
        ''' size of version.txt as both byte counts.
        ''' </summary>
        Public Sub CheckForUpdateAsync()
            _checkWorker = New BackgroundWorker() With {.WorkerReportsProgress = True}
            AddHandler _checkWorker.DoWork,
                Sub(sender As Object, e As DoWorkEventArgs)
                    e.Result = CheckForDetailedUpdate(False)
                    Dim size As Long = New FileInfo(Path.Combine(_serverFolder, VersionFile)).Length
                    DirectCast(sender, BackgroundWorker).ReportProgress(100, New DeploymentProgressChangedEventArgs(100, size, size))
                End Sub
            AddHandler _checkWorker.ProgressChanged,
                Sub(sender As Object, e As ProgressChangedEventArgs)
                    RaiseEvent CheckForUpdateProgressChanged(Me, DirectCast(e.UserState, DeploymentProgressChangedEventArgs))
                End Sub
            AddHandler _checkWorker.RunWorkerCompleted,
                Sub(sender As Object, e As RunWorkerCompletedEventArgs)
                    Dim info As UpdateCheckInfo = If(e.Error Is Nothing, DirectCast(e.Result, UpdateCheckInfo), Nothing)
                    RaiseEvent CheckForUpdateCompleted(Me, New CheckForUpdateCompletedEventArgs(e.Error, info))
                End Sub
            _checkWorker.RunWorkerAsync()
        End Sub
#End Region

#Region "Update"
        ' The files the update server offers: all of its folder but version.txt.
        Private Function UpdateFiles() As FileInfo()
            Return New DirectoryInfo(_serverFolder).GetFiles("*", SearchOption.AllDirectories).
                Where(Function(f) Not (f.DirectoryName = New DirectoryInfo(_serverFolder).FullName AndAlso f.Name = VersionFile)).ToArray()
        End Function

        ' Copies the update over the program folder, file by file, each first to a temporary file then moved
        ' into place, so running files are replaced rather than overwritten. Returns False when cancelled.
        Private Function CopyUpdate(worker As BackgroundWorker) As Boolean
            Dim files() As FileInfo = UpdateFiles()
            Dim total As Long = files.Sum(Function(f) f.Length)
            Dim done As Long = 0
            Dim source As String = New DirectoryInfo(_serverFolder).FullName
            For Each f As FileInfo In files
                If worker IsNot Nothing AndAlso worker.CancellationPending Then Return False
                Dim target As String = Path.Combine(DataDirectory, f.FullName.Substring(source.Length).TrimStart(Path.DirectorySeparatorChar))
                Directory.CreateDirectory(Path.GetDirectoryName(target))
                f.CopyTo(target & ".update", True)
                If File.Exists(target) Then File.Delete(target)
                File.Move(target & ".update", target)
                done += f.Length
                If worker IsNot Nothing Then
                    Dim percent As Integer = If(total > 0, CInt(done * 100 \ total), 100)
                    worker.ReportProgress(percent, New DeploymentProgressChangedEventArgs(percent, done, total))
                End If
            Next
            File.WriteAllText(Path.Combine(DataDirectory, FirstRunMarker), "")
            Return True
        End Function

        Public Function Update() As Boolean
            If Not CheckForDetailedUpdate(False).UpdateAvailable Then Return False
            Return CopyUpdate(Nothing)
        End Function

        Public Sub UpdateAsync()
            _updateWorker = New BackgroundWorker() With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
            AddHandler _updateWorker.DoWork,
                Sub(sender As Object, e As DoWorkEventArgs)
                    If Not CopyUpdate(DirectCast(sender, BackgroundWorker)) Then e.Cancel = True
                End Sub
            AddHandler _updateWorker.ProgressChanged,
                Sub(sender As Object, e As ProgressChangedEventArgs)
                    RaiseEvent UpdateProgressChanged(Me, DirectCast(e.UserState, DeploymentProgressChangedEventArgs))
                End Sub
            AddHandler _updateWorker.RunWorkerCompleted,
                Sub(sender As Object, e As RunWorkerCompletedEventArgs)
                    RaiseEvent UpdateCompleted(Me, New AsyncCompletedEventArgs(e.Error, e.Cancelled, Nothing))
                End Sub
            _updateWorker.RunWorkerAsync()
        End Sub

        Public Sub UpdateAsyncCancel()
            If _updateWorker IsNot Nothing AndAlso _updateWorker.IsBusy Then _updateWorker.CancelAsync()
        End Sub
#End Region

    End Class

End Namespace
