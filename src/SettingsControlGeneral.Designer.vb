<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsControlGeneral
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsControlGeneral))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBoxUseCommonFX = New System.Windows.Forms.CheckBox
        Me.LabelEqual = New System.Windows.Forms.Label
        Me.TextBoxRightCurrency = New System.Windows.Forms.TextBox
        Me.TextBoxExRate = New System.Windows.Forms.TextBox
        Me.TextBoxLeftCurrency = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBoxPresentationSymbol = New System.Windows.Forms.ComboBox
        Me.ComboBoxPresentationMultiple = New System.Windows.Forms.ComboBox
        Me.ComboBoxInternalSymbol = New System.Windows.Forms.ComboBox
        Me.ComboBoxInternalMultiple = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Name = "TextBox2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Name = "Label3"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Name = "TextBox1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        '
        'GroupBox3
        '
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
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'CheckBoxUseCommonFX
        '
        resources.ApplyResources(Me.CheckBoxUseCommonFX, "CheckBoxUseCommonFX")
        Me.CheckBoxUseCommonFX.Checked = True
        Me.CheckBoxUseCommonFX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxUseCommonFX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CheckBoxUseCommonFX.Name = "CheckBoxUseCommonFX"
        Me.CheckBoxUseCommonFX.UseVisualStyleBackColor = True
        '
        'LabelEqual
        '
        resources.ApplyResources(Me.LabelEqual, "LabelEqual")
        Me.LabelEqual.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelEqual.Name = "LabelEqual"
        '
        'TextBoxRightCurrency
        '
        resources.ApplyResources(Me.TextBoxRightCurrency, "TextBoxRightCurrency")
        Me.TextBoxRightCurrency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxRightCurrency.Name = "TextBoxRightCurrency"
        '
        'TextBoxExRate
        '
        resources.ApplyResources(Me.TextBoxExRate, "TextBoxExRate")
        Me.TextBoxExRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxExRate.Name = "TextBoxExRate"
        '
        'TextBoxLeftCurrency
        '
        resources.ApplyResources(Me.TextBoxLeftCurrency, "TextBoxLeftCurrency")
        Me.TextBoxLeftCurrency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxLeftCurrency.Name = "TextBoxLeftCurrency"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Name = "Label5"
        '
        'ComboBoxPresentationSymbol
        '
        Me.ComboBoxPresentationSymbol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBoxPresentationSymbol, "ComboBoxPresentationSymbol")
        Me.ComboBoxPresentationSymbol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxPresentationSymbol.FormattingEnabled = True
        Me.ComboBoxPresentationSymbol.Items.AddRange(New Object() {resources.GetString("ComboBoxPresentationSymbol.Items"), resources.GetString("ComboBoxPresentationSymbol.Items1"), resources.GetString("ComboBoxPresentationSymbol.Items2"), resources.GetString("ComboBoxPresentationSymbol.Items3"), resources.GetString("ComboBoxPresentationSymbol.Items4"), resources.GetString("ComboBoxPresentationSymbol.Items5")})
        Me.ComboBoxPresentationSymbol.Name = "ComboBoxPresentationSymbol"
        '
        'ComboBoxPresentationMultiple
        '
        Me.ComboBoxPresentationMultiple.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBoxPresentationMultiple, "ComboBoxPresentationMultiple")
        Me.ComboBoxPresentationMultiple.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxPresentationMultiple.FormattingEnabled = True
        Me.ComboBoxPresentationMultiple.Items.AddRange(New Object() {resources.GetString("ComboBoxPresentationMultiple.Items"), resources.GetString("ComboBoxPresentationMultiple.Items1"), resources.GetString("ComboBoxPresentationMultiple.Items2")})
        Me.ComboBoxPresentationMultiple.Name = "ComboBoxPresentationMultiple"
        '
        'ComboBoxInternalSymbol
        '
        Me.ComboBoxInternalSymbol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBoxInternalSymbol, "ComboBoxInternalSymbol")
        Me.ComboBoxInternalSymbol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxInternalSymbol.FormattingEnabled = True
        Me.ComboBoxInternalSymbol.Items.AddRange(New Object() {resources.GetString("ComboBoxInternalSymbol.Items"), resources.GetString("ComboBoxInternalSymbol.Items1"), resources.GetString("ComboBoxInternalSymbol.Items2"), resources.GetString("ComboBoxInternalSymbol.Items3"), resources.GetString("ComboBoxInternalSymbol.Items4"), resources.GetString("ComboBoxInternalSymbol.Items5")})
        Me.ComboBoxInternalSymbol.Name = "ComboBoxInternalSymbol"
        '
        'ComboBoxInternalMultiple
        '
        Me.ComboBoxInternalMultiple.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBoxInternalMultiple, "ComboBoxInternalMultiple")
        Me.ComboBoxInternalMultiple.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxInternalMultiple.FormattingEnabled = True
        Me.ComboBoxInternalMultiple.Items.AddRange(New Object() {resources.GetString("ComboBoxInternalMultiple.Items"), resources.GetString("ComboBoxInternalMultiple.Items1")})
        Me.ComboBoxInternalMultiple.Name = "ComboBoxInternalMultiple"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Name = "Label4"
        '
        'SettingsControlGeneral
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TableLayoutPanel2)
        resources.ApplyResources(Me, "$this")
        Me.MinimumSize = New System.Drawing.Size(2, 380)
        Me.Name = "SettingsControlGeneral"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxUseCommonFX As System.Windows.Forms.CheckBox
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

End Class
