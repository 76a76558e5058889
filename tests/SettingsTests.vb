Public Class SettingsTests

    <Fact>
    Public Sub PeriodChangeIsKeptInTheProjectAndAsksForRecalculation()
        TestProject.Create("Settings")
        Dim StartYr As Integer = My.Settings.p_PeriodYearStart
        Using Host As New Form, Page As New SettingsControlPeriod
            Host.Controls.Add(Page)
            Host.Show()
            Page.NumericUpDown1.Value = StartYr + 1
            Assert.True(Page.ApplyChanges())
            Assert.True(Page.DbRecalcNeeded)
        End Using
        SettingsManager.PersistProjectSettings()

        My.Settings.p_PeriodYearStart = 0
        SettingsManager.LoadProjectSettings()
        Assert.Equal(StartYr + 1, My.Settings.p_PeriodYearStart)
        Assert.InRange(My.Settings.p_PeriodYearEnd, StartYr + 1, StartYr + 1 + My.Settings.PeriodsMaxCount \ 12)
    End Sub

    <Fact>
    Public Sub PeriodIndicatorOpensThePeriodPage()
        TestProject.Create("Pages")
        Dim W As MainWindow = TestProject.ShowMainWindow()
        Try
            Dim Shown As String = Nothing
            AnswerDialog(Of SettingsForm)(DialogResult.Cancel, Sub(f) Shown = f.PanelHost.Controls.Cast(Of Control).Single(Function(c) c.Visible).GetType.Name)
            W.tsddbtnPeriod.PerformClick()
            Assert.Equal(GetType(SettingsControlPeriod).Name, Shown)
        Finally
            W.Close()
        End Try
    End Sub

End Class
