''' <summary>
''' Keeps the application's My.Settings in step with four database tables of settings, one each for
''' boolean, integer, numeric and string values. LoadProjectSettings and PersistProjectSettings do
''' nothing unless the main storage connection string is non-empty, and otherwise each creates a
''' fresh SettingsEngine for a single call. The engine points its table adapters at that connection
''' and keys each DataTable on the variable name. Load fills the tables and copies rows into
''' writable settings whose names start with "p_", using each setting's default when no row exists.
''' Persist refills the tables, writes current setting values over them, then sends the changes back
''' through the adapters.
''' </summary>
Module SettingsManager

    ''' <summary>
    ''' Both copy routines filter on this prefix, so only settings named with it are read from or
    ''' written to the database and all others stay local.
    ''' </summary>
    Private Const ManagedSettingNamePrefix As String = "p_"


    ''' <summary>
    ''' Loads database values into My.Settings, then fills blank header strings. Nothing happens at
    ''' all when no connection string is configured.
    ''' </summary>
    Public Sub LoadProjectSettings()

        If My.Settings.AppDbMainStorageConnString <> "" Then

            Dim mSE As New SettingsEngine

            mSE.Load()

            mSE = Nothing

            ' This runs after Load, so blanks coming from the database or from defaults are
            ' replaced. It also runs when Load stopped early because reading the tables failed.
            InitializeNullSettings()


        End If

    End Sub

    ''' <summary>
    ''' Writes the current My.Settings values to the database. Like loading, it is skipped entirely
    ''' when no connection string is configured.
    ''' </summary>
    Public Sub PersistProjectSettings()

        If My.Settings.AppDbMainStorageConnString <> "" Then

            Dim mSE As New SettingsEngine

            mSE.Persist()

            mSE = Nothing

        End If


    End Sub

    ''' <summary>
    ''' Replaces each empty header string with its resource default and leaves non-empty values as
    ''' they are. Only the first setting carries the "p_" prefix, so the engine never loads or
    ''' stores the ImportExport ones and they get their defaults only here. Nothing here saves
    ''' My.Settings.
    ''' </summary>
    Private Sub InitializeNullSettings()

        With My.Settings

            If .p_OptionsScannerWbkHeadersCustom = "" Then
                .p_OptionsScannerWbkHeadersCustom = My.Resources.Resources.OptionsScannerWbkHeaders
            End If

            If .ImportExportAccountsCustomHeaders = "" Then
                .ImportExportAccountsCustomHeaders = My.Resources.Resources.ImportExportAccountsDefHeaders
            End If

            If .ImportExportCentresCustomHeaders = "" Then
                .ImportExportCentresCustomHeaders = My.Resources.Resources.ImportExportCentresDefHeaders
            End If

            If .ImportExportScenariosCustomHeaders = "" Then
                .ImportExportScenariosCustomHeaders = My.Resources.Resources.ImportExportScenariosDefHeaders
            End If

            If .ImportExportActualsCustomHeaders = "" Then
                .ImportExportActualsCustomHeaders = My.Resources.Resources.ImportExportActualsDefHeaders
            End If

            If .ImportExportActualsPeriodsAsColsCustomHeaders = "" Then
                .ImportExportActualsPeriodsAsColsCustomHeaders = My.Resources.Resources.ImportExportActualsPeriodsAsColsDefHeaders
            End If

            If .ImportExportActualsCentresAsColsCustomHeaders = "" Then
                .ImportExportActualsCentresAsColsCustomHeaders = My.Resources.Resources.ImportExportActualsCentresAsColsDefHeaders
            End If

            If .ImportExportRepTemplatesCustomHeaders = "" Then
                .ImportExportRepTemplatesCustomHeaders = My.Resources.Resources.ImportExportRepTemplatesDefHeaders
            End If

        End With

    End Sub

    ''' <summary>
    ''' Moves settings between the database and My.Settings, staging values in four typed
    ''' DataTables. Each instance is built for a single Load or Persist call.
    ''' </summary>
    Public Class SettingsEngine

        ''' <summary>
        ''' One adapter per value kind. Each reads and writes the matching DataTable below.
        ''' </summary>
        Dim taBasicBooleanSettings As New MainStorageDataSetTableAdapters.BasicBooleanSettingsTableAdapter
        Dim taBasicIntegerSettings As New MainStorageDataSetTableAdapters.BasicIntegerSettingsTableAdapter
        Dim taBasicNumericSettings As New MainStorageDataSetTableAdapters.BasicNumericSettingsTableAdapter
        Dim taBasicStringSettings As New MainStorageDataSetTableAdapters.BasicStringSettingsTableAdapter

        ''' <summary>
        ''' Staging tables that hold every database row of their kind, filled fresh by DbToDt before
        ''' any copying.
        ''' </summary>
        Public dtBasicBooleanSettings As New MainStorageDataSet.BasicBooleanSettingsDataTable
        Public dtBasicIntegerSettings As New MainStorageDataSet.BasicIntegerSettingsDataTable
        Public dtBasicNumericSettings As New MainStorageDataSet.BasicNumericSettingsDataTable
        Public dtBasicStringSettings As New MainStorageDataSet.BasicStringSettingsDataTable

        Public Sub New()

            Try

                ' If setting a connection string throws, a message is shown but construction goes
                ' on. The later Fill then fails, and DbToDt reports that failure.
                taBasicBooleanSettings.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
                taBasicIntegerSettings.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
                taBasicNumericSettings.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
                taBasicStringSettings.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString

            Catch ex As Exception

                MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)

            End Try

            ' Keying every table on the variable name lets the copy routines look rows up with
            ' Rows.Find(name). Without a primary key, Find throws.
            dtBasicBooleanSettings.PrimaryKey = New DataColumn() {dtBasicBooleanSettings.VariableNameColumn}
            dtBasicIntegerSettings.PrimaryKey = New DataColumn() {dtBasicIntegerSettings.VariableNameColumn}
            dtBasicNumericSettings.PrimaryKey = New DataColumn() {dtBasicNumericSettings.VariableNameColumn}
            dtBasicStringSettings.PrimaryKey = New DataColumn() {dtBasicStringSettings.VariableNameColumn}

        End Sub

        ''' <summary>
        ''' Copies to My.Settings only if all four tables were read, so a failed read leaves the
        ''' current settings untouched.
        ''' </summary>
        Public Sub Load()

            If Not DbToDt() Then Exit Sub
            DtToMySettings()

        End Sub

        ''' <summary>
        ''' The tables are refilled first so that settings already stored match existing rows and
        ''' become updates. Only names not yet in the database are added as new rows.
        ''' </summary>
        Public Sub Persist()

            If Not DbToDt() Then Exit Sub
            MySettingsToDt()
            DtToDb()

        End Sub

        ''' <summary>
        ''' Returns False after showing a message if any Fill throws. Tables filled before the
        ''' failure keep their rows, but callers stop anyway.
        ''' </summary>
        Private Function DbToDt() As Boolean

            Try

                With taBasicBooleanSettings
                    ' With ClearBeforeFill on, a repeat fill replaces the table's rows instead of
                    ' adding to them.
                    .ClearBeforeFill = True
                    .Fill(dtBasicBooleanSettings)
                End With


                With taBasicIntegerSettings
                    .ClearBeforeFill = True
                    .Fill(dtBasicIntegerSettings)
                End With

                With taBasicNumericSettings
                    .ClearBeforeFill = True
                    .Fill(dtBasicNumericSettings)
                End With

                With taBasicStringSettings
                    .ClearBeforeFill = True
                    .Fill(dtBasicStringSettings)
                End With

                Return True


            Catch ex As Exception

                MsgBox("Error: Loading of settings from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
                Return False

            End Try

        End Function

        ''' <summary>
        ''' Update inserts added rows and writes modified ones, and unchanged rows send nothing. If
        ''' one table fails, the tables after it are skipped, while those before it are already
        ''' written.
        ''' </summary>
        Private Sub DtToDb()


            Try

                taBasicBooleanSettings.Update(dtBasicBooleanSettings)
                taBasicIntegerSettings.Update(dtBasicIntegerSettings)
                taBasicNumericSettings.Update(dtBasicNumericSettings)
                taBasicStringSettings.Update(dtBasicStringSettings)


            Catch ex As Exception

                MsgBox("Error: Failed to persist settings")

            End Try


        End Sub

        ''' <summary>
        ''' For each writable "p_" setting, looks up its row by name in the table for its type. It
        ''' uses the row's value when found and the setting's default otherwise.
        ''' </summary>
        Private Sub DtToMySettings()

            For Each sP As System.Configuration.SettingsPropertyValue In My.Settings.PropertyValues

                If sP.Property.IsReadOnly = False Then

                    ' Compares the first Len(prefix) characters, for example "p_" from
                    ' "p_OptionsScannerWbkHeadersCustom", which matches, against "Im" from
                    ' "ImportExportAccountsCustomHeaders", which does not.
                    If Left(sP.Name, Len(ManagedSettingNamePrefix)) = ManagedSettingNamePrefix Then

                        With sP.Property.PropertyType

                            Dim rowSettingBoolean As MainStorageDataSet.BasicBooleanSettingsRow
                            Dim rowSettingInteger As MainStorageDataSet.BasicIntegerSettingsRow
                            Dim rowSettingNumeric As MainStorageDataSet.BasicNumericSettingsRow
                            Dim rowSettingString As MainStorageDataSet.BasicStringSettingsRow

                            ' Chooses by the type's short name. Byte and Int32 share the integer
                            ' table, and Decimal and Double share the numeric table.
                            Select Case .Name

                                Case "Boolean"
                                    rowSettingBoolean = dtBasicBooleanSettings.Rows.Find(sP.Name)
                                    If rowSettingBoolean IsNot Nothing Then
                                        sP.PropertyValue = rowSettingBoolean.VariableValue
                                    Else
                                        sP.PropertyValue = sP.Property.DefaultValue
                                    End If

                                Case "Byte"
                                    rowSettingInteger = dtBasicIntegerSettings.Rows.Find(sP.Name)
                                    If rowSettingInteger IsNot Nothing Then
                                        ' Narrows the stored integer to a Byte. A stored value
                                        ' outside 0 to 255 makes CByte throw, and nothing here
                                        ' catches it.
                                        sP.PropertyValue = CByte(rowSettingInteger.VariableValue)
                                    Else
                                        sP.PropertyValue = sP.Property.DefaultValue
                                    End If

                                Case "Int32"
                                    rowSettingInteger = dtBasicIntegerSettings.Rows.Find(sP.Name)
                                    If rowSettingInteger IsNot Nothing Then
                                        sP.PropertyValue = rowSettingInteger.VariableValue
                                    Else
                                        sP.PropertyValue = sP.Property.DefaultValue
                                    End If

                                Case "Decimal"
                                    rowSettingNumeric = dtBasicNumericSettings.Rows.Find(sP.Name)
                                    If rowSettingNumeric IsNot Nothing Then
                                        sP.PropertyValue = rowSettingNumeric.VariableValue
                                    Else
                                        sP.PropertyValue = sP.Property.DefaultValue
                                    End If

                                Case "Double"
                                    rowSettingNumeric = dtBasicNumericSettings.Rows.Find(sP.Name)
                                    If rowSettingNumeric IsNot Nothing Then
                                        ' Converts the stored numeric value to Double so that the
                                        ' setting receives its declared type.
                                        sP.PropertyValue = CDbl(rowSettingNumeric.VariableValue)
                                    Else
                                        sP.PropertyValue = sP.Property.DefaultValue
                                    End If

                                Case "String"
                                    rowSettingString = dtBasicStringSettings.Rows.Find(sP.Name)
                                    If rowSettingString IsNot Nothing Then
                                        sP.PropertyValue = rowSettingString.VariableValue
                                    Else
                                        sP.PropertyValue = sP.Property.DefaultValue
                                    End If

                                Case Else
                                    ' Any other property type shows this message once per setting
                                    ' and leaves that setting's value unchanged.
                                    MsgBox("Settings Manager: Internal casting error.")

                            End Select

                        End With

                    End If

                End If

            Next

        End Sub

        ''' <summary>
        ''' Mirror of DtToMySettings. Every writable "p_" setting either updates its existing row or
        ''' adds a new one, so after this pass each such setting has a row in the table for its
        ''' type.
        ''' </summary>
        Private Sub MySettingsToDt()

            For Each sP As System.Configuration.SettingsPropertyValue In My.Settings.PropertyValues

                If sP.Property.IsReadOnly = False Then

                    If Left(sP.Name, Len(ManagedSettingNamePrefix)) = ManagedSettingNamePrefix Then

                        With sP.Property.PropertyType

                            Dim rowSettingBoolean As MainStorageDataSet.BasicBooleanSettingsRow
                            Dim rowSettingInteger As MainStorageDataSet.BasicIntegerSettingsRow
                            Dim rowSettingNumeric As MainStorageDataSet.BasicNumericSettingsRow
                            Dim rowSettingString As MainStorageDataSet.BasicStringSettingsRow

                            Select Case .Name

                                Case "Boolean"
                                    rowSettingBoolean = dtBasicBooleanSettings.Rows.Find(sP.Name)
                                    If rowSettingBoolean Is Nothing Then
                                        ' The array fills columns by position, name first and
                                        ' value second, and the row is marked as added, so DtToDb
                                        ' inserts it.
                                        dtBasicBooleanSettings.Rows.Add(New Object() {sP.Name, sP.PropertyValue})
                                    Else
                                        rowSettingBoolean.VariableValue = sP.PropertyValue
                                    End If

                                ' A Byte is stored in the integer table alongside Int32 values. On
                                ' loading, it is narrowed back with CByte.
                                Case "Byte", "Int32"
                                    rowSettingInteger = dtBasicIntegerSettings.Rows.Find(sP.Name)
                                    If rowSettingInteger Is Nothing Then
                                        dtBasicIntegerSettings.Rows.Add(New Object() {sP.Name, sP.PropertyValue})
                                    Else
                                        rowSettingInteger.VariableValue = sP.PropertyValue
                                    End If

                                ' A Double shares the numeric table with Decimal values and is
                                ' converted back with CDbl when loaded.
                                Case "Decimal", "Double"
                                    rowSettingNumeric = dtBasicNumericSettings.Rows.Find(sP.Name)
                                    If rowSettingNumeric Is Nothing Then
                                        dtBasicNumericSettings.Rows.Add(New Object() {sP.Name, sP.PropertyValue})
                                    Else
                                        rowSettingNumeric.VariableValue = sP.PropertyValue
                                    End If

                                Case "String"
                                    rowSettingString = dtBasicStringSettings.Rows.Find(sP.Name)
                                    If rowSettingString Is Nothing Then
                                        dtBasicStringSettings.Rows.Add(New Object() {sP.Name, sP.PropertyValue})
                                    Else
                                        rowSettingString.VariableValue = sP.PropertyValue
                                    End If

                                Case Else
                                    ' Settings of any other type get no row, so they are never
                                    ' written to the database.
                                    MsgBox("Settings Manager: Internal casting error.")

                            End Select

                        End With

                    End If

                End If

            Next

        End Sub

    End Class

End Module
