''' <summary>
''' Collects an ID and description for a new library plan and passes them to VersionsForm once they
''' pass checks. On load, the text each box held from the designer moves into its Tag, and the ID
''' box is pre-filled with the first unused numbered variant of that text. OK trims both boxes,
''' validates them, rejects IDs already in dtLibraryPlans, then sets NewPlanID and NewPlanDescr.
''' Closing disposes the form.
''' </summary>
Public Class VersionsAddPlanDialog

    Dim r As LibraryDataSet.LibraryPlansRow

    Private Sub AddPlanToLibraryDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IDbusy As Boolean = False

        tbPlanID.Tag = tbPlanID.Text
        tbPlanID.Text = ""

        tbPlanDescr.Tag = tbPlanDescr.Text
        tbPlanDescr.Text = ""

        Dim NewID As String
        ' If Tag is "Plan", this tries "Plan(1)", "Plan(2)" and so on; if all 10000 already exist,
        ' the ID box stays empty.
        For i As Integer = 1 To 10000
            NewID = tbPlanID.Tag & "(" & i & ")"
            r = ServiceMasterData.dtLibraryPlans.Rows.Find(NewID)
            If r Is Nothing Then
                tbPlanID.Text = NewID
                Exit For
            End If
        Next

        tbPlanID.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        tbPlanID.Text = Trim(tbPlanID.Text)
        tbPlanDescr.Text = Trim(tbPlanDescr.Text)


        ' The ID must be 1 to 16 characters after trimming.
        If Not ValidateStr(tbPlanID.Text, 1, 16, False) Then
            tbPlanID.SelectAll()
            tbPlanID.Focus()
            Exit Sub
        End If

        If Not ValidateStr(tbPlanDescr.Text, 1, 100, True) Then
            tbPlanDescr.SelectAll()
            tbPlanDescr.Focus()
            Exit Sub
        End If

        ' The typed ID is looked up again because the user may have edited the suggested one.
        r = ServiceMasterData.dtLibraryPlans.Rows.Find(tbPlanID.Text)
        If Not r Is Nothing Then
            MsgBox(My.Resources.StructureFormMsgAlreadyExists, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Exit Sub
        End If

        With VersionsForm
            .NewPlanID = tbPlanID.Text
            .NewPlanDescr = tbPlanDescr.Text
        End With

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddPlanToLibraryDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
End Class
