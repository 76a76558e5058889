' Shows and stores the options for publishing reports to Excel, using My.Settings as the only
' store. The Load handler copies stored values into the controls, filling empty folder settings
' with defaults and saving them back into settings first. ApplyChanges reverses this path: it
' stores a folder location only once CreateUserFolder returns True for that folder, then saves all
' settings. The remaining handlers keep the project folder label in step with the sub-folder text,
' enable only the inputs of the chosen location, and browse or open folders.
Imports System.Windows.Forms
Imports System.IO


Public Class SettingsControlPublishToExcel
    ''' <summary>
    ''' Begins with a backslash so it can be appended straight to the My Documents path when no
    ''' custom folder is stored.
    ''' </summary>
    Private Const DefUserDataSubFolder As String = "\BrataVel\Temp"
    Public AppReloadNeeded As Boolean = False
    Public DbRecalcNeeded As Boolean = False
    Public RepsRefreshNeeded As Boolean = False

    Private Sub SettingsControlPublishToExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With My.Settings
            '-----------append report sheets to last version
            If .OptionsExcelDefExt = "xls" Then
                rbXls.Checked = True
            Else
                rbXlsx.Checked = True
            End If
            cbOutlining.Checked = .OptionsExcelOutline
            '------------Report saving location---------------------
            Select Case .OptionsExcelPublishLocation
                Case 0
                    rbCurrentProjectFolder.Checked = True
                Case 1
                    rbCustomFolder.Checked = True
                Case 2
                    rbAskFolder.Checked = True
            End Select
            ' The Tag keeps the sub-folder text the control had before settings are loaded, so it
            ' can serve as the default below when the stored sub-folder is empty.
            tbSubFolder.Tag = tbSubFolder.Text
            ' Checked may already have held the stored value, in which case no CheckedChanged
            ' event fires, so the enabled states are set directly here.
            tbSubFolder.Enabled = rbCurrentProjectFolder.Checked
            tbExcelFolder.Enabled = rbCustomFolder.Checked
            btnBrowseExcelFolder.Enabled = rbCustomFolder.Checked
            '----application working directory------
            If .SettingsPublishToExcelCustomSubFolder = "" Then
                .SettingsPublishToExcelCustomSubFolder = tbSubFolder.Tag.ToString()
            End If
            tbSubFolder.Text = .SettingsPublishToExcelCustomSubFolder
            ' Backslashes and spaces are trimmed from both ends before joining, e.g. AppDbFolder
            ' "C:\Db" with sub-folder "\Rep\ " gives "C:\Db\Rep".
            lblDefExcelFolder.Text = .AppDbFolder & "\" & .SettingsPublishToExcelCustomSubFolder.Trim(New Char() {"\"c, " "c})
            '-----------custom excel publish folder----------
            If .OptionsExcelPublishCustomFolder = "" Then
                .OptionsExcelPublishCustomFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments & DefUserDataSubFolder
            End If
            tbExcelFolder.Text = .OptionsExcelPublishCustomFolder
            '------versioning---------------------
            Select Case .OptionsExcelPublishVersioning
                Case 0
                    rbUseNumbers.Checked = True
                Case 1
                    rbUseDateTimeStamp.Checked = True
            End Select
            ' The stored counter must lie within the control's Minimum and Maximum, or assigning
            ' Value throws.
            numUpDownRepCounter.Value = .OptionsExcelPublishVersionCounter
        End With
    End Sub

    ''' <summary>
    ''' Returns False if a selected folder could not be created. Its location number and path
    ''' are not stored then; the other values are saved.
    ''' </summary>
    Public Function ApplyChanges() As Boolean
        ' Stays True unless CreateUserFolder returns False for the selected location.
        Dim bRes As Boolean = True
        With My.Settings
            .OptionsExcelOutline = cbOutlining.Checked
            If rbXls.Checked Then
                .OptionsExcelDefExt = "xls"
            Else
                .OptionsExcelDefExt = "xlsx"
            End If
            '----------report save location--------------------
            lblDefExcelFolder.Text = .AppDbFolder & "\" & tbSubFolder.Text.Trim(New Char() {"\"c, " "c})
            '----
            If rbCurrentProjectFolder.Checked Then
                ' When this returns False, neither the location number nor the sub-folder is
                ' stored, and the previous values remain.
                If CommonFunctions.CreateUserFolder(lblDefExcelFolder.Text, False, "[MyDocuments]", False, "") Then
                    .OptionsExcelPublishLocation = 0
                    .SettingsPublishToExcelCustomSubFolder = tbSubFolder.Text.Trim(New Char() {"\"c, " "c})
                Else
                    bRes = False
                End If
            End If
            If rbCustomFolder.Checked Then
                ' The custom path is trimmed both for the folder check and for storage, so
                ' surrounding spaces never reach settings.
                If CommonFunctions.CreateUserFolder(tbExcelFolder.Text.Trim, False, "[MyDocuments]", False, "") Then
                    .OptionsExcelPublishLocation = 1
                    .OptionsExcelPublishCustomFolder = tbExcelFolder.Text.Trim
                Else
                    bRes = False
                End If
            End If
            ' The ask option needs no folder, so it is stored without any check.
            If rbAskFolder.Checked Then .OptionsExcelPublishLocation = 2
            '---------
            If rbUseNumbers.Checked Then .OptionsExcelPublishVersioning = 0
            If rbUseDateTimeStamp.Checked Then .OptionsExcelPublishVersioning = 1
            ' The counter's Decimal value is converted to Int32, which rounds any fraction to the
            ' nearest whole number.
            .OptionsExcelPublishVersionCounter = System.Convert.ToInt32(numUpDownRepCounter.Value)
            '----
            .Save()
        End With
        Return bRes
    End Function
    '-------------------------------------------------------
    Private Sub btnBrowseExcelFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseExcelFolder.Click
        Using F As New FolderBrowserDialog
        With F
            .ShowNewFolderButton = True
            ' The dialog starts at the current text; cancelling leaves the text box unchanged.
            .SelectedPath = Trim(tbExcelFolder.Text)
            If .ShowDialog(Me) = DialogResult.OK Then tbExcelFolder.Text = .SelectedPath
        End With
        End Using
    End Sub
    '-----------------------------
    Private Sub btnOpenFolder1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFolder1.Click
        ' Uses the label, which reflects unsaved edits to the sub-folder, not the stored setting.
        If Directory.Exists(lblDefExcelFolder.Text) Then
            CommonFunctions.OpenFolderProcess(lblDefExcelFolder.Text)
        Else
            MsgBox(My.Resources.OptionsMsgFolderNotExisting & vbCrLf & lblDefExcelFolder.Text, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
    End Sub
    '-------------------------
    Private Sub btnOpenFolder2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFolder2.Click
        ' Checks the text as typed, untrimmed and possibly not yet applied.
        If Directory.Exists(tbExcelFolder.Text) Then
            CommonFunctions.OpenFolderProcess(tbExcelFolder.Text)
        Else
            MsgBox(My.Resources.OptionsMsgFolderNotExisting & vbCrLf & tbExcelFolder.Text, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
    End Sub

    Private Sub tbSubFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSubFolder.TextChanged
        ' Uses the same trimming and joining as Load and ApplyChanges, so the label always shows
        ' the folder that ApplyChanges would create.
        lblDefExcelFolder.Text = My.Settings.AppDbFolder & "\" & Me.tbSubFolder.Text.Trim(New Char() {"\"c, " "c})
    End Sub

    Private Sub rbCurrentProjectFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCurrentProjectFolder.CheckedChanged
        ' The sub-folder box is editable only while the project folder location is selected.
        tbSubFolder.Enabled = rbCurrentProjectFolder.Checked
    End Sub

    Private Sub rbCustomFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustomFolder.CheckedChanged
        ' The path box and browse button are editable only while the custom folder location is
        ' selected.
        tbExcelFolder.Enabled = rbCustomFolder.Checked
        btnBrowseExcelFolder.Enabled = rbCustomFolder.Checked
    End Sub
End Class
