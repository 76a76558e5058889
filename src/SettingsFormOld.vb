' Lets the user view and edit the entity names, the currency multiples and symbols, the exchange
' rate and the planning period layout kept in My.Settings. Form_Load copies the settings into the
' controls while EventLock holds back the change handlers, and ApplyChanges, run only from OK,
' writes them back and saves. The handlers for period type, fiscal end and start year recompute
' the allowed year range, then call AdjustPlanPeriod, which keeps the plan year and month between
' the first and last period and refreshes the range label. While the form is open, scanner auto
' mode is off and TrMan is turned off, and closing restores both.
Imports BizCtrlsLib
Imports BizCtrlsLib.BizGrid

Public Class SettingsFormOld

#Region " Custom variables "
    Private Const AllowPermanentSettings As Boolean = False
    ''' <summary>
    ''' Kept in ascending order, as Array.BinarySearch in Form_Load needs; combo index i stands for
    ''' Multiple(i), so index 1 means 1000.
    ''' </summary>
    Private Multiple() As Integer = New Integer() {1, 1000, 1000000}
    ''' <summary>
    ''' Periods per year: 12 when MQType is "M", 4 when it is "Q". MQType is also the letter used in
    ''' the period strings.
    ''' </summary>
    Private MQMax As Byte
    Private FirstPerStr As String
    Private LastPerStr As String
    Private MQType As String
    ''' <summary>
    ''' Years that may follow the start year, PeriodsMaxCount / MQMax - 1; as a Byte it takes the
    ''' rounded result of the division.
    ''' </summary>
    Private YrsMaxCount As Byte
    ''' <summary>
    ''' Stays True until the end of Form_Load, so the handlers fired while the loaded values are
    ''' assigned neither mark edits nor recompute ranges.
    ''' </summary>
    Private EventLock As Boolean = True
    Private NeedsRecalculate As Boolean = False
    Private FieldsEdited As Boolean = False
    Private EnableOnOff As Boolean = False
    Private ScannerPreviousOnOff As Boolean
