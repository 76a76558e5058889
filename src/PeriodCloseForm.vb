' Lets the user pick the accounts used when closing a period and shows, for each one, whether it
' has an FSI value in the account master data. LookUpFSI fills the FSI boxes and flag labels from
' ServiceMasterData.dtAccounts; it runs on load, after each account box passes validation, and
' after defaults are restored. Edits set FieldsEdited, which makes FormClosing save My.Settings
' and set ServiceGlobalVariables.ExecRqTrYearClose. The module toggle writes its setting and sets
' the same global flag on its own.
Imports System.ComponentModel


Public Class PeriodCloseForm
    ''' <summary>
    ''' Set by any account edit, the transfer check box or defaults; read only in FormClosing.
    ''' </summary>
    Private FieldsEdited As Boolean = False
    ''' <summary>
    ''' Holds the button's design-time text in the form "checked|unchecked", captured before
    ''' UseModuleButtonStateUpdate overwrites Text.
    ''' </summary>
    Private tsbtnUseModuleTag As String
    Private mmRenderer As New BizControls.ToolStripBizRenderer

    Private Sub PeriodCloseForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub PeriodCloseForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is never blocked, even when edits are pending.
        e.Cancel = False
        If FieldsEdited Then
            My.Settings.Save()
            ServiceGlobalVariables.ExecRqTrYearClose = True
        End If
        Exit Sub
    End Sub

    Private Sub PeriodCloseForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim SaveEdit As My.MySettings = My.Settings

        ToolStripMain.Renderer = mmRenderer
        With mmRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With


        ' Must come before UseModuleButtonStateUpdate, which replaces Text with one half of this
        ' value.
        tsbtnUseModuleTag = tsbtnUseModule.Text
        UseModuleButtonStateUpdate()
        ' If this changes Checked, the CheckedChanged handler runs, but the setting already
        ' matches, so no flag is raised.
        tsbtnUseModule.Checked = My.Settings.p_UseModulePeriodClose

        LookUpFSI()
    End Sub

    Private Sub LookUpFSI()
        Dim TB As TextBox, dr As DataRow
        ' The three arrays are parallel: index i pairs an account box with its FSI box and its
        ' flag label, so their order must match.
        Dim arrTB() As Object = {TextBoxProfitReserveActBS, TextBoxNetProfitActBS, TextBoxNetProfitActIS, TextBoxNetCashActBS, TextBoxNetCashActCF}
        Dim arrTBFSI() As Object = {TextBoxProfitReserveFSIBS, _
                                  TextBoxNetProfitFSIBS, TextBoxNetProfitFSIIS, _
                                  TextBoxNetCashFSIBS, TextBoxNetCashFSICF}
        Dim arrLBL() As Object = {lblNetPriorProfitBS, lblNetProfitBS, lblNetProfitIS, lblNetCashBS, lblNetCashCF}
        Dim lblFlag As Label, tbFSI As TextBox
        For i As Integer = 0 To UBound(arrTB)
            TB = CType(arrTB(i), TextBox)
            tbFSI = CType(arrTBFSI(i), TextBox)
            ' Each row starts as a placeholder with a red X, so an account that is missing, null
            ' or blank in FSI stays marked.
            tbFSI.Text = " ----- "

            lblFlag = CType(arrLBL(i), Label)
            lblFlag.Text = "X"
            lblFlag.ForeColor = Color.Red


            ' Rows.Find looks up the primary key of dtAccounts, so the box text is treated as an
            ' account key.
            dr = ServiceMasterData.dtAccounts.Rows.Find(TB.Text)
            If Not dr Is Nothing AndAlso Not IsDBNull(dr("FSI")) AndAlso dr("FSI") <> "" Then
                tbFSI.Text = dr("FSI")
                lblFlag.Text = "V"
                lblFlag.ForeColor = Color.Green
            End If
        Next
    End Sub

    Private Sub tsbtnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDefaults.Click
        ' Tag holds each box's default account; setting Text here does not raise Validating or
        ' Validated, so no validation is run.
        TextBoxNetProfitActIS.Text = CType(TextBoxNetProfitActIS.Tag, String)
        TextBoxNetProfitActBS.Text = CType(TextBoxNetProfitActBS.Tag, String)
        TextBoxNetCashActCF.Text = CType(TextBoxNetCashActCF.Tag, String)
        TextBoxNetCashActBS.Text = CType(TextBoxNetCashActBS.Tag, String)

        TextBoxProfitReserveActBS.Text = CType(TextBoxProfitReserveActBS.Tag, String)
        CheckBoxTrasferProfit.Checked = True

        ' Called directly because the Validated handler, which normally refreshes FSI, is not
        ' triggered by code.
        LookUpFSI()

        FieldsEdited = True
        My.Settings.Save()
    End Sub

    Private Sub CheckBoxTrasferProfit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxTrasferProfit.CheckedChanged
        TextBoxProfitReserveActBS.Enabled = CheckBoxTrasferProfit.Checked
        FieldsEdited = True
    End Sub


    ''' <summary>
    ''' Runs only after Validating has not cancelled, so FSI is looked up only for accepted entries.
    ''' </summary>
    Private Sub TextBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxProfitReserveActBS.Validated, TextBoxNetProfitActIS.Validated, TextBoxNetProfitActBS.Validated, TextBoxNetCashActCF.Validated, TextBoxNetCashActBS.Validated
        LookUpFSI()
        FieldsEdited = True
    End Sub

    Private Sub TextBox_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxProfitReserveActBS.Validating, TextBoxNetProfitActIS.Validating, TextBoxNetProfitActBS.Validating, TextBoxNetCashActCF.Validating, TextBoxNetCashActBS.Validating
        Dim TB As TextBox
        TB = CType(sender, TextBox)
        ' Trimming before the check means surrounding spaces never fail the no-spaces rule; an
        ' empty box skips validation.
        TB.Text = Trim(TB.Text)
        If TB.Text <> "" Then
            If Not EntryValid(TB, "1;12;0;0;0;1") Then
                ' Cancelling keeps focus in the box until the entry passes.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' ValidStr needs six semicolon-separated fields: min length, max length, then flags for
    ''' spaces, semicolons, any character, and a leading digit. Example "1;12;0;0;0;1" accepts
    ''' "4010-A" but rejects "40.10", because "." is not in the allowed set. Objects other than
    ''' TextBox return True.
    ''' </summary>
    Private Function EntryValid(ByRef TestedObj As Object, ByVal ValidStr As String) As Boolean
        Dim Valid As Boolean = True
        Dim Pos As Integer, i As Integer

        If TypeOf TestedObj Is TextBox Then
            Dim Params() As String = ValidStr.Split(";"c)
            Dim MinLen As Integer = CInt(Val(Params(0)))
            Dim MaxLen As Integer = CInt(Val(Params(1)))
            Dim AllowSpaces As Boolean = Val(Params(2)) <> 0
            Dim AllowSemicolons As Boolean = Val(Params(3)) <> 0
            Dim AllowAllChars As Boolean = Val(Params(4)) <> 0
            Dim AllowLeadingDigit As Boolean = Val(Params(5)) <> 0

            If Len(TestedObj.Text) < MinLen Then Valid = False
            If Len(TestedObj.Text) > MaxLen Then Valid = False
            If Not AllowSpaces And InStr(1, TestedObj.Text, " ") > 0 Then Valid = False
            If Not AllowSemicolons And InStr(1, TestedObj.Text, ";") > 0 Then Valid = False

            If Not AllowAllChars Then
                For i = 1 To Len(TestedObj.Text)
                    ' CompareMethod.Text makes the letter check case-insensitive, so uppercase
                    ' letters pass too.
                    Pos = InStr(1, "abcdefghijklmnopqrstuvwxyz-_0123456789", Mid(TestedObj.Text, i, 1), CompareMethod.Text)
                    If Pos = 0 Then
                        Valid = False
                        Exit For
                    End If
                Next
            End If

            If Not AllowLeadingDigit And IsNumeric(Strings.Left(TestedObj.Text, 1)) Then Valid = False

            If Not Valid Then
                TestedObj.SelectAll()
                MsgBox(My.Resources.AllFormsMsgValidationError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
                TestedObj.Focus()
            End If
        End If

        Return Valid
    End Function


    Private Sub tsbtnUseModule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnUseModule.CheckedChanged
        UseModuleButtonStateUpdate()
        ' True when the stored value differs from the button, so the setting and the global flag
        ' change only on a real toggle.
        If My.Settings.p_UseModulePeriodClose = Not tsbtnUseModule.Checked Then
            My.Settings.p_UseModulePeriodClose = tsbtnUseModule.Checked
            ServiceGlobalVariables.ExecRqTrYearClose = True
        End If
        Exit Sub
    End Sub

    Private Sub UseModuleButtonStateUpdate()
        If tsbtnUseModule.Checked Then
            tsbtnUseModule.Text = tsbtnUseModuleTag.ToString.Split("|"c)(0)
            tsbtnUseModule.ForeColor = Color.Empty
        Else
            tsbtnUseModule.Text = tsbtnUseModuleTag.ToString.Split("|"c)(1)
            tsbtnUseModule.ForeColor = Color.Gray
        End If
    End Sub

    Private Sub TextBox_Validated(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBoxProfitReserveActBS.Validating, TextBoxNetProfitActIS.Validating, TextBoxNetProfitActBS.Validating, TextBoxNetCashActCF.Validating, TextBoxNetCashActBS.Validating
    End Sub
End Class
