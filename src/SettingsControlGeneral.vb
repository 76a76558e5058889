' Loads the entity names and currency settings from My.Settings into the controls, tracks user
' edits through flags, and writes the values back on request. Load fills the controls while
' EventLock is still set, so the change handlers it triggers are not counted as edits. After Load
' clears the lock, each handler sets FieldsEdited, and currency handlers also set
' RepsRefreshNeeded and AppReloadNeeded. ApplyChanges saves only when something was edited,
' retitles the main window, and reloads the active module when asked to.
Imports System.IO
Imports System.Deployment.Application

Public Class SettingsControlGeneral

    Private Const AllowPermanentSettings As Boolean = False

    Public AppReloadNeeded As Boolean = False
    Public DbRecalcNeeded As Boolean = False
    Public RepsRefreshNeeded As Boolean = False
    ''' <summary>
    ''' Maps combo box index to currency multiplier, so index 1 means 1000. It must stay sorted
    ''' ascending because Load looks up indexes with Array.BinarySearch. A stored value missing from
    ''' the array gives a negative index.
    ''' </summary>
    Private Multiple As Integer() = {1, 1000, 1000000}
    Private MQMax As Byte
    Private FirstPerStr As String            ' format: YYYY.P
    Private LastPerStr As String             ' format: YYYY.P
    Private MQType As String            ' "Q" (quarterly) or "M" (monthly)
    Private YrsMaxCount As Byte         ' number of max years for periods
    ''' <summary>
    ''' Starts True so that the events raised while Load assigns control values do not mark the form
    ''' as edited; Load clears it as its last step.
    ''' </summary>
    Private EventLock As Boolean = True                     ' event handling lock
    Private FieldsEdited As Boolean = False
    Private EnableOnOff As Boolean = False

    Private Sub SettingsControlGeneral_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim HasData As Boolean = True
        Dim xSet = My.Settings

        TextBox1.Text = xSet.p_EntityNameFull
        TextBox2.Text = xSet.p_EntityNameShort
        ' For example, a stored multiple of 1000000 is found at index 2 and selects the third
        ' item.
        ComboBoxInternalMultiple.SelectedIndex = Array.BinarySearch(Multiple, xSet.p_CurrencyInternalMultiple)
        ComboBoxInternalSymbol.SelectedItem = xSet.p_CurrencyInternalSymbol
        ComboBoxPresentationMultiple.SelectedIndex = Array.BinarySearch(Multiple, xSet.p_CurrencyPresentationMultiple)
        ComboBoxPresentationSymbol.SelectedItem = xSet.p_CurrencyPresentationSymbol
        TextBoxExRate.Text = xSet.p_CurrencyExchangeRate
        CheckBoxUseCommonFX.Checked = xSet.p_CurrencyUseCommonFX

        xSet = Nothing ' Dispose of MySettings object

        ' The rate box is editable only while the common FX checkbox is both checked and enabled.
        If CheckBoxUseCommonFX.Checked = True And CheckBoxUseCommonFX.Enabled = True Then
            TextBoxExRate.Enabled = True
        Else
            TextBoxExRate.Enabled = False
        End If

        With My.Settings
            ' Force HasData to be TRUE in case we need to force enable on/off
            If (.p_UseModuleActuals Or .p_UseModuleScanner Or .p_UseModulePeriodClose Or dtLibraryPlans.Rows.Count > 0 Or HasData = True) Then
                EnableOnOff = False
            Else
                EnableOnOff = True
            End If
        End With

        ComboBoxInternalMultiple.Enabled = EnableOnOff
        ComboBoxInternalSymbol.Enabled = EnableOnOff

        EventLock = False
    End Sub

    Public Function ApplyChanges() As Boolean

        ' With no edits, nothing is saved and the caller is still told the apply succeeded.
        If FieldsEdited = False Then Return True ' App and User settings OK, exit

        ' Save the new settings to the user.config file
        With My.Settings

            ' Enterprise setup
            If .p_EntityNameFull <> TextBox1.Text Or .p_EntityNameShort <> TextBox2.Text Then

                ' The names are stored trimmed, and only when either one differs from the text
                ' box.
                .p_EntityNameFull = Trim(TextBox1.Text)
                .p_EntityNameShort = Trim(TextBox2.Text)

            End If

            Dim ShortName As String
            If .p_EntityNameShort <> "" Then
                ShortName = .p_EntityNameShort
            Else
                ShortName = My.Resources.CaptionUntitled
            End If

            ' Produces a caption such as "Title - Short (folder\file)". An empty short name uses
            ' the untitled caption instead.
            My.Forms.MainWindow.Text = My.Application.Info.Title & " - " & ShortName & " (" _
                & .AppDbFolder & "\" & .AppDbFileMainStorage & ")"

            ' Multicurrency settings
            .p_CurrencyInternalMultiple = Multiple(ComboBoxInternalMultiple.SelectedIndex)
            .p_CurrencyInternalSymbol = ComboBoxInternalSymbol.SelectedItem.ToString
            .p_CurrencyPresentationMultiple = Multiple(ComboBoxPresentationMultiple.SelectedIndex)
            .p_CurrencyPresentationSymbol = ComboBoxPresentationSymbol.SelectedItem.ToString
            ' TextBoxExRate_Validating refuses to let focus leave non-numeric text, so the box
            ' normally holds a parsable number here.
            .p_CurrencyExchangeRate = Double.Parse(TextBoxExRate.Text)
            .p_CurrencyUseCommonFX = CheckBoxUseCommonFX.Checked

            .Save()
        End With

        FieldsEdited = False

        If AppReloadNeeded Then
            My.Forms.MainWindow.ReloadActiveModule()
            AppReloadNeeded = False
        End If

        Return True
    End Function

    Private Sub ComboBoxSymbols_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPresentationSymbol.SelectedIndexChanged, ComboBoxInternalSymbol.SelectedIndexChanged
        ' Both symbols must be selected. During Load, the first assignment fires this before the
        ' other combo has a selection.
        If ComboBoxPresentationSymbol.SelectedIndex > -1 And ComboBoxInternalSymbol.SelectedIndex > -1 Then

            Dim PC As String = ComboBoxPresentationSymbol.SelectedItem.ToString ' Presentation currency
            Dim IC As String = ComboBoxInternalSymbol.SelectedItem.ToString ' Internal currency

            TextBoxLeftCurrency.Text = "1 " & PC
            TextBoxRightCurrency.Text = IC

            ' When the two currencies are the same, the rate is fixed at 1. Disabling the checkbox
            ' raises EnabledChanged, which also disables the rate box.
            If PC = IC Then
                CheckBoxUseCommonFX.Enabled = False
                TextBoxExRate.Text = "1"
            Else
                CheckBoxUseCommonFX.Enabled = True
            End If
        End If

        If EventLock = False Then
            FieldsEdited = True
            RepsRefreshNeeded = True
            AppReloadNeeded = True
        End If
    End Sub

    Private Sub CheckBoxUseCommonFX_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUseCommonFX.CheckedChanged, CheckBoxUseCommonFX.EnabledChanged
        ' Checked is forced True on every call, so the rate box state ends up depending only on
        ' whether the checkbox is enabled.
        CheckBoxUseCommonFX.Checked = True
        If CheckBoxUseCommonFX.Checked = True And CheckBoxUseCommonFX.Enabled = True Then
            TextBoxExRate.Enabled = True
        Else
            TextBoxExRate.Enabled = False
        End If

        If EventLock = False Then
            FieldsEdited = True
            RepsRefreshNeeded = True
        End If
    End Sub

    Private Sub TextBoxExRate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxExRate.Validating
        ' An empty entry is treated as a rate of 1.
        If TextBoxExRate.Text = "" Then TextBoxExRate.Text = "1"
        Dim rate As Double
        If Not Double.TryParse(TextBoxExRate.Text, rate) Then
            ' Cancelling keeps focus in the box until its text parses as a Double.
            e.Cancel = True
            MsgBox(My.Resources.ActualsFormMsgNumValidError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        If EventLock = False Then
            FieldsEdited = True
            RepsRefreshNeeded = True
        End If
    End Sub

    ''' <summary>
    ''' Name edits only mark the form edited; they do not request a report refresh or a module
    ''' reload.
    ''' </summary>
    Private Sub TextBoxes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        If EventLock = False Then
            FieldsEdited = True
        End If
    End Sub

    Private Sub ComboBoxesMultiple_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxInternalMultiple.SelectedIndexChanged, ComboBoxPresentationMultiple.SelectedIndexChanged
        If EventLock = False Then
            FieldsEdited = True
            RepsRefreshNeeded = True
            AppReloadNeeded = True
        End If
    End Sub

End Class
