''' <summary>
''' Reports module: views made, computed and handled through RepViewerForm, its RepViewDocker tabs
''' and their UniViewControl.
''' </summary>
Public Class ReportsTests

    Private Shared ReadOnly Property Viewer As RepViewerForm
        Get
            Return Global.SolnoLix.My.MyProject.Forms.RepViewerForm
        End Get
    End Property

    ''' <summary>
    ''' The engine project (2014-2015, plan from 2015M01) with the actuals of 2014 computed, and a
    ''' template "PL": Result (sum) = Revenue (FSI4000) - Costs (FSI5000), with the account line
    ''' 5000 under Costs.
    ''' </summary>
    Private Shared Sub NewReportProject(ByVal Name As String)
        EngineTests.NewEngineProject(Name)
        My.Settings.p_UseStructureScenarios = False
        EngineTests.AddActuals(2014.01D, "4000", True, 100D, 2014.02D, "4000", True, 150D,
                               2014.02D, "5000", False, 60D, 2014.03D, "5000", False, 15D)
        ExecRqTrRecalcAll = True
        EngineTests.RunEngine()

        Dim T As MainStorageDataSet.RepTemplatesRow = ServiceMasterData.dtRepTemplates.NewRepTemplatesRow
        T.RepTemplateID = "PL" : T.Description = "Profit and loss" : T.RepStyle = "B" : T.StatusCode = 0
        ServiceMasterData.dtRepTemplates.Rows.Add(T)
        ServiceMasterData.UpdateRepTemplates()
        ' FSI or account, name, level, parent (line number), type, subtract, function (0 FSI, 1 account, 2 sum)
        Dim Def As Object()() = {New Object() {"", "Result", 0, 0, "I", False, 2},
                                 New Object() {"FSI4000", "Revenue", 1, 1, "I", False, 0},
                                 New Object() {"FSI5000", "Costs", 1, 1, "E", True, 0},
                                 New Object() {"5000", "Account 5000", 2, 3, "E", False, 1}}
        Dim Lines As New RepTemplateLinesClass
        For i As Integer = 0 To Def.Length - 1
            Dim R As MainStorageDataSet.RepTemplateLinesRow = Lines.dtRepTemplateLines.NewRepTemplateLinesRow
            R.RepTemplateID = "PL" : R.FSI = CStr(Def(i)(0)) : R.UserLineID = CStr(i + 1) : R.Description1 = CStr(Def(i)(1))
            R.Description2 = "" : R.Level = CByte(Def(i)(2)) : R.LineOrder = CShort(i + 1) : R.ParentLineID = 0
            R.LineType = CStr(Def(i)(4)) : R.Subtract = CBool(Def(i)(5)) : R.Reverse = False : R.Hidden = False
            R.ThrLow1 = 0 : R.ThrLow2 = 0 : R.ThrHigh1 = 0 : R.ThrHigh2 = 0 : R.ThrIsAmount = False
            R.LineColour = 0 : R.LineStyle = 1 : R.StatusCode = 0 : R.LineFunction = CShort(Def(i)(6))
            Lines.dtRepTemplateLines.Rows.Add(R)
        Next
        Assert.True(Lines.UpdateRepTemplateLines())
        ' the parents by the IDs the database gave
        Lines.LoadRepTemplateLines("PL")
        Dim ByOrder = Lines.dtRepTemplateLines.OrderBy(Function(r) r.LineOrder).ToArray
        For i As Integer = 0 To Def.Length - 1
            If CInt(Def(i)(3)) > 0 Then ByOrder(i).ParentLineID = ByOrder(CInt(Def(i)(3)) - 1).LineAutoID
        Next
        Assert.True(Lines.UpdateRepTemplateLines())
    End Sub

    ''' <summary>Pumps the message loop until Done holds (or the time is up).</summary>
    Private Shared Sub WaitFor(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Integer = 15)
        Dim Limit As Date = Now.AddSeconds(Seconds)
        Do Until Done() OrElse Now > Limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Reports > New, then the type button, the template, the years, and Refresh view.</summary>
    Private Shared Function NewView(ByVal TypeButton As ToolStripButton, Optional ByVal SetMore As Action(Of UniViewParamsPanelControl) = Nothing) As RepViewDocker
        Viewer.RepViewerTopPanel.tsbtnNew.PerformClick()
        Dim Docker As RepViewDocker = Viewer.ActiveViewDocker
        Assert.NotNull(Docker)
        WaitFor(Function() Docker.State = RepViewDocker.StateEnum.StateNew)
        With Viewer.ParamsPanelCtrl
            ' a click on the type list (PerformClick does not reach the strip's ItemClicked)
            GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(.RepTypeDropDownToolStrip, {New ToolStripItemClickedEventArgs(TypeButton)})
            .tscbRepTemp.ComboBox.SelectedValue = "PL"
            .tscbFromYr.ComboBox.Text = "2014"
            .tscbToYr.ComboBox.Text = "2014"
            .tscbColumns.ComboBox.SelectedIndex = CommonViewEnums.ColSetupEnum.Horizontal_CombBudgetsActuals
            If SetMore IsNot Nothing Then SetMore(Viewer.ParamsPanelCtrl)
        End With
        Viewer.RefreshViewPanelCtrl.btnRefresh.PerformClick()
        WaitFor(Function() Docker.State = RepViewDocker.StateEnum.StateOK OrElse Docker.State = RepViewDocker.StateEnum.StateError)
        Assert.Equal(RepViewDocker.StateEnum.StateOK, Docker.State)
        Return Docker
    End Function

    ''' <summary>The value the grid shows in one column on the line of the given user line ID.</summary>
    Private Shared Function LineValue(ByVal Docker As RepViewDocker, ByVal UserLineID As String, ByVal Column As String) As Decimal
        With Docker.UVC.DataGridView1
            Dim Row As DataGridViewRow = .Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("UserLineID").Value) = UserLineID)
            Return CDec(Row.Cells(Column).Value)
        End With
    End Function

    ''' <summary>Shows the Reports module (without a traffic manager, which the tests run themselves).</summary>
    Private Shared Sub ShowViewer()
        Viewer.Show()
    End Sub

    ''' <summary>Closes it; closing turns the main window's traffic manager off, so one must exist.</summary>
    Private Shared Sub CloseViewer()
        EngineTests.Main.TrMan = New TransactionsManager
        Viewer.Close()
        EngineTests.Main.TrMan = Nothing
    End Sub

    <Fact>
    Public Sub SimpleViewOfActualsComputesTheLineTotals()
        NewReportProject("RepSimple")
        ShowViewer()
        Try
            Dim Docker As RepViewDocker = NewView(Viewer.ParamsPanelCtrl.tsbtnSimple)
            ' Revenue 250, Costs 75 (and its account line), Result 250 - 75
            Assert.Equal({250D, 75D, 75D, 175D}, {LineValue(Docker, "2", "2014"), LineValue(Docker, "3", "2014"),
                                                 LineValue(Docker, "4", "2014"), LineValue(Docker, "1", "2014")})
            Assert.Equal(150D, LineValue(Docker, "2", "2014M02"))
            Assert.True(Docker.UVC.DataGridView1.Visible)
            Assert.Same(Docker.UVC, Viewer.SplitContainerRight.Panel1.Controls.Cast(Of Control).First(Function(c) TypeOf c Is UniViewControl AndAlso c.Visible))
            ' asked without a view, as when it is first shown, the charts panel charts the selected line of the active one
            Global.SolnoLix.My.MyProject.Forms.ChartsForm.CreateChart()
            Assert.True(Global.SolnoLix.My.MyProject.Forms.ChartsForm.Chart1.Visible)

            ' an edit of the parameters puts the view into edit mode; leaving it without a change restores the state
            Viewer.ParamsPanelCtrl.tscbFromYr.PerformClick()
            Viewer.ParamsPanelCtrl.tscbToYr.ComboBox.Text = "2015"
            Viewer.ParamsPanelCtrl.tscbCum.ComboBox.SelectedIndex = 1
            Assert.Equal(RepViewDocker.StateEnum.StateEdit, Docker.State)
            Viewer.ParamsPanelCtrl.SwitchParamsChangedStatus(False)
            Assert.Equal(RepViewDocker.StateEnum.StateOK, Docker.State)

            ' a view whose template went missing is flagged, and computes again once the template is back
            Dim PL As DataRow = ServiceMasterData.dtRepTemplates.Rows.Find("PL")
            Dim Values As Object() = PL.ItemArray
            ServiceMasterData.dtRepTemplates.Rows.Remove(PL)
            Docker.NeedsReset = True
            WaitFor(Function() Docker.State = RepViewDocker.StateEnum.StateError)
            Assert.Equal(RepViewDocker.StateEnum.StateError, Docker.State)
            ServiceMasterData.dtRepTemplates.Rows.Add(Values)
            Docker.NeedsReset = True
            WaitFor(Function() Docker.State = RepViewDocker.StateEnum.StateOK)
            Assert.Equal(RepViewDocker.StateEnum.StateOK, Docker.State)
            Assert.Equal(175D, LineValue(Docker, "1", "2014"))
        Finally
            CloseViewer()
        End Try
    End Sub

    <Fact>
    Public Sub CompareViewSetsTheLiveActualsAgainstASavedVersion()
        NewReportProject("RepCompare")
        ' Versions > Save current plan as version "V1", then one more month of revenue
        AnswerDialog(Of VersionsAddPlanDialog)(DialogResult.OK, Sub(d)
                                                                    d.tbPlanID.Text = "V1" : d.tbPlanDescr.Text = "Budget"
                                                                    d.btnOK.PerformClick()
                                                                End Sub)
        Global.SolnoLix.My.MyProject.Forms.VersionsForm.tsbtnNew.PerformClick()
        Assert.NotNull(ServiceMasterData.dtLibraryPlans.Rows.Find("V1"))
        EngineTests.AddActuals(2014.04D, "4000", True, 40D)
        ExecRqTrRecalcAll = True
        EngineTests.RunEngine()

        ShowViewer()
        Try
            Dim Docker As RepViewDocker = NewView(Viewer.ParamsPanelCtrl.tsbtnCompare,
                                                  Sub(p) p.tscbSavedPlanB.ComboBox.SelectedValue = "V1")
            Assert.Equal(RepView.ViewTypeEnum.ViewCompare, CType(Docker.RepViewType, RepView.ViewTypeEnum))
            ' Revenue: A live 290, B saved 250, variance 40 (16 %); Result likewise
            Assert.Equal({290D, 250D, 40D, 0.16D}, {LineValue(Docker, "2", "A2014"), LineValue(Docker, "2", "B2014"),
                                                   LineValue(Docker, "2", "D2014"), LineValue(Docker, "2", "R2014")})
            Assert.Equal({215D, 175D}, {LineValue(Docker, "1", "A2014"), LineValue(Docker, "1", "B2014")})
            Assert.Equal(40D, LineValue(Docker, "2", "A2014M04"))
            Assert.Equal(0D, LineValue(Docker, "2", "B2014M04"))
        Finally
            CloseViewer()
        End Try
    End Sub

    <Fact>
    Public Sub DashboardViewShowsOnlyTheFirstSource()
        NewReportProject("RepDash")
        ShowViewer()
        Try
            Dim Docker As RepViewDocker = NewView(Viewer.ParamsPanelCtrl.tsbtnDashboard)
            Assert.Equal({250D, 175D}, {LineValue(Docker, "2", "A2014"), LineValue(Docker, "1", "A2014")})
            Assert.True(Docker.UVC.DataGridView1.Columns("A2014").Visible)
            Assert.False(Docker.UVC.DataGridView1.Columns("B2014").Visible)
        Finally
            CloseViewer()
        End Try
    End Sub

    <Fact>
    Public Sub ReportTabsOpenRenameAndClose()
        NewReportProject("RepTabs")
        ShowViewer()
        Try
            Dim First As RepViewDocker = NewView(Viewer.ParamsPanelCtrl.tsbtnSimple)
            Dim Second As RepViewDocker = NewView(Viewer.ParamsPanelCtrl.tsbtnSimple)
            Dim Tabs As BizControls.TabToolStrip = Viewer.Tabs
            Assert.Equal(2, Tabs.Count)
            Assert.Same(Second, Viewer.ActiveViewDocker)
            Assert.Same(Second.Tab, Tabs.ActiveTab)

            ' a double click on the active tab, a new name and Enter
            Dim Down As Reflection.MethodInfo = GetType(BizControls.TabToolStrip).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim At As Drawing.Rectangle = Second.Tab.Bounds
            For i As Integer = 1 To 2
                Down.Invoke(Tabs, {New MouseEventArgs(MouseButtons.Left, 1, At.Left + 8, At.Top + At.Height \ 2, 0)})
            Next
            Assert.True(Tabs.EditBox.Visible)
            Tabs.EditBox.Text = "Renamed view"
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(Tabs.EditBox, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal("Renamed view", Second.Tab.Text)
            Assert.Equal("Renamed view", Second.RepViewID)
            Assert.NotNull(RepViewerCommon.GetFinRepViewRow("Renamed view"))
            Assert.False(AppInEditMode)

            ' the first tab is closed: its unsaved view is dropped, the renamed one stays active
            Dim FirstID As String = First.RepViewID
            Tabs.ActivateTab(First.Tab)
            Assert.Same(First, Viewer.ActiveViewDocker)
            Viewer.RepViewerTopPanel.tsbtnDelTab.PerformClick()
            Assert.Equal(1, Tabs.Count)
            Assert.Null(First.Tab)
            Assert.Null(Viewer.RVD(First.N))
            Assert.Null(RepViewerCommon.GetFinRepViewRow(FirstID))
            Assert.Same(Second, Viewer.ActiveViewDocker)
            Assert.Equal("Renamed view", Viewer.Params.RepViewID)
        Finally
            CloseViewer()
        End Try
    End Sub

    <Fact>
    Public Sub DeletedViewLeavesNoBlankRowInTheListOfAReopenedModule()
        NewReportProject("RepDelList")
        ShowViewer()
        CloseViewer()
        ShowViewer()
        Try
            Dim View As RepViewDocker = NewView(Viewer.ParamsPanelCtrl.tsbtnSimple)
            Viewer.RepViewerTopPanel.tsbtnSave.PerformClick()
            Dim List As DataGridView = Viewer.QuickSearchPanel.DataGridView1
            Assert.Equal({View.RepViewID}, List.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("RepViewID").Value)))
            Viewer.RepViewerTopPanel.tsbtnDelView.PerformClick()
            Assert.Equal(0, List.Rows.Count)
            Viewer.QuickSearchPanel.SelectView("")
        Finally
            CloseViewer()
        End Try
    End Sub

End Class
