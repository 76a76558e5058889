''' <summary>
''' Works out where an Excel export is saved and returns the full path, passing the extension back
''' through Ext, or returns an empty string when nothing should be written. The folder comes from
''' My.Settings: either a subfolder of the database folder or a custom folder, each created when
''' needed. Otherwise the user picks the whole path in a save dialog. For the two setting-based
''' folders, the versioning setting then builds the file name.
''' </summary>
Module PublishLocation
    Const SaveDialogFilter As String = "Excel Workbook (*.xlsx)|*.xlsx|Excel 97-2003 Workbook (*.xls)|*.xls|All Files (*.*)|*.*"
    Private VersionCounter As Integer
    Const VerCounterMax As Integer = 999999
    Private FileExists As Boolean

    Public Function PublishUnderFileName(ByVal RepName As String, ByRef Ext As String) As String
        Dim FileName As String
        Dim FolderPath As String = ""
        Dim sdlg As SaveFileDialog

        FileName = ""
        With My.Settings
            Select Case .OptionsExcelPublishLocation
                Case 0
                    If .SettingsPublishToExcelCustomSubFolder = "" Then .SettingsPublishToExcelCustomSubFolder = My.Resources.SettingsPublishToExcelDefSubFolder
                    ' Backslashes and spaces are trimmed from both ends of the subfolder, so
                    ' exactly one separator joins the parts.
                    FolderPath = .AppDbFolder & "\" & .SettingsPublishToExcelCustomSubFolder.Trim("\ ")
                    If Not CreateUserFolder(FolderPath, False, "[MyDocuments]", False, "") Then Return ""
                Case 1
                    If .OptionsExcelPublishCustomFolder = "" Then .OptionsExcelPublishCustomFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    FolderPath = .OptionsExcelPublishCustomFolder.TrimEnd("\ ".ToCharArray()).TrimStart(" "c)
                    If Not CreateUserFolder(FolderPath, False, "[MyDocuments]", False, "") Then Return ""
                Case 2
                    sdlg = New SaveFileDialog
                    With sdlg
                        .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                        .Filter = SaveDialogFilter
                        .CheckPathExists = True
                        .OverwritePrompt = True
                        .FileName = RepName
                        .DefaultExt = My.Settings.OptionsExcelDefExt
                        .AddExtension = True
                        .ValidateNames = True
                    End With
                    Using sdlg
                        ' The chosen path is returned as it is and skips the versioning below, so
                        ' in this case Ext includes its leading dot.
                        If sdlg.ShowDialog(MainWindow) = DialogResult.OK Then
                            Dim NewFn As New IO.FileInfo(sdlg.FileName)
                            Ext = NewFn.Extension
                            Return sdlg.FileName
                        Else
                            Return ""
                        End If
                    End Using
                Case Else
            End Select


            Select Case .OptionsExcelPublishVersioning
                Case 0
                    ' The loop tries "Name (n).ext" from the stored counter upward until a name is
                    ' free: with counter 3 and "Report (3).xlsx" present, it returns "Report
                    ' (4).xlsx". The stored setting is not advanced, and the search returns an
                    ' empty string once the counter passes VerCounterMax.
                    VersionCounter = .OptionsExcelPublishVersionCounter
                    Do
                        FileName = RepName & " (" & VersionCounter & ")." & .OptionsExcelDefExt
                        FileExists = IO.File.Exists(FolderPath & "\" & FileName)
                        VersionCounter = VersionCounter + 1
                        If VersionCounter > VerCounterMax Then Return ""
                    Loop Until FileExists = False
                Case 1
                    FileName = RepName & " " & DateTime.Now.ToString("yyyyMMdd HHmmss") & "." & .OptionsExcelDefExt
                Case Else
            End Select
            Ext = .OptionsExcelDefExt
            Return FolderPath & "\" & FileName
        End With
    End Function

End Module
