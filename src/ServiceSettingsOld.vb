''' <summary>
''' Keeps a fixed set of named My.Settings values in sync with four database tables, one per value
''' kind (boolean, integer, numeric, string), each looked up by its VariableName column.
''' InitializeEntitySettings must run first: it fixes the names to sync, fills the tables through
''' their table adapters, and copies each found row into My.Settings. PersistEntitySettings goes the
''' other way: it copies My.Settings back into the rows, adding rows that are missing, then writes
''' the changes through the same adapters. The ModuleStarted flag is set by initialization and
''' cleared if loading fails, and it blocks the persist step when it is not set.
''' </summary>
Module ServiceSettingsOld
    ''' <summary>
    ''' Each name must also be a My.Settings property, because the sync loops index My.Settings.Item
    ''' by it. The arrays stay Nothing until SetSyncItems runs.
    ''' </summary>
    Private SettingsBooleanArray(), SettingsIntegerArray(), SettingsNumericArray(), SettingsStringArray() As String
    Private taBasicBooleanSettings As New MainStorageDataSetTableAdapters.BasicBooleanSettingsTableAdapter
    Private taBasicIntegerSettings As New MainStorageDataSetTableAdapters.BasicIntegerSettingsTableAdapter
    Private taBasicNumericSettings As New MainStorageDataSetTableAdapters.BasicNumericSettingsTableAdapter
    Private taBasicStringSettings As New MainStorageDataSetTableAdapters.BasicStringSettingsTableAdapter

    ''' <summary>
    ''' These tables are public, so other code reads and edits the same rows that PullFromMySettings
    ''' updates and UpdateEntitySettings writes.
    ''' </summary>
    Public dtBasicBooleanSettings As New MainStorageDataSet.BasicBooleanSettingsDataTable
    Public dtBasicIntegerSettings As New MainStorageDataSet.BasicIntegerSettingsDataTable
    Public dtBasicNumericSettings As New MainStorageDataSet.BasicNumericSettingsDataTable
    Public dtBasicStringSettings As New MainStorageDataSet.BasicStringSettingsDataTable
    '---------------------------------------------------------------------------------------------
    Private ModuleStarted As Boolean = False

    ''' <summary>
    ''' The order matters: the name lists must exist before loading, and loading must finish before
    ''' the rows are copied into My.Settings.
    ''' </summary>
    Public Sub InitializeEntitySettings() ' control data flow !!
        SetSyncItems()
        LoadEntitySettings()
        PushToMySettings()
    End Sub
    Public Sub PersistEntitySettings() ' control data flow !!
        ' Without a successful initialization, the name arrays may still be Nothing or the tables
        ' only partly filled, so nothing is written back.
        If Not ModuleStarted Then Exit Sub
        PullFromMySettings()
        UpdateEntitySettings()
        Exit Sub
    End Sub

    '---------------------------------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub SetSyncItems()
        ' The flag is set before loading, and LoadEntitySettings resets it if any Fill throws.
        ModuleStarted = True
        SettingsBooleanArray = {"UseModuleActuals", "UseModulePeriodClose", "UseModuleScanner", _
                                "UseStructureAccounts", "UseStructureCostCentres", "UseStructureProjects", _
                                "UseStructureScenarios", "CurrencyUseCommonFX", "PeriodCloseYNTransferProfit"}

        SettingsIntegerArray = {"PeriodMQEnd", "PeriodMQMax", "PeriodMQPlan", _
                                "PeriodsMaxCount", "PeriodYearEnd", "PeriodYearPlan", "PeriodYearStart", _
                                 "CurrencyInternalMultiple", "CurrencyPresentationMultiple"}

        SettingsNumericArray = {"CurrencyExchangeRate"}
        SettingsStringArray = {"PeriodCloseActNetCashBS", "PeriodCloseActNetCashCF", "PeriodCloseActNetProfitBS", _
                               "PeriodCloseActNetProfitIS", "PeriodCloseActPriorProfitBS", "PeriodType", _
                               "EntityNameShort", "EntityNameFull", "CurrencyInternalSymbol", "CurrencyPresentationSymbol", _
                               "OptionsScannerWbkHeadersCustom", "OptionsScannerWbkTag"}
    End Sub

    Private Sub LoadEntitySettings()
        Try
            With taBasicBooleanSettings
                ' Each adapter takes its connection string from My.Settings at load time.
                ' ClearBeforeFill makes a repeated initialization replace the rows instead of
                ' appending duplicates.
                .Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
                .ClearBeforeFill = True
                .Fill(dtBasicBooleanSettings)
            End With

            With taBasicIntegerSettings
                .Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
                .ClearBeforeFill = True
                .Fill(dtBasicIntegerSettings)
            End With

            With taBasicNumericSettings
                .Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
                .ClearBeforeFill = True
                .Fill(dtBasicNumericSettings)
            End With

            With taBasicStringSettings
                .Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
                .ClearBeforeFill = True
                .Fill(dtBasicStringSettings)
            End With
        Catch ex As Exception
            ' A failure stops the remaining fills, but tables filled earlier keep their rows.
            ' PushToMySettings still runs afterwards with whatever was loaded, while persisting
            ' stays blocked.
            ModuleStarted = False
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try

        ' Rows.Find needs a primary key, so the key is set here even after a failed load. If the
        ' table holds two rows with the same VariableName, setting the key throws.
        dtBasicBooleanSettings.PrimaryKey = New DataColumn() {dtBasicBooleanSettings.VariableNameColumn}
        dtBasicIntegerSettings.PrimaryKey = New DataColumn() {dtBasicIntegerSettings.VariableNameColumn}
        dtBasicNumericSettings.PrimaryKey = New DataColumn() {dtBasicNumericSettings.VariableNameColumn}
        dtBasicStringSettings.PrimaryKey = New DataColumn() {dtBasicStringSettings.VariableNameColumn}
    End Sub

    ''' <summary>
    ''' Each Update sends the table's added and modified rows to the database. If one adapter
    ''' throws, the later tables are skipped, but updates already sent stay in the database.
    ''' </summary>
    Private Sub UpdateEntitySettings()
        Try
            With taBasicBooleanSettings
                .Update(dtBasicBooleanSettings)
            End With

            With taBasicIntegerSettings
                .Update(dtBasicIntegerSettings)
            End With

            With taBasicNumericSettings
                .Update(dtBasicNumericSettings)
            End With

            With taBasicStringSettings
                .Update(dtBasicStringSettings)
            End With
        Catch ex As Exception
            ' The error is only reported and not rethrown, so the in-memory rows keep their
            ' pending changes.
            MsgBox("Settings will not be updated")
        End Try
    End Sub

    '---------------------------------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub PushToMySettings()
        ' A name with no matching row is skipped, so that setting keeps its current My.Settings
        ' value.
        For Each strName As String In SettingsBooleanArray
            Dim BasicBooleanSetting As MainStorageDataSet.BasicBooleanSettingsRow = DirectCast(dtBasicBooleanSettings.Rows.Find(strName), MainStorageDataSet.BasicBooleanSettingsRow)
            If BasicBooleanSetting IsNot Nothing Then My.Settings.Item(strName) = BasicBooleanSetting.VariableValue
        Next

        For Each strName As String In SettingsIntegerArray
            Dim BasicIntegerSetting As MainStorageDataSet.BasicIntegerSettingsRow = DirectCast(dtBasicIntegerSettings.Rows.Find(strName), MainStorageDataSet.BasicIntegerSettingsRow)
            If BasicIntegerSetting IsNot Nothing Then
                ' The runtime type of the existing setting decides the conversion. For example, a
                ' Byte setting gets Convert.ToByte(12) = 12, while a stored 300 raises an
                ' OverflowException that nothing here catches.
                Dim TypeName As String = (My.Settings.Item(strName).GetType).Name
                If TypeName = "Byte" Then
                    My.Settings.Item(strName) = Convert.ToByte(BasicIntegerSetting.VariableValue)
                Else
                    My.Settings.Item(strName) = BasicIntegerSetting.VariableValue
                End If
            End If
        Next

        For Each strName As String In SettingsNumericArray
            Dim BasicNumericSetting As MainStorageDataSet.BasicNumericSettingsRow = DirectCast(dtBasicNumericSettings.Rows.Find(strName), MainStorageDataSet.BasicNumericSettingsRow)
            If BasicNumericSetting IsNot Nothing Then
                Dim TypeName As String = (My.Settings.Item(strName).GetType).Name
                ' A setting typed Double gets the row value converted to Double. Any other setting
                ' type receives the row value unconverted.
                If TypeName = "Double" Then
                    My.Settings.Item(strName) = Convert.ToDouble(BasicNumericSetting.VariableValue)
                Else
                    My.Settings.Item(strName) = BasicNumericSetting.VariableValue
                End If
            End If
        Next

        For Each strName As String In SettingsStringArray
            Dim BasicStringSetting As MainStorageDataSet.BasicStringSettingsRow = DirectCast(dtBasicStringSettings.Rows.Find(strName), MainStorageDataSet.BasicStringSettingsRow)
            If BasicStringSetting IsNot Nothing Then My.Settings.Item(strName) = BasicStringSetting.VariableValue
        Next
    End Sub

    Private Sub PullFromMySettings()
        For Each strName As String In SettingsBooleanArray
            Dim BasicBooleanSetting As MainStorageDataSet.BasicBooleanSettingsRow = DirectCast(dtBasicBooleanSettings.Rows.Find(strName), MainStorageDataSet.BasicBooleanSettingsRow)
            If BasicBooleanSetting Is Nothing Then
                ' Rows.Add fills the columns by position, with the name first and the value
                ' second. The new row is marked Added, so UpdateEntitySettings inserts it.
                dtBasicBooleanSettings.Rows.Add(strName, My.Settings.Item(strName))
            Else
                ' Changing an existing row marks it Modified, so the next Update issues an update
                ' for it rather than an insert.
                BasicBooleanSetting.VariableValue = CBool(My.Settings.Item(strName))
            End If
        Next

        For Each strName As String In SettingsIntegerArray
            Dim BasicIntegerSetting As MainStorageDataSet.BasicIntegerSettingsRow = DirectCast(dtBasicIntegerSettings.Rows.Find(strName), MainStorageDataSet.BasicIntegerSettingsRow)
            If BasicIntegerSetting Is Nothing Then
                dtBasicIntegerSettings.Rows.Add(strName, My.Settings.Item(strName))
            Else
                ' CInt widens a Byte setting back to the integer column type.
                BasicIntegerSetting.VariableValue = CInt(My.Settings.Item(strName))
            End If
        Next

        For Each strName As String In SettingsNumericArray
            Dim BasicNumericSetting As MainStorageDataSet.BasicNumericSettingsRow = DirectCast(dtBasicNumericSettings.Rows.Find(strName), MainStorageDataSet.BasicNumericSettingsRow)
            If BasicNumericSetting Is Nothing Then
                dtBasicNumericSettings.Rows.Add(strName, My.Settings.Item(strName))
            Else
                ' CDec turns a Double setting back into Decimal before it is stored in the numeric
                ' row.
                BasicNumericSetting.VariableValue = CDec(My.Settings.Item(strName))
            End If
        Next

        For Each strName As String In SettingsStringArray
            Dim BasicStringSetting As MainStorageDataSet.BasicStringSettingsRow = DirectCast(dtBasicStringSettings.Rows.Find(strName), MainStorageDataSet.BasicStringSettingsRow)
            If BasicStringSetting Is Nothing Then
                dtBasicStringSettings.Rows.Add(strName, My.Settings.Item(strName))
            Else
                ' CStr turns a Nothing setting into Nothing, so an unset string setting clears the
                ' row value.
                BasicStringSetting.VariableValue = CStr(My.Settings.Item(strName))
            End If
        Next
    End Sub

End Module
