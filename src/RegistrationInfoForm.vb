' Shows the current license holder, expiry and edition, read from My.Settings and
' ServiceGlobalVariables. On load, the designer text of three boxes is saved into their Tag before
' RefreshInfo overwrites it. RefreshInfo runs again whenever RegistrationForm returns OK. When the
' user closes the form and RegInfoChanged is set, a restart message appears and MainWindow is
' closed with AppRestarting raised.
Imports System.Windows.Forms

Public Class RegistrationInfoForm

  '--- set license info
  Private RegInfoChanged As Boolean = False

  Private Sub RegistrationInfoForm_Load(sender As System.Object, _
                                        e As System.EventArgs) Handles MyBase.Load
    ' These Tag copies must be made before RefreshInfo runs, because it replaces the text the
    ' designer gave.
    Me.tbLicType.Tag = Me.tbLicType.Text
    Me.tbExpiry.Tag = Me.tbExpiry.Text
    Me.tbLicVersion.Tag = Me.tbLicVersion.Text
    RefreshInfo()
  End Sub

  Private Sub RefreshInfo()
    With My.Settings
      tbLicensee.Text = .AppLicHolder
      tbLicType.Text = "N/A"

      ' An expiry after 1 January 2090, such as 31 December 2099, shows the saved designer text
      ' instead of a date.
      If .AppLicValidDate.Date > New Date(2090, 1, 1).Date Then
        tbExpiry.Text = CType(Me.tbExpiry.Tag, String)
      Else
        tbExpiry.Text = CStr(.AppLicValidDate)
      End If
    End With
    tbLicVersion.Text = ServiceGlobalVariables.AppEdition.ToString
  End Sub

  '--- change license key
  Private Sub btnChangeKey_Click(sender As System.Object, _
                                 e As System.EventArgs) Handles btnChangeKey.Click
    Dim result As System.Windows.Forms.DialogResult = RegistrationForm.ShowDialog(Me)
    If result = System.Windows.Forms.DialogResult.OK Then
      RefreshInfo()
    End If
  End Sub

  Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub RegistrationInfoForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    Me.Dispose()

    ' Closes started by code or by shutdown skip the restart path.
    If e.CloseReason = CloseReason.UserClosing Then
      If RegInfoChanged Then
        MsgBox(My.Resources.AppMsgRestart, MsgBoxStyle.Information, My.Application.Info.Title)
        ServiceGlobalVariables.AppRestarting = True
        MainWindow.Close()
      End If
    End If
  End Sub

End Class
