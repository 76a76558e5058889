Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddSheetsForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddSheetsForm))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ToolStripMainMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbtnAddFiles = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnClear = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnLocation = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnViewFile = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnExpandCollapse = New System.Windows.Forms.ToolStripButton()
        Me.tslblFileCount = New System.Windows.Forms.ToolStripLabel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFilesDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.ToolStripMainMenu.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStripMainMenu, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel1, resources.GetString("TableLayoutPanel1.ToolTip"))
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.ToolTip1.SetToolTip(Me.FlowLayoutPanel1, resources.GetString("FlowLayoutPanel1.ToolTip"))
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.ToolTip1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ToolStripMainMenu
        '
        resources.ApplyResources(Me.ToolStripMainMenu, "ToolStripMainMenu")
        Me.ToolStripMainMenu.BackColor = System.Drawing.Color.White
        Me.ToolStripMainMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnAddFiles, Me.tsbtnClear, Me.tsbtnLocation, Me.tsbtnViewFile, Me.tsbtnExpandCollapse, Me.tslblFileCount})
        Me.ToolStripMainMenu.Name = "ToolStripMainMenu"
        Me.ToolTip1.SetToolTip(Me.ToolStripMainMenu, resources.GetString("ToolStripMainMenu.ToolTip"))
        '
        'tsbtnAddFiles
        '
        resources.ApplyResources(Me.tsbtnAddFiles, "tsbtnAddFiles")
        Me.tsbtnAddFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnAddFiles.Name = "tsbtnAddFiles"
        Me.tsbtnAddFiles.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbtnAddFiles.Tag = "L"
        '
        'tsbtnClear
        '
        resources.ApplyResources(Me.tsbtnClear, "tsbtnClear")
        Me.tsbtnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnClear.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnClear.Name = "tsbtnClear"
        Me.tsbtnClear.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.tsbtnClear.Tag = "M"
        '
        'tsbtnLocation
        '
        resources.ApplyResources(Me.tsbtnLocation, "tsbtnLocation")
        Me.tsbtnLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnLocation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnLocation.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnLocation.Name = "tsbtnLocation"
        Me.tsbtnLocation.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.tsbtnLocation.Tag = "M"
        '
        'tsbtnViewFile
        '
        resources.ApplyResources(Me.tsbtnViewFile, "tsbtnViewFile")
        Me.tsbtnViewFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnViewFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnViewFile.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnViewFile.Name = "tsbtnViewFile"
        Me.tsbtnViewFile.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.tsbtnViewFile.Tag = "M"
        '
        'tsbtnExpandCollapse
        '
        resources.ApplyResources(Me.tsbtnExpandCollapse, "tsbtnExpandCollapse")
        Me.tsbtnExpandCollapse.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tsbtnExpandCollapse.Checked = True
        Me.tsbtnExpandCollapse.CheckOnClick = True
        Me.tsbtnExpandCollapse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbtnExpandCollapse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnExpandCollapse.Margin = New System.Windows.Forms.Padding(-1, 1, 0, 2)
        Me.tsbtnExpandCollapse.Name = "tsbtnExpandCollapse"
        Me.tsbtnExpandCollapse.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.tsbtnExpandCollapse.Tag = "R"
        '
        'tslblFileCount
        '
        resources.ApplyResources(Me.tslblFileCount, "tslblFileCount")
        Me.tslblFileCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tslblFileCount.Margin = New System.Windows.Forms.Padding(12, 1, 1, 2)
        Me.tslblFileCount.Name = "tslblFileCount"
        Me.tslblFileCount.Padding = New System.Windows.Forms.Padding(2)
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.TreeView1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel2, resources.GetString("TableLayoutPanel2.ToolTip"))
        '
        'TreeView1
        '
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.LineColor = System.Drawing.Color.Gainsboro
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowNodeToolTips = True
        Me.ToolTip1.SetToolTip(Me.TreeView1, resources.GetString("TreeView1.ToolTip"))
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'OpenFilesDialog
        '
        resources.ApplyResources(Me.OpenFilesDialog, "OpenFilesDialog")
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.ImageList1, "ImageList1")
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'AddSheetsForm
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimizeBox = False
        Me.Name = "AddSheetsForm"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ToolStripMainMenu.ResumeLayout(False)
        Me.ToolStripMainMenu.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripMainMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnExpandCollapse As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnAddFiles As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnLocation As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnViewFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblFileCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents OpenFilesDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsbtnClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
