Friend Class xTextBox
    Inherits TextBox
    '
    ' Pupose -- Derived Control to expand functionality
    ' General
    '   -- SELECTALL     : property     Default = TRUE
    '   -- MOVEFOCUSONKEY: property     Default = FALSE
    '   -- NEXTFOCUSCTRL : property     Default = NOTHING
    '   -- BACKGROUND    : property     Default = system Background
    '   -- FOCUSECOLOR   : property     Default = White
    '                   : StateChanges :
    '                   : MouseEnter   : IF NOT FOCUS THEN this.BackColor = FocusecColor
    '                   : MouseLeave   : IF NOT FOCUS THEN this.BackColor = parent.BackColor
    '                   : GotFocus     : this.BackColor = FocusecColor
    '                   : LostFocus    : this.BackColor = parent.BackColor
    '                   : KeyDown      : IF ESC- > this.Text = this.Previous, IF RETURN or Next -> NextCtrl.Focus
    ' Specific
    '   -- VALIDATION on KeyPress: via string AllowedChars / DisAllowedChars
    '                            : properties String(1 line) + bool AllowWhiteSpace
    '   -- VALIDATION onLeave    : properties
    '                            : bool AllowLeadingDigit
    '                            : bool DoTrimWhiteSpace
    '                            : bool DoTrimFull
    '   -- be aware disabl_BorderStyle (None - Border3D) settings. Choose - print version init the same...
    '   -- Forecolor --- Transp -- readonly (use Tag, if no readonly needed)

    Public DoEarlyPosValid As Boolean = False
    Public DoEarlyNegValid As Boolean = True
    Public MinLength As Integer = 0
    Public AllowLeadingDigit As Boolean = True
    Public AllowWhiteSpace As Boolean = True
    Public AllowOnlyStr As String = "abcdefghijklmnopqrstuvwxyz-_0123456789()[]"
    Public DisallowedStr As String = "#$%&*~{}|"
    Public AutoSelectAll As Boolean = True                  ' if GotFocus is triggered by pop-up - do not select all text
    Public MoveFocusOnKey As Boolean = False
    Public NextFocusCtrl As Control = Nothing
    Public FocusedColor As Color = Color.White
    Public OldText As String                                ' mayaccess Control.Text after exit
    Public DoTrimWhite As Boolean = True
    Public DoTrimFull As Boolean = True
    Public TrimArray() As Char = {" "c, ";"c, "/"c, "\"c, "*"c}

    Private DoneFirstClick As Boolean = False

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        ' select all text or not selected by mouseclick
        ServiceGlobalVariables.AppInEditMode = True
        If Me.BorderStyle = Windows.Forms.BorderStyle.None Then
            Me.BackColor = FocusedColor
        End If
        ' Select all only on the first click after focus, so later clicks can place the caret. The
        ' flag is reset in OnLostFocus and OnValidated.
        If Not DoneFirstClick Then
            DoneFirstClick = True
            If AutoSelectAll Then
                Me.SelectAll()
            End If
        End If
        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        ' select all text or not selected by keyboard
        ServiceGlobalVariables.AppInEditMode = True
        ' Escape restores this value, so it must be taken on every entry.
        OldText = Me.Text
        If Me.BorderStyle = Windows.Forms.BorderStyle.None Then
            Me.BackColor = FocusedColor
        End If
        If AutoSelectAll Then
            Me.SelectAll()
        End If
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        '  allow the Backcolor to change indicating incoming via mousepass
        If Not Me.Focused AndAlso Me.BorderStyle = Windows.Forms.BorderStyle.None Then
            Me.BackColor = FocusedColor
        End If
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        '  allow the Backcolor to change indicating incoming via mousepass
        If Me.Parent IsNot Nothing AndAlso Not Me.Focused AndAlso Me.BorderStyle = Windows.Forms.BorderStyle.None Then
            Me.BackColor = Me.Parent.BackColor
        End If
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        ' De-selects text or not control has lost focus by mouse / keyboard
        If Me.Parent IsNot Nothing AndAlso Me.BorderStyle = Windows.Forms.BorderStyle.None Then
            Me.BackColor = Me.Parent.BackColor
        End If
        DoneFirstClick = False
        ' also in case focus is lost while mouse is captured
        MyBase.OnLostFocus(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Validate Keypress on some basics the control may not...
        ' filter on white space   -> AllowWhiteSpace
        Dim aString As String
        Dim negstring As String
        Dim pos As Integer
        ' The space goes into the allowed set or the disallowed set, never both.
        If AllowWhiteSpace Then
            aString = AllowOnlyStr & " "
            negstring = DisallowedStr
        Else
            aString = AllowOnlyStr
            negstring = DisallowedStr & " "
        End If
        If DoEarlyPosValid Then
            ' CompareMethod.Text ignores case, so "A" matches the "a" in AllowOnlyStr. InStr
            ' returns 0 when the character is absent.
            pos = InStr(aString, e.KeyChar, CompareMethod.Text)
            If pos = 0 AndAlso Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End If
        ' Both filters can run on the same key, and either one can block it.
        If DoEarlyNegValid Then
            pos = InStr(negstring, e.KeyChar, CompareMethod.Text)
            If pos > 0 Then
                e.Handled = True
            End If
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        '   -- VALIDATION onLeave    : properties
        '                            : bool AllowLeadingDigit
        '                            : bool DoTrimWhiteSpace
        '                            : bool DoTrimFull
        If DoTrimWhite Then
            ' Whitespace is trimmed before TrimArray, so " ;abc/ " becomes ";abc/" and then "abc".
            Text = Text.Trim
        End If
        If DoTrimFull Then
            Text = Text.Trim(TrimArray)
        End If
        e.Cancel = False
        ' Lengths are checked after trimming, so "  ab  " counts as 2. Empty input with MinLength
        ' > 0 gets the obligatory-field message; shorter non-empty input gets the general one.
        If Len(Text) = 0 AndAlso MinLength > 0 Then
            e.Cancel = True
            MsgBox(My.Resources.StructureFormMsgFieldObligatory, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            ' something went wrong
        ElseIf Len(Text) < MinLength Then
            e.Cancel = True
            MsgBox(My.Resources.AllFormsMsgValidationError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        ElseIf Not AllowLeadingDigit AndAlso IsNumeric(Microsoft.VisualBasic.Left(Text, 1)) Then
            e.Cancel = True
            MsgBox(My.Resources.AllFormsMsgValidationError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            MyBase.OnValidating(e)
        End If
        ' A cancelled leave undoes the last edit, then refocuses and selects all so the user
        ' retypes instead of leaving bad text behind.
        If e.Cancel Then
            If Me.CanUndo Then
                Me.Undo()
                Me.ClearUndo()
            End If
            Me.SelectAll()
            Me.Focus()
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' GOOD PRACTICE TO add code for KeyDone - Esc Key AND KeyDone - Next or Return
        Dim aForm As Form = TryCast(Me.TopLevelControl, Form)
        With e
            Select Case .KeyCode
                Case Keys.Escape
                    ' The text is restored before focus moves or the form validates, so
                    ' OnValidating sees the old text.
                    Me.Text = OldText
                    If MoveFocusOnKey AndAlso NextFocusCtrl IsNot Nothing Then
                        NextFocusCtrl.Select()
                    ElseIf aForm IsNot Nothing Then
                        aForm.Validate()
                    End If
                Case Keys.Enter
                    If MoveFocusOnKey AndAlso NextFocusCtrl IsNot Nothing Then
                        NextFocusCtrl.Select()
                    ElseIf aForm IsNot Nothing Then
                        aForm.Validate()
                    End If
            End Select
        End With
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        ' reset background to original color 
        ' reset validation accesors
        If Me.Parent IsNot Nothing AndAlso Me.BorderStyle = Windows.Forms.BorderStyle.None Then
            Me.BackColor = Me.Parent.BackColor
        End If
        DoneFirstClick = False
        MyBase.OnValidated(e)
        ' Edit mode is cleared only after the base handlers have run. OnEnter and OnClick set it
        ' again.
        ServiceGlobalVariables.AppInEditMode = False
    End Sub

End Class
