' Writes three kinds of text logs under the application's data directory: daily activity logs in
' Logs, one error file per second in Errors, and a single running Error.txt in Logs. Initialize
' must run first. It resolves DataPath, purges files older than KeepDays, and only then sets
' LoggingEnabled, which both shared writers check before touching disk. All WriteAppLog overloads
' pass their values on to the four-string version. WriteErrorLog and WriteAppLog report failure
' through their return values instead of throwing.
Imports System.Deployment.Application
Imports System.IO

Public Class AppLog

    Private Const ErrorFileName As String = "Error {0}.txt"
    Private Const LogFileName As String = "Log {0}.txt"
    ''' <summary>
    ''' Root data folder set by Initialize; until then it is Nothing, and the shared writers are
    ''' kept off it only by LoggingEnabled being False.
    ''' </summary>
    Private Shared DataPath As String

    ''' <summary>
    ''' Stays False until Initialize finishes, so calls to WriteErrorLog or WriteAppLog return
    ''' without writing if they come before Initialize or after a failed folder creation.
    ''' </summary>
    Public Shared LoggingEnabled As Boolean = False
    ''' <summary>
    ''' Age limit in days for the purge in Initialize; it must be changed before Initialize is
    ''' called to have any effect.
    ''' </summary>
    Public Shared KeepDays As Integer = 30

    ''' <summary>
    ''' Only the first letter of each name is written to the log line, so the names need distinct
    ''' initials: U, I, W and E.
    ''' </summary>
    Public Enum LogCatEnum
        Unspec  ' Other applicaton event
        Info    ' Information
        Warn    ' Exception
        Err     ' Fatal error
    End Enum

    Public Shared Sub Initialize()

        Dim so As System.IO.SearchOption = IO.SearchOption.TopDirectoryOnly

        'Create data subfolders if needed
        If Not CommonFunctions.CreateDataSubFolder("Errors") Then
            ' If either subfolder cannot be created, Initialize stops here and logging stays
            ' disabled for the session.
            Return
        ElseIf Not CommonFunctions.CreateDataSubFolder("Logs") Then
            Return

        End If

        ' Network-deployed installs use the deployment's data directory; otherwise a path from the
        ' application settings is used.
        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            DataPath = My.Application.Deployment.DataDirectory
        Else
            DataPath = My.Settings.AppDebugDataDirectory
        End If

        Try
            'Deleting old error files
            Dim ErrorFiles() As FileInfo = New DirectoryInfo(DataPath & "\Errors").GetFiles("Error*.txt", so)
            For Each fi As FileInfo In ErrorFiles
                ' Compares against midnight today. With KeepDays at 30, a file created 31 days ago
                ' at any hour is deleted. A file created 30 days ago at 09:00 gives today at
                ' 09:00, which is not earlier than today at 00:00, so it is kept.
                If fi.CreationTime.AddDays(KeepDays) < Date.Today.Date Then
                    fi.Delete()
                End If
            Next

            'Deleting old log files
            Dim LogFiles() As FileInfo = New DirectoryInfo(DataPath & "\Logs").GetFiles("Log*.txt", so)
            For Each fi As FileInfo In LogFiles
                If fi.CreationTime.AddDays(KeepDays) < Date.Today.Date Then
                    fi.Delete()
                End If
            Next

        Catch ex As Exception

            ' A failed purge only shows a message to the user; execution continues and logging is
            ' still enabled below.
            MessageBox.Show("Could not clear the log folder", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        LoggingEnabled = True

    End Sub

    Public Shared Function WriteErrorLog(msg As String) As String

        If Not LoggingEnabled Then
            Return String.Empty
        End If

        ' The timestamp goes down to the second, so each call normally gets its own file; two
        ' calls within the same second append to the same file because of FileMode.Append.
        Dim ErrFileName As String = DataPath &
                                    "\Errors\" & String.Format(ErrorFileName, DateTime.Now.ToString("yyyyMMdd HHmmss"))


        Try
            Dim fs As New FileStream(ErrFileName, _
                                     FileMode.Append, _
                                     FileAccess.Write)
            Dim sw As New StreamWriter(fs)
            sw.WriteLine("*** BrataVel - Fatal Error ***")
            sw.WriteLine("Date/Time: " & DateTime.Now.ToString)
            sw.WriteLine(msg)
            sw.WriteLine("======================================================================" & vbNewLine)
            sw.Close()
            fs.Close()
        Catch ex As Exception
            ' An empty string means either that logging is disabled or that the write failed; on
            ' success the caller gets the full path of the written file.
            Return String.Empty
        End Try
        
        Return ErrFileName

    End Function

    ''' <summary>
    ''' Works independently of Initialize. It resolves its own path, ignores LoggingEnabled, creates
    ''' Logs if needed and appends to one fixed Error.txt; unlike the shared writers, IO exceptions
    ''' here reach the caller.
    ''' </summary>
    Public Sub AppendErrorLog(title As String, msg As String, stkTrace As String)

        Dim LogPath As String

        Dim strErrFile As String

        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            LogPath = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.DataDirectory
        Else
            LogPath = My.Settings.AppDebugDataDirectory
        End If

        strErrFile = LogPath & "\Logs\Error.txt"

        Dim fs As FileStream
        Dim sw As StreamWriter

        ' Create the log folder, if it does not exist.
        If Not Directory.Exists(LogPath & "\Logs") Then
            Directory.CreateDirectory(LogPath & "\Logs")
        End If

        ' Opening with OpenOrCreate and closing at once makes sure the file exists before the
        ' append pass below.
        fs = New FileStream(strErrFile, FileMode.OpenOrCreate, FileAccess.ReadWrite)

        sw = New StreamWriter(fs)
        sw.Close()
        fs.Close()


        fs = New FileStream(strErrFile, _
                                FileMode.Append, _
                                FileAccess.Write)

        sw = New StreamWriter(fs)

        ' Add the title, message and stack trace.
        sw.WriteLine("Title: " & title)
        sw.WriteLine("Message: " & msg)
        sw.WriteLine("StackTrace: " & stkTrace)

        ' Add a timestamp and our text!
        sw.WriteLine("Date/Time: " & DateTime.Now.ToString)
        sw.WriteLine("================================================" & vbNewLine)

        sw.Close()
        fs.Close()

    End Sub


#Region "App Logging"


    Public Shared Function WriteAppLog() As Boolean

        ' Writes a separator line, because the final overload treats "-" as a request for one.
        Return WriteAppLog(AppLog.LogCatEnum.Info, "", "", "-")

    End Function

    Public Shared Function WriteAppLog(LogInfo As String) As Boolean

        Return WriteAppLog(AppLog.LogCatEnum.Info, "", "", LogInfo)

    End Function

    Public Shared Function WriteAppLog(LogCat As LogCatEnum, _
                                       AppModule As Object, _
                                       AppElement As Integer, _
                                       LogInfo As String) As Boolean

        ' Converts the module object and the numeric element to text for the string overload.
        Return WriteAppLog(LogCat, AppModule.ToString(), AppElement.ToString(), LogInfo)

    End Function


    ''' <summary>
    ''' This function attempts to write an entry to the daily log file.
    ''' </summary>
    ''' <param name="LogInfo">The message to write to the log file; "-" writes a separator line.</param>
    ''' <returns>True if successful, False if it fails.</returns>
    Public Shared Function WriteAppLog(LogCat As LogCatEnum, _
                                       AppModule As String, _
                                       AppElement As String, _
                                       LogInfo As String) As Boolean

        If Not LoggingEnabled Then
            Return False
        End If

        ' One file per calendar day; every entry written on that day is appended to it.
        Dim LogFileName As String = DataPath & "\Logs\" & _
                                    String.Format(AppLog.LogFileName, Date.Now.ToString("yyyyMMdd"))
        ' For example, LogCatEnum.Warn gives "W" and LogCatEnum.Err gives "E".
        Dim Category As String = Left(LogCat.ToString, 1)

        Dim Msg As String

        If LogInfo = "-" Then
            Msg = "-------------------------------------------------------------------------" & vbNewLine
        Else
            ' With the empty module and element passed by the short overloads, this produces lines
            ' like "yyyy/MM/dd HH:mm:ss, I, , : text".
            Msg = String.Format("{0}, {1}, {2}, {3}: {4}", Date.Now.ToString("yyyy/MM/dd HH:mm:ss"), Category, _
                                AppModule, AppElement, LogInfo)
        End If

        Try

            Dim fs As New FileStream(LogFileName, _
                                     FileMode.Append, _
                                     FileAccess.Write)
            Dim sw As New StreamWriter(fs)

            sw.WriteLine(Msg)

            sw.Close()
            fs.Close()
        Catch ex As Exception
            ' Any IO failure, such as a locked file, is swallowed and reported only as False.
            Return False
        End Try

        Return True

    End Function

#End Region

End Class
