<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActualsToolbox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblColumns = New System.Windows.Forms.Label()
        Me.cbShowActID = New System.Windows.Forms.CheckBox()
        Me.cbShowFSI = New System.Windows.Forms.CheckBox()
        Me.cbShowDescr1 = New System.Windows.Forms.CheckBox()
        Me.cbShowDescr2 = New System.Windows.Forms.CheckBox()
        Me.cbShowActType = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblColumns
        '
        Me.lblColumns.Location = New System.Drawing.Point(12, 12)
        Me.lblColumns.Name = "lblColumns"
        Me.lblColumns.Size = New System.Drawing.Size(200, 20)
        Me.lblColumns.TabIndex = 0
        Me.lblColumns.Text = "Show columns:"
        '
        'cbShowActID
        '
        Me.cbShowActID.Location = New System.Drawing.Point(20, 36)
        Me.cbShowActID.Name = "cbShowActID"
        Me.cbShowActID.Size = New System.Drawing.Size(192, 22)
        Me.cbShowActID.TabIndex = 1
        Me.cbShowActID.Text = "Account"
        Me.cbShowActID.UseVisualStyleBackColor = True
        '
        'cbShowFSI
        '
        Me.cbShowFSI.Location = New System.Drawing.Point(20, 60)
        Me.cbShowFSI.Name = "cbShowFSI"
        Me.cbShowFSI.Size = New System.Drawing.Size(192, 22)
        Me.cbShowFSI.TabIndex = 2
        Me.cbShowFSI.Text = "FSI"
        Me.cbShowFSI.UseVisualStyleBackColor = True
        '
        'cbShowDescr1
        '
        Me.cbShowDescr1.Location = New System.Drawing.Point(20, 84)
        Me.cbShowDescr1.Name = "cbShowDescr1"
        Me.cbShowDescr1.Size = New System.Drawing.Size(192, 22)
        Me.cbShowDescr1.TabIndex = 3
        Me.cbShowDescr1.Text = "Description 1"
        Me.cbShowDescr1.UseVisualStyleBackColor = True
        '
        'cbShowDescr2
        '
        Me.cbShowDescr2.Location = New System.Drawing.Point(20, 108)
        Me.cbShowDescr2.Name = "cbShowDescr2"
        Me.cbShowDescr2.Size = New System.Drawing.Size(192, 22)
        Me.cbShowDescr2.TabIndex = 4
        Me.cbShowDescr2.Text = "Description 2"
        Me.cbShowDescr2.UseVisualStyleBackColor = True
        '
        'cbShowActType
        '
        Me.cbShowActType.Location = New System.Drawing.Point(20, 132)
        Me.cbShowActType.Name = "cbShowActType"
        Me.cbShowActType.Size = New System.Drawing.Size(192, 22)
        Me.cbShowActType.TabIndex = 5
        Me.cbShowActType.Text = "Account type"
        Me.cbShowActType.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(30, 166)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 26)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(121, 166)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 26)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ActualsToolbox
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(224, 204)
        Me.Controls.Add(Me.lblColumns)
        Me.Controls.Add(Me.cbShowActID)
        Me.Controls.Add(Me.cbShowFSI)
        Me.Controls.Add(Me.cbShowDescr1)
        Me.Controls.Add(Me.cbShowDescr2)
        Me.Controls.Add(Me.cbShowActType)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ActualsToolbox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Columns"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblColumns As System.Windows.Forms.Label
    Friend WithEvents cbShowActID As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowFSI As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowDescr1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowDescr2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowActType As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
