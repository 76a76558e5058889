''' <summary>
''' Registers worksheets of Excel workbooks found directly in the configured application database
''' folder into dtLiveScanModels when the ScannerAutoRegister setting is on. For each workbook
''' DiscoverSheetsClass lists its sheets. Each sheet is looked up twice by folder, workbook and
''' worksheet: once under the real folder path and once under AppDbFolderTag. New combinations are
''' added under the tag while the table has fewer than 8 rows; real-path rows are re-keyed to the
''' tag or, when a tagged twin exists, deleted. Changes are saved and ExecRqTrScanAll set only when
''' a row was added or deleted.
''' </summary>
Module ScannerWbkAutoAdd

    ''' <summary>
    ''' Stored in the Folder column in place of the real path; rows carrying it are matched by
    ''' workbook and worksheet name alone.
    ''' </summary>
    Public Const AppDbFolderTag = "...\"

    ' Workbooks are Registered if 1) they are of type xls; xlsx and located in the ApplicationDbFolder.
    Public Sub AutoRegisterWorkbooks()

        ' Module to autoadd all xls/xlsx workbooks
        If Not My.Settings.ScannerAutoRegister Then Return


        ' ###  Code Start  ###################################################################
        Dim PersistChanges As Boolean = False

        Dim Scanner As New DiscoverSheetsClass

        Dim Options As IO.SearchOption = IO.SearchOption.TopDirectoryOnly
        Dim DbFolder As String = My.Settings.AppDbFolder.TrimEnd("\")

        Dim ScannerDir As IO.DirectoryInfo

        ' A missing folder, or any failure while checking it, ends registration without an error.
        Try
            If Not IO.Directory.Exists(DbFolder) Then
                Return
            Else
                ScannerDir = New IO.DirectoryInfo(DbFolder)
            End If
        Catch
            Return
        End Try

        Dim NewWbkAdded As Boolean = False
        Dim LiveScanRow, LiveScanFolderRow As MainStorageDataSet.LiveScanModelsRow
        Dim fi As IO.FileInfo


        ' The pattern matches .xls and four-letter extensions starting with .xls, such as .xlsx
        ' and .xlsm; workbooks Discover rejects are skipped.
        For Each fi In ScannerDir.GetFiles("*.xls?", Options)

            If Scanner.Discover(fi.FullName) Then

                For Each dtRow As DataRow In Scanner.dtWbk.Rows

                    LiveScanRow = DirectCast(dtLiveScanModels.Rows.Find(New Object() {fi.DirectoryName, fi.Name, dtRow("Sheet")}),  _
                        MainStorageDataSet.LiveScanModelsRow)
                    LiveScanFolderRow = DirectCast(dtLiveScanModels.Rows.Find(New Object() {AppDbFolderTag, fi.Name, dtRow("Sheet")}), _
                        MainStorageDataSet.LiveScanModelsRow)

                    If LiveScanRow Is Nothing Then
                        ' NEW LiveScan Workbook/Worksheet Combination

                        ' Add any new combinations regardless of file permissions for license check
                        If LiveScanFolderRow Is Nothing Then
                            ' New rows are added only while the table holds fewer than 8 rows;
                            ' past that, each remaining sheet is logged as a warning and left out.
                            If dtLiveScanModels.Rows.Count < 8 Then
                                Dim NewRow As MainStorageDataSet.LiveScanModelsRow = dtLiveScanModels.NewLiveScanModelsRow
                                With NewRow
                                    .Folder = AppDbFolderTag
                                    .Workbook = fi.Name
                                    .Worksheet = dtRow("Sheet").ToString()
                                    .InUse = True
                                    .DateModified = Date.Now
                                    .DateScanned = New DateTime(1900, 1, 1)
                                    .PeriodsCount = 0
                                    .EntriesCount = 0
                                    .HeadersCount = 0
                                    .Available = False
                                    .StatusCode = 0
                                    .StatusDescription = ""
                                End With
                                dtLiveScanModels.Rows.Add(NewRow)
                                NewWbkAdded = True
                            Else
                                AppLog.WriteAppLog(AppLog.LogCatEnum.Warn, "AutoAddWorkbooks", "", _
                                                   "Free limit reached, skipping: " & fi.Name & ", " & dtRow("Sheet"))
                            End If
                        End If

                    Else
                        ' REPEAT Workbook/Worksheet Combination

                        If LiveScanFolderRow Is Nothing Then
                            ' A real-path row without a tagged twin is re-keyed to the tag in
                            ' place, without setting either flag.
                            LiveScanRow.Folder = AppDbFolderTag

                        Else
                            ' When both forms exist the real-path row is deleted and the tagged
                            ' one kept; entries are then checked for deleted worksheets after the
                            ' loop.
                            LiveScanRow.Delete()
                            NewWbkAdded = True
                            PersistChanges = True
                        End If

                    End If

                Next

            End If

        Next


        If PersistChanges Then
            Dim ScannerEntriesGenerator As New ScannerEntriesGenerator(Nothing, Nothing)
            ScannerEntriesGenerator.CheckEntriesForDeletedWorksheets()
            ScannerEntriesGenerator = Nothing
        End If

        ' Changes are saved only if a row was added or deleted; a re-keyed row alone does not
        ' trigger this.
        If NewWbkAdded Then
            PersistChangesInLiveScanModels(True)
            ExecRqTrScanAll = True

        End If


    End Sub


End Module
