<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeadersSetupForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HeadersSetupForm))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.LabelTitle = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.DataGridViewFields = New System.Windows.Forms.DataGridView
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.SystemFieldNamesCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ObligatoryFieldsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DefHeadersCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomHeadersCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridViewFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelTitle)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel1)
        '
        'LabelTitle
        '
        resources.ApplyResources(Me.LabelTitle, "LabelTitle")
        Me.LabelTitle.BackColor = System.Drawing.Color.LightSlateGray
        Me.LabelTitle.ForeColor = System.Drawing.Color.White
        Me.LabelTitle.Name = "LabelTitle"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.DataGridViewFields, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'DataGridViewFields
        '
        resources.ApplyResources(Me.DataGridViewFields, "DataGridViewFields")
        Me.DataGridViewFields.AllowUserToAddRows = False
        Me.DataGridViewFields.AllowUserToDeleteRows = False
        Me.DataGridViewFields.AllowUserToResizeColumns = False
        Me.DataGridViewFields.AllowUserToResizeRows = False
        Me.DataGridViewFields.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewFields.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewFields.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridViewFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewFields.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SystemFieldNamesCol, Me.ObligatoryFieldsCol, Me.DefHeadersCol, Me.CustomHeadersCol})
        Me.DataGridViewFields.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewFields.MultiSelect = False
        Me.DataGridViewFields.Name = "DataGridViewFields"
        Me.DataGridViewFields.RowHeadersVisible = False
        Me.DataGridViewFields.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnReset)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.Name = "btnReset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'SystemFieldNamesCol
        '
        resources.ApplyResources(Me.SystemFieldNamesCol, "SystemFieldNamesCol")
        Me.SystemFieldNamesCol.Name = "SystemFieldNamesCol"
        Me.SystemFieldNamesCol.ReadOnly = True
        Me.SystemFieldNamesCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ObligatoryFieldsCol
        '
        resources.ApplyResources(Me.ObligatoryFieldsCol, "ObligatoryFieldsCol")
        Me.ObligatoryFieldsCol.Name = "ObligatoryFieldsCol"
        Me.ObligatoryFieldsCol.ReadOnly = True
        Me.ObligatoryFieldsCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DefHeadersCol
        '
        Me.DefHeadersCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.DefHeadersCol, "DefHeadersCol")
        Me.DefHeadersCol.Name = "DefHeadersCol"
        Me.DefHeadersCol.ReadOnly = True
        Me.DefHeadersCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CustomHeadersCol
        '
        Me.CustomHeadersCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.CustomHeadersCol, "CustomHeadersCol")
        Me.CustomHeadersCol.Name = "CustomHeadersCol"
        Me.CustomHeadersCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'HeadersSetupForm
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HeadersSetupForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridViewFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents DataGridViewFields As System.Windows.Forms.DataGridView
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SystemFieldNamesCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObligatoryFieldsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefHeadersCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomHeadersCol As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
