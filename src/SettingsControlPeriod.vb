' Edits the period settings: monthly or quarterly periods, the period that ends the year, the
' start and end years, and a plan year and period. Load reads My.Settings, clamps stored values,
' sets the spinner ranges and fills the controls while EventLock holds the change handlers back.
' Each later edit runs a change handler, which resets the ranges through AdjustPlanPeriod and sets
' FieldsEdited. ApplyChanges then writes the values back to My.Settings, but only after an edit.
#Region " Imports "
Imports System.Math
Imports SolnoLix.CommonFunctions
Imports System.Data.SqlServerCe
#End Region

Public Class SettingsControlPeriod

    Private Const AllowPermanentSettings As Boolean = False 'permanent through file

    Public AppReloadNeeded As Boolean = False
    ''' <summary>
    ''' Set by ApplyChanges when a start, end or plan value differs from the saved one, and never
    ''' cleared here.
    ''' </summary>
    Public DbRecalcNeeded As Boolean = False
    Public RepsRefreshNeeded As Boolean = False

    Dim Multiple() As Integer = {1, 1000, 1000000}
    ''' <summary>
    ''' Periods per year: 12 for "M" and 4 for "Q".
    ''' </summary>
    Dim MQMax As Byte
    Dim FirstPerStr As String
    Dim LastPerStr As String
    Dim MQType As String
    ''' <summary>
    ''' Extra years allowed after the start year. For example, with PeriodsMaxCount 60 and monthly
    ''' periods, 60 / 12 - 1 = 4, so the end year can reach start + 4.
    ''' </summary>
    Dim YrsMaxCount As Byte
    ''' <summary>
    ''' Starts True so the ValueChanged events raised while Load assigns values neither run the
    ''' handlers nor set FieldsEdited.
    ''' </summary>
    Dim EventLock As Boolean = True
    Dim FieldsEdited As Boolean = False
    Dim EnableOnOff As Boolean = False
    Dim ScannerPreviousOnOff As Boolean

#Region " Form Handlers "

    Private Sub SettingsControlPeriod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' LoadSettings: INITIALIZE BEFORE USE
        Dim FastStartup As Boolean = True

        ' Keeps the designer text as a format template, because AdjustPlanPeriod overwrites Text
        ' with the formatted range each time.
        LabelRange.Tag = LabelRange.Text

#Region " Retrieve Settings " 'WITH My.Settings

        With My.Settings

            If .p_PeriodType = "Q" Then
                cbPeriodType.SelectedIndex = 1
                MQMax = 4
            Else
                cbPeriodType.SelectedIndex = 0
                MQMax = 12
            End If
            MQType = .p_PeriodType

            YrsMaxCount = CByte(My.Settings.PeriodsMaxCount / MQMax - 1)
            If .p_PeriodMQEnd > MQMax Then .p_PeriodMQEnd = MQMax
            If .p_PeriodMQPlan > MQMax Then .p_PeriodMQPlan = MQMax
            If .p_PeriodYearStart > 2050 Then .p_PeriodYearStart = 2050 ' LIMIT SETTING
            ' The start year was capped at 2050 one line above, so a replaced end year becomes at
            ' most 2050 + YrsMaxCount.
            If .p_PeriodYearEnd > 2099 Then .p_PeriodYearEnd = .p_PeriodYearStart + YrsMaxCount 'LIMIT SETTING

            ' NumericUpDown.Value throws if it falls outside the current Minimum and Maximum, so
            ' these stored values must fit the designer ranges, which are narrowed only
            ' afterwards.
            NumericUpDownMQEnd.Value = CInt(.p_PeriodMQEnd)
            NumericUpDown1.Value = .p_PeriodYearStart
            NumericUpDown2.Value = .p_PeriodYearEnd
            NumericUpDown3.Value = .p_PeriodYearPlan
            NumericUpDown4.Value = CInt(.p_PeriodMQPlan)

            NumericUpDown1.Maximum = 2050
            NumericUpDown2.Minimum = NumericUpDown1.Value
            NumericUpDown2.Maximum = NumericUpDown1.Value + YrsMaxCount
            AdjustPlanPeriod()

        End With

#End Region

#Region " Enable Controls " 'WITH My.Settings

        With My.Settings

            ' FastStartup is True, so EnableOnOff ends False and the period type and end period
            ' stay disabled on every load.
            If .p_UseModuleActuals _
                Or .p_UseModuleScanner _
                Or .p_UseModulePeriodClose _
                Or ServiceMasterData.dtLibraryPlans.Rows.Count > 0 _
                Or FastStartup Then
                EnableOnOff = False
            Else
                EnableOnOff = True
            End If

        End With

#End Region

        cbPeriodType.Enabled = EnableOnOff
        NumericUpDownMQEnd.Enabled = EnableOnOff
        EventLock = False
    End Sub

#End Region

#Region " Save Setting "

    Public Function ApplyChanges() As Boolean

        ' Returns True without saving when no handler ran after Load.
        If Not FieldsEdited Then Return True

        With My.Settings

            If cbPeriodType.SelectedIndex = 0 Then
                .p_PeriodType = "M"
                .p_PeriodMQMax = 12
            Else
                .p_PeriodType = "Q"
                .p_PeriodMQMax = 4
            End If

            ' The end period is always written, but only changes to the year or plan values raise
            ' DbRecalcNeeded.
            .p_PeriodMQEnd = CByte(NumericUpDownMQEnd.Value)

            If .p_PeriodYearStart <> NumericUpDown1.Value _
                Or .p_PeriodYearEnd <> NumericUpDown2.Value _
                Or .p_PeriodYearPlan <> NumericUpDown3.Value _
                Or .p_PeriodMQPlan <> NumericUpDown4.Value _
                Then

                .p_PeriodYearStart = CInt(NumericUpDown1.Value)
                .p_PeriodYearEnd = CInt(NumericUpDown2.Value)
                .p_PeriodYearPlan = CInt(NumericUpDown3.Value)
                .p_PeriodMQPlan = CByte(NumericUpDown4.Value)
                DbRecalcNeeded = True

            End If

            .Save()

        End With

        FieldsEdited = False
        MainWindow.ReloadActiveModule()
        Return True

    End Function
#End Region

    Private Sub PerType_Or_FYend_Or_StartYr_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        NumericUpDown1.ValueChanged, NumericUpDownMQEnd.ValueChanged, cbPeriodType.SelectedIndexChanged

        If EventLock Then Exit Sub
        ' Widens the end year and end period ranges first, so the Value assignments below cannot
        ' fall outside limits left by the previous period type.
        NumericUpDown2.Minimum = 1999
        NumericUpDown2.Maximum = 2999
        NumericUpDownMQEnd.Minimum = 1
        NumericUpDownMQEnd.Maximum = 12

        If cbPeriodType.SelectedIndex = 1 Then
            MQType = "Q"
            MQMax = 4
        Else
            MQType = "M"
            MQMax = 12
        End If

        ' For example, switching from monthly with end period 12 to quarterly sets the end period
        ' to 4 before the Maximum drops to 4.
        If NumericUpDownMQEnd.Value > CInt(MQMax) Then NumericUpDownMQEnd.Value = CInt(MQMax)
        NumericUpDownMQEnd.Maximum = CInt(MQMax)

        YrsMaxCount = CByte(My.Settings.PeriodsMaxCount / MQMax - 1)
        ' Any change to type, end period or start year resets the end year to the furthest year
        ' allowed.
        NumericUpDown2.Value = NumericUpDown1.Value + YrsMaxCount
        NumericUpDown2.Maximum = NumericUpDown1.Value + YrsMaxCount
        NumericUpDown2.Minimum = NumericUpDown1.Value
        AdjustPlanPeriod()
        FieldsEdited = True

    End Sub

    Private Sub NumericUpDown2or3or4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        NumericUpDown2.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown4.ValueChanged

        If EventLock Then Exit Sub
        AdjustPlanPeriod()
        FieldsEdited = True

    End Sub

    ''' <summary>
    ''' Keeps the plan year and plan period inside the range from the first period to the last, then
    ''' narrows the plan spinners and refreshes the end period boxes and the range label.
    ''' </summary>
    Private Sub AdjustPlanPeriod()

        'PLAN YR MUST BE IN FY AND PLAN MQ MUST BE IN FY'S LAST YR => FIX THESE 2
        NumericUpDown3.Minimum = 1999 'DICTATES MQ STARTYR MINIMUM SETTING
        NumericUpDown3.Maximum = 2999 'DICTATES MQ ENDYR MAXIMUM SETTING
        ' Widened so the clamping assignments below cannot throw against limits left by the
        ' previous call.
        NumericUpDown4.Maximum = 12
        'MinimumValues are important above; They are used below an don't reset automatically

        'SET MAXIMUM AND MINIMUM VALUES FOR PLAN YR AND PLAN MQ:

        'PLAN YR MINIMUM IS THE 0 WHEN FY STARTS
        'PLAN MQ MINIMUM COMES FROM (YR MINIMUM, MQTYPE, AND MQENDMQ)

        If NumericUpDown3.Value < ToCalYr(CInt(NumericUpDown1.Value), 1, MQType, CByte(NumericUpDownMQEnd.Value)) Then
            NumericUpDown3.Value = ToCalYr(CInt(NumericUpDown1.Value), 1, MQType, CByte(NumericUpDownMQEnd.Value))
            NumericUpDown4.Value = 1
        End If

        'PLAN YR MAXIMUM IS THE LAST YR WHEN FY ENDS
        'PLAN MQ MAXIMUM COMES FROM (YR MAXIMUM, MQTYPE, AND MQENDMQ)

        If NumericUpDown3.Value > NumericUpDown2.Value Then NumericUpDown3.Value = NumericUpDown2.Value

        ' In the first year of the range, the plan period cannot come before the period ToCalMQ
        ' returns for period 1.
        If NumericUpDown3.Value = ToCalYr(CInt(NumericUpDown1.Value), 1, MQType, CByte(NumericUpDownMQEnd.Value)) _
            AndAlso NumericUpDown4.Value < ToCalMQ(1, MQType, CByte(NumericUpDownMQEnd.Value)) Then

            NumericUpDown4.Value = ToCalMQ(1, MQType, CByte(NumericUpDownMQEnd.Value))

        End If

        ' In the end year, the plan period cannot pass the end period. For example, with quarterly
        ' periods ending at Q2, plan period 4 becomes 2.
        If NumericUpDown3.Value = NumericUpDown2.Value Then
            If NumericUpDown4.Value > NumericUpDownMQEnd.Value Then NumericUpDown4.Value = NumericUpDownMQEnd.Value
        End If

        ' The ranges are narrowed only after the values have been clamped, so no assignment above
        ' can fall outside them.
        NumericUpDown3.Minimum = ToCalYr(CInt(NumericUpDown1.Value), 1, MQType, CByte(NumericUpDownMQEnd.Value))
        NumericUpDown3.Maximum = NumericUpDown2.Value
        NumericUpDown4.Maximum = CInt(MQMax)

        TextBoxMQEnd1.Text = MQType & NumericUpDownMQEnd.Value
        TextBoxMQEnd2.Text = MQType & NumericUpDownMQEnd.Value

        FirstPerStr = ToPerStr(ToCalYr(CInt(NumericUpDown1.Value), 1, MQType, CByte(NumericUpDownMQEnd.Value)), ToCalMQ(1, MQType, CByte(NumericUpDownMQEnd.Value)))
        ' The last period is the end year paired with the end period.
        LastPerStr = ToPerStr(CInt(NumericUpDown2.Value), CByte(NumericUpDownMQEnd.Value))
        LabelRange.Text = String.Format(LabelRange.Tag, FirstPerStr, LastPerStr)

    End Sub

End Class
