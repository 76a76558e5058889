' Handles the registration dialog, where the user enters a licence holder and key. An empty key
' records a free licence in the saved settings. A non-empty key is passed to AppLicKeyClass for
' checking. If it passes and has not expired, its holder, key, dates and switches are saved, and
' the in-memory edition globals are set from them.
Imports System.Globalization
Imports System.Threading
Imports System.ComponentModel
Public Class RegistrationForm

    Public Sub New()

        Dim lang As String = My.Settings.OptionsUILang
        ' An empty or one-character setting leaves the thread's UI culture unchanged. This must
        ' run before InitializeComponent so the designer loads its localized resources in the
        ' chosen culture.
        If Len(lang) > 1 Then Thread.CurrentThread.CurrentUICulture = New CultureInfo(lang)

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub RegistrationForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Tag keeps the full designer text, and the label shows only the part after the first "|".
        ' For example, "a|b" displays "b". Text with no "|" makes index 1 throw.
        LabelFreeInfo.Tag = LabelFreeInfo.Text
        LabelFreeInfo.Text = LabelFreeInfo.Tag.ToString.Split("|")(1)
        tbLicensee.Text = My.Settings.AppLicHolder
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        'Trim text
        tbLicensee.Text = Trim(tbLicensee.Text)
        tbKey.Text = Trim(tbKey.Text)
        ' The button stays disabled during a one-second pause and while the key is checked.
        btnOK.Enabled = False
        Thread.Sleep(1000)

        ' A blank key is not an error; it switches the settings and globals to the free edition
        ' and closes with OK.
        If tbKey.Text = String.Empty Then

            With My.Settings
                .AppLicHolder = ""
                .AppLicKey = "FREE"
                .AppLicValidDate = New Date(2099, 1, 1)
                .AppLicType = 2
                .AppLicSwitch = 0
                .Save()
            End With

            ServiceGlobalVariables.AppEdition = ServiceGlobalVariables.AppEditionEnum.FREE
            ServiceGlobalVariables.AppLicVersion = 0
            ServiceGlobalVariables.AppLicSerialNum = 0

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Else

            Dim kchk As New AppLicKeyClass
            Dim chkresult As Boolean = kchk.ValidateLicence(SStr, tbLicensee.Text, tbKey.Text)

            If chkresult Then
                Dim validdate As Date = kchk.ValidDate
                ' Only the date parts are compared, so a key stays valid through its valid date.
                ' For example, a valid date of today passes, while yesterday fails with the
                ' wrong-key message.
                If Date.Now.Date > validdate.Date Then
                    MsgBox(My.Resources.AppLicMsgWrongKey, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Else
                    MsgBox(My.Resources.AppLicMsgCorrectKey, MsgBoxStyle.Information, My.Application.Info.Title)

                    'Save licence data
                    With My.Settings
                        .AppLicHolder = tbLicensee.Text
                        .AppLicKey = tbKey.Text
                        .AppLicValidDate = validdate
                        .AppLicType = kchk.LicenceType
                        .AppLicSwitch = kchk.VersionSwitch
                        .AppLastUsedDate = Date.Now.Date
                        .Save()
                    End With

                    'Set in-memory global vars
                    Select Case kchk.Switch1
                        Case 0, 1
                            ServiceGlobalVariables.AppEdition = ServiceGlobalVariables.AppEditionEnum.Enterprise
                        Case 2
                            ServiceGlobalVariables.AppEdition = ServiceGlobalVariables.AppEditionEnum.Standard
                        Case Else
                            ServiceGlobalVariables.AppEdition = ServiceGlobalVariables.AppEditionEnum.NotSet
                    End Select

                    ServiceGlobalVariables.AppLicVersion = kchk.Switch1
                    ServiceGlobalVariables.AppLicSerialNum = kchk.Switch3

                    'Open www link
                    CommonFunctions.OpenWebPageProcess(My.Resources.wwwRegistered)

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()

                End If
            Else

                MsgBox(My.Resources.AppLicMsgWrongKey, MsgBoxStyle.Exclamation, My.Application.Info.Title)

            End If

        End If

        ' This is reached after a failed or expired key, so the user can retry.
        btnOK.Enabled = True

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub RegistrationForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed on close, so the same instance cannot be shown again.
        Me.Dispose()
    End Sub
End Class
