' Creates, opens, switches, closes and backs up a project made of two SQL Server Compact files: a
' main storage file (.bcd) and a library file (.bcl) with the same base name in the same folder.
' New projects are copies of two template files from a Databases folder, found in the ClickOnce
' data directory when network deployed and beside the executable otherwise. Creating or opening
' ends in SwitchDatabase, which closes the current project, stores the new paths and connection
' strings in My.Settings, saves them and restarts the application. CloseEntityDb closes secondary
' forms and persists state before ResetEntityDb clears the stored settings.
Imports System.Data.SqlServerCe

Module DatabaseManager

#Region " asda "

    ''' <summary>
    ''' Asks for a target .bcd path, copies both templates there and switches to the new project; if
    ''' either template is missing nothing is created and no message is shown.
    ''' </summary>
    Public Sub NewEntityDb()

        With New SaveFileDialog
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .Filter = My.Resources.Resources.MainToolStripDialogDbFilter
            .CheckPathExists = True
            .OverwritePrompt = True
            .FileName = "Entity1"
            .DefaultExt = "bcd"
            .AddExtension = True
            .ValidateNames = True
            .Title = My.Resources.Resources.MainToolStripDialogTitleCreateDb

            If .ShowDialog(MainWindow) = DialogResult.OK Then
                Dim FI As New System.IO.FileInfo(.FileName)

                'Copy the template File to the target Folder (overwrite if already exists)
                Dim DbDirectory As String
                If Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                    DbDirectory = My.Application.Deployment.DataDirectory & "\Databases"
                Else
                    DbDirectory = My.Application.Info.DirectoryPath & "\Databases"
                End If
                Dim AppLibFilePath As String = DbDirectory & "\" & "MainStorage.sdf"
                Dim AppLibLibFilePath As String = DbDirectory & "\" & "Library.sdf"
                ' Both templates must exist, because a project is unusable without its library
                ' file.
                If IO.File.Exists(AppLibFilePath) And IO.File.Exists(AppLibLibFilePath) Then
                    Try
                        ' The dialog's OverwritePrompt has already confirmed replacing an existing
                        ' .bcd, so copying may overwrite.
                        IO.File.Copy(AppLibFilePath, .FileName, True)
                        ' The library name is the text before the first dot, so "My.Project.bcd"
                        ' yields "My.bcl", not "My.Project.bcl".
                        IO.File.Copy(AppLibLibFilePath, FI.DirectoryName & "\" & FI.Name.Split(".")(0) & ".bcl", True)
                    Catch ex As Exception
                        MsgBox("Could not create Project files. Access to target folder location has been denied.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                        ' Leaving here skips the switch; if only the second copy failed, the new
                        ' .bcd has already been written.
                        Exit Sub
                    End Try

                    'Change to the new File
                    SwitchDatabase(.FileName)
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds both names straight from ProjectName, so no dot splitting applies. Returns True only
    ''' when both copies succeed, shows a message on any failure, and leaves the current database
    ''' open.
    ''' </summary>
    Public Function NewEntityDb(ProjectFolder As String, ProjectName As String) As Boolean

        Dim AppLibFilePath As String
        Dim AppLibLibFilePath As String
        Dim DbDirectory As String

        If Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            DbDirectory = My.Application.Deployment.DataDirectory & "\Databases"
        Else
            DbDirectory = My.Application.Info.DirectoryPath & "\Databases"
        End If
        AppLibFilePath = DbDirectory & "\" & "MainStorage.sdf"
        AppLibLibFilePath = DbDirectory & "\" & "Library.sdf"

        If IO.File.Exists(AppLibFilePath) And IO.File.Exists(AppLibLibFilePath) Then

            Try
                IO.File.Copy(AppLibFilePath, ProjectFolder & "\" & ProjectName & ".bcd", True)
                IO.File.Copy(AppLibLibFilePath, ProjectFolder & "\" & ProjectName & ".bcl", True)

                Return True

            Catch ex As Exception
                MsgBox("Could not create Project files. Access to target folder location has been denied.", MsgBoxStyle.Exclamation, My.Application.Info.Title)

                Return False

            End Try

        Else

            'Data files are missing
            MsgBox("Could not create Project files. Application data files are missing or access is denied.", MsgBoxStyle.Exclamation, My.Application.Info.Title)

            Return False

        End If

    End Function

    ''' <summary>
    ''' Only the .bcd is chosen; SwitchDatabase derives the .bcl path from it without checking that
    ''' the file exists.
    ''' </summary>
    Public Sub OpenEntityDb()

        With New OpenFileDialog
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .Filter = My.Resources.Resources.MainToolStripDialogDbFilter
            .CheckPathExists = True
            .CheckFileExists = True
            .DefaultExt = "bcd"
            .ValidateNames = True
            .Title = My.Resources.Resources.MainToolStripDialogTitleOpenDb
            If .ShowDialog(MainWindow) = DialogResult.OK Then

                SwitchDatabase(.FileName)

            End If
        End With

    End Sub

    ''' <summary>
    ''' CloseEntityDb must run first because it ends in ResetEntityDb, which blanks these same
    ''' settings; writing afterwards keeps the new values. They are saved before Application.Restart
    ''' so the restarted process reads them.
    ''' </summary>
    Sub SwitchDatabase(ByVal MainStorageDbFullPath As String)

        Dim FI As New System.IO.FileInfo(MainStorageDbFullPath)

        CloseEntityDb()

        With My.Settings

            .AppDbFolder = FI.DirectoryName
            .AppDbFileMainStorage = FI.Name
            ' For example, a path like C:\Data\Acme.bcd gives folder C:\Data, main file Acme.bcd
            ' and library Acme.bcl.
            .AppDbFileLibrary = FI.Name.Split(".")(0) & ".bcl"

            .AppDbMainStorageConnString = "Data Source=" & MainStorageDbFullPath
            .AppDbLibraryConnString = "Data Source=" & FI.DirectoryName & "\" & FI.Name.Split(".")(0) & ".bcl"

            ' Marks a recalculation as pending, so that the restarted instance can read it from
            ' the saved settings.
            .AppNeedsRecalculate = True

            .Save()

        End With

        Application.Restart() 'Create a new Screen

    End Sub

#End Region
#Region " Connection handling "

    Public Sub CloseEntityDb()

        ' An empty main connection string means no project is open, which makes the method a no-op
        ' in that case.
        Dim FoundOpenForms As Boolean

        'If Database was not open then do not do anything
        If My.Settings.AppDbMainStorageConnString = "" Then Exit Sub

        'Terminate the App 
        TerminateApp()

        'Release Forms
        Do
            ' Closing a form changes Application.OpenForms, so each pass closes one form, leaves
            ' the For Each and starts again. The loop stops when a pass finds only MainWindow and
            ' ProjectForm.
            FoundOpenForms = False
            For Each F As Form In Application.OpenForms
                If Not F Is MainWindow AndAlso Not F Is ProjectForm Then
                    F.Close()
                    FoundOpenForms = True
                    Exit For
                End If
            Next
        Loop While FoundOpenForms

        'Update the LiveScanModel RecomputeRequired Flag
        PersistChangesInLiveScanModels(False)

        'Save Project / ProjectSettings
        PersistProjectSettings()

        'Set Connection String
        ResetEntityDb()
        MainWindow.SwitchNaviToolStrip(False)

    End Sub

    ''' <summary>
    ''' Blanks every database path and connection string and puts the project settings back to fixed
    ''' defaults. An empty AppDbMainStorageConnString is what CloseEntityDb treats as "no database
    ''' open".
    ''' </summary>
    Public Sub ResetEntityDb()

        With My.Settings

            'Reset DB Settings
            .AppNeedsRecalculate = True
            .AppDbFolder = ""
            .AppDbFileMainStorage = ""
            .AppDbFileLibrary = ""
            .AppDbMainStorageConnString = ""
            .AppDbLibraryConnString = ""
            'Reset Project Settings
            .p_EntityNameFull = ""
            .p_EntityNameShort = ""
            .p_PeriodYearStart = 2011
            .p_PeriodYearEnd = 2016
            .p_PeriodYearPlan = 2011
            .p_PeriodType = "M"
            .p_PeriodMQMax = 12
            .p_PeriodMQEnd = 12
            .p_PeriodMQPlan = 1
            .p_UseModuleActuals = False
            .p_UseModulePeriodClose = False
            .p_UseModuleScanner = False
            .p_UseStructureAccounts = False
            .p_UseStructureCostCentres = False
            .p_UseStructureProjects = False
            .p_UseStructureScenarios = False

            .Save()

        End With

        'Reset window's title
        MainWindow.Text = My.Application.Info.Title

        AppSwitchingDb = True

    End Sub

    Public Sub BackupEntityDb()

        With New SaveFileDialog
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .Filter = My.Resources.Resources.MainToolStripDialogDbFilter
            .CheckPathExists = True
            .OverwritePrompt = True
            ' The suggested name is the open project's base name, a space and today's date as
            ' yyyyMMdd; AddExtension then appends .bcd.
            .FileName = My.Settings.AppDbFileMainStorage.Split(".")(0) & " " & System.DateTime.Today.ToString("yyyyMMdd")
            .DefaultExt = "bcd"
            .AddExtension = True
            .ValidateNames = True
            .Title = My.Resources.Resources.MainToolStripDialogTitleBackupDb

            If .ShowDialog(MainWindow) = DialogResult.OK Then

                Dim FI As New System.IO.FileInfo(.FileName)

                Dim AppDbFolder As String = My.Settings.AppDbFolder
                Dim AppDbFilePath As String = AppDbFolder & "\" & My.Settings.AppDbFileMainStorage
                Dim AppLibFilePath As String = AppDbFolder & "\" & My.Settings.AppDbFileLibrary

                ' If either file of the open project is missing, the backup does nothing and shows
                ' no message.
                If IO.File.Exists(AppDbFilePath) And IO.File.Exists(AppLibFilePath) Then

                    Try
                        IO.File.Copy(AppDbFilePath, .FileName, True)
                        ' As when creating a project, the backup library takes the chosen name up
                        ' to its first dot plus .bcl, next to the backup .bcd.
                        IO.File.Copy(AppLibFilePath, FI.DirectoryName & "\" & FI.Name.Split(".")(0) & ".bcl", True)
                    Catch ex As Exception
                        MsgBox("Could not create backup files. Access to target folder location has been denied.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    End Try

                End If

            End If
        End With

    End Sub

#End Region

End Module
