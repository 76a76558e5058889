' Stand-in for the BizControls control library (assembly BizCtrlsLib): xTextBox, the text box that
' TabToolStrip uses to rename a tab in place (TabToolStrip.EditBox).

Namespace BizControls
    ''' <summary>
    ''' A TextBox with simple input rules. Keys in DisallowedStr (and the space when AllowWhiteSpace
    ''' is False) are refused as they are typed. When the box is validated the handlers of Validating
    ''' run first; if they accept the text, the text (trimmed) must be at least MinLength long and may
    ''' start with a digit only when AllowLeadingDigit is True.
    ''' </summary>
    Public Class xTextBox
        Inherits TextBox

        Public MinLength As Integer = 0
        Public AllowLeadingDigit As Boolean = True
        Public AllowWhiteSpace As Boolean = True
        Public DisallowedStr As String = ""

        ''' <summary>While True the box raises neither Validating nor Validated (the rename box is idle).</summary>
        Friend SuppressValidation As Boolean

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) Then
                If (Not AllowWhiteSpace AndAlso Char.IsWhiteSpace(e.KeyChar)) OrElse
                   (Not String.IsNullOrEmpty(DisallowedStr) AndAlso DisallowedStr.IndexOf(e.KeyChar) >= 0) Then
                    e.Handled = True
                    Return
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            If SuppressValidation Then Return
            MyBase.OnValidating(e)
            If e.Cancel Then Return
            Dim T As String = Text.Trim()
            Dim Bad As Boolean = T.Length < MinLength OrElse
                (Not AllowLeadingDigit AndAlso T.Length > 0 AndAlso Char.IsDigit(T(0))) OrElse
                (Not AllowWhiteSpace AndAlso T.IndexOfAny({" "c, ControlChars.Tab}) >= 0) OrElse
                (Not String.IsNullOrEmpty(DisallowedStr) AndAlso T.IndexOfAny(DisallowedStr.ToCharArray()) >= 0)
            If Bad Then
                e.Cancel = True
                System.Media.SystemSounds.Beep.Play()
                SelectAll()
                Focus()
            End If
        End Sub

        Protected Overrides Sub OnValidated(ByVal e As EventArgs)
            If SuppressValidation Then Return
            MyBase.OnValidated(e)
        End Sub

        ''' <summary>Runs Validating and, when it is not cancelled, Validated. Returns True when the text was accepted.</summary>
        Friend Function RaiseValidation() As Boolean
            Dim ce As New System.ComponentModel.CancelEventArgs(False)
            OnValidating(ce)
            If ce.Cancel Then Return False
            OnValidated(EventArgs.Empty)
            Return True
        End Function
    End Class
End Namespace
