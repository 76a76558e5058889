''' <summary>
''' Column chooser of the Actuals grid, opened modally by a right-click on a column header. It edits
''' the UIActualsToolboxShow* settings; ActualsForm applies them (UpdateColsVisibility) when it
''' closes.
''' </summary>
Public Class ActualsToolbox

    Private Sub ActualsToolbox_Load(sender As System.Object, e As System.EventArgs) _
            Handles MyBase.Load

        With My.Settings
            cbShowActID.Checked = .UIActualsToolboxShowActID
            cbShowFSI.Checked = .UIActualsToolboxShowFSI
            cbShowDescr1.Checked = .UIActualsToolboxShowDescr1
            cbShowDescr2.Checked = .UIActualsToolboxShowDescr2
            cbShowActType.Checked = .UIActualsToolboxShowActType
        End With

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) _
            Handles btnOK.Click

        With My.Settings
            .UIActualsToolboxShowActID = cbShowActID.Checked
            .UIActualsToolboxShowFSI = cbShowFSI.Checked
            .UIActualsToolboxShowDescr1 = cbShowDescr1.Checked
            .UIActualsToolboxShowDescr2 = cbShowDescr2.Checked
            .UIActualsToolboxShowActType = cbShowActType.Checked
        End With

    End Sub

End Class
