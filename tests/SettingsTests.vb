''' <summary>
''' Drives the settings dialog and its pages through a shown main window, with each test starting
''' from a fresh project made by TestProject.Create. Timers from AnswerDialog and AnswerMessageBoxes
''' answer the modal dialogs and message boxes. They must be armed before the click that opens a
''' dialog, because that click blocks until the dialog ends. InSettings wraps this for the File,
''' Settings menu item and returns the message texts, and ShowPage switches pages as a mouse click
''' on the page strip does. Each test closes the main window in Finally.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub PeriodChangeIsKeptInTheProjectAndAsksForRecalculation()
        TestProject.Create("Settings")
        Dim StartYr As Integer = My.Settings.p_PeriodYearStart
        Using Host As New Form, Page As New SettingsControlPeriod
            Host.Controls.Add(Page)
            Host.Show()
            ' Raising the start year by one is a period change, which ApplyChanges must accept and
            ' flag as needing a database recalculation.
            Page.NumericUpDown1.Value = StartYr + 1
            Assert.True(Page.ApplyChanges())
            Assert.True(Page.DbRecalcNeeded)
        End Using
        ' Writes the settings into the project so that the reload below has something to bring
        ' back.
        SettingsManager.PersistProjectSettings()

        ' Zeroing the in-memory value proves that the next assertion reads what
        ' LoadProjectSettings restored, not what was left in My.Settings.
        My.Settings.p_PeriodYearStart = 0
        SettingsManager.LoadProjectSettings()
        Assert.Equal(StartYr + 1, My.Settings.p_PeriodYearStart)
        ' The end year must fall between the new start and the start plus PeriodsMaxCount \ 12
        ' whole years; with a new start of 2025 and 36 periods, 36 \ 12 = 3 allows 2025 to 2028.
        Assert.InRange(My.Settings.p_PeriodYearEnd, StartYr + 1, StartYr + 1 + My.Settings.PeriodsMaxCount \ 12)
    End Sub

    <Fact>
    Public Sub PeriodIndicatorOpensThePeriodPage()
        TestProject.Create("Pages")
        Dim W As MainWindow = TestProject.ShowMainWindow()
        Try
            Dim Shown As String = Nothing
            ' Armed before the click, because PerformClick opens the dialog modally and returns
            ' only after the timer has recorded the one visible page and cancelled; Single throws
            ' if more or fewer than one page is visible.
            AnswerDialog(Of SettingsForm)(DialogResult.Cancel, Sub(f) Shown = f.PanelHost.Controls.Cast(Of Control).Single(Function(c) c.Visible).GetType.Name)
            W.tsddbtnPeriod.PerformClick()
            Assert.Equal(GetType(SettingsControlPeriod).Name, Shown)
        Finally
            W.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ARateThatIsNoNumberKeepsItsPage()
        TestProject.Create("Rate")
        Dim W As MainWindow = TestProject.ShowMainWindow()
        Dim Shown As String = Nothing
        Try
            ' Picking CHF with a non-numeric rate and then trying to switch to the period page
            ' must raise exactly one message and leave the general page showing.
            Dim Texts As List(Of String) = InSettings(W, DialogResult.Cancel, Sub(f)
                                                                                  Dim Page As SettingsControlGeneral = f.PanelHost.Controls.OfType(Of SettingsControlGeneral).Single
                                                                                  Page.ComboBoxPresentationSymbol.SelectedItem = "CHF"
                                                                                  Page.TextBoxExRate.Text = "abc"
                                                                                  ShowPage(f.tsbtnPagePeriod)
                                                                                  Shown = f.PanelHost.Controls.Cast(Of Control).Single(Function(c) c.Visible).GetType.Name
                                                                              End Sub)
            Assert.Equal(GetType(SettingsControlGeneral).Name, Shown)
            Assert.Single(Texts)
        Finally
            W.Close()
        End Try
    End Sub

    <Fact>
    Public Sub APublishFolderThatCannotBeMadeKeepsTheDialogOpen()
        Dim Folder As String = TestProject.Create("Publish")
        Dim W As MainWindow = TestProject.ShowMainWindow()
        Dim StillOpen As Boolean = False
        Try
            Dim Texts As List(Of String) = InSettings(W, DialogResult.Cancel, Sub(f)
                                                                                  ShowPage(f.tsbtnPagePublishToExcel)
                                                                                  Dim Page As SettingsControlPublishToExcel = f.PanelHost.Controls.OfType(Of SettingsControlPublishToExcel).Single
                                                                                  Page.rbCustomFolder.Checked = True
                                                                                  ' This path lies under the project's .bcd database
                                                                                  ' file, which is a file, so no folder can be made
                                                                                  ' there and OK must not close the dialog.
                                                                                  Page.tbExcelFolder.Text = Path.Combine(Folder, "Publish.bcd", "pub")
                                                                                  f.btnOK.PerformClick()
                                                                                  StillOpen = f.Visible
                                                                              End Sub)
            Assert.True(StillOpen)
            Assert.Single(Texts)
            ' The publish location stays 0, so the failed custom-folder choice was not applied.
            Assert.Equal(0, My.Settings.OptionsExcelPublishLocation)
        Finally
            W.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AnInterfaceChangeClosesTheMainWindowForTheRestart()
        TestProject.Create("Restart")
        Dim W As MainWindow = TestProject.ShowMainWindow()
        Dim Restarting As Boolean = False
        ' The restart itself runs in the main window's FormClosed: clearing the flag keeps the test process from it.
        AddHandler W.FormClosing, Sub()
                                      Restarting = AppRestarting
                                      AppRestarting = False
                                  End Sub
        Try
            ' OK with a changed interface language must set AppRestarting, which the FormClosing
            ' handler above records and then clears.
            InSettings(W, DialogResult.OK, Sub(f)
                                               ShowPage(f.tsbtnPageGUI)
                                               f.PanelHost.Controls.OfType(Of SettingsControlGUI).Single.ComboBoxLang.SelectedIndex = 1
                                           End Sub)
            Assert.True(Restarting)
        Finally
            ' Cleared again here as well, so the flag does not carry over into later tests
            ' whichever way the window ended.
            AppRestarting = False
            W.Close()
        End Try
    End Sub

    ''' <summary>Opens File, Settings on the main window, runs Act in the dialog and ends it with Result; returns the texts of the message boxes it showed.</summary>
    Private Function InSettings(ByVal W As MainWindow, ByVal Result As DialogResult, ByVal Act As Action(Of SettingsForm)) As List(Of String)
        Dim Tmr As Timer = Nothing
        ' The message-box timer starts first and runs across the whole modal session, collecting
        ' every box text until Finally stops it.
        Dim Texts As List(Of String) = AnswerMessageBoxes(Tmr)
        Try
            ' Armed before the menu click, because PerformClick blocks inside the modal dialog
            ' until this timer sets Result.
            AnswerDialog(Of SettingsForm)(Result, Act)
            W.SettingsToolStripMenuItem.PerformClick()
        Finally
            ' Stopping the timer ends the collection; Texts is returned as gathered up to this
            ' point.
            Tmr.Stop()
        End Try
        Return Texts
    End Function

    ''' <summary>A click on a page button as the mouse gives it: under Mono PerformClick raises the button's Click only, not the strip's ItemClicked.</summary>
    Private Sub ShowPage(ByVal Item As ToolStripItem)
        ' Calls the strip's non-public OnItemClicked through reflection on the item's owner, so
        ' the form's ItemClicked handler runs as it would for a real click.
        GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Item.Owner, {New ToolStripItemClickedEventArgs(Item)})
    End Sub

End Class
