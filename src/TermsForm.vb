' Shows the licence terms in English or Polish and lets the user accept them. The starting
' language comes from the machine's installed UI culture and is stored in the OptionsUILang
' setting. ChangeLanguage reapplies the localized resources and reloads the RTF licence whenever
' the language changes. OK stays disabled until the accept box is ticked. Only OK saves the
' settings and returns DialogResult.OK, while Cancel returns Cancel without saving.
Imports System.ComponentModel
Imports System.Globalization

Public Class TermsForm

    Private Sub TermsForm_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load

        btnOK.Enabled = False

        Dim selected As Byte

        ' Any culture other than Polish falls back to English at index 0.
        Select Case My.Computer.Info.InstalledUICulture.TwoLetterISOLanguageName
            Case "pl"
                selected = 1
                My.Settings.OptionsUILang = "pl"
            Case Else
                selected = 0
                My.Settings.OptionsUILang = "en"
        End Select

        Me.ComboBoxLang.SelectedIndex = selected

        ' Setting SelectedIndex may already have run ChangeLanguage through SelectedIndexChanged;
        ' this call makes sure it runs even if the index did not change.
        ChangeLanguage()

    End Sub

    Private Sub ComboBoxLang_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles ComboBoxLang.SelectedIndexChanged

        ' The index order must match the Load handler: 0 is English and 1 is Polish.
        Select Case ComboBoxLang.SelectedIndex
            Case 0
                My.Settings.OptionsUILang = "en"
            Case 1
                My.Settings.OptionsUILang = "pl"
        End Select

        ChangeLanguage()

    End Sub

    Private Sub ChangeLanguage()

        ' change the language:
        For Each ctrl As Control In TableLayoutPanel1.Controls
            Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(TermsForm))
            ' Only direct children of TableLayoutPanel1 are relocalized; each one is looked up in
            ' the form's resources by its control name.
            resources.ApplyResources(ctrl, ctrl.Name, New CultureInfo(My.Settings.OptionsUILang))
        Next

        ' The resource culture must be set before TxtFileLicence is read, so the licence text
        ' comes in the matching language.
        My.Resources.Culture = New CultureInfo(My.Settings.OptionsUILang)

        Me.RichTextBox1.Rtf = My.Resources.TxtFileLicence

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) _
        Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) _
        Handles btnOK.Click

        If CheckBoxAccept.Checked Then

            Me.DialogResult = Windows.Forms.DialogResult.OK
            My.Settings.Save()

            Me.Close()
        End If

    End Sub

    Private Sub TermsForm_FormClosed(sender As Object, e As FormClosedEventArgs) _
        Handles Me.FormClosed

        ' The form is disposed when it closes, so a new instance is needed to show it again.
        Me.Dispose()

    End Sub

    Private Sub CheckBoxAccept_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckBoxAccept.CheckedChanged

        If CheckBoxAccept.Checked Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If

    End Sub

End Class
