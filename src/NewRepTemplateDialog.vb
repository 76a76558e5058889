' Creates a new report template from the template currently open in RepTemplatesEditor. Load sizes
' the text boxes from the table's column lengths, finds the current template to decide whether
' copying is possible, and proposes an unused ID. Both pairs of check boxes act as exclusive
' choices, and selStyle follows the style pair. OK validates the ID, copies the current lines if
' Copy is chosen, adds and saves the header row, then moves the editor to the new template.
Imports System.Data.SqlServerCe

Public Class NewRepTemplateDialog

    Const TemplateNeedsRecalcEnum As Byte = 1
    Dim OldRepTemplateID As String

    Private Sub NewRepTemplateDialog_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        With xtbNewTemplateID
            ' Tag keeps the initial text as the fixed base for the IDs that AssignDefaultID
            ' proposes, so later typing does not change that base.
            .Tag = .Text
            .MinLength = 0
            .MaxLength = ServiceMasterData.dtRepTemplates.RepTemplateIDColumn.MaxLength
            .AllowLeadingDigit = True
            .AllowWhiteSpace = True
            .DisallowedStr = "#$%&*~{}|,;"
        End With

        With xtbRepTemplateName
            .MinLength = 0
            .MaxLength = ServiceMasterData.dtRepTemplates.DescriptionColumn.MaxLength
            .AllowLeadingDigit = True
            .AllowWhiteSpace = True
        End With

        CurRepTemplateID = RepTemplatesEditor.tbRepTemplateID.Text
        r = ServiceMasterData.dtRepTemplates.Rows.Find(CurRepTemplateID)

        ' Without a found row or a stored style only a blank template can be made, so Blank is
        ' forced on and both boxes are locked; curStyle then stays Nothing.
        If r Is Nothing OrElse r.IsRepStyleNull Then
            CheckBoxBlank.Checked = True
            CheckBoxBlank.Enabled = False
            CheckBoxCopy.Enabled = False
        Else
            curStyle = r.RepStyle
        End If

        ' selStyle is set directly because checking Tree does not raise the Anglo handler that
        ' normally keeps selStyle in step.
        CheckBoxTree.Checked = True
        selStyle = "T"

        AssignDefaultID()
    End Sub

    Private Sub NewRepTemplateDialog_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        xtbNewTemplateID.Focus()
    End Sub

    Private Sub AssignDefaultID()
        OldRepTemplateID = xtbNewTemplateID.Text
        Dim IDfield As String

        ' Tries base(1) to base(10000) against the primary key and keeps the first free one; e.g.
        ' base "Rep" with Rep(1) and Rep(2) taken gives Rep(3). If every candidate exists, the
        ' text stays unchanged.
        For i As Integer = 1 To 10000
            IDfield = String.Format("{0}({1})", xtbNewTemplateID.Tag.ToString, i)
            If Not ServiceMasterData.dtRepTemplates.Rows.Contains(IDfield) Then
                xtbNewTemplateID.Text = IDfield
                Exit For
            End If
        Next
    End Sub

    Private Sub CheckBoxBlankOrCopy_Click(sender As Object, e As System.EventArgs) Handles CheckBoxBlank.Click, CheckBoxCopy.Click
        Dim ARow As CheckBox = CType(sender, CheckBox)

        ' Turns the pair into radio-like choices: the clicked box always ends up checked, even
        ' when the click was meant to uncheck it.
        For Each ctrl As CheckBox In New CheckBox() {CheckBoxBlank, CheckBoxCopy}
            If Not ctrl Is ARow Then ctrl.Checked = False
        Next
        ARow.Checked = True
    End Sub

    Private Sub CheckBoxBlank_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxBlank.CheckedChanged
        ' Blank lets the user pick a style, defaulting to Tree. Copy locks the style to the
        ' source's: "A" selects Anglo and anything else selects Tree.
        CheckBoxAnglo.Enabled = CheckBoxBlank.Checked
        CheckBoxTree.Enabled = CheckBoxBlank.Checked
        If CheckBoxBlank.Checked Then
            CheckBoxTree.Checked = True
            CheckBoxAnglo.Checked = False
        Else
            If curStyle = "A" Then
                CheckBoxTree.Checked = False
                CheckBoxAnglo.Checked = True
            Else
                CheckBoxTree.Checked = True
                CheckBoxAnglo.Checked = False
            End If
        End If
    End Sub

    Private Sub CheckBoxStyle_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxAnglo.CheckedChanged
        ' selStyle depends only on Anglo, so Tree needs no handler of its own.
        If CheckBoxAnglo.Checked Then
            selStyle = "A"
        Else
            selStyle = "T"
        End If
    End Sub

    Private Sub CheckBoxStyle_Click(sender As Object, e As System.EventArgs) Handles CheckBoxAnglo.Click, CheckBoxTree.Click
        Dim ARow As CheckBox = CType(sender, CheckBox)

        For Each ctrl As CheckBox In New CheckBox() {CheckBoxAnglo, CheckBoxTree}
            If Not ctrl Is ARow Then ctrl.Checked = False
        Next
        ARow.Checked = True
    End Sub

    Private selStyle As String
    Dim CurRepTemplateID As String
    Dim r As MainStorageDataSet.RepTemplatesRow
    Private curStyle As String

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim AllOK As Boolean = True

        With xtbNewTemplateID

            ' Checks run in order: existing ID, then empty, then leading digit. "3abc" is refused
            ' here although the text box accepts a leading digit.
            If ServiceMasterData.dtRepTemplates.Rows.Contains(.Text) Then
                AllOK = False
                MsgBox(My.Resources.StructureFormMsgAlreadyExists, MsgBoxStyle.Exclamation, My.Application.Info.Title)

            ElseIf Len(.Text) = 0 Then
                AllOK = False
                MsgBox(My.Resources.StructureFormMsgFieldObligatory, MsgBoxStyle.Exclamation, My.Application.Info.Title)

            ElseIf IsNumeric(Strings.Left(.Text, 1)) Then
                AllOK = False
                MsgBox(My.Resources.AllFormsMsgValidationError, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            End If

        End With

        If Not AllOK Then
            xtbNewTemplateID.Focus()
            xtbNewTemplateID.SelectAll()
            Exit Sub
        End If

        ' Both buttons stay disabled while saving, which blocks a second click or a cancel partway
        ' through.
        btnOK.Enabled = False
        btnCancel.Enabled = False


        Dim RepTemplatesEditorWin As RepTemplatesEditor = RepTemplatesEditor

        ' Lines are copied and saved before the header row is added.
        If CheckBoxCopy.Checked Then
            PopulateNewTemplate()
        End If

        With ServiceMasterData.dtRepTemplates.Rows
            ' Values follow column order: ID, description, style, recalc flag and an empty last
            ' column.
            .Add(xtbNewTemplateID.Text, xtbRepTemplateName.Text, selStyle, TemplateNeedsRecalcEnum, "")
        End With

        ServiceMasterData.UpdateRepTemplates()

        Dim targetRow As Integer = RepTemplatesEditorWin.BindingTemplateSelector.Find("RepTemplateID", xtbNewTemplateID.Text)
        ' Find returns -1 when the row is missing; the position is then left alone, but
        ' OpenTemplate still runs.
        If targetRow > -1 Then RepTemplatesEditorWin.BindingTemplateSelector.Position = targetRow

        RepTemplatesEditorWin.OpenTemplate(xtbNewTemplateID.Text)

        RepTemplatesEditorWin = Nothing
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub PopulateNewTemplate()
        Dim newTemplate As New RepTemplateLinesClass
        Dim orgLine, originatedLine As MainStorageDataSet.RepTemplateLinesRow
        Dim repTemplateLinesWin As RepTemplateLinesClass = (RepTemplatesEditor.RepTemplateLines)

        ' Saving the editor's lines first makes pending edits part of the copy. Each row is cloned
        ' through ItemArray, so every column except RepTemplateID keeps the source's value.
        repTemplateLinesWin.UpdateRepTemplateLines()
        For Each orgLine In repTemplateLinesWin.dtRepTemplateLines.Rows
            originatedLine = newTemplate.dtRepTemplateLines.NewRepTemplateLinesRow
            originatedLine.ItemArray = orgLine.ItemArray
            originatedLine.RepTemplateID = xtbNewTemplateID.Text
            newTemplate.dtRepTemplateLines.Rows.Add(originatedLine)
        Next
        repTemplateLinesWin = Nothing

        newTemplate.UpdateRepTemplateLines()
    End Sub

    Private Sub NewRepTemplateDialog_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing AppInEditMode happens on every close, including Cancel.
        AppInEditMode = False
        Me.Dispose()
    End Sub

End Class
