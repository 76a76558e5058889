<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsControlGUI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsControlGUI))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblFontGrid = New System.Windows.Forms.Label
        Me.lblFontUI = New System.Windows.Forms.Label
        Me.btnFontGrid = New System.Windows.Forms.Button
        Me.btnFontUI = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBoxTheme = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboBoxLang = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox3, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblFontGrid)
        Me.GroupBox3.Controls.Add(Me.lblFontUI)
        Me.GroupBox3.Controls.Add(Me.btnFontGrid)
        Me.GroupBox3.Controls.Add(Me.btnFontUI)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.ComboBoxTheme)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'lblFontGrid
        '
        Me.lblFontGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblFontGrid, "lblFontGrid")
        Me.lblFontGrid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFontGrid.Name = "lblFontGrid"
        '
        'lblFontUI
        '
        Me.lblFontUI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontUI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.lblFontUI, "lblFontUI")
        Me.lblFontUI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFontUI.Name = "lblFontUI"
        '
        'btnFontGrid
        '
        resources.ApplyResources(Me.btnFontGrid, "btnFontGrid")
        Me.btnFontGrid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnFontGrid.Name = "btnFontGrid"
        Me.btnFontGrid.UseVisualStyleBackColor = True
        '
        'btnFontUI
        '
        resources.ApplyResources(Me.btnFontUI, "btnFontUI")
        Me.btnFontUI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnFontUI.Name = "btnFontUI"
        Me.btnFontUI.UseVisualStyleBackColor = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Name = "Label8"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Name = "Label2"
        '
        'ComboBoxTheme
        '
        Me.ComboBoxTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBoxTheme, "ComboBoxTheme")
        Me.ComboBoxTheme.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxTheme.FormattingEnabled = True
        Me.ComboBoxTheme.Items.AddRange(New Object() {resources.GetString("ComboBoxTheme.Items"), resources.GetString("ComboBoxTheme.Items1"), resources.GetString("ComboBoxTheme.Items2")})
        Me.ComboBoxTheme.Name = "ComboBoxTheme"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxLang)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ComboBoxLang
        '
        Me.ComboBoxLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBoxLang, "ComboBoxLang")
        Me.ComboBoxLang.FormattingEnabled = True
        Me.ComboBoxLang.Items.AddRange(New Object() {resources.GetString("ComboBoxLang.Items"), resources.GetString("ComboBoxLang.Items1")})
        Me.ComboBoxLang.Name = "ComboBoxLang"
        '
        'SettingsControlGUI
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TableLayoutPanel2)
        resources.ApplyResources(Me, "$this")
        Me.Name = "SettingsControlGUI"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFontGrid As System.Windows.Forms.Label
    Friend WithEvents lblFontUI As System.Windows.Forms.Label
    Friend WithEvents btnFontGrid As System.Windows.Forms.Button
    Friend WithEvents btnFontUI As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTheme As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxLang As System.Windows.Forms.ComboBox

End Class
