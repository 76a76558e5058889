' Keeps in-memory copies of six master-data tables (accounts, cost centres, scenarios, report
' templates, library plans and live-scan models) and moves them to and from the databases named in
' the application settings. Each table has a private table adapter; the public data table is
' shared with the rest of the program. Load methods refill a table and set its primary key. Update
' and persist methods write pending row changes back. Purge methods run the adapter's DeleteAll.
' Every database failure is reported with a message box rather than thrown to the caller.
Imports GemBox.Spreadsheet
Imports BizCtrlsLib

Module ServiceMasterData
    ''' <summary>
    ''' The typed data sets declared in this module are never used by the code shown; each data
    ''' table below is created standalone and filled directly by its adapter.
    ''' </summary>
    Private dsAccounts As New MainStorageDataSet
    Private taAccounts As New MainStorageDataSetTableAdapters.AccountsTableAdapter
    Public dtAccounts As New MainStorageDataSet.AccountsDataTable

    Private dsCentres As New MainStorageDataSet
    Private taCentres As New MainStorageDataSetTableAdapters.CostCentresTableAdapter
    Public dtCentres As New MainStorageDataSet.CostCentresDataTable

    Private dsScenarios As New MainStorageDataSet
    Private taScenarios As New MainStorageDataSetTableAdapters.ScenariosTableAdapter
    Public dtScenarios As New MainStorageDataSet.ScenariosDataTable

    Private dsRepTemplates As New MainStorageDataSet
    Private taRepTemplates As New MainStorageDataSetTableAdapters.RepTemplatesTableAdapter
    Public dtRepTemplates As New MainStorageDataSet.RepTemplatesDataTable

    Private dsLibraryPlans As New LibraryDataSet
    Private taLibraryPlans As New LibraryDataSetTableAdapters.LibraryPlansTableAdapter
    Public dtLibraryPlans As New LibraryDataSet.LibraryPlansDataTable

    Private dsLiveScanModels As New MainStorageDataSet
    Private taLiveScanModels As New MainStorageDataSetTableAdapters.LiveScanModelsTableAdapter
    Public dtLiveScanModels As New MainStorageDataSet.LiveScanModelsDataTable

    'these are set to True during Form Load and serve to prevent cascade firing of refresh calls (which produce illegal exceptions)
    Public MainSelectorIsLoaded As Boolean = False

    ''' <summary>
    ''' Refreshes all six tables in a fixed order. This is the only public path that loads live-scan
    ''' models, because LoadLiveScanModels is private.
    ''' </summary>
    Public Sub ReLoadMasterData()
        LoadAccounts()
        LoadCostCentres()
        LoadScenarios()

        LoadRepTemplates()
        LoadLibraryPlans()
        LoadLiveScanModels()
    End Sub
    ''' <summary>
    ''' Does the same loads as the overload above but reports progress between them. Accounts take
    ''' the first half of the range and each later table takes a tenth. For example, with From 20
    ''' and To 70 the panel gets 20, 45, 50, 55, 60, 65 and 70.
    ''' </summary>
    Public Sub ReLoadMasterData(ByVal ProgressPanel As ProgressPanel, ByVal ProgressFrom As Int32, ByVal ProgressTo As Int32)
        ProgressPanel.ProgressChanged(ProgressFrom)

        LoadAccounts()
        ProgressPanel.ProgressChanged(ProgressFrom + 0.5 * (ProgressTo - ProgressFrom))

        LoadCostCentres()
        ProgressPanel.ProgressChanged(ProgressFrom + 0.6 * (ProgressTo - ProgressFrom))

        LoadScenarios()
        ProgressPanel.ProgressChanged(ProgressFrom + 0.7 * (ProgressTo - ProgressFrom))

        LoadRepTemplates()
        ProgressPanel.ProgressChanged(ProgressFrom + 0.8 * (ProgressTo - ProgressFrom))

        LoadLibraryPlans()
        ProgressPanel.ProgressChanged(ProgressFrom + 0.9 * (ProgressTo - ProgressFrom))

        LoadLiveScanModels()
        ProgressPanel.ProgressChanged(ProgressTo)
    End Sub

    ''' <summary>
    ''' The connection string is reassigned on every call, so a changed setting takes effect on the
    ''' next load. ClearBeforeFill makes the fill replace the table's rows instead of adding to
    ''' them.
    ''' </summary>
    Public Sub LoadAccounts()
        Try
            taAccounts.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            taAccounts.ClearBeforeFill = True
            taAccounts.Fill(dtAccounts)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
        ' This runs even when the fill failed, so the key is set on whatever rows the table still
        ' holds. It enables Rows.Find by AccountID and makes the table reject duplicate IDs.
        dtAccounts.PrimaryKey = New DataColumn() {dtAccounts.Columns("AccountID")}
    End Sub
    ''' <summary>
    ''' Nothing in dtAccounts is removed here, so the table keeps its old rows until the next
    ''' LoadAccounts.
    ''' </summary>
    Public Sub PurgeAccounts()
        Try
            taAccounts.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            taAccounts.DeleteAll()
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The connection string is not set here, so this relies on an earlier load or purge having set
    ''' it. The adapter writes each added, changed or deleted row according to its RowState.
    ''' </summary>
    Public Sub UpdateAccounts()
        Try
            taAccounts.Update(dtAccounts)
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
        End Try
    End Sub

    Public Sub LoadCostCentres()
        Try
            taCentres.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            taCentres.ClearBeforeFill = True
            taCentres.Fill(dtCentres)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
        ' The key is set after the try block, so it is applied even when the fill fails.
        dtCentres.PrimaryKey = New DataColumn() {dtCentres.Columns("CentreID")}
    End Sub
    Public Sub PurgeCostCentres()
        Try
            taCentres.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            taCentres.DeleteAll()
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
        End Try
    End Sub
    Public Sub UpdateCostCentres()
        Try
            taCentres.Update(dtCentres)
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
        End Try
    End Sub

    Public Sub LoadScenarios()
        ' This is assigned before the fill on each load, so rows created later in code get an
        ' empty description without setting one.
        dtScenarios.DescriptionColumn.DefaultValue = ""  'set DefaultValue to be empty String and not DBNull
        Try
            taScenarios.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            taScenarios.ClearBeforeFill = True
            taScenarios.Fill(dtScenarios)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
        dtScenarios.PrimaryKey = New DataColumn() {dtScenarios.Columns("ScenarioID")}
    End Sub
    Public Sub PurgeScenarios()
        Try
            taScenarios.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            taScenarios.DeleteAll()
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
        End Try
    End Sub
    Public Sub UpdateScenarios()
        Try
            taScenarios.Update(dtScenarios)
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
        End Try
    End Sub

    Public Sub LoadRepTemplates()
        Try
            taRepTemplates.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            taRepTemplates.ClearBeforeFill = True
            taRepTemplates.Fill(dtRepTemplates)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
        dtRepTemplates.PrimaryKey = New DataColumn() {dtRepTemplates.Columns("RepTemplateID")}
    End Sub
    ''' <summary>
    ''' The report-template and library-plan tables have no purge method, only load and update.
    ''' </summary>
    Public Sub UpdateRepTemplates()
        Try
            taRepTemplates.Update(dtRepTemplates)
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
        End Try
    End Sub

    Public Sub LoadLibraryPlans()
        Try
            ' This table is the only one read from the library database instead of main storage,
            ' and it belongs to a separate data set type.
            taLibraryPlans.Connection.ConnectionString = My.Settings.AppDbLibraryConnString
            taLibraryPlans.ClearBeforeFill = True
            taLibraryPlans.Fill(dtLibraryPlans)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
        ' The key column is taken from the typed column property rather than looked up by name.
        dtLibraryPlans.PrimaryKey = New DataColumn() {dtLibraryPlans.PlanIDColumn}
    End Sub
    Public Sub UpdateLibraryPlans()
        Try
            taLibraryPlans.Update(dtLibraryPlans)
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
        End Try
    End Sub

    'LiveScanModels data //////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub LoadLiveScanModels()
        With taLiveScanModels
            Try
                .Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
                .ClearBeforeFill = True
                .Fill(dtLiveScanModels)
            Catch ex As Exception
                MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            End Try
        End With

        With dtLiveScanModels
            ' Live-scan models are keyed by three columns together. Two rows may share a folder
            ' and workbook if their worksheets differ. The default view sorts in the same column
            ' order for bound controls.
            .PrimaryKey = New DataColumn() {.FolderColumn, .WorkbookColumn, .WorksheetColumn}
            .DefaultView.Sort = "Folder, Workbook, Worksheet"
        End With
    End Sub
    ''' <summary>
    ''' Returns True only when the update succeeded. On failure it shows the error and returns False
    ''' without reloading, so the unsaved changes stay in dtLiveScanModels. Unlike the other update
    ''' methods, it sets the connection string itself.
    ''' </summary>
    Public Function PersistChangesInLiveScanModels(ByVal Reload As Boolean) As Boolean
        Try
            taLiveScanModels.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            taLiveScanModels.Update(dtLiveScanModels)
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            PersistChangesInLiveScanModels = False
            Exit Function
        End Try

        ' Reload refills the table from the database after a successful save, picking up any
        ' values that were set on the database side.
        If Reload Then LoadLiveScanModels()

        PersistChangesInLiveScanModels = True
    End Function

    'end LiveScanModels data //////////////////////////////////////////////////////////////////////////////////////////////////////////////

    ''' <summary>
    ''' LiveScanModels.StatusCode. New rows start Undefined (0); the scanner sets 1 for a
    ''' missing workbook and the reader's error codes.
    ''' </summary>
    Public Enum EpmTrScanWbkStatCodeEnum As Byte
        ''' <summary>
        ''' Because this member is zero, it is also the value that a variable of this enum holds
        ''' before anything is assigned to it.
        ''' </summary>
        Undefined = 0
    End Enum

End Module
