Friend Module LicEvaluator
    Friend Const SStr As String = "LIC_SALT_PLACEHOLDER"    'Don't change do not reset this custom code, it is needed for the generate the same key for a user
    Friend Const AppLicFreeKey As String = "FREE"

    'Begin evaluateing ------------------------------------------------------------------------------


    Public Function LicEvaluated() As Boolean
        'Check all valid keys and setup the global variables

        'Begin to evaluate keys ---------------------------------------------------------------

        If My.Settings.AppLicKey = AppLicFreeKey Then


            ' The free key skips ValidateLicence and is saved at once with fixed values.
            With My.Settings
                .AppLicHolder = ""
                .AppLicValidDate = New Date(2099, 1, 1)
                .AppLicType = 2
                .AppLicSwitch = 0
                ' The paid-key path compares this date with today to detect a clock that has been
                ' set back.
                .AppLastUsedDate = Date.Now.Date
                .Save()
            End With

            'Change app edition
            AppEdition = AppEditionEnum.FREE
            AppLicVersion = 0
            AppLicSerialNum = 0

            Return True
        End If

        Dim myKey As New AppLicKeyClass
        Dim licValid As Boolean
        licValid = myKey.ValidateLicence(SStr, My.Settings.AppLicHolder, My.Settings.AppLicKey)

        If licValid Then
            Dim d As Date = myKey.ValidDate
            ' The key is still accepted on its valid date and expires the day after.
            If Date.Now.Date > d.Date Then
                CloseSplash()
                MsgBox(My.Resources.AppLicMsgExpired, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                If AppRegister() Then
                    Return True
                Else
                    Return False
                End If
            ElseIf My.Settings.AppLastUsedDate.Date > Date.Now.Date OrElse My.Settings.AppBlackListed Then ' The system time is earlier last usage
                CloseSplash()
                MsgBox("Invalid system time detected. You need to register you copy with a new licence. Contact your vendor for more information.", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                ' The flag is saved before the dialog so it stays set even if the user exits.
                My.Settings.AppBlackListed = True
                My.Settings.Save()
                If AppRegister() Then
                    Return True
                Else
                    Return False
                End If
            Else
                With My.Settings
                    .AppLicValidDate = d
                    .AppLicType = myKey.LicenceType
                    .AppLicSwitch = myKey.VersionSwitch
                    .AppLastUsedDate = Date.Now.Date 'No need to save .save()
                End With

                ' Switch1 picks the edition, and any value above 2 leaves it NotSet.
                Select Case myKey.Switch1
                    Case 0, 1 'In Australia company holds 0 but without ABN (unregistered company) holds 1
                        AppEdition = AppEditionEnum.Enterprise
                    Case 2
                        AppEdition = AppEditionEnum.Standard
                    Case Else
                        AppEdition = AppEditionEnum.NotSet

                End Select
                AppLicVersion = myKey.Switch1
                AppLicSerialNum = myKey.Switch3

                Return True
            End If


        Else
            'Invalid license key found, need to register this copy
            CloseSplash()
            ' The terms must be accepted with OK before registration is offered, and any other
            ' result exits.
            Dim res As MsgBoxResult = TermsForm.ShowDialog()
            If res = MsgBoxResult.Ok Then
                If AppRegister() Then
                    If My.Settings.AppLicKey = AppLicFreeKey Then CommonFunctions.OpenWebPageProcess(My.Resources.wwwInstalled)  'Open Installed web page to reduce bounce rate
                    Return True
                Else
                    Application.Exit()
                    Return False
                End If
            Else
                Application.Exit()
                Return False

            End If
        End If

    End Function

    ''' <summary>
    ''' When the user cancels, the application exits and False is returned, and callers pass that
    ''' False on.
    ''' </summary>
    Private Function AppRegister() As Boolean
        Dim res As MsgBoxResult
        res = RegistrationForm.ShowDialog()
        If res = MsgBoxResult.Ok Then
            ' Only type 1 clears the blacklist and resets the last-used date, and these changes
            ' are not saved here.
            If (My.Settings.AppLicType = 1) Then 'If being free licence and successful registered then renew the register timer.
                My.Settings.AppBlackListed = False
                My.Settings.AppLastUsedDate = Date.Now.Date
            End If
            Return True
        Else
            Application.Exit()
            Return False
        End If
    End Function
End Module
