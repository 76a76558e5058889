''' <summary>
''' Makes a new project in a temporary folder as NewProjectWizard does (DatabaseManager.NewEntityDb,
''' then the settings pointed at the new files) and loads it as the start does (AppFrame.AppStart).
''' </summary>
Friend Module TestProject

    Friend Function Create(Optional ByVal Name As String = "Test") As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "SolnoLixTest" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Folder)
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
        Return Folder
    End Function

End Module
