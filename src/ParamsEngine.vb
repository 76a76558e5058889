''' <summary>
''' Holds the parameters of one report view as public fields and moves them to and from the
''' FinRepViews table in RepViewerCommon. LoadViewParams fills the fields from a stored row.
''' UpdateViewEntry and UpdateViewGeneralDataEntry write them back, and CreateNewEntry adds a blank
''' or duplicated row; each of these ends with SaveViews. The owning params panel (MyParent) and
''' RepViewerForm share UI state with this class: the saved label, the save button, the tabs, page
''' order and group list. Currency scale is stored as a ProjStatus code of 0, 1 or 2, which stands
''' for a multiplier of 1, 1000 or 1000000.
''' </summary>
Public Class ParamsEngine
    ''' <summary>
    ''' Prefix for the names of duplicated views; the combined name is cut to the column's maximum
    ''' length.
    ''' </summary>
    Dim CopyTag As String = "Copy of "

    ' ViewEntry properties
    Public Valid As Boolean ' All values set
    Public RepViewID As String
    Public RepViewDescr As String
    Public RepViewType As Integer
    ''' <summary>
    ''' FromYr and ToYr are what UpdateViewEntry writes back, while the Adjusted pair below only
    ''' seeds brand-new rows.
    ''' </summary>
    Public FromYr As Integer
    Public ToYr As Integer
    Public AdjustedFromYr As Integer           ' desired FromYr (can be year after first CF) already adjusted by yearsrow(first CF)
    Public AdjustedToYr As Integer
    Public UserGroupID As String
    ''' <summary>
    ''' Becomes the user group of rows created by CreateNewEntry without duplication.
    ''' </summary>
    Public DefUserGroupID As String
    Public LinesShowHiddenYN As Boolean
    Public RepTemplateID As String

    Public ColSetup As Byte
    Public ColCumYN As Boolean
    Public LibraryYN1 As Boolean
    Public SavedPlanID1 As String
    Public LibraryYN2 As Boolean
    Public SavedPlanID2 As String

    Public ScenStatus As Integer
    Public ScenID As String
    Public CCStatus As Integer
    Public CCID As String

    ''' <summary>
    ''' Currency is stored in the ProjID column, and Multiplier is derived from ProjStatus.
    ''' </summary>
    Public Currency As String
    Public Multiplier As Integer

    ' Reporting
    Public ViewOpen As Boolean
    Private b_ViewSaved As Boolean
    Public Property ViewSaved() As Boolean
        Get
            Return b_ViewSaved
        End Get
        Set(value As Boolean)
            ' The field changes only on a real change, but the label and save button below are
            ' refreshed on every assignment, so re-setting the same value still resyncs the UI.
            ' The save button is enabled only while the view is unsaved.
            If value <> b_ViewSaved Then
                b_ViewSaved = value
            End If
            MyParent.tslblSaved.Visible = value
            If RepViewerForm IsNot Nothing Then RepViewerForm.RepViewerTopPanel.tsbtnSave.Enabled = Not value
        End Set
    End Property

    Public IntegrityYN As Boolean
    Public ErrorTxt As String

    ' Working Tables
    Public dtLibPlansCopy1 As New LibraryDataSet.LibraryPlansDataTable
    Public dtLibPlansCopy2 As New LibraryDataSet.LibraryPlansDataTable
    Public dtCC As New MainStorageDataSet.CostCentresDataTable
    Public dtScen As New MainStorageDataSet.ScenariosDataTable
    Public dtRepTemp As New MainStorageDataSet.RepTemplatesDataTable

    ' Other
    Friend MyParent As UniViewParamsPanelControl

    ' Ctor
    '-----
    Public Sub New(ByVal MyParent As UniViewParamsPanelControl)
        Me.MyParent = MyParent
    End Sub

    ' Load ViewParams
    '----------------
    Public Sub LoadViewParams(ByVal ViewID As String)

        ' An empty ID or an unknown view leaves every field as it was from the previous load.
        If ViewID = "" Then Exit Sub
        Dim FinRepViewRow As MainStorageDataSet.FinRepViewsRow = RepViewerCommon.GetFinRepViewRow(ViewID)
        If FinRepViewRow Is Nothing Then Exit Sub

        ' Standard
        With FinRepViewRow
            ' Valid is cleared here and is not set True anywhere in this class.
            Valid = False
            RepViewID = .RepViewID
            RepViewDescr = .RepViewName
            UserGroupID = .RepViewUserGroupID
            RepViewType = .RepViewType
            RepTemplateID = .RepTempID
            LibraryYN1 = .LibraryYN1
            LibraryYN1 = .LibraryYN1
            SavedPlanID1 = .SavedPlanID1
            LibraryYN2 = .LibraryYN2
            SavedPlanID2 = .SavedPlanID2

            FromYr = .ViewFromFinYr
            ToYr = .ViewToFinYr

            CCStatus = .CCStatus
            CCID = .CCID
            ScenStatus = .ScenStatus
            ScenID = .ScenID

            ColSetup = .ColSetup
            ColCumYN = .ColCumYN
            LinesShowHiddenYN = .LinesShowHiddenYN
            Currency = .ProjID
            ' ProjStatus 0, 1 or 2 picks 1, 1000 or 1000000; for any other code Choose returns
            ' Nothing, which becomes 0 in the Integer.
            Multiplier = Choose(.ProjStatus + 1, 1, 1000, 1000000)  ' Choose only returns choices if <n>+1 is in sequence
            ViewOpen = .RepViewOpen
            ' Goes through the property setter, so the saved label and save button follow the
            ' loaded row.
            ViewSaved = .RepViewSaved
            IntegrityYN = .IntegrityYN
            ErrorTxt = .ErrorTxt
        End With

    End Sub

    ' GetTabDockID
    '-------------
    Private Function GetTabDockID(ByVal ViewTab As ToolStripItem) As Integer
        ' ****************
        ' Get Tab's DockID
        ' ****************

        ' validate
        If IsNumeric(ViewTab.Name) AndAlso IsNumeric(ViewTab.Tag) AndAlso CInt(ViewTab.Tag) > 0 Then
            ' A tab counts as a view tab only when its Name is numeric and its Tag is a positive
            ' number; the Name is then the dock ID, and -1 is returned otherwise.
            Return Val(ViewTab.Name)
        Else
            ' bull
            Return -1
        End If
    End Function

    ' GetActiveTabDockID
    '-------------------
    Private Function GetActiveTabDockID() As Integer
        ' ******************
        ' Get Doc TabID From
        ' ******************

        Dim Tabs As BizControls.TabToolStrip = RepViewerForm.Tabs

        ' validate
        If Not (Tabs.ActiveTab Is Nothing) AndAlso IsNumeric(Tabs.ActiveTab.Name) AndAlso _
           IsNumeric(Tabs.ActiveTab.Tag) AndAlso CInt(Tabs.ActiveTab.Tag) > 0 Then
            ' Same rule as GetTabDockID, applied to the active tab; no active tab also gives -1.
            Return Val(Tabs.ActiveTab.Name)
        Else
            ' bull
            Return -1
        End If

    End Function

    ' AssignDefaultID()
    '------------------
    Private Function AssignDefaultID() As String
        ' ********************************************************
        ' Finds the first non-used repview name in the serialnames
        ' ********************************************************

        ' Start with base
        Dim RepViewId As String = My.Resources.RepViewerDefRepId
        ' Tries base(1), base(2) and so on and returns the first ID with no matching row; for
        ' example, if base(1) and base(2) exist, the result is base(3).
        Dim RepViewIdBase As String = RepViewId
        Dim IdMaxLen As Integer = RepViewerCommon.dtFinRepViews.RepViewIDColumn.MaxLength
        For x As Integer = 1 To Integer.MaxValue
            RepViewId = RepViewIdBase & "(" & x & ")"
            ' exit if > MaxLen
            If Len(RepViewId) > IdMaxLen Then Return ""
            If RepViewerCommon.GetFinRepViewRow(RepViewId) Is Nothing Then
                Return RepViewId
            End If
        Next
        Return ""

    End Function

    ' CreateNewEntry
    '----------------------------------------------------------
    Public Function CreateNewEntry(ByVal Duplicate As Boolean, ByRef NewViewID As String) As Boolean
        ' ******************************
        ' Adds entry to FinRepViews table
        ' ******************************

        ' limit number of views
        Dim Tabs As BizControls.TabToolStrip = RepViewerForm.Tabs
        ' Refuses to create a view once the tab count reaches the configured maximum, before any
        ' state changes.
        If Tabs.Count >= My.Settings.RepViewerMaxTabs Then
            Dim sMsg As String = String.Format(My.Resources.RepViewerMsgMaxTabs, My.Settings.RepViewerMaxTabs)
            MsgBox(sMsg, MsgBoxStyle.Information, My.Application.Info.Title)
            Return False
        End If

        ' INI DEFAULT UI
        MyParent.ResetParamControls()

        ' Init
        Dim ViewID As String

        ' Get new ID
        ' ----------
        ViewID = AssignDefaultID()
        ' The out parameter is set even when it is "", so the caller receives an empty ID on
        ' failure.
        NewViewID = ViewID
        If ViewID = "" Then Return False

        ' The row is only built here; the early returns below discard it without touching the
        ' table.
        Dim NewViewRow As MainStorageDataSet.FinRepViewsRow = RepViewerCommon.dtFinRepViews.NewFinRepViewsRow
        If Duplicate Then

            ' Duplicate
            ' ---------
            If Tabs.ActiveTab Is Nothing Then Return False
            ' The source row is found through the active tab's dock ID, which indexes the form's
            ' RVD collection.
            Dim OldRow As MainStorageDataSet.FinRepViewsRow = RepViewerCommon.GetFinRepViewRow(RepViewerForm.RVD(GetActiveTabDockID).RepViewID)
            If OldRow Is Nothing Then Return False

            With NewViewRow

                ' copy row
                .ItemArray = OldRow.ItemArray
                ' ItemArray copies the auto ID too, so it is reset along with the ID, name and
                ' saved flag. For example, a view named Sales becomes Copy of Sales.
                .RepViewAutoID = -1
                .RepViewID = ViewID
                .RepViewName = Left(CopyTag & OldRow.RepViewName, RepViewerCommon.dtFinRepViews.RepViewNameColumn.MaxLength)
                .RepViewSaved = False

            End With

        Else

            ' New
            ' ---
            With NewViewRow

                ' Standard
                .RepViewID = ViewID
                .RepViewName = ""
                .RepViewSysGroupID = ""
                .RepViewUserGroupID = DefUserGroupID
                .RepViewType = -1
                .RepTempID = ""
                .LibraryYN1 = False
                .SavedPlanID1 = ""
                .LibraryYN2 = False
                .SavedPlanID2 = ""
                .ViewFromFinYr = AdjustedFromYr
                .ViewToFinYr = AdjustedToYr
                .ScenStatus = 0
                .ScenID = ""
                .CCStatus = 0
                .CCID = ""
                ' Maps the settings multiple of 1, 1000 or 1000000 to code 0, 1 or 2, the reverse
                ' of the Choose in LoadViewParams.
                .ProjStatus = Interaction.Switch(My.Settings.p_CurrencyPresentationMultiple = 1, 0, My.Settings.p_CurrencyPresentationMultiple = 1000, 1, My.Settings.p_CurrencyPresentationMultiple = 1000000, 2)
                .ProjID = My.Settings.p_CurrencyPresentationSymbol

                ' Reporting
                .ColCumYN = False
                .ColSetup = ColSetupOptions.BothFunc
                .LinesShowHiddenYN = False
                .Order = 99999999       ' Note: Field should be updated on save (e.g. order = 1)
                .RepViewOpen = True
                .RepViewSaved = False
                .IntegrityYN = False
                .ErrorTxt = "New"

            End With
        End If

        ' update list and save
        RepViewerCommon.dtFinRepViews.Rows.Add(NewViewRow)
        ' The row is saved right after it is added, then again after UpdatePageOrder has
        ' renumbered the pages.
        RepViewerCommon.SaveViews(True)

        ' Reset order
        RepViewerForm.UpdatePageOrder()
        RepViewerCommon.SaveViews(False)
        NewViewRow = Nothing
        Return True

    End Function

    ' UpdateViewEntry
    '----------------
    Public Function UpdateViewEntry() As Boolean
        ' ******************************
        ' Updates entry to FinRepViews table
        ' ******************************

        ' validate whole screen
        If MyParent.ValidateChildren = False Then Return False

        ' Works on the row named by RepViewID, so the fields must first have been loaded or set
        ' for an existing view.
        Dim ViewRow As MainStorageDataSet.FinRepViewsRow = RepViewerCommon.GetFinRepViewRow(RepViewID)
        If ViewRow Is Nothing Then Return False

        ' Update Data
        With ViewRow

            ' Standard
            .RepViewName = Left(Trim(RepViewDescr), RepViewerCommon.dtFinRepViews.RepViewNameColumn.MaxLength)
            .RepViewSysGroupID = ""
            .RepViewUserGroupID = Me.UserGroupID
            .RepViewType = RepViewType
            .RepTempID = RepTemplateID
            .LibraryYN1 = LibraryYN1
            .SavedPlanID1 = SavedPlanID1
            .LibraryYN2 = LibraryYN2
            .SavedPlanID2 = SavedPlanID2
            .ViewFromFinYr = FromYr
            .ViewToFinYr = ToYr
            .ScenStatus = ScenStatus
            .ScenID = ScenID
            .CCStatus = CCStatus
            .CCID = CCID

            ' Reporting
            .ProjStatus = Interaction.Switch(Multiplier = 1, 0, Multiplier = 1000, 1, Multiplier = 1000000, 2)
            .ProjID = Currency
            .ColCumYN = ColCumYN
            .ColSetup = ColSetup
            .LinesShowHiddenYN = LinesShowHiddenYN
            .RepViewSaved = ViewSaved

            ' update integrity field
            .IntegrityYN = True
            .ErrorTxt = ErrorTxt

        End With

        ' Reset order (not from the views docked, from everything in this panel)
        RepViewerForm.UpdatePageOrder()

        ' update file
        If Not RepViewerCommon.SaveViews(False) Then Return False

        ViewRow = Nothing

        ' Update Panel Captions of corresponding contents panel
        If True Then
            ' Reloads the parent's groups only after a successful save, so captions show the
            ' stored values.
            MyParent.LoadRepGroups()
        End If
        Return True

    End Function

    ' UpdateViewGeneralDataEntry
    '---------------------------
    Public Function UpdateViewGeneralDataEntry() As Boolean
        ' ******************************
        ' Updates entry to FinRepViews table
        ' ******************************

        ' Get Row
        Dim ViewRow As MainStorageDataSet.FinRepViewsRow = RepViewerCommon.GetFinRepViewRow(RepViewID)
        ' Unlike UpdateViewEntry, this skips ValidateChildren and the page reorder and writes only
        ' the name, group and saved flag.
        If ViewRow Is Nothing Then Return False

        ' Update Data
        With ViewRow
            .RepViewName = RepViewDescr
            .RepViewSysGroupID = ""
            .RepViewUserGroupID = UserGroupID
            .RepViewSaved = ViewSaved
        End With

        ' update file
        If Not RepViewerCommon.SaveViews(False) Then Return False

        ViewRow = Nothing

        ' Update Panel Captions of corresponding contents panel
        If True Then
            MyParent.LoadRepGroups()
        End If
        Return True

    End Function


End Class
