' Event handlers for an options dialog: they reset the scan header grid, pick colours and fonts,
' check threshold entries, and open or build export folder paths. Each colour button colours the
' first panel of its group, and that panel's BackColorChanged handler copies the colour to the
' other panels in the group. The threshold boxes go through Enter, then Validating, then
' Validated: the "%" suffix is removed while editing and added back once the value is numeric.
' Font choices are kept in fontUI and fontGrid, with a summary shown in a label.
Imports System.IO

Partial Public Class OptionsFormOld
    Inherits System.Windows.Forms.Form

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim i As Integer

        'reset column header names
        With DataGridViewScanHdrs
            .Rows.Clear()
            For i = 0 To HdrMax - 1
                .Rows.Add(HdrId(i), HdrLocDef(i), HdrLocDef(i))
                ' Cells(2) is the third column, so its tooltip shows the default text even after
                ' the user edits the cell.
                .Rows(i).Cells(2).ToolTipText = HdrLocDef(i)
            Next
        End With
    End Sub

    Private Sub btnColour012_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles btnColour2.Click, btnColour1.Click, btnColour0.Click

        Dim btn As Button = TryCast(sender, Button)
        Dim cdial As New ColorDialog()
        ' The dialog is not preset with the current colour. Nothing changes unless the user
        ' confirms with OK.
        Dim dres As DialogResult = cdial.ShowDialog()
        If dres = Windows.Forms.DialogResult.OK Then
            ' Buttons are matched by control name. Colour 0 sets only the zero panel, while
            ' colours 1 and 2 set both the high and low panel of their level. Setting panel 1
            ' raises its BackColorChanged handler, which colours panels 2 to 6.
            Select Case btn.Name
                Case btnColour0.Name
                    PanelZero1.BackColor = cdial.Color
                Case btnColour1.Name
                    PanelHigh11.BackColor = cdial.Color
                    PanelLow11.BackColor = cdial.Color
                Case btnColour2.Name
                    PanelHigh21.BackColor = cdial.Color
                    PanelLow21.BackColor = cdial.Color
            End Select

        End If
    End Sub

    Private Sub PanelHigh21_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelHigh21.BackColorChanged
        Dim setx As My.MySettings = My.Settings
        ' Copies the master panel colour to the rest of its row, so the group always shows one
        ' colour. Only changes made to panel 21 spread to the others.
        PanelHigh22.BackColor = PanelHigh21.BackColor
        PanelHigh23.BackColor = PanelHigh21.BackColor
        PanelHigh24.BackColor = PanelHigh21.BackColor
        PanelHigh25.BackColor = PanelHigh21.BackColor
        PanelHigh26.BackColor = PanelHigh21.BackColor
        setx = Nothing
    End Sub

    Private Sub PanelHigh11_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelHigh11.BackColorChanged
        Dim setx As My.MySettings = My.Settings
        PanelHigh12.BackColor = PanelHigh11.BackColor
        PanelHigh13.BackColor = PanelHigh11.BackColor
        PanelHigh14.BackColor = PanelHigh11.BackColor
        PanelHigh15.BackColor = PanelHigh11.BackColor
        PanelHigh16.BackColor = PanelHigh11.BackColor
        setx = Nothing
    End Sub

    Private Sub PanelZero1_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelZero1.BackColorChanged
        Dim setx As My.MySettings = My.Settings
        PanelZero2.BackColor = PanelZero1.BackColor
        PanelZero3.BackColor = PanelZero1.BackColor
        PanelZero4.BackColor = PanelZero1.BackColor
        PanelZero5.BackColor = PanelZero1.BackColor
        PanelZero6.BackColor = PanelZero1.BackColor
        setx = Nothing
    End Sub

    Private Sub PanelLow11_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelLow11.BackColorChanged
        Dim setx As My.MySettings = My.Settings
        PanelLow12.BackColor = PanelLow11.BackColor
        PanelLow13.BackColor = PanelLow11.BackColor
        PanelLow14.BackColor = PanelLow11.BackColor
        PanelLow15.BackColor = PanelLow11.BackColor
        PanelLow16.BackColor = PanelLow11.BackColor
        setx = Nothing
    End Sub

    Private Sub PanelLow21_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelLow21.BackColorChanged
        Dim setx As My.MySettings = My.Settings
        PanelLow22.BackColor = PanelLow21.BackColor
        PanelLow23.BackColor = PanelLow21.BackColor
        PanelLow24.BackColor = PanelLow21.BackColor
        PanelLow25.BackColor = PanelLow21.BackColor
        PanelLow26.BackColor = PanelLow21.BackColor
        setx = Nothing
    End Sub

    Private Sub tbThresholds_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
              Handles tbHigh11.Enter, tbHigh12.Enter, tbHigh13.Enter, tbHigh14.Enter, tbHigh15.Enter, tbHigh16.Enter _
                    , tbHigh21.Enter, tbHigh22.Enter, tbHigh23.Enter, tbHigh24.Enter, tbHigh25.Enter, tbHigh26.Enter _
                    , tbLow11.Enter, tbLow12.Enter, tbLow13.Enter, tbLow14.Enter, tbLow15.Enter, tbLow16.Enter _
                    , tbLow21.Enter, tbLow22.Enter, tbLow23.Enter, tbLow24.Enter, tbLow25.Enter, tbLow26.Enter

        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim TrimChars() As Char = {"%"c, " "c}
        ' An entry such as "25 %" becomes "25" for editing, because trailing percent signs and
        ' spaces are trimmed. An empty box becomes "0", so the numeric check that follows never
        ' sees an empty string.
        If Len(tb.Text) > 0 Then
            tb.Text = tb.Text.TrimEnd(TrimChars)
        Else
            tb.Text = "0"
        End If
    End Sub

    Private Sub tbThreshold_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
              Handles tbHigh11.Validating, tbHigh12.Validating, tbHigh13.Validating, tbHigh14.Validating, tbHigh15.Validating, tbHigh16.Validating _
                    , tbHigh21.Validating, tbHigh22.Validating, tbHigh23.Validating, tbHigh24.Validating, tbHigh25.Validating, tbHigh26.Validating _
                    , tbLow11.Validating, tbLow12.Validating, tbLow13.Validating, tbLow14.Validating, tbLow15.Validating, tbLow16.Validating _
                    , tbLow21.Validating, tbLow22.Validating, tbLow23.Validating, tbLow24.Validating, tbLow25.Validating, tbLow26.Validating

        Dim tb As TextBox = TryCast(sender, TextBox)
        ' Setting Cancel to True keeps focus in the box until its text is numeric. Validated then
        ' runs only for accepted text.
        If IsNumeric(tb.Text) Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub tbThreshold_Validated(ByVal sender As Object, ByVal e As System.EventArgs) _
             Handles tbHigh11.Validated, tbHigh12.Validated, tbHigh13.Validated, tbHigh14.Validated, tbHigh15.Validated, tbHigh16.Validated _
                   , tbHigh21.Validated, tbHigh22.Validated, tbHigh23.Validated, tbHigh24.Validated, tbHigh25.Validated, tbHigh26.Validated _
                    , tbLow11.Validated, tbLow12.Validated, tbLow13.Validated, tbLow14.Validated, tbLow15.Validated, tbLow16.Validated _
                    , tbLow21.Validated, tbLow22.Validated, tbLow23.Validated, tbLow24.Validated, tbLow25.Validated, tbLow26.Validated

        Dim tb As TextBox = TryCast(sender, TextBox)

        ' Adds back the suffix that the Enter handler removed, so "25" is shown as "25%" again. An
        ' empty box that became "0" on entry is shown as "0%".
        tb.Text = tb.Text & "%"
    End Sub

    Private Sub btnColourLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
             Handles btnColourLevel0.Click, btnColourLevel1.Click, btnColourLevel2.Click, btnColourLevel3.Click, btnColourLevel4.Click _
                    , btnColourLevel5.Click, btnColourLevel6.Click, btnColourLevel7.Click, btnColourLevel8.Click, btnColourLevel9.Click
        Dim btn As Button = TryCast(sender, Button)
        Dim cdial As New ColorDialog()

        With cdial
            ' The dialog opens on the label's current colour, so pressing OK without picking
            ' anything keeps that colour.
            Select Case btn.Name
                Case btnColourLevel0.Name : .Color = lblColour0.BackColor
                Case btnColourLevel1.Name : .Color = lblColour1.BackColor
                Case btnColourLevel2.Name : .Color = lblColour2.BackColor
                Case btnColourLevel3.Name : .Color = lblColour3.BackColor
                Case btnColourLevel4.Name : .Color = lblColour4.BackColor
                Case btnColourLevel5.Name : .Color = lblColour5.BackColor
                Case btnColourLevel6.Name : .Color = lblColour6.BackColor
                Case btnColourLevel7.Name : .Color = lblColour7.BackColor
                Case btnColourLevel8.Name : .Color = lblColour8.BackColor
                Case btnColourLevel9.Name : .Color = lblColour9.BackColor
            End Select

            ' Solid colours only. The custom colour section can be opened but starts collapsed,
            ' and an empty array clears the custom colour slots.
            .AnyColor = False
            .AllowFullOpen = True
            .FullOpen = False
            .CustomColors = New Integer() {}

        End With

        Dim dres As DialogResult = cdial.ShowDialog()
        If dres = Windows.Forms.DialogResult.OK Then
            ' Only the label linked to the clicked button is recoloured, and only on OK.
            Select Case btn.Name
                Case btnColourLevel0.Name : lblColour0.BackColor = cdial.Color
                Case btnColourLevel1.Name : lblColour1.BackColor = cdial.Color
                Case btnColourLevel2.Name : lblColour2.BackColor = cdial.Color
                Case btnColourLevel3.Name : lblColour3.BackColor = cdial.Color
                Case btnColourLevel4.Name : lblColour4.BackColor = cdial.Color
                Case btnColourLevel5.Name : lblColour5.BackColor = cdial.Color
                Case btnColourLevel6.Name : lblColour6.BackColor = cdial.Color
                Case btnColourLevel7.Name : lblColour7.BackColor = cdial.Color
                Case btnColourLevel8.Name : lblColour8.BackColor = cdial.Color
                Case btnColourLevel9.Name : lblColour9.BackColor = cdial.Color
            End Select
        End If
    End Sub

    Private Sub btnForceRecalculateAll_Click(sender As Object, e As EventArgs) Handles btnForceRecalculateAll.Click
        ' Only sets the flag. No recalculation is done in this handler.
        ExecRqTrRecalcAll = True
    End Sub

    Private Sub btnFontUI_Click(sender As Object, e As EventArgs) Handles btnFontUI.Click
        Dim FontEd As New FontDialog

        With FontEd
            ' The dialog starts from the current UI font. Colour, effects, help and apply are
            ' hidden, so only face, size and style can change.
            .Font = fontUI
            .AllowVerticalFonts = False
            .FixedPitchOnly = False
            .ShowColor = False
            .ShowEffects = False
            .ShowHelp = False
            .ShowApply = False
        End With

        Dim dres As DialogResult = FontEd.ShowDialog()
        If dres = Windows.Forms.DialogResult.OK Then
            fontUI = FontEd.Font
            ' The summary uses the font's name, size and style enum, for example "Arial, 9pt,
            ' Bold".
            lblFontUI.Text = String.Format("{0}, {1}pt, {2}", fontUI.Name, fontUI.Size, fontUI.Style)
        End If

    End Sub

    Private Sub btnFontGrid_Click(sender As Object, e As EventArgs) Handles btnFontGrid.Click
        Dim FontEd As New FontDialog

        With FontEd
            ' Same setup as the UI font button, but it reads and writes fontGrid and its label.
            .Font = fontGrid
            .AllowVerticalFonts = False
            .FixedPitchOnly = False
            .ShowColor = False
            .ShowEffects = False
            .ShowHelp = False
            .ShowApply = False
        End With

        Dim dres As DialogResult = FontEd.ShowDialog()
        If dres = Windows.Forms.DialogResult.OK Then
            fontGrid = FontEd.Font
            lblFontGrid.Text = String.Format("{0}, {1}pt, {2}", fontGrid.Name, fontGrid.Size, fontGrid.Style)
        End If
    End Sub

    Private Sub btnOpenFolder1_Click(sender As Object, e As EventArgs) Handles btnOpenFolder1.Click
        ' The folder is opened only if it exists. Otherwise a warning shows the missing path with
        ' the application title.
        If Directory.Exists(lblDefExcelFolder.Text) Then
            OpenFolderProcess(lblDefExcelFolder.Text)
        Else
            MsgBox(My.Resources.OptionsMsgFolderNotExisting & vbNewLine & lblDefExcelFolder.Text, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
    End Sub

    Private Sub btnOpenFolder2_Click(sender As Object, e As EventArgs) Handles btnOpenFolder2.Click
        ' Checks the custom folder text box rather than the derived default folder label.
        If Directory.Exists(tbExcelFolder.Text) Then
            OpenFolderProcess(tbExcelFolder.Text)
        Else
            MsgBox(My.Resources.OptionsMsgFolderNotExisting & vbNewLine & tbExcelFolder.Text, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If
    End Sub

    Private Sub tbSubFolder_TextChanged(sender As Object, e As EventArgs) Handles tbSubFolder.TextChanged
        ' Builds the default folder from the database folder and the subfolder text, after
        ' stripping leading and trailing backslashes and spaces. So " \Reports\ " under "Db" gives
        ' "Db\Reports". An empty subfolder leaves a trailing backslash.
        lblDefExcelFolder.Text = My.Settings.AppDbFolder & "\" & tbSubFolder.Text.Trim("\"c, " "c)
    End Sub

    Private Sub rbCurrentProjectFolder_CheckedChanged(sender As Object, e As EventArgs) Handles rbCurrentProjectFolder.CheckedChanged
        ' CheckedChanged also fires when the radio button is cleared, so the subfolder box is
        ' disabled as soon as another option is chosen.
        tbSubFolder.Enabled = rbCurrentProjectFolder.Checked
    End Sub

    Private Sub rbCustomFolder_CheckedChanged(sender As Object, e As EventArgs) Handles rbCustomFolder.CheckedChanged
        ' The folder box and its browse button are enabled only while the custom folder option is
        ' selected.
        tbExcelFolder.Enabled = rbCustomFolder.Checked
        btnBrowseExcelFolder.Enabled = rbCustomFolder.Checked
    End Sub

End Class
