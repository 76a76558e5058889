' Shows 24 numeric limits and three colours from My.Settings, lets the user edit them, and writes
' them back. The Load handler fills the text boxes and the lead panel of each colour row, and each
' lead panel's BackColorChanged handler copies its colour to the five panels beside it. All text
' boxes share one Enter, Validating and Validated handler: these strip the trailing percent sign
' for editing, reject non-numeric text, and put the sign back. Nothing reaches My.Settings until
' the owner calls ApplyChanges, and the two reset buttons only change what is on screen.
Imports System.Configuration

''' <summary>
''' The three public flags start False and are for the owner to read after editing; within this
''' class only RepsRefreshNeeded is ever set, by the panel colour handlers and by the Validated
''' handler.
''' </summary>
Public Class SettingsControlThresholds
    '
    '+++ Whether any change to any setting in this control requires appplication exit & restart
    '
    Public AppReloadNeeded As Boolean = False
    '
    '+++ Whether any change to any setting in this control requires application DB to be re-aggregated
    '
    Public DbRecalcNeeded As Boolean = False
    '
    '+++ Whether any change to any setting in this control requires Reports to be refreshed
    '
    Public RepsRefreshNeeded As Boolean = False

    ''' <summary>
    ''' Copies the stored values into the controls. Setting a lead panel's BackColor raises its
    ''' BackColorChanged handler whenever the stored colour differs from the panel's current colour,
    ''' so loading alone may already set RepsRefreshNeeded to True.
    ''' </summary>
    Private Sub SettingsControlThresholds_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '
        Dim sett = My.Settings
        '
        tbHigh11.Text = ToPercent(sett.OptionsThrHigh11, 0)
        ' Text is assigned from code, so none of the box handlers run here; each box shows exactly
        ' what ToPercent returns.
        tbHigh12.Text = ToPercent(sett.OptionsThrHigh12, 0)
        tbHigh13.Text = ToPercent(sett.OptionsThrHigh13, 0)
        tbHigh14.Text = ToPercent(sett.OptionsThrHigh14, 0)
        tbHigh15.Text = ToPercent(sett.OptionsThrHigh15, 0)
        tbHigh16.Text = ToPercent(sett.OptionsThrHigh16, 0)
        '
        tbHigh21.Text = ToPercent(sett.OptionsThrHigh21, 0)
        tbHigh22.Text = ToPercent(sett.OptionsThrHigh22, 0)
        tbHigh23.Text = ToPercent(sett.OptionsThrHigh23, 0)
        tbHigh24.Text = ToPercent(sett.OptionsThrHigh24, 0)
        tbHigh25.Text = ToPercent(sett.OptionsThrHigh25, 0)
        tbHigh26.Text = ToPercent(sett.OptionsThrHigh26, 0)
        '
        tbLow11.Text = ToPercent(sett.OptionsThrLow11, 0)
        tbLow12.Text = ToPercent(sett.OptionsThrLow12, 0)
        tbLow13.Text = ToPercent(sett.OptionsThrLow13, 0)
        tbLow14.Text = ToPercent(sett.OptionsThrLow14, 0)
        tbLow15.Text = ToPercent(sett.OptionsThrLow15, 0)
        tbLow16.Text = ToPercent(sett.OptionsThrLow16, 0)
        '
        tbLow21.Text = ToPercent(sett.OptionsThrLow21, 0)
        tbLow22.Text = ToPercent(sett.OptionsThrLow22, 0)
        tbLow23.Text = ToPercent(sett.OptionsThrLow23, 0)
        tbLow24.Text = ToPercent(sett.OptionsThrLow24, 0)
        tbLow25.Text = ToPercent(sett.OptionsThrLow25, 0)
        tbLow26.Text = ToPercent(sett.OptionsThrLow26, 0)
        '
        Me.PanelHigh11.BackColor = sett.OptionsThrColor1
        ' Colour setting 1 feeds both the High1 and Low1 rows, and colour setting 2 feeds both the
        ' High2 and Low2 rows. Each assignment also reaches the row's other five panels through
        ' the BackColorChanged handlers.
        Me.PanelHigh21.BackColor = sett.OptionsThrColor2
        Me.PanelLow11.BackColor = sett.OptionsThrColor1
        Me.PanelLow21.BackColor = sett.OptionsThrColor2
        Me.PanelZero1.BackColor = sett.OptionsThrColor0
        '
    End Sub

    ''' <summary>
    ''' Copies every box through FromPercent, and the colours, back into My.Settings, then saves
    ''' them. No path returns False, and an exception from FromPercent or Save propagates to the
    ''' caller.
    ''' </summary>
    Public Function ApplyChanges() As Boolean
        '
        Dim sett = My.Settings
        '
        sett.OptionsThrHigh11 = FromPercent(tbHigh11.Text)
        ' FromPercent gets the box text as displayed, which normally still carries the "%"
        ' appended by the Validated handler.
        sett.OptionsThrHigh12 = FromPercent(tbHigh12.Text)
        sett.OptionsThrHigh13 = FromPercent(tbHigh13.Text)
        sett.OptionsThrHigh14 = FromPercent(tbHigh14.Text)
        sett.OptionsThrHigh15 = FromPercent(tbHigh15.Text)
        sett.OptionsThrHigh16 = FromPercent(tbHigh16.Text)
        '
        sett.OptionsThrHigh21 = FromPercent(tbHigh21.Text)
        sett.OptionsThrHigh22 = FromPercent(tbHigh22.Text)
        sett.OptionsThrHigh23 = FromPercent(tbHigh23.Text)
        sett.OptionsThrHigh24 = FromPercent(tbHigh24.Text)
        sett.OptionsThrHigh25 = FromPercent(tbHigh25.Text)
        sett.OptionsThrHigh26 = FromPercent(tbHigh26.Text)
        '
        sett.OptionsThrLow11 = FromPercent(tbLow11.Text)
        sett.OptionsThrLow12 = FromPercent(tbLow12.Text)
        sett.OptionsThrLow13 = FromPercent(tbLow13.Text)
        sett.OptionsThrLow14 = FromPercent(tbLow14.Text)
        sett.OptionsThrLow15 = FromPercent(tbLow15.Text)
        sett.OptionsThrLow16 = FromPercent(tbLow16.Text)
        '
        sett.OptionsThrLow21 = FromPercent(tbLow21.Text)
        sett.OptionsThrLow22 = FromPercent(tbLow22.Text)
        sett.OptionsThrLow23 = FromPercent(tbLow23.Text)
        sett.OptionsThrLow24 = FromPercent(tbLow24.Text)
        sett.OptionsThrLow25 = FromPercent(tbLow25.Text)
        sett.OptionsThrLow26 = FromPercent(tbLow26.Text)
        '
        sett.OptionsThrColor1 = Me.PanelHigh11.BackColor
        ' Only the High lead panels and PanelZero1 are read. The Low lead panels are not saved
        ' separately, which holds because Load, the colour button and the colour reset always give
        ' each High lead panel and its Low partner the same colour.
        sett.OptionsThrColor2 = Me.PanelHigh21.BackColor
        sett.OptionsThrColor0 = Me.PanelZero1.BackColor
        '
        sett.Save()
        '
        Return True
        '
    End Function

    ''' <summary>
    ''' One handler serves three buttons, told apart by comparing the sender's Name with each
    ''' button's Name. Cancelling the dialog changes nothing. OK applies the chosen colour to the
    ''' lead panel or panels, whose BackColorChanged handlers then colour the rest of each row and
    ''' set RepsRefreshNeeded.
    ''' </summary>
    Private Sub btnColour012_Click(sender As Object, e As EventArgs) Handles btnColour0.Click, btnColour1.Click, btnColour2.Click
        '
        Dim butt As Button = TryCast(sender, Button)
        ' The Using block disposes the dialog on every exit path, including an exception.
        Using cDlg As New ColorDialog
        Dim r = cDlg.ShowDialog()

        If r = Windows.Forms.DialogResult.OK Then
            '
            Select Case butt.Name
                ' btnColour0 touches only the zero row, which has no High/Low pair.
                Case btnColour0.Name
                    PanelZero1.BackColor = cDlg.Color

                Case btnColour1.Name
                    ' Both lead panels for colour 1 change together, so ApplyChanges can read
                    ' PanelHigh11 alone.
                    PanelHigh11.BackColor = cDlg.Color
                    PanelLow11.BackColor = cDlg.Color

                Case btnColour2.Name
                    ' Same pairing for colour 2, which ApplyChanges reads from PanelHigh21.
                    PanelHigh21.BackColor = cDlg.Color
                    PanelLow21.BackColor = cDlg.Color
            End Select
            '
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Mirrors the lead panel's colour onto PanelHigh22 to PanelHigh26 so the row shows one colour.
    ''' It fires for any BackColor change, whether from Load, the dialog or a reset, and each time
    ''' marks reports for refresh.
    ''' </summary>
    Private Sub PanelHigh21_BackColorChanged(sender As Object, e As EventArgs) Handles PanelHigh21.BackColorChanged
        '
        Dim sett = My.Settings
        '
        PanelHigh22.BackColor = PanelHigh21.BackColor
        PanelHigh23.BackColor = PanelHigh21.BackColor
        PanelHigh24.BackColor = PanelHigh21.BackColor
        PanelHigh25.BackColor = PanelHigh21.BackColor
        PanelHigh26.BackColor = PanelHigh21.BackColor
        '
        Me.RepsRefreshNeeded = True
        '
    End Sub

    ''' <summary>
    ''' Same fan-out as the High2 row, for PanelHigh12 to PanelHigh16.
    ''' </summary>
    Private Sub PanelHigh11_BackColorChanged(sender As Object, e As EventArgs) Handles PanelHigh11.BackColorChanged
        '
        Dim sett = My.Settings
        '
        PanelHigh12.BackColor = PanelHigh11.BackColor
        PanelHigh13.BackColor = PanelHigh11.BackColor
        PanelHigh14.BackColor = PanelHigh11.BackColor
        PanelHigh15.BackColor = PanelHigh11.BackColor
        PanelHigh16.BackColor = PanelHigh11.BackColor
        '
        Me.RepsRefreshNeeded = True
        '
    End Sub

    ''' <summary>
    ''' Same fan-out for the zero row, PanelZero2 to PanelZero6. Its colour is stored as
    ''' OptionsThrColor0.
    ''' </summary>
    Private Sub PanelZero1_BackColorChanged(sender As Object, e As EventArgs) Handles PanelZero1.BackColorChanged
        '
        Dim sett = My.Settings
        '
        PanelZero2.BackColor = PanelZero1.BackColor
        PanelZero3.BackColor = PanelZero1.BackColor
        PanelZero4.BackColor = PanelZero1.BackColor
        PanelZero5.BackColor = PanelZero1.BackColor
        PanelZero6.BackColor = PanelZero1.BackColor
        '
        Me.RepsRefreshNeeded = True
        '
    End Sub

    ''' <summary>
    ''' Same fan-out for PanelLow12 to PanelLow16. PanelLow11 is kept equal to PanelHigh11 by the
    ''' code that sets it.
    ''' </summary>
    Private Sub PanelLow11_BackColorChanged(sender As Object, e As EventArgs) Handles PanelLow11.BackColorChanged
        '
        Dim sett = My.Settings
        '
        PanelLow12.BackColor = PanelLow11.BackColor
        PanelLow13.BackColor = PanelLow11.BackColor
        PanelLow14.BackColor = PanelLow11.BackColor
        PanelLow15.BackColor = PanelLow11.BackColor
        PanelLow16.BackColor = PanelLow11.BackColor
        '
        Me.RepsRefreshNeeded = True
        '
    End Sub

    ''' <summary>
    ''' Same fan-out for PanelLow22 to PanelLow26, driven by PanelLow21.
    ''' </summary>
    Private Sub PanelLow21_BackColorChanged(sender As Object, e As EventArgs) Handles PanelLow21.BackColorChanged
        '
        Dim sett = My.Settings
        '
        PanelLow22.BackColor = PanelLow21.BackColor
        PanelLow23.BackColor = PanelLow21.BackColor
        PanelLow24.BackColor = PanelLow21.BackColor
        PanelLow25.BackColor = PanelLow21.BackColor
        PanelLow26.BackColor = PanelLow21.BackColor
        '
        Me.RepsRefreshNeeded = True
        '
    End Sub

    ''' <summary>
    ''' On entry, trailing percent signs and spaces are removed so the user edits a bare number.
    ''' TrimEnd strips the whole trailing run, so "15 %" and "15%%" both become "15".
    ''' </summary>
    Private Sub tbThresholds_Enter(sender As Object, e As EventArgs) Handles _
        tbHigh11.Enter, tbHigh12.Enter, tbHigh13.Enter, tbHigh14.Enter, tbHigh15.Enter, tbHigh16.Enter,
        tbHigh21.Enter, tbHigh22.Enter, tbHigh23.Enter, tbHigh24.Enter, tbHigh25.Enter, tbHigh26.Enter,
        tbLow11.Enter, tbLow12.Enter, tbLow13.Enter, tbLow14.Enter, tbLow15.Enter, tbLow16.Enter,
        tbLow21.Enter, tbLow22.Enter, tbLow23.Enter, tbLow24.Enter, tbLow25.Enter, tbLow26.Enter

        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim chars = New Char() {"%"c, " "c}

        ' An empty box gets "0" so there is a numeric value to accept when the user leaves it.
        If Len(tb.Text) > 0 Then
            tb.Text = tb.Text.TrimEnd(chars)
        Else
            tb.Text = "0"
        End If

    End Sub

    ''' <summary>
    ''' Blocks leaving a box whose text, once trailing "%" and spaces are dropped, is not numeric;
    ''' e.Cancel = True keeps focus in the box. For example, "abc%" trims to "abc" and is refused,
    ''' while "7 %" trims to "7" and passes.
    ''' </summary>
    Private Sub tbThreshold_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _
        tbHigh11.Validating, tbHigh12.Validating, tbHigh13.Validating, tbHigh14.Validating, tbHigh15.Validating, tbHigh16.Validating,
        tbHigh21.Validating, tbHigh22.Validating, tbHigh23.Validating, tbHigh24.Validating, tbHigh25.Validating, tbHigh26.Validating,
        tbLow11.Validating, tbLow12.Validating, tbLow13.Validating, tbLow14.Validating, tbLow15.Validating, tbLow16.Validating,
        tbLow21.Validating, tbLow22.Validating, tbLow23.Validating, tbLow24.Validating, tbLow25.Validating, tbLow26.Validating

        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim chars = New Char() {"%"c, " "c}

        If IsNumeric(tb.Text.TrimEnd(chars)) Then
            e.Cancel = False
        Else
            ' Cancelling also stops the Validated handler from running, so the "%" is not
            ' re-appended to rejected text.
            e.Cancel = True

            ' Message text comes from the resources, with the application title as the caption.
            MsgBox(My.Resources.ActualsFormMsgNumValidError, MsgBoxStyle.Exclamation, My.Application.Info.Title)

            ' Selecting all the text lets the next keystroke replace the rejected input.
            tb.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Runs only after the Validating handler has accepted the text. Trimming first and then
    ''' appending a single "%" means "15" and "15%" both end as "15%" rather than "15%%".
    ''' </summary>
    Private Sub tbThreshold_Validated(sender As Object, e As EventArgs) Handles _
        tbHigh11.Validated, tbHigh12.Validated, tbHigh13.Validated, tbHigh14.Validated, tbHigh15.Validated, tbHigh16.Validated,
        tbHigh21.Validated, tbHigh22.Validated, tbHigh23.Validated, tbHigh24.Validated, tbHigh25.Validated, tbHigh26.Validated,
        tbLow11.Validated, tbLow12.Validated, tbLow13.Validated, tbLow14.Validated, tbLow15.Validated, tbLow16.Validated,
        tbLow21.Validated, tbLow22.Validated, tbLow23.Validated, tbLow24.Validated, tbLow25.Validated, tbLow26.Validated

        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim chars = New Char() {"%"c, " "c}

        tb.Text = tb.Text.TrimEnd(chars) + "%"
        ' Set on every accepted leave, even when the number did not change.
        Me.RepsRefreshNeeded = True
        '
    End Sub

    ''' <summary>
    ''' Restores the default colours on screen only. Each default value is turned into a Color with
    ''' Color.FromName on its string form, and the panel handlers spread it along the rows;
    ''' ApplyChanges must still run to save the result.
    ''' </summary>
    Private Sub btnResetColours_Click(sender As Object, e As EventArgs) Handles btnResetColours.Click
        '
        Dim dfltSetts = My.Settings.Properties
        '
        PanelHigh11.BackColor = System.Drawing.Color.FromName(dfltSetts.Item("OptionsThrColor1").DefaultValue.ToString)
        PanelHigh21.BackColor = System.Drawing.Color.FromName(dfltSetts.Item("OptionsThrColor2").DefaultValue.ToString)
        PanelZero1.BackColor = System.Drawing.Color.FromName(dfltSetts.Item("OptionsThrColor0").DefaultValue.ToString)
        '
        PanelLow11.BackColor = System.Drawing.Color.FromName(dfltSetts.Item("OptionsThrColor1").DefaultValue.ToString)
        ' The Low lead panels get the same defaults as their High partners, so each pair stays
        ' matched for ApplyChanges.
        PanelLow21.BackColor = System.Drawing.Color.FromName(dfltSetts.Item("OptionsThrColor2").DefaultValue.ToString)
        '
    End Sub

    ''' <summary>
    ''' Puts the default limits back into the boxes only; they reach the settings when ApplyChanges
    ''' runs. Each default is parsed with the invariant culture.
    ''' </summary>
    Private Sub btnResetThresholds_Click(sender As Object, e As EventArgs) Handles btnResetThresholds.Click
        '
        Dim dfltSetts = My.Settings.Properties
        '
        tbHigh11.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh11").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        ' Text is set from code, so the box handlers do not run and RepsRefreshNeeded stays
        ' unchanged until the user leaves a box; the text keeps whatever form ToPercent returns.
        tbHigh12.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh12").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh13.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh13").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh14.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh14").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh15.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh15").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh16.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh16").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        '
        tbHigh21.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh21").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh22.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh22").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh23.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh23").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh24.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh24").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh25.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh25").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbHigh26.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrHigh26").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        '
        tbLow11.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow11").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow12.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow12").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow13.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow13").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow14.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow14").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow15.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow15").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow16.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow16").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        '
        tbLow21.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow21").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow22.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow22").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow23.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow23").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow24.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow24").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow25.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow25").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        tbLow26.Text = ToPercent(Convert.ToDecimal(dfltSetts.Item("OptionsThrLow26").DefaultValue, System.Globalization.CultureInfo.InvariantCulture), 0)
        '
    End Sub
End Class
