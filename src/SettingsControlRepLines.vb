''' <summary>
''' Lets the user edit ten per-level line colours stored in application settings, with each colour
''' label's background serving as the working copy. On load, every label is filled from its matching
''' setting. Each button opens a colour dialog seeded from its label and writes the choice back to
''' that label only on OK. ApplyChanges copies all ten label colours into settings, saves them and
''' sets RepsRefreshNeeded for the caller to read; nothing is persisted until it is called.
''' </summary>
Public Class SettingsControlRepLines

    Public AppReloadNeeded As Boolean = False ' NOT USED IN THIS CONTROL
    Public DbRecalcNeeded As Boolean = False  ' NOT USED IN THIS CONTROL
    ''' <summary>
    ''' Starts False, is set True only by ApplyChanges and is never reset in this control.
    ''' </summary>
    Public RepsRefreshNeeded As Boolean = False

    Private Sub SettingsControlRepLines_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Dim s As My.MySettings = My.Settings

        lblColour0.BackColor = s.OptionsDefLineColourLevel0
        lblColour1.BackColor = s.OptionsDefLineColourLevel1
        lblColour2.BackColor = s.OptionsDefLineColourLevel2
        lblColour3.BackColor = s.OptionsDefLineColourLevel3
        lblColour4.BackColor = s.OptionsDefLineColourLevel4
        lblColour5.BackColor = s.OptionsDefLineColourLevel5
        lblColour6.BackColor = s.OptionsDefLineColourLevel6
        lblColour7.BackColor = s.OptionsDefLineColourLevel7
        lblColour8.BackColor = s.OptionsDefLineColourLevel8
        lblColour9.BackColor = s.OptionsDefLineColourLevel9


    End Sub

    ''' <summary>
    ''' Always returns True and always saves, even when no colour was changed, so RepsRefreshNeeded
    ''' becomes True on every call.
    ''' </summary>
    Public Function ApplyChanges() As Boolean

        Dim s As My.MySettings = My.Settings

        s.OptionsDefLineColourLevel0 = lblColour0.BackColor
        s.OptionsDefLineColourLevel1 = lblColour1.BackColor
        s.OptionsDefLineColourLevel2 = lblColour2.BackColor
        s.OptionsDefLineColourLevel3 = lblColour3.BackColor
        s.OptionsDefLineColourLevel4 = lblColour4.BackColor
        s.OptionsDefLineColourLevel5 = lblColour5.BackColor
        s.OptionsDefLineColourLevel6 = lblColour6.BackColor
        s.OptionsDefLineColourLevel7 = lblColour7.BackColor
        s.OptionsDefLineColourLevel8 = lblColour8.BackColor
        s.OptionsDefLineColourLevel9 = lblColour9.BackColor

        ' Without Save, the new values would live only in memory for the current run.
        s.Save()

        RepsRefreshNeeded = True

        Return True

    End Function


    ''' <summary>
    ''' One handler serves all ten buttons; the sender's Name picks the matching label, and a sender
    ''' matching no case would leave the dialog at its default colour.
    ''' </summary>
    Private Sub btnColourLevel_Click(sender As Object, e As System.EventArgs) Handles btnColourLevel0.Click, btnColourLevel1.Click, btnColourLevel2.Click, btnColourLevel3.Click, btnColourLevel4.Click, btnColourLevel5.Click, btnColourLevel6.Click, btnColourLevel7.Click, btnColourLevel8.Click, btnColourLevel9.Click
        Dim btn As Button = TryCast(sender, Button)
        Dim dlg As New ColorDialog()

        ' The cases compare against each button's current Name, so renaming a button keeps the
        ' mapping intact.
        Select Case btn.Name
            Case btnColourLevel0.Name : dlg.Color = lblColour0.BackColor
            Case btnColourLevel1.Name : dlg.Color = lblColour1.BackColor
            Case btnColourLevel2.Name : dlg.Color = lblColour2.BackColor
            Case btnColourLevel3.Name : dlg.Color = lblColour3.BackColor
            Case btnColourLevel4.Name : dlg.Color = lblColour4.BackColor
            Case btnColourLevel5.Name : dlg.Color = lblColour5.BackColor
            Case btnColourLevel6.Name : dlg.Color = lblColour6.BackColor
            Case btnColourLevel7.Name : dlg.Color = lblColour7.BackColor
            Case btnColourLevel8.Name : dlg.Color = lblColour8.BackColor
            Case btnColourLevel9.Name : dlg.Color = lblColour9.BackColor
        End Select

        With dlg
            ' The dialog starts collapsed but can be expanded to define custom colours, and its
            ' custom colour slots start empty.
            .AnyColor = False
            .AllowFullOpen = True
            .FullOpen = False
            .CustomColors = {}

        End With

        Dim res As DialogResult = dlg.ShowDialog()

        ' On Cancel the label is left as it was, so no pending change is recorded.
        If res = Windows.Forms.DialogResult.OK Then

            Select Case btn.Name
                Case btnColourLevel0.Name : lblColour0.BackColor = dlg.Color
                Case btnColourLevel1.Name : lblColour1.BackColor = dlg.Color
                Case btnColourLevel2.Name : lblColour2.BackColor = dlg.Color
                Case btnColourLevel3.Name : lblColour3.BackColor = dlg.Color
                Case btnColourLevel4.Name : lblColour4.BackColor = dlg.Color
                Case btnColourLevel5.Name : lblColour5.BackColor = dlg.Color
                Case btnColourLevel6.Name : lblColour6.BackColor = dlg.Color
                Case btnColourLevel7.Name : lblColour7.BackColor = dlg.Color
                Case btnColourLevel8.Name : lblColour8.BackColor = dlg.Color
                Case btnColourLevel9.Name : lblColour9.BackColor = dlg.Color
            End Select

        End If

        ' Runs on both the OK and Cancel paths, releasing the dialog's resources.
        dlg.Dispose()

    End Sub


End Class
