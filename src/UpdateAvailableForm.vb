''' <summary>
''' Shows a modal prompt offering an update by comparing the running version with an offered one.
''' Callers pass the offered version and whether it is mandatory through the ShowDialog overload,
''' which stores both before the Load handler reads them. Load chooses label wording by whether the
''' major versions match and whether the update is mandatory. Install returns Yes and Later returns
''' No. FormClosing saves settings, postpones the next check on No, and keeps a mandatory prompt
''' open unless the result is Yes.
''' </summary>
Public Class UpdateAvailableForm

    Private AvailableVersion As System.Version
    Private CurrentMajorVer As Integer
    Private AvailableMajorVer As Integer
    Private UpdateMandatory As Boolean

    Public Overloads Function ShowDialog(ByVal AvailableVer As System.Version, ByVal Mandatory As Boolean) As System.Windows.Forms.DialogResult
        AvailableVersion = AvailableVer
        UpdateMandatory = Mandatory
        Return ShowDialog()
    End Function

    Private Sub UpdateAvailableForm_Load(sender As System.Object, e As System.EventArgs) _
            Handles Me.Load

        Dim v = My.Application.Info.Version
        ' The label's designer text is the format string: Major, Minor and Revision fill slots 0
        ' to 2, and Build is not shown.
        lblCurrentVersion.Text = String.Format(lblCurrentVersion.Text, v.Major, v.Minor, v.Revision)
        CurrentMajorVer = v.Major
        v = Nothing

        v = AvailableVersion
        lblAvailableVersion.Text = String.Format(lblAvailableVersion.Text, v.Major, v.Minor, v.Revision)
        AvailableMajorVer = v.Major
        v = Nothing

        If AvailableMajorVer = CurrentMajorVer Then
            ' The label holds two wordings split by "|": index 0 when the major versions match,
            ' index 1 when they differ.
            lblInfo1.Text = lblInfo1.Text.Split("|"c)(0)
            cbCheckOnStartup.Visible = False
        Else
            lblInfo1.Text = lblInfo1.Text.Split("|"c)(1)
            cbCheckOnStartup.Visible = True
        End If

        ' When the update is mandatory, index 1 is used and Later is disabled.
        If UpdateMandatory Then
            lblInfo2.Text = lblInfo2.Text.Split("|"c)(1)
            btnLater.Enabled = False
        Else
            lblInfo2.Text = lblInfo2.Text.Split("|"c)(0)
            btnLater.Enabled = True
        End If

        cbCheckOnStartup.Checked = My.Settings.AppUpdateCheckOnStartupYN
    End Sub

    Private Sub btnInstall_Click(sender As System.Object, e As System.EventArgs) _
        Handles btnInstall.Click
        DialogResult = DialogResult.Yes
        Close()
    End Sub

    Private Sub btnLater_Click(sender As System.Object, e As System.EventArgs) _
        Handles btnLater.Click
        DialogResult = DialogResult.No
        Close()
    End Sub

    Private Sub LinkLabelSupportWWW_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
        Handles LinkLabelSupportWWW.LinkClicked
        OpenWebPageProcess(My.Resources.AppUpdatesVersionInfoURL)
    End Sub

    Private Sub UpdateAvailableForm_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing

        With My.Settings
            ' The startup option is only stored when the check box was shown, which happens only
            ' when the major versions differ.
            If cbCheckOnStartup.Visible Then
                .AppUpdateCheckOnStartupYN = cbCheckOnStartup.Checked
            End If
            If DialogResult = DialogResult.No Then
                ' Declining pushes the last-check time ahead: one day for the same major version,
                ' seven days for a new one.
                If AvailableMajorVer = CurrentMajorVer Then
                    .AppUpdateLastCheck = Now.AddDays(1)
                Else
                    .AppUpdateLastCheck = Now.AddDays(7)
                End If
            End If
            .Save()
        End With

        ' Settings are saved above even when closing is cancelled here.
        If UpdateMandatory And DialogResult <> DialogResult.Yes Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If
    End Sub


    Private Sub UpdateAvailableForm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) _
        Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
