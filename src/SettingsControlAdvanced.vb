''' <summary>
''' Lets the user edit the advanced settings: integrity accuracy, integrity checking at cost-centre
''' level, and the update check on startup. Load copies the saved values into the controls. The
''' Validating and Validated handlers keep the accuracy box numeric and within 0 to 1000.
''' ApplyChanges writes changed values back to My.Settings. The public flags tell the caller what
''' follow-up work is needed, with DbRecalcNeeded raised when the accuracy or cost-centre integrity
''' setting changes or a full recalculation is forced.
''' </summary>
Public Class SettingsControlAdvanced

    Public AppReloadNeeded As Boolean = False
    Public DbRecalcNeeded As Boolean = False
    Public RepsRefreshNeeded As Boolean = False

    Private Sub SettingsControlAdvanced_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim AppSettings = My.Settings

        lblCurrencySymbol.Text = AppSettings.p_CurrencyInternalSymbol

        tbIntegrityAccuracy.Text = FormatNumber(AppSettings.p_IntegrityAccuracy, 1, TriState.True, TriState.False, TriState.False)
        ' The cost-centre check is offered only when structure cost centres are used. Otherwise it
        ' stays unchecked, so ApplyChanges stores False.
        If AppSettings.p_UseStructureCostCentres Then
            cbCheckCCIntegrity.Enabled = True
            cbCheckCCIntegrity.Checked = AppSettings.p_IntegrityOnCCLevel
        Else
            cbCheckCCIntegrity.Enabled = False
            cbCheckCCIntegrity.Checked = False
        End If

        cbCheckForUpdates.Checked = AppSettings.AppUpdateCheckOnStartupYN

        AppSettings = Nothing

    End Sub

    Private Sub btnForceRecalculateAll_Click(sender As System.Object, e As System.EventArgs) Handles btnForceRecalculateAll.Click
        ' Sets the global request for a full recalculation and also reports the need to the
        ' caller.
        ServiceGlobalVariables.ExecRqTrRecalcAll = True
        DbRecalcNeeded = True
    End Sub

    Private Sub tbIntegrityAccuracy_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbIntegrityAccuracy.Validating
        ' An empty box is restored to the saved value instead of being rejected.
        If tbIntegrityAccuracy.Text = "" Then
            tbIntegrityAccuracy.Text = FormatNumber(My.Settings.p_IntegrityAccuracy, 1, TriState.True, TriState.False, TriState.False)
        End If

        If IsNumeric(tbIntegrityAccuracy.Text) Then
            e.Cancel = False
        Else
            ' Cancelling keeps focus in the box until numeric text is entered.
            e.Cancel = True
            MsgBox(My.Resources.ActualsFormMsgNumValidError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            tbIntegrityAccuracy.SelectAll()
        End If
    End Sub

    Private Sub tbIntegrityAccuracy_Validated(sender As Object, e As System.EventArgs) Handles tbIntegrityAccuracy.Validated
        Dim IntegAccVal As Decimal
        Dim res As Boolean

        res = Decimal.TryParse(tbIntegrityAccuracy.Text, IntegAccVal)
        ' Runs only after Validating accepted the text, then clamps it. For example, 2500 becomes
        ' "1000.0" because digit grouping is off.
        If IntegAccVal > 1000 Then
            tbIntegrityAccuracy.Text = FormatNumber(1000, 1, TriState.True, TriState.False, TriState.False)
        End If
        If IntegAccVal < 0 Then
            tbIntegrityAccuracy.Text = FormatNumber(0, 1, TriState.True, TriState.False, TriState.False)
        End If

    End Sub

    Public Function ApplyChanges() As Boolean
        Dim AppSettings = My.Settings

        Dim IntegrityAccuracyVal As Decimal
        Decimal.TryParse(tbIntegrityAccuracy.Text, IntegrityAccuracyVal)
        If IntegrityAccuracyVal <> AppSettings.p_IntegrityAccuracy Then
            AppSettings.p_IntegrityAccuracy = IntegrityAccuracyVal
            DbRecalcNeeded = True
        End If
        ' True when the saved value differs from the checkbox.
        If AppSettings.p_IntegrityOnCCLevel = Not cbCheckCCIntegrity.Checked Then
            AppSettings.p_IntegrityOnCCLevel = cbCheckCCIntegrity.Checked
            DbRecalcNeeded = True
        End If
        If cbCheckForUpdates.Checked <> AppSettings.AppUpdateCheckOnStartupYN Then
            AppSettings.AppUpdateCheckOnStartupYN = cbCheckForUpdates.Checked
        End If
        AppSettings.Save()
        AppSettings = Nothing

        ' Always reports success.
        Return True
    End Function

End Class
