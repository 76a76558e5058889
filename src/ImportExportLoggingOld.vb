' Keeps a plain-text log of import/export runs in a Logs subfolder of the application data
' directory. Call CreateNewImportExportLogFile first to start a log with a timestamp header, then
' AppendToImportExportLogFile for each message. Both skip writing when the Logs folder check
' returns False, and both ignore I/O errors.
Imports System.Deployment.Application
Imports System.IO

Public Class ImportExportLoggingOld

#Region "properties"
    Private Const LogFileName As String = "ImportExportWizardLog.txt"
    Private DataPath As String
    Private LogFilePath As String

#End Region

#Region "New"
    Public Sub New()
        ' Network-deployed installs use the ClickOnce data directory, while local runs use a
        ' configured debug directory.
        If ApplicationDeployment.IsNetworkDeployed Then
            DataPath = ApplicationDeployment.CurrentDeployment.DataDirectory
        Else
            DataPath = My.Settings.AppDebugDataDirectory
        End If
        ' The path is set once here, so both writers target the same file.
        LogFilePath = DataPath & "\Logs\" & LogFileName
    End Sub

#End Region

#Region "create and append to log file"
    Public Sub CreateNewImportExportLogFile()

        If CommonFunctions.CreateDataSubFolder("Logs") = False Then
            Exit Sub
        End If

        ' FileMode.Create overwrites any earlier log, so each operation starts a fresh file.
        Try
            ' creates new log file
            Dim fs As New FileStream(LogFilePath, FileMode.Create, FileAccess.Write)
            Dim sw As New StreamWriter(fs)

            sw.WriteLine("Import/Export operation on: " & Date.Now.ToString)
            sw.Close()
            fs.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub AppendToImportExportLogFile(ByVal Msg As String)

        If CommonFunctions.CreateDataSubFolder("Logs") = False Then
            Exit Sub
        End If

        Try
            ' opens existing log file
            Dim fs As New FileStream(LogFilePath, FileMode.Append, FileAccess.Write)
            Dim sw As New StreamWriter(fs)

            sw.WriteLine(Msg)
            sw.Close()
            fs.Close()
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