#End Region

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Enabled again in SettingsForm_Shown, so ApplyChanges cannot run before loading has
        ' finished.
        btnOK.Enabled = False
        btnCancel.Enabled = False

        Dim s As My.MySettings = My.Settings
        ' Remembered so FormClosing can restore it, since auto mode is off while the form is open.
        ScannerPreviousOnOff = s.ScannerAutoMode
        s.ScannerAutoMode = False

        With My.Settings
            Me.BackColor = .UIThemeChildWindowBackColor
        End With

        TextBox1.Text = s.p_EntityNameFull
        TextBox2.Text = s.p_EntityNameShort

        ' BinarySearch turns the stored multiple into its index, e.g. 1000000 selects index 2.
        ComboBoxInternalMultiple.SelectedIndex = Array.BinarySearch(Multiple, s.p_CurrencyInternalMultiple)
        ComboBoxInternalSymbol.SelectedItem = s.p_CurrencyInternalSymbol
        ComboBoxPresentationMultiple.SelectedIndex = Array.BinarySearch(Multiple, s.p_CurrencyPresentationMultiple)
        ComboBoxPresentationSymbol.SelectedItem = s.p_CurrencyPresentationSymbol
        TextBoxExRate.Text = s.p_CurrencyExchangeRate
        CheckBoxUseCommonFX.Checked = s.p_CurrencyUseCommonFX

        ' The designer text is kept in Tag as the format string that AdjustPlanPeriod fills with
        ' the first and last period strings.
        LabelRange.Tag = LabelRange.Text

        ' <ThemeAware>
        If CheckBoxUseCommonFX.Checked And CheckBoxUseCommonFX.Enabled Then
            TextBoxExRate.Enabled = True
        Else
            TextBoxExRate.Enabled = False
        End If
        ' </ThemeAware>

        With My.Settings
            If .p_PeriodType = "Q" Then
                cbPeriodType.SelectedIndex = 1
                MQMax = 4
            Else
                cbPeriodType.SelectedIndex = 0
                MQMax = 12
            End If
            MQType = .p_PeriodType
            ' For example, if PeriodsMaxCount were 120, a monthly layout allows 9 further years
            ' and a quarterly one 29.
            YrsMaxCount = My.Settings.PeriodsMaxCount / MQMax - 1

            ' Stored values are clamped first so that they fit the period type and the bounds set
            ' below; an end year past 2099 becomes start plus YrsMaxCount.
            If .p_PeriodMQEnd > MQMax Then .p_PeriodMQEnd = MQMax
            If .p_PeriodMQPlan > MQMax Then .p_PeriodMQPlan = MQMax
            If .p_PeriodYearStart > 2050 Then .p_PeriodYearStart = 2050
            If .p_PeriodYearEnd > 2099 Then .p_PeriodYearEnd = .p_PeriodYearStart + YrsMaxCount

            NumericUpDownMQEnd.Value = .p_PeriodMQEnd
            NumericUpDown1.Value = .p_PeriodYearStart
            NumericUpDown2.Value = .p_PeriodYearEnd
            NumericUpDown3.Value = .p_PeriodYearPlan
            NumericUpDown4.Value = .p_PeriodMQPlan

            ' Bounds are set after the values; with start 2024 and YrsMaxCount 9 the end year may
            ' range from 2024 to 2033.
            NumericUpDown1.Maximum = 2050
            NumericUpDown2.Minimum = NumericUpDown1.Value
            NumericUpDown2.Maximum = NumericUpDown1.Value + YrsMaxCount
            AdjustPlanPeriod()
        End With

        ' The trailing Or True makes this branch always run, so EnableOnOff is False and the four
        ' controls below are disabled whatever the module settings are.
        If My.Settings.p_UseModuleActuals Or My.Settings.p_UseModuleScanner Or My.Settings.p_UseModulePeriodClose _
            Or ServiceMasterData.dtLibraryPlans.Rows.Count > 0 Or True Then
            EnableOnOff = False
        Else
            EnableOnOff = True
        End If
        cbPeriodType.Enabled = EnableOnOff
        NumericUpDownMQEnd.Enabled = EnableOnOff
        ComboBoxInternalMultiple.Enabled = EnableOnOff
        ComboBoxInternalSymbol.Enabled = EnableOnOff

        EventLock = False
    End Sub

    Private Sub SettingsForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Turned back on in FormClosing.
        If My.Forms.MainWindow.TrMan IsNot Nothing Then My.Forms.MainWindow.TrMan.TurnOff()
        btnOK.Enabled = True
        btnCancel.Enabled = True
    End Sub

    Private Sub ApplyChanges()
        NeedsRecalculate = False

        With My.Settings
            ' Compared untrimmed but stored trimmed, so trailing spaces alone still cause a write.
            If .p_EntityNameFull <> TextBox1.Text Or .p_EntityNameShort <> TextBox2.Text Then
                .p_EntityNameFull = Trim(TextBox1.Text)
                .p_EntityNameShort = Trim(TextBox2.Text)
            End If
            Dim caption As String
            ' The main window caption shows the short name, or the untitled resource when it is
            ' empty, plus the database path.
            If .p_EntityNameShort <> "" Then caption = .p_EntityNameShort Else caption = My.Resources.CaptionUntitled
            My.Forms.MainWindow.Text = My.Application.Info.Title & " - " & caption & " (" & _
                    .AppDbFolder & "\" & .AppDbFileMainStorage & ")"

            ' Reverses the BinarySearch mapping from Form_Load: the combo index picks the
            ' multiple.
            .p_CurrencyInternalMultiple = Multiple(ComboBoxInternalMultiple.SelectedIndex)
            .p_CurrencyInternalSymbol = ComboBoxInternalSymbol.SelectedItem.ToString
            .p_CurrencyPresentationMultiple = Multiple(ComboBoxPresentationMultiple.SelectedIndex)
            .p_CurrencyPresentationSymbol = ComboBoxPresentationSymbol.SelectedItem.ToString
            ' Double.Parse depends on TextBoxExRate_Validating having already rejected text that
            ' does not parse.
            .p_CurrencyExchangeRate = Double.Parse(TextBoxExRate.Text)
            .p_CurrencyUseCommonFX = CheckBoxUseCommonFX.Checked

            If cbPeriodType.SelectedIndex = 0 Then
                .p_PeriodType = "M"
                .p_PeriodMQMax = 12
            Else
                .p_PeriodType = "Q"
                .p_PeriodMQMax = 4
            End If

            .p_PeriodMQEnd = NumericUpDownMQEnd.Value

            ' Only a change in one of these four year or plan values sets NeedsRecalculate, which
            ' after Save sets ServiceGlobalVariables.ExecRqTrRecalcAll.
            If .p_PeriodYearStart <> NumericUpDown1.Value Or .p_PeriodYearEnd <> NumericUpDown2.Value _
                Or .p_PeriodYearPlan <> NumericUpDown3.Value Or .p_PeriodMQPlan <> NumericUpDown4.Value Then
                .p_PeriodYearStart = NumericUpDown1.Value
                .p_PeriodYearEnd = NumericUpDown2.Value
                .p_PeriodYearPlan = NumericUpDown3.Value
                .p_PeriodMQPlan = NumericUpDown4.Value

                NeedsRecalculate = True
            End If

            .Save()
        End With

        If NeedsRecalculate Then ServiceGlobalVariables.ExecRqTrRecalcAll = True

        FieldsEdited = False
    End Sub

    ''' <summary>
    ''' Shows the pair as "1 &lt;presentation&gt;" against "&lt;internal&gt;". Equal symbols force
    ''' the rate to 1 and disable the checkbox, and its EnabledChanged handler then disables the
    ''' rate box.
    ''' </summary>
    Private Sub ComboBoxSymbols_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles ComboBoxInternalSymbol.SelectedIndexChanged, ComboBoxPresentationSymbol.SelectedIndexChanged
        If ComboBoxPresentationSymbol.SelectedIndex > -1 And ComboBoxInternalSymbol.SelectedIndex > -1 Then
            Dim sPresSym As String = ComboBoxPresentationSymbol.SelectedItem.ToString
            Dim sIntrSym As String = ComboBoxInternalSymbol.SelectedItem.ToString
            TextBoxLeftCurrency.Text = "1 " + sPresSym
            TextBoxRightCurrency.Text = sIntrSym
            If sPresSym = sIntrSym Then
                CheckBoxUseCommonFX.Enabled = False
                TextBoxExRate.Text = "1"
            Else
                CheckBoxUseCommonFX.Enabled = True
            End If
        End If

        If Not EventLock Then FieldsEdited = True
    End Sub

    ''' <summary>
    ''' Handles EnabledChanged as well, so the rate box also follows the checkbox when the symbol
    ''' handler enables or disables it; the box is editable only while the checkbox is both checked
    ''' and enabled.
    ''' </summary>
    Private Sub CheckBoxUseCommonFX_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles CheckBoxUseCommonFX.CheckedChanged, CheckBoxUseCommonFX.EnabledChanged
        CheckBoxUseCommonFX.Checked = True  ' always True

        ' <ThemeAware>
        If CheckBoxUseCommonFX.Checked And CheckBoxUseCommonFX.Enabled Then
            TextBoxExRate.Enabled = True
        Else
            TextBoxExRate.Enabled = False
        End If
        ' </ThemeAware>

        If Not EventLock Then FieldsEdited = True
    End Sub

    Private Sub TextBoxExRate_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) _
     Handles TextBoxExRate.Validating
        ' An empty box counts as rate 1. Text that does not parse cancels validation, which keeps
        ' focus in the box, and shows the message.
        If TextBoxExRate.Text = "" Then TextBoxExRate.Text = "1"
        Dim rate As Double
        If Not Double.TryParse(TextBoxExRate.Text, rate) Then
            e.Cancel = True
            MsgBox(My.Resources.ActualsFormMsgNumValidError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        End If

        If Not EventLock Then FieldsEdited = True
    End Sub

    Private Sub PerType_Or_FYend_Or_StartYr_Changed(sender As Object, e As EventArgs) _
     Handles NumericUpDownMQEnd.ValueChanged, NumericUpDown1.ValueChanged, cbPeriodType.SelectedIndexChanged
        ' let me make Year range up to 1999:2999 in this FORM!!! It'll be adjusted later on
        If EventLock Then Exit Sub

        ' Bounds are widened before any Value is set, because NumericUpDown throws when a Value
        ' falls outside Minimum..Maximum; they are narrowed again below.
        NumericUpDown2.Minimum = 1999
        NumericUpDown2.Maximum = 2999
        NumericUpDownMQEnd.Minimum = 1
        NumericUpDownMQEnd.Maximum = 12  ' Max for monthly values

        If cbPeriodType.SelectedIndex = 1 Then
            MQType = "Q"
            MQMax = 4
        Else
            MQType = "M"
            MQMax = 12
        End If

        If NumericUpDownMQEnd.Value > MQMax Then NumericUpDownMQEnd.Value = MQMax  ' in case MQ changes to "Q" from "Month"
        ' For example, switching from monthly with end 9 to quarterly clamps the value to 4 and
        ' then caps the maximum at 4.
        NumericUpDownMQEnd.Maximum = MQMax

        YrsMaxCount = My.Settings.PeriodsMaxCount / MQMax - 1
        ' The end year resets to the furthest year allowed, e.g. start 2024 plus 9 gives 2033, and
        ' the bounds then shrink to start..2033.
        NumericUpDown2.Value = NumericUpDown1.Value + YrsMaxCount
        NumericUpDown2.Maximum = NumericUpDown1.Value + YrsMaxCount
        NumericUpDown2.Minimum = NumericUpDown1.Value

        AdjustPlanPeriod()
        FieldsEdited = True
    End Sub

    Private Sub NumericUpDown2or3or4_ValueChanged(sender As Object, e As EventArgs) _
     Handles NumericUpDown2.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown4.ValueChanged
        If EventLock Then Exit Sub
        AdjustPlanPeriod()
        FieldsEdited = True
    End Sub

    ''' <summary>
    ''' Clamps the plan year (NumericUpDown3) and plan period (NumericUpDown4) to the span from the
    ''' first period of the start year, as ToCalYr and ToCalMQ convert it, to MQEnd of the end year.
    ''' It uses whatever MQType and MQMax were last set.
    ''' </summary>
    Private Sub AdjustPlanPeriod()
        NumericUpDown3.Minimum = 1999
        NumericUpDown3.Maximum = 2999
        NumericUpDown4.Maximum = 12

        ' A plan year before the first year moves to that year with period 1; the next check then
        ' raises the period to the first one.
        If NumericUpDown3.Value < ToCalYr(NumericUpDown1.Value, 1, MQType, NumericUpDownMQEnd.Value) Then
            NumericUpDown3.Value = ToCalYr(NumericUpDown1.Value, 1, MQType, NumericUpDownMQEnd.Value)
            NumericUpDown4.Value = 1
        End If
        If NumericUpDown3.Value > NumericUpDown2.Value Then NumericUpDown3.Value = NumericUpDown2.Value
        If NumericUpDown3.Value = ToCalYr(NumericUpDown1.Value, 1, MQType, NumericUpDownMQEnd.Value) Then
            If NumericUpDown4.Value < ToCalMQ(1, MQType, NumericUpDownMQEnd.Value) Then _
                NumericUpDown4.Value = ToCalMQ(1, MQType, NumericUpDownMQEnd.Value)
        End If
        ' In the end year the plan period may not pass the fiscal end, e.g. end 2033 with MQEnd 6
        ' turns plan 2033 period 9 into 6.
        If NumericUpDown3.Value = NumericUpDown2.Value Then _
            If NumericUpDown4.Value > NumericUpDownMQEnd.Value Then NumericUpDown4.Value = NumericUpDownMQEnd.Value

        ' Narrowed only after every value has been clamped, for the same reason bounds are widened
        ' first.
        NumericUpDown3.Minimum = ToCalYr(NumericUpDown1.Value, 1, MQType, NumericUpDownMQEnd.Value)
        NumericUpDown3.Maximum = NumericUpDown2.Value
        NumericUpDown4.Maximum = MQMax

        TextBoxMQEnd1.Text = MQType & NumericUpDownMQEnd.Value
        TextBoxMQEnd2.Text = MQType & NumericUpDownMQEnd.Value

        FirstPerStr = ToCalYr(NumericUpDown1.Value, 1, MQType, NumericUpDownMQEnd.Value) & MQType & ToCalMQ(1, MQType, NumericUpDownMQEnd.Value)
        ' For example, 2033, "M" and 6 give "2033M6".
        LastPerStr = NumericUpDown2.Value & MQType & NumericUpDownMQEnd.Value
        LabelRange.Text = String.Format(LabelRange.Tag, FirstPerStr, LastPerStr)
    End Sub

    ''' <summary>
    ''' Undoes the changes made by Form_Load and SettingsForm_Shown. Turning TrMan on and restoring
    ''' scanner auto mode happen here, so they also apply when closing through Cancel.
    ''' </summary>
    Private Sub PeriodCloseForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        btnOK.Enabled = False
        btnCancel.Enabled = False
        If My.Forms.MainWindow.TrMan IsNot Nothing Then My.Forms.MainWindow.TrMan.TurnOn()

        e.Cancel = False
        My.Settings.ScannerAutoMode = ScannerPreviousOnOff
    End Sub

    Private Sub SettingsForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form's resources once it is closed.
        Me.Dispose()
    End Sub

    Private Sub TextBoxes_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        If Not EventLock Then FieldsEdited = True
    End Sub
    Private Sub ComboBoxesMultiple_SelectedIndexChanged(sender As Object, e As EventArgs) _
     Handles ComboBoxInternalMultiple.SelectedIndexChanged, ComboBoxPresentationMultiple.SelectedIndexChanged
        If Not EventLock Then FieldsEdited = True
    End Sub

    ''' <summary>
    ''' Cancel closes without ApplyChanges, so any edited fields are not written to My.Settings.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ApplyChanges()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
