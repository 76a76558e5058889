''' <summary>
''' Keeps one shared in-memory table of report views from the main storage database and provides
''' load, lookup, validation and save helpers over it. LoadViews fills the table through the table
''' adapter, and GetFinRepViewRow searches it, so lookups find nothing until a load has run.
''' ValidateViewRow checks a view's links against master data tables, marks the row and writes it
''' back through SaveViews. SaveViews pushes pending changes, can reload, and refreshes the quick
''' search panel when it is open.
''' </summary>
Module RepViewerCommon

    Private dsFinRepViews As New MainStorageDataSet
    Private taFinRepViews As New MainStorageDataSetTableAdapters.FinRepViewsTableAdapter
    Public dtFinRepViews As New MainStorageDataSet.FinRepViewsDataTable

    Public Function LoadViews() As Boolean
        Try
            ' The connection string is read from settings on every load, so a changed setting
            ' takes effect at the next load.
            taFinRepViews.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            ' Clearing first makes a reload replace the rows instead of appending duplicates of
            ' them.
            taFinRepViews.ClearBeforeFill = True
            taFinRepViews.Fill(dtFinRepViews)
            Return True
        Catch
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function


    Public Function SaveViews(ByVal Reload As Boolean) As Boolean
        Try
            ' Update sends added, changed and deleted rows; if it throws, the function returns
            ' False without reloading or refreshing the panel.
            taFinRepViews.Update(dtFinRepViews)
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            Return False
        End Try
        If Reload Then
            LoadViews()
        End If
        ' The panel is refreshed only when FormIsLoaded gives a positive value for its name.
        If FormIsLoaded(QuickSearchPanelControl.Name) > 0 Then
            QuickSearchPanelControl.RefreshData()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds two spaces per level, so level 3 gives six spaces; levels below 1 give an empty
    ''' string.
    ''' </summary>
    Public Function IndentStr(ByVal IndLevel As Byte) As String
        Dim s As String = ""
        If IndLevel < 1 Then Return s
        For i As Byte = 1 To IndLevel
            s = s & "  "
        Next
        Return s
    End Function

    ''' <summary>
    ''' Linear scan returning the first matching row or Nothing; deleted rows are skipped because
    ''' reading their field values throws.
    ''' </summary>
    Public Function GetFinRepViewRow(ByVal RepViewID As String) As MainStorageDataSet.FinRepViewsRow
        Dim vRow As MainStorageDataSet.FinRepViewsRow = Nothing
        Dim r As MainStorageDataSet.FinRepViewsRow
        For Each r In dtFinRepViews.Rows
            If Not (r.RowState = DataRowState.Deleted) Then
                If r.RepViewID = RepViewID Then
                    vRow = r
                    Exit For
                End If
            End If
        Next
        Return vRow
    End Function

    Public Function ValidateViewRow(ByVal RepViewID As String, _
                                    ByRef ViewRowExists As Boolean, ByRef IsRepTempIDValid As Boolean, _
                                    ByRef IsSavedPlan1Valid As Boolean, ByRef IsSavedPlan2Valid As Boolean, _
                                    ByRef IsCCValid As Boolean, ByRef IsScenValid As Boolean) As Boolean


        ' Every flag starts True so that only a failed check clears it; a missing row sets
        ' ViewRowExists False and returns False with the other flags left True.
        ValidateViewRow = True

        ViewRowExists = True
        IsRepTempIDValid = True
        IsSavedPlan1Valid = True
        IsSavedPlan2Valid = True
        IsCCValid = True
        IsScenValid = True

        Dim ViewRow As MainStorageDataSet.FinRepViewsRow = GetFinRepViewRow(RepViewID)
        If ViewRow Is Nothing Then
            ViewRowExists = False
            Return False
        End If

        With ViewRow
            ' Type 4 skips the template check, the second saved plan is checked only for types 1
            ' to 3, and cost centre and scenario checks depend on the settings.
            If Not (.RepViewType = 4) Then
                ' Rows.Contains looks up by the master table's primary key.
                If Not (ServiceMasterData.dtRepTemplates.Rows.Contains(.RepTempID)) Then
                    IsRepTempIDValid = False
                End If
            End If
            If .LibraryYN1 Then
                If Not (ServiceMasterData.dtLibraryPlans.Rows.Contains(.SavedPlanID1)) Then
                    IsSavedPlan1Valid = False
                End If
            End If
            If (.LibraryYN2) And (.RepViewType = 1 Or .RepViewType = 2 Or .RepViewType = 3) Then
                If Not (ServiceMasterData.dtLibraryPlans.Rows.Contains(.SavedPlanID2)) Then
                    IsSavedPlan2Valid = False
                End If
            End If
            If My.Settings.p_UseStructureCostCentres And .CCStatus = 1 Then
                If Not (ServiceMasterData.dtCentres.Rows.Contains(.CCID)) Then
                    IsCCValid = False
                End If
            End If
            If My.Settings.p_UseStructureScenarios Then
                If Not (ServiceMasterData.dtScenarios.Rows.Contains(.ScenID)) Then
                    IsScenValid = False
                End If
            End If

            ' One failed check is enough to mark the row with "!".
            If Not IsRepTempIDValid Or Not IsSavedPlan1Valid Or Not IsSavedPlan2Valid Or Not IsCCValid Or Not IsScenValid Then
                .ErrorTxt = "!"
                .IntegrityYN = False
            Else
                .ErrorTxt = "OK"
                .IntegrityYN = True
            End If

            ' Returns the stored IntegrityYN, which this run's checks set or clear, so a view
            ' already flagged becomes valid again once its links resolve.
            ValidateViewRow = .IntegrityYN

            ' The marks are written to the database on every call without a reload, and the save
            ' result is not checked.
            SaveViews(False)
        End With
    End Function

    ''' <summary>
    ''' Line kinds of engine X. Engine X builds its lines only for these codes, and it runs for the
    ''' view types 0 (Simple) and, inside engine Z, 1 (Compare) and 3 (Dashboard), so each of
    ''' those must be one of them.
    ''' </summary>
    Public Enum ViewTypes
        Other = 0
        Bal = ReportType.BalanceSheet
        PL = ReportType.DetailedCashFlow
    End Enum

End Module
