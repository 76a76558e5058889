''' <summary>
''' Makes a new project in a temporary folder as NewProjectWizard does (DatabaseManager.NewEntityDb,
''' then the settings pointed at the new files) and loads it as the start does (AppFrame.AppStart).
''' </summary>
Friend Module TestProject

    Friend Function Create(Optional ByVal Name As String = "Test") As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "SolnoLixTest" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Folder)
        My.Settings.Reset()
        Assert.True(DatabaseManager.NewEntityDb(Folder, Name))
        With My.Settings
            .AppLicKey = LicEvaluator.AppLicFreeKey
            .AppDebugDataDirectory = Folder
            .AppDbFolder = Folder
            .AppDbFileMainStorage = Name & ".bcd"
            .AppDbFileLibrary = Name & ".bcl"
            .AppDbMainStorageConnString = "Data Source=" & Folder & "\" & .AppDbFileMainStorage
            .AppDbLibraryConnString = "Data Source=" & Folder & "\" & .AppDbFileLibrary
        End With
        AppFrame.AppStart()
        ' Transactions live in one app-level database, which a switch of project recalculates.
        Call New TransactionsDataSetTableAdapters.TransactionsTableAdapter().DeleteAllTransactions()
        Return Folder
    End Function

    ''' <summary>Writes a one-sheet workbook in the project folder (.xls or .xlsx by the name): rows of cells from row 0, Nothing leaves a cell empty.</summary>
    Friend Function Workbook(ByVal Name As String, ByVal ParamArray Rows As Object()()) As String
        Dim f As New GemBox.Spreadsheet.ExcelFile
        Dim ws As GemBox.Spreadsheet.ExcelWorksheet = f.Worksheets.Add("Data")
        For r As Integer = 0 To Rows.Length - 1
            For c As Integer = 0 To Rows(r).Length - 1
                If Rows(r)(c) IsNot Nothing Then ws.Cells(r, c).Value = Rows(r)(c)
            Next
        Next
        Dim FilePath As String = Path.Combine(My.Settings.AppDbFolder, Name)
        If Name.EndsWith(".xls") Then f.SaveXls(FilePath) Else f.SaveXlsx(FilePath)
        Return FilePath
    End Function

    ''' <summary>
    ''' Shows the main window as the start does and waits until its first module is open.
    ''' </summary>
    Friend Function ShowMainWindow() As MainWindow
        Dim W As MainWindow = My.Forms.MainWindow
        W.Show()
        Dim Until As Date = Date.Now.AddSeconds(10)
        Do While W.ActiveToolStripItem Is Nothing AndAlso Date.Now < Until
            Application.DoEvents()
        Loop
        Return W
    End Function

    ''' <summary>Runs Act with an xdg-open of its own first on PATH and returns what it was handed ("" when nothing).</summary>
    Friend Function XdgOpened(ByVal Act As Action) As String
        Dim Bin As String = Path.Combine(Path.GetTempPath(), "SolnoLixXdg" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Bin)
        File.WriteAllText(Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > ""$0.tmp"" && mv ""$0.tmp"" ""$0.got""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(Bin, "xdg-open")).WaitForExit()
        Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & OldPath)
        Try
            Act()
        Finally
            Environment.SetEnvironmentVariable("PATH", OldPath)
        End Try
        Dim Got As String = Path.Combine(Bin, "xdg-open.got")
        Dim Until As Date = Date.Now.AddSeconds(5)
        Do While Not File.Exists(Got) AndAlso Date.Now < Until : Threading.Thread.Sleep(100) : Loop
        Return If(File.Exists(Got), File.ReadAllText(Got).TrimEnd, "")
    End Function

End Module

''' <summary>
''' Answers the next modal dialog of type T that opens (with EveryOne, each one until the returned
''' timer is stopped): Seen gets the form once it is shown, then the dialog closes with Result.
''' </summary>
Friend Module DialogAnswer

    Friend Function AnswerDialog(Of T As Form)(ByVal Result As DialogResult, Optional ByVal Seen As Action(Of T) = Nothing, Optional ByVal EveryOne As Boolean = False) As Timer
        Dim Tmr As New Timer With {.Interval = 200}
        AddHandler Tmr.Tick, Sub()
                                 For Each F As Form In Application.OpenForms
                                     If TypeOf F Is T AndAlso F.Visible AndAlso F.DialogResult = DialogResult.None Then
                                         If Not EveryOne Then Tmr.Stop()
                                         If Seen IsNot Nothing Then Seen(CType(F, T))
                                         F.DialogResult = Result
                                         Exit For
                                     End If
                                 Next
                             End Sub
        Tmr.Start()
        Return Tmr
    End Function

    ''' <summary>Closes message boxes with Answer (those after the first with Later, when given) as they open and collects their texts until Tmr is stopped.</summary>
    Friend Function AnswerMessageBoxes(ByRef Tmr As Timer, Optional ByVal Answer As DialogResult = DialogResult.OK, Optional ByVal Later As DialogResult = DialogResult.None) As List(Of String)
        Dim Texts As New List(Of String)
        Tmr = New Timer With {.Interval = 100}
        AddHandler Tmr.Tick, Sub()
                                 For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                                     If F.GetType.Name = "MessageBoxForm" AndAlso F.Visible Then
                                         Dim Fld As Reflection.FieldInfo = F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                         Texts.Add(If(Fld Is Nothing, F.Text, CStr(Fld.GetValue(F))))
                                         F.DialogResult = If(Texts.Count > 1 AndAlso Later <> DialogResult.None, Later, Answer)
                                     End If
                                 Next
                             End Sub
        Tmr.Start()
        Return Texts
    End Function

End Module
