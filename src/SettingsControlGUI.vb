' Loads the language, theme and font settings into the controls, keeps the user's edits in private
' fields and writes any differences back to My.Settings when ApplyChanges is called. The language
' combo's change handler and the two font dialogs are the only places the pending values change.
' ApplyChanges compares each pending value with the stored one, copies the matching default
' colours for a new theme, saves, and raises AppReloadNeeded for the caller to read afterwards.
Option Strict On

Public Class SettingsControlGUI
    ''' <summary>
    ''' Public so the caller can check them after ApplyChanges; within this class only
    ''' AppReloadNeeded is ever set.
    ''' </summary>
    Public AppReloadNeeded As Boolean = False
    Public DbRecalcNeeded As Boolean = False
    Public RepsRefreshNeeded As Boolean = False

    ''' <summary>
    ''' Pending language code; while it is empty, ApplyChanges leaves the stored language alone.
    ''' </summary>
    Private AppLang As String = ""
    ''' <summary>
    ''' Combo item positions map straight onto this array, so its order must match the order of the
    ''' ComboBoxLang items.
    ''' </summary>
    Private AppLangs As String() = New String() {"en", "pl"}
    Private fontUI, fontGrid As System.Drawing.Font

#Region "Event Handlers"

    Private Sub SettingsControlGUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Settings
            'set language
            Dim index As Integer
            ' A stored code shorter than two characters, or one not in AppLangs (FindIndex gives
            ' -1), leaves the combo with no selection.
            If Len(.OptionsUILang) > 1 Then
                index = Array.FindIndex(AppLangs, AddressOf Me.EvalFoundStr)
            Else
                index = -1
            End If
            ' When this changes the index, the SelectedIndexChanged handler copies the stored code
            ' into AppLang, so ApplyChanges sees no language change unless the user picks another.
            ComboBoxLang.SelectedIndex = index

            'set theme
            ComboBoxTheme.SelectedIndex = .UIThemeNumber

            'set fonts
            fontUI = .UIThemeWindowFont
            ' Pending fonts hold the Font objects themselves, which ApplyChanges later compares by
            ' reference.
            fontGrid = .UIThemeGridFont
            lblFontUI.Text = String.Format("{0}, {1}pt, {2}", _
                                           fontUI.Name, fontUI.Size, fontUI.Style)
            lblFontGrid.Text = String.Format("{0}, {1}pt, {2}", _
                                             fontGrid.Name, fontGrid.Size, fontGrid.Style)

        End With

    End Sub

#End Region

    ''' <summary>
    ''' Always returns True, whatever was changed.
    ''' </summary>
    Public Function ApplyChanges() As Boolean

        ApplyChanges = True

        With My.Settings
            If AppLang <> "" AndAlso AppLang <> .OptionsUILang Then
                .OptionsUILang = AppLang
                AppReloadNeeded = True
            End If

            ' The combo index is the theme number. Index 1 loads the UITheme2Def colours and index
            ' 2 the UITheme3Def colours. Index 0 and any other value fall to Case Else and get the
            ' UITheme1Def colours.
            If CByte(ComboBoxTheme.SelectedIndex) <> .UIThemeNumber Then
                .UIThemeNumber = CByte(ComboBoxTheme.SelectedIndex)
                Select Case .UIThemeNumber
                    Case 1
                        .UIThemeMainWindowBackColor = .UITheme2DefMainWindowBackColor
                        .UIThemeMainToolStripBackColor = .UITheme2DefMainToolStripBackColor
                        .UIThemeChildWindowBackColor = .UITheme2DefChildWindowBackColor
                        .UIThemeChildToolStripBackColor = .UITheme2DefChildToolStripBackColor
                        .UIThemeChildTitleBarBackColor = .UITheme2DefChildTitleBarBackColor
                        .UIThemeGridHeadersBackColor = .UITheme2DefGridHeadersBackColor
                        .UIThemeGridHeadersForeColor = .UITheme2DefGridHeadersForeColor
                    Case 2
                        .UIThemeMainWindowBackColor = .UITheme3DefMainWindowBackColor
                        .UIThemeMainToolStripBackColor = .UITheme3DefMainToolStripBackColor
                        .UIThemeChildWindowBackColor = .UITheme3DefChildWindowBackColor
                        .UIThemeChildToolStripBackColor = .UITheme3DefChildToolStripBackColor
                        .UIThemeChildTitleBarBackColor = .UITheme3DefChildTitleBarBackColor
                        .UIThemeGridHeadersBackColor = .UITheme3DefGridHeadersBackColor
                        .UIThemeGridHeadersForeColor = .UITheme3DefGridHeadersForeColor
                    Case Else
                        .UIThemeMainWindowBackColor = .UITheme1DefMainWindowBackColor
                        .UIThemeMainToolStripBackColor = .UITheme1DefMainToolStripBackColor
                        .UIThemeChildWindowBackColor = .UITheme1DefChildWindowBackColor
                        .UIThemeChildToolStripBackColor = .UITheme1DefChildToolStripBackColor
                        .UIThemeChildTitleBarBackColor = .UITheme1DefChildTitleBarBackColor
                        .UIThemeGridHeadersBackColor = .UITheme1DefGridHeadersBackColor
                        .UIThemeGridHeadersForeColor = .UITheme1DefGridHeadersForeColor
                End Select
                AppReloadNeeded = True
            End If

            ' IsNot compares object identity, not font name or size, and both fonts are written
            ' back together when either one differs.
            If fontUI IsNot .UIThemeWindowFont _
                Or fontGrid IsNot .UIThemeGridFont Then
                .UIThemeWindowFont = fontUI
                .UIThemeGridFont = fontGrid
                AppReloadNeeded = True
            End If

            ' Saves even when no setting changed.
            .Save()

        End With

    End Function

    ' delegates
    Private Function EvalFoundStr(ByVal s As String) As Boolean
        ' Predicate for Array.FindIndex; it matches only an element equal to the stored language
        ' code.
        If s = My.Settings.OptionsUILang Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub ComboBoxLang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLang.SelectedIndexChanged
        ' Guards against a cleared selection (-1), which would index outside AppLangs.
        If ComboBoxLang.SelectedIndex > -1 Then
            AppLang = AppLangs(ComboBoxLang.SelectedIndex)
        End If

    End Sub

    Private Sub btnFontUI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontUI.Click
        ' The dialog starts on the pending UI font, and colour and effects are hidden so only
        ' name, size and style can be chosen.
        Dim fntDlg As New FontDialog
        With fntDlg
            .Font = fontUI
            .AllowVerticalFonts = False
            .FixedPitchOnly = False
            .ShowColor = False
            .ShowEffects = False
            .ShowHelp = False
            .ShowApply = False
        End With
        Dim dlgRes As DialogResult = fntDlg.ShowDialog()
        ' Cancel keeps the previous pending font and label.
        If dlgRes = Windows.Forms.DialogResult.OK Then
            fontUI = fntDlg.Font
            lblFontUI.Text = String.Format("{0}, {1}pt, {2}", _
                                           fontUI.Name, fontUI.Size, fontUI.Style)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the UI font button, but it updates the pending grid font and its label.
    ''' </summary>
    Private Sub btnFontGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontGrid.Click
        Dim fntDlg As New FontDialog
        With fntDlg
            .Font = fontGrid
            .AllowVerticalFonts = False
            .FixedPitchOnly = False
            .ShowColor = False
            .ShowEffects = False
            .ShowHelp = False
            .ShowApply = False
        End With
        Dim dlgRes As DialogResult = fntDlg.ShowDialog()
        If dlgRes = Windows.Forms.DialogResult.OK Then
            fontGrid = fntDlg.Font
            lblFontGrid.Text = String.Format("{0}, {1}pt, {2}", _
                                             fontGrid.Name, fontGrid.Size, fontGrid.Style)
        End If
    End Sub
End Class
