<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewProjectWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewProjectWizard))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.checkUseScens = New System.Windows.Forms.CheckBox()
        Me.checkUseCentres = New System.Windows.Forms.CheckBox()
        Me.checkUseAccts = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBoxInternalSymbol = New System.Windows.Forms.ComboBox()
        Me.cbPeriodType = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownMQEnd = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBoxInternalMultiple = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tbEntityShortName = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.tbFolder = New System.Windows.Forms.TextBox()
        Me.tbProjectName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.checkCreateProjectFolder = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDownMQEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel1, resources.GetString("TableLayoutPanel1.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.ToolTip1.SetToolTip(Me.FlowLayoutPanel1, resources.GetString("FlowLayoutPanel1.ToolTip"))
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.AutoEllipsis = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.AutoEllipsis = True
        Me.btnOK.Name = "btnOK"
        Me.ToolTip1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel2, resources.GetString("TableLayoutPanel2.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.LabelInfo)
        Me.Panel1.Controls.Add(Me.checkUseScens)
        Me.Panel1.Controls.Add(Me.checkUseCentres)
        Me.Panel1.Controls.Add(Me.checkUseAccts)
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'LabelInfo
        '
        resources.ApplyResources(Me.LabelInfo, "LabelInfo")
        Me.LabelInfo.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelInfo.Image = My.Resources.Resources.info_16
        Me.LabelInfo.Name = "LabelInfo"
        Me.ToolTip1.SetToolTip(Me.LabelInfo, resources.GetString("LabelInfo.ToolTip"))
        '
        'checkUseScens
        '
        resources.ApplyResources(Me.checkUseScens, "checkUseScens")
        Me.checkUseScens.Checked = True
        Me.checkUseScens.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkUseScens.Name = "checkUseScens"
        Me.ToolTip1.SetToolTip(Me.checkUseScens, resources.GetString("checkUseScens.ToolTip"))
        Me.checkUseScens.UseVisualStyleBackColor = True
        '
        'checkUseCentres
        '
        resources.ApplyResources(Me.checkUseCentres, "checkUseCentres")
        Me.checkUseCentres.Checked = True
        Me.checkUseCentres.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkUseCentres.Name = "checkUseCentres"
        Me.ToolTip1.SetToolTip(Me.checkUseCentres, resources.GetString("checkUseCentres.ToolTip"))
        Me.checkUseCentres.UseVisualStyleBackColor = True
        '
        'checkUseAccts
        '
        resources.ApplyResources(Me.checkUseAccts, "checkUseAccts")
        Me.checkUseAccts.Checked = True
        Me.checkUseAccts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkUseAccts.Name = "checkUseAccts"
        Me.ToolTip1.SetToolTip(Me.checkUseAccts, resources.GetString("checkUseAccts.ToolTip"))
        Me.checkUseAccts.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.ComboBoxInternalSymbol)
        Me.Panel2.Controls.Add(Me.cbPeriodType)
        Me.Panel2.Controls.Add(Me.NumericUpDownMQEnd)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.ComboBoxInternalMultiple)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Name = "Panel2"
        Me.ToolTip1.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label12.Image = My.Resources.Resources.info_16
        Me.Label12.Name = "Label12"
        Me.ToolTip1.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Name = "Label11"
        Me.ToolTip1.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'ComboBoxInternalSymbol
        '
        resources.ApplyResources(Me.ComboBoxInternalSymbol, "ComboBoxInternalSymbol")
        Me.ComboBoxInternalSymbol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInternalSymbol.FormattingEnabled = True
        Me.ComboBoxInternalSymbol.Items.AddRange(New Object() {resources.GetString("ComboBoxInternalSymbol.Items"), resources.GetString("ComboBoxInternalSymbol.Items1"), resources.GetString("ComboBoxInternalSymbol.Items2"), resources.GetString("ComboBoxInternalSymbol.Items3"), resources.GetString("ComboBoxInternalSymbol.Items4"), resources.GetString("ComboBoxInternalSymbol.Items5")})
        Me.ComboBoxInternalSymbol.Name = "ComboBoxInternalSymbol"
        Me.ToolTip1.SetToolTip(Me.ComboBoxInternalSymbol, resources.GetString("ComboBoxInternalSymbol.ToolTip"))
        '
        'cbPeriodType
        '
        resources.ApplyResources(Me.cbPeriodType, "cbPeriodType")
        Me.cbPeriodType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPeriodType.FormattingEnabled = True
        Me.cbPeriodType.Items.AddRange(New Object() {resources.GetString("cbPeriodType.Items"), resources.GetString("cbPeriodType.Items1")})
        Me.cbPeriodType.Name = "cbPeriodType"
        Me.ToolTip1.SetToolTip(Me.cbPeriodType, resources.GetString("cbPeriodType.ToolTip"))
        '
        'NumericUpDownMQEnd
        '
        resources.ApplyResources(Me.NumericUpDownMQEnd, "NumericUpDownMQEnd")
        Me.NumericUpDownMQEnd.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownMQEnd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownMQEnd.Name = "NumericUpDownMQEnd"
        Me.ToolTip1.SetToolTip(Me.NumericUpDownMQEnd, resources.GetString("NumericUpDownMQEnd.ToolTip"))
        Me.NumericUpDownMQEnd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'ComboBoxInternalMultiple
        '
        resources.ApplyResources(Me.ComboBoxInternalMultiple, "ComboBoxInternalMultiple")
        Me.ComboBoxInternalMultiple.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInternalMultiple.FormattingEnabled = True
        Me.ComboBoxInternalMultiple.Items.AddRange(New Object() {resources.GetString("ComboBoxInternalMultiple.Items"), resources.GetString("ComboBoxInternalMultiple.Items1")})
        Me.ComboBoxInternalMultiple.Name = "ComboBoxInternalMultiple"
        Me.ToolTip1.SetToolTip(Me.ComboBoxInternalMultiple, resources.GetString("ComboBoxInternalMultiple.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.tbEntityShortName)
        Me.Panel3.Controls.Add(Me.btnBrowse)
        Me.Panel3.Controls.Add(Me.tbFolder)
        Me.Panel3.Controls.Add(Me.tbProjectName)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.checkCreateProjectFolder)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Name = "Panel3"
        Me.ToolTip1.SetToolTip(Me.Panel3, resources.GetString("Panel3.ToolTip"))
        '
        'tbEntityShortName
        '
        resources.ApplyResources(Me.tbEntityShortName, "tbEntityShortName")
        Me.tbEntityShortName.Name = "tbEntityShortName"
        Me.ToolTip1.SetToolTip(Me.tbEntityShortName, resources.GetString("tbEntityShortName.ToolTip"))
        '
        'btnBrowse
        '
        resources.ApplyResources(Me.btnBrowse, "btnBrowse")
        Me.btnBrowse.Name = "btnBrowse"
        Me.ToolTip1.SetToolTip(Me.btnBrowse, resources.GetString("btnBrowse.ToolTip"))
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'tbFolder
        '
        resources.ApplyResources(Me.tbFolder, "tbFolder")
        Me.tbFolder.Name = "tbFolder"
        Me.ToolTip1.SetToolTip(Me.tbFolder, resources.GetString("tbFolder.ToolTip"))
        '
        'tbProjectName
        '
        resources.ApplyResources(Me.tbProjectName, "tbProjectName")
        Me.tbProjectName.Name = "tbProjectName"
        Me.ToolTip1.SetToolTip(Me.tbProjectName, resources.GetString("tbProjectName.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'checkCreateProjectFolder
        '
        resources.ApplyResources(Me.checkCreateProjectFolder, "checkCreateProjectFolder")
        Me.checkCreateProjectFolder.Checked = True
        Me.checkCreateProjectFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkCreateProjectFolder.Name = "checkCreateProjectFolder"
        Me.ToolTip1.SetToolTip(Me.checkCreateProjectFolder, resources.GetString("checkCreateProjectFolder.ToolTip"))
        Me.checkCreateProjectFolder.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'NewProjectWizard
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewProjectWizard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumericUpDownMQEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents checkCreateProjectFolder As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents checkUseScens As System.Windows.Forms.CheckBox
    Friend WithEvents checkUseCentres As System.Windows.Forms.CheckBox
    Friend WithEvents checkUseAccts As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownMQEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbPeriodType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInternalSymbol As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxInternalMultiple As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents tbEntityShortName As System.Windows.Forms.TextBox
    Friend WithEvents tbFolder As System.Windows.Forms.TextBox
    Friend WithEvents tbProjectName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelInfo As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
