<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsFormOld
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsFormOld))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxUseCommonFX = New System.Windows.Forms.CheckBox()
        Me.LabelEqual = New System.Windows.Forms.Label()
        Me.TextBoxRightCurrency = New System.Windows.Forms.TextBox()
        Me.TextBoxExRate = New System.Windows.Forms.TextBox()
        Me.TextBoxLeftCurrency = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxPresentationSymbol = New System.Windows.Forms.ComboBox()
        Me.ComboBoxPresentationMultiple = New System.Windows.Forms.ComboBox()
        Me.ComboBoxInternalSymbol = New System.Windows.Forms.ComboBox()
        Me.ComboBoxInternalMultiple = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDownMQEnd = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbPeriodType = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LabelRange = New System.Windows.Forms.Label()
        Me.TextBoxMQEnd2 = New System.Windows.Forms.TextBox()
        Me.TextBoxMQEnd1 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDownMQEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox1.MinimumSize = New System.Drawing.Size(600, 360)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox3, 0, 1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.CheckBoxUseCommonFX)
        Me.GroupBox3.Controls.Add(Me.LabelEqual)
        Me.GroupBox3.Controls.Add(Me.TextBoxRightCurrency)
        Me.GroupBox3.Controls.Add(Me.TextBoxExRate)
        Me.GroupBox3.Controls.Add(Me.TextBoxLeftCurrency)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.ComboBoxPresentationSymbol)
        Me.GroupBox3.Controls.Add(Me.ComboBoxPresentationMultiple)
        Me.GroupBox3.Controls.Add(Me.ComboBoxInternalSymbol)
        Me.GroupBox3.Controls.Add(Me.ComboBoxInternalMultiple)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'CheckBoxUseCommonFX
        '
        resources.ApplyResources(Me.CheckBoxUseCommonFX, "CheckBoxUseCommonFX")
        Me.CheckBoxUseCommonFX.Checked = True
        Me.CheckBoxUseCommonFX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxUseCommonFX.Name = "CheckBoxUseCommonFX"
        Me.CheckBoxUseCommonFX.UseVisualStyleBackColor = True
        '
        'LabelEqual
        '
        resources.ApplyResources(Me.LabelEqual, "LabelEqual")
        Me.LabelEqual.Name = "LabelEqual"
        '
        'TextBoxRightCurrency
        '
        resources.ApplyResources(Me.TextBoxRightCurrency, "TextBoxRightCurrency")
        Me.TextBoxRightCurrency.Name = "TextBoxRightCurrency"
        '
        'TextBoxExRate
        '
        resources.ApplyResources(Me.TextBoxExRate, "TextBoxExRate")
        Me.TextBoxExRate.Name = "TextBoxExRate"
        '
        'TextBoxLeftCurrency
        '
        resources.ApplyResources(Me.TextBoxLeftCurrency, "TextBoxLeftCurrency")
        Me.TextBoxLeftCurrency.Name = "TextBoxLeftCurrency"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ComboBoxPresentationSymbol
        '
        resources.ApplyResources(Me.ComboBoxPresentationSymbol, "ComboBoxPresentationSymbol")
        Me.ComboBoxPresentationSymbol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPresentationSymbol.FormattingEnabled = True
        Me.ComboBoxPresentationSymbol.Items.AddRange(New Object() {resources.GetString("ComboBoxPresentationSymbol.Items"), resources.GetString("ComboBoxPresentationSymbol.Items1"), resources.GetString("ComboBoxPresentationSymbol.Items2"), resources.GetString("ComboBoxPresentationSymbol.Items3"), resources.GetString("ComboBoxPresentationSymbol.Items4"), resources.GetString("ComboBoxPresentationSymbol.Items5")})
        Me.ComboBoxPresentationSymbol.Name = "ComboBoxPresentationSymbol"
        '
        'ComboBoxPresentationMultiple
        '
        resources.ApplyResources(Me.ComboBoxPresentationMultiple, "ComboBoxPresentationMultiple")
        Me.ComboBoxPresentationMultiple.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPresentationMultiple.FormattingEnabled = True
        Me.ComboBoxPresentationMultiple.Items.AddRange(New Object() {resources.GetString("ComboBoxPresentationMultiple.Items"), resources.GetString("ComboBoxPresentationMultiple.Items1"), resources.GetString("ComboBoxPresentationMultiple.Items2")})
        Me.ComboBoxPresentationMultiple.Name = "ComboBoxPresentationMultiple"
        '
        'ComboBoxInternalSymbol
        '
        resources.ApplyResources(Me.ComboBoxInternalSymbol, "ComboBoxInternalSymbol")
        Me.ComboBoxInternalSymbol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInternalSymbol.FormattingEnabled = True
        Me.ComboBoxInternalSymbol.Items.AddRange(New Object() {resources.GetString("ComboBoxInternalSymbol.Items"), resources.GetString("ComboBoxInternalSymbol.Items1"), resources.GetString("ComboBoxInternalSymbol.Items2"), resources.GetString("ComboBoxInternalSymbol.Items3"), resources.GetString("ComboBoxInternalSymbol.Items4"), resources.GetString("ComboBoxInternalSymbol.Items5")})
        Me.ComboBoxInternalSymbol.Name = "ComboBoxInternalSymbol"
        '
        'ComboBoxInternalMultiple
        '
        resources.ApplyResources(Me.ComboBoxInternalMultiple, "ComboBoxInternalMultiple")
        Me.ComboBoxInternalMultiple.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInternalMultiple.FormattingEnabled = True
        Me.ComboBoxInternalMultiple.Items.AddRange(New Object() {resources.GetString("ComboBoxInternalMultiple.Items"), resources.GetString("ComboBoxInternalMultiple.Items1")})
        Me.ComboBoxInternalMultiple.Name = "ComboBoxInternalMultiple"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox4.MinimumSize = New System.Drawing.Size(600, 380)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox5, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox6, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox7, 0, 1)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox5.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'NumericUpDown4
        '
        resources.ApplyResources(Me.NumericUpDown4, "NumericUpDown4")
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown3
        '
        resources.ApplyResources(Me.NumericUpDown3, "NumericUpDown3")
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1999, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Value = New Decimal(New Integer() {2011, 0, 0, 0})
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'GroupBox6
        '
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Controls.Add(Me.NumericUpDownMQEnd)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.cbPeriodType)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'NumericUpDownMQEnd
        '
        resources.ApplyResources(Me.NumericUpDownMQEnd, "NumericUpDownMQEnd")
        Me.NumericUpDownMQEnd.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownMQEnd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownMQEnd.Name = "NumericUpDownMQEnd"
        Me.NumericUpDownMQEnd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'cbPeriodType
        '
        resources.ApplyResources(Me.cbPeriodType, "cbPeriodType")
        Me.cbPeriodType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPeriodType.FormattingEnabled = True
        Me.cbPeriodType.Items.AddRange(New Object() {resources.GetString("cbPeriodType.Items"), resources.GetString("cbPeriodType.Items1")})
        Me.cbPeriodType.Name = "cbPeriodType"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'GroupBox7
        '
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Controls.Add(Me.LabelRange)
        Me.GroupBox7.Controls.Add(Me.TextBoxMQEnd2)
        Me.GroupBox7.Controls.Add(Me.TextBoxMQEnd1)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'LabelRange
        '
        resources.ApplyResources(Me.LabelRange, "LabelRange")
        Me.LabelRange.AutoEllipsis = True
        Me.LabelRange.BackColor = System.Drawing.Color.Transparent
        Me.LabelRange.Name = "LabelRange"
        '
        'TextBoxMQEnd2
        '
        resources.ApplyResources(Me.TextBoxMQEnd2, "TextBoxMQEnd2")
        Me.TextBoxMQEnd2.Name = "TextBoxMQEnd2"
        '
        'TextBoxMQEnd1
        '
        resources.ApplyResources(Me.TextBoxMQEnd1, "TextBoxMQEnd1")
        Me.TextBoxMQEnd1.Name = "TextBoxMQEnd1"
        '
        'NumericUpDown2
        '
        resources.ApplyResources(Me.NumericUpDown2, "NumericUpDown2")
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Value = New Decimal(New Integer() {2015, 0, 0, 0})
        '
        'NumericUpDown1
        '
        resources.ApplyResources(Me.NumericUpDown1, "NumericUpDown1")
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Value = New Decimal(New Integer() {2011, 0, 0, 0})
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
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
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'SettingsForm
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumericUpDownMQEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents TextBoxRightCurrency As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExRate As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLeftCurrency As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPresentationSymbol As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxPresentationMultiple As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxInternalSymbol As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxInternalMultiple As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxUseCommonFX As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDownMQEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbPeriodType As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelRange As System.Windows.Forms.Label
    Friend WithEvents TextBoxMQEnd2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMQEnd1 As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
