''' <summary>
''' Collects a folder, project name, structure flags, period type, year-end period and internal
''' currency for a new project, and checks that the target location is free. It then creates the
''' project database through DatabaseManager.NewEntityDb. Load fills the controls either with fresh
''' defaults or with the current project's settings. Creation proceeds in a fixed order: btnOK_Click
''' validates, sets ProjectFolder and closes with OK, and only then does FormClosed run
''' SetupAndOpenNewProject. That method reads ProjectFolder and the controls, writes the new paths
''' and options into My.Settings and restarts the application.
''' </summary>
Public Class NewProjectWizard

    ''' <summary>
    ''' Must stay sorted ascending for Array.BinarySearch. Its positions must also match
    ''' ComboBoxInternalMultiple's items, because the selected index is mapped to and from this
    ''' array; for example, a value of 1 maps to index 0.
    ''' </summary>
    Private Multiple() As Integer = {1, 1000, 1000000}
    ''' <summary>
    ''' Set to 4 or 12 from the stored period type, then used as the end-period upper bound.
    ''' </summary>
    Private MQMax As Byte
    Private FirstPerStr As String
    Private LastPerStr As String
    Private MQType As String
    Private YrsMaxCount As Byte
    Private EventLock As Boolean = True     'Prevent unnecessary events during life-cycle; e.g fields update
    Private NeedsRecalculate As Boolean = False
    Private FieldsEdited As Boolean = False
    Private EnableOnOff As Boolean = False
    Private ScannerPreviousOnOff As Boolean

    Private ProjectFolder As String

    Private Sub NewProjectWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With My.Settings
            ' An empty main connection string is taken to mean no project has been set up yet.
            If .AppDbMainStorageConnString = "" Then    'Project has NOT yet been created - Setup new Project

                Me.tbFolder.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                checkUseAccts.Checked = True
                checkUseCentres.Checked = True
                checkUseScens.Checked = True
                cbPeriodType.SelectedIndex = 0
                Me.NumericUpDownMQEnd.Value = 12
                Me.NumericUpDownMQEnd.Minimum = 1
                Me.NumericUpDownMQEnd.Maximum = 12
                Me.ComboBoxInternalMultiple.SelectedIndex = Array.BinarySearch(Multiple, 1)
                If .OptionsUILang = "pl" Then
                    Me.ComboBoxInternalSymbol.SelectedItem = "PLN"
                Else
                    Me.ComboBoxInternalSymbol.SelectedItem = "EUR"
                End If


            Else    'Project already exists - Default values


                ' The default folder is the parent of the current database folder. For example,
                ' AppDbFolder C:\Docs\Budget yields C:\Docs. At a drive root Parent is Nothing, so
                ' reading FullName throws and the handler falls back to My Documents.
                If IO.File.Exists(.AppDbFolder & "\" & .AppDbFileMainStorage) Then
                    Dim Pliczek As New IO.FileInfo(.AppDbFolder & "\" & .AppDbFileMainStorage)
                    Try
                        Me.tbFolder.Text = Pliczek.Directory.Parent.FullName
                    Catch ex As Exception
                        Me.tbFolder.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    End Try
                End If
                checkUseAccts.Checked = .p_UseStructureAccounts
                checkUseCentres.Checked = .p_UseStructureCostCentres
                checkUseScens.Checked = .p_UseStructureScenarios
                If .p_PeriodType = "Q" Then
                    cbPeriodType.SelectedIndex = 1
                    MQMax = 4
                Else
                    cbPeriodType.SelectedIndex = 0
                    MQMax = 12
                End If

                ' Assigned after cbPeriodType, because changing the period type fires
                ' PerType_Changed, which resets Value to 4 or 12; this order keeps the stored end
                ' period.
                Me.NumericUpDownMQEnd.Value = .p_PeriodMQEnd
                Me.NumericUpDownMQEnd.Minimum = 1
                Me.NumericUpDownMQEnd.Maximum = MQMax
                Me.ComboBoxInternalMultiple.SelectedIndex = Array.BinarySearch(Multiple, .p_CurrencyInternalMultiple)
                Me.ComboBoxInternalSymbol.SelectedItem = .p_CurrencyInternalSymbol

            End If
        End With

    End Sub

    ''' <summary>
    ''' Setting Value outside Minimum–Maximum throws. For Quarter, Value drops to 4 before Maximum
    ''' shrinks. For Month, Maximum grows to 12 before Value is raised.
    ''' </summary>
    Private Sub PerType_Changed(ByVal sender As System.Object, ByVal e As EventArgs) Handles cbPeriodType.SelectedIndexChanged
        'Ensure values for "monthly-type" period length are as expected

        If Me.cbPeriodType.SelectedIndex = 1 Then ' Quarter
            Me.NumericUpDownMQEnd.Value = 4
            Me.NumericUpDownMQEnd.Maximum = 4
        Else                        ' Month
            Me.NumericUpDownMQEnd.Maximum = 12
            Me.NumericUpDownMQEnd.Value = 12
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnBrowse.Click
        Using FolderName As New FolderBrowserDialog
        With FolderName
            .ShowNewFolderButton = False
            ' Trim removes backslashes and spaces at both ends before the path is handed to the
            ' dialog.
            .SelectedPath = Me.tbFolder.Text.Trim(New [Char]() {"\"c, " "c})

            If (.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
                Me.tbFolder.Text = .SelectedPath
            End If
        End With
        End Using

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ProjectFolder = ""

        ' Dropping a trailing backslash keeps the later concatenations with "\" single; for
        ' example, "C:\Docs\ " becomes "C:\Docs".
        Me.tbFolder.Text = Me.tbFolder.Text.Trim(" "c).TrimEnd("\"c)
        Me.tbProjectName.Text = Me.tbProjectName.Text.Trim(New [Char]() {"\"c, " "c})

        ' GetFiles can throw on a name with invalid characters or on a folder without access, so
        ' every check shares one handler that leaves the form open.
        Try
            If Not IO.Directory.Exists(Me.tbFolder.Text) Then
                MsgBox("The folder does not exist", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            ElseIf Me.checkCreateProjectFolder.Checked Then
                If IO.Directory.Exists(Me.tbFolder.Text & "\" & Me.tbProjectName.Text) Then
                    MsgBox("The project folder already exists. Choose a different name or location", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Exit Sub
                End If
            Else
                ' The pattern Name.* matches any extension, so an existing .bcd or .bcl with this
                ' name in the folder blocks creation.
                If IO.Directory.GetFiles(Me.tbFolder.Text, Me.tbProjectName.Text & ".*", IO.SearchOption.TopDirectoryOnly).Length > 0 Then
                    MsgBox("The project files already exist. Choose a different name or location", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox("You may not have access to this folder or the file name is invalid", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End Try

        If Me.checkCreateProjectFolder.Checked Then
            ProjectFolder = Me.tbFolder.Text & "\" & Me.tbProjectName.Text
            Try
                IO.Directory.CreateDirectory(ProjectFolder)
            Catch ex As Exception
                MsgBox("Could not create the folder", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Exit Sub
            End Try
        Else
            ProjectFolder = Me.tbFolder.Text
        End If

        ' On False the wizard stays open and ProjectFolder keeps its value for another attempt.
        If Not DatabaseManager.NewEntityDb(ProjectFolder, Me.tbProjectName.Text) Then
            Exit Sub
        End If

        ' Closing with OK is what triggers SetupAndOpenNewProject in FormClosed.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ProjectFolder = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NewProjectWizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            SetupAndOpenNewProject()
        End If

        ' The form disposes itself, so this instance cannot be shown again.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The current database is closed before the paths change. LoadProjectSettings runs after the
    ''' new paths are saved, and the wizard's choices are assigned afterwards, so they replace
    ''' whatever it loaded before PersistProjectSettings.
    ''' </summary>
    Private Sub SetupAndOpenNewProject()

        DatabaseManager.CloseEntityDb()

        With My.Settings
            .AppDbFolder = ProjectFolder
            .AppDbFileMainStorage = Me.tbProjectName.Text & ".bcd"
            .AppDbFileLibrary = Me.tbProjectName.Text & ".bcl"
            ' For example, folder C:\Docs\Budget and name Budget give "Data
            ' Source=C:\Docs\Budget\Budget.bcd".
            .AppDbMainStorageConnString = "Data Source=" & .AppDbFolder & "\" & .AppDbFileMainStorage
            .AppDbLibraryConnString = "Data Source=" & .AppDbFolder & "\" & .AppDbFileLibrary
            .Save()

            SettingsManager.LoadProjectSettings()

            .p_EntityNameShort = tbEntityShortName.Text.Trim

            .p_UseStructureAccounts = Me.checkUseAccts.Checked
            .p_UseStructureCostCentres = Me.checkUseCentres.Checked
            .p_UseStructureScenarios = Me.checkUseScens.Checked

            If Me.cbPeriodType.SelectedIndex = 0 Then
                .p_PeriodType = "M"
                .p_PeriodMQMax = 12
            Else
                .p_PeriodType = "Q"
                .p_PeriodMQMax = 4
            End If
            ' The range is 1 to 12, so the value always fits a Byte.
            .p_PeriodMQEnd = Convert.ToByte(Me.NumericUpDownMQEnd.Value)

            ' The selected index maps back through Multiple; for example, index 1 yields 1000.
            .p_CurrencyInternalMultiple = Me.Multiple(Me.ComboBoxInternalMultiple.SelectedIndex)
            .p_CurrencyInternalSymbol = Me.ComboBoxInternalSymbol.SelectedItem.ToString

            .AppNeedsRecalculate = True

            SettingsManager.PersistProjectSettings()

        End With

        ' Restarting makes the application start again against the newly saved project settings.
        Application.Restart()

    End Sub

End Class
