<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsControlPublishToExcel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsControlPublishToExcel))
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.tbSubFolder = New System.Windows.Forms.TextBox()
        Me.btnOpenFolder2 = New System.Windows.Forms.Button()
        Me.btnOpenFolder1 = New System.Windows.Forms.Button()
        Me.rbAskFolder = New System.Windows.Forms.RadioButton()
        Me.rbCustomFolder = New System.Windows.Forms.RadioButton()
        Me.lblDefExcelFolder = New System.Windows.Forms.Label()
        Me.rbCurrentProjectFolder = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel31 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnBrowseExcelFolder = New System.Windows.Forms.Button()
        Me.tbExcelFolder = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbOutlining = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbXlsx = New System.Windows.Forms.RadioButton()
        Me.rbXls = New System.Windows.Forms.RadioButton()
        Me.GroupBoxRepVersions = New System.Windows.Forms.GroupBox()
        Me.rbUseDateTimeStamp = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numUpDownRepCounter = New System.Windows.Forms.NumericUpDown()
        Me.rbUseNumbers = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TableLayoutPanel31.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBoxRepVersions.SuspendLayout()
        CType(Me.numUpDownRepCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox9, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox5, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBoxRepVersions, 0, 2)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'GroupBox9
        '
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Controls.Add(Me.tbSubFolder)
        Me.GroupBox9.Controls.Add(Me.btnOpenFolder2)
        Me.GroupBox9.Controls.Add(Me.btnOpenFolder1)
        Me.GroupBox9.Controls.Add(Me.rbAskFolder)
        Me.GroupBox9.Controls.Add(Me.rbCustomFolder)
        Me.GroupBox9.Controls.Add(Me.lblDefExcelFolder)
        Me.GroupBox9.Controls.Add(Me.rbCurrentProjectFolder)
        Me.GroupBox9.Controls.Add(Me.TableLayoutPanel31)
        Me.GroupBox9.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'tbSubFolder
        '
        resources.ApplyResources(Me.tbSubFolder, "tbSubFolder")
        Me.tbSubFolder.BackColor = System.Drawing.Color.White
        Me.tbSubFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSubFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbSubFolder.Name = "tbSubFolder"
        '
        'btnOpenFolder2
        '
        resources.ApplyResources(Me.btnOpenFolder2, "btnOpenFolder2")
        Me.btnOpenFolder2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOpenFolder2.Name = "btnOpenFolder2"
        Me.btnOpenFolder2.UseVisualStyleBackColor = True
        '
        'btnOpenFolder1
        '
        resources.ApplyResources(Me.btnOpenFolder1, "btnOpenFolder1")
        Me.btnOpenFolder1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOpenFolder1.Name = "btnOpenFolder1"
        Me.btnOpenFolder1.UseVisualStyleBackColor = True
        '
        'rbAskFolder
        '
        resources.ApplyResources(Me.rbAskFolder, "rbAskFolder")
        Me.rbAskFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbAskFolder.Name = "rbAskFolder"
        Me.rbAskFolder.UseVisualStyleBackColor = True
        '
        'rbCustomFolder
        '
        resources.ApplyResources(Me.rbCustomFolder, "rbCustomFolder")
        Me.rbCustomFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbCustomFolder.Name = "rbCustomFolder"
        Me.rbCustomFolder.UseVisualStyleBackColor = True
        '
        'lblDefExcelFolder
        '
        resources.ApplyResources(Me.lblDefExcelFolder, "lblDefExcelFolder")
        Me.lblDefExcelFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDefExcelFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDefExcelFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDefExcelFolder.Name = "lblDefExcelFolder"
        '
        'rbCurrentProjectFolder
        '
        resources.ApplyResources(Me.rbCurrentProjectFolder, "rbCurrentProjectFolder")
        Me.rbCurrentProjectFolder.Checked = True
        Me.rbCurrentProjectFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbCurrentProjectFolder.Name = "rbCurrentProjectFolder"
        Me.rbCurrentProjectFolder.TabStop = True
        Me.rbCurrentProjectFolder.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel31
        '
        resources.ApplyResources(Me.TableLayoutPanel31, "TableLayoutPanel31")
        Me.TableLayoutPanel31.Controls.Add(Me.btnBrowseExcelFolder, 1, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.tbExcelFolder, 0, 0)
        Me.TableLayoutPanel31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TableLayoutPanel31.Name = "TableLayoutPanel31"
        '
        'btnBrowseExcelFolder
        '
        resources.ApplyResources(Me.btnBrowseExcelFolder, "btnBrowseExcelFolder")
        Me.btnBrowseExcelFolder.Name = "btnBrowseExcelFolder"
        Me.btnBrowseExcelFolder.UseVisualStyleBackColor = True
        '
        'tbExcelFolder
        '
        resources.ApplyResources(Me.tbExcelFolder, "tbExcelFolder")
        Me.tbExcelFolder.BackColor = System.Drawing.Color.White
        Me.tbExcelFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbExcelFolder.Name = "tbExcelFolder"
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.cbOutlining)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.rbXlsx)
        Me.GroupBox5.Controls.Add(Me.rbXls)
        Me.GroupBox5.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'cbOutlining
        '
        resources.ApplyResources(Me.cbOutlining, "cbOutlining")
        Me.cbOutlining.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbOutlining.Name = "cbOutlining"
        Me.cbOutlining.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Name = "Label1"
        '
        'rbXlsx
        '
        resources.ApplyResources(Me.rbXlsx, "rbXlsx")
        Me.rbXlsx.Checked = True
        Me.rbXlsx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbXlsx.Name = "rbXlsx"
        Me.rbXlsx.TabStop = True
        Me.rbXlsx.UseVisualStyleBackColor = True
        '
        'rbXls
        '
        resources.ApplyResources(Me.rbXls, "rbXls")
        Me.rbXls.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbXls.Name = "rbXls"
        Me.rbXls.UseVisualStyleBackColor = True
        '
        'GroupBoxRepVersions
        '
        resources.ApplyResources(Me.GroupBoxRepVersions, "GroupBoxRepVersions")
        Me.GroupBoxRepVersions.Controls.Add(Me.rbUseDateTimeStamp)
        Me.GroupBoxRepVersions.Controls.Add(Me.Label9)
        Me.GroupBoxRepVersions.Controls.Add(Me.numUpDownRepCounter)
        Me.GroupBoxRepVersions.Controls.Add(Me.rbUseNumbers)
        Me.GroupBoxRepVersions.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBoxRepVersions.Name = "GroupBoxRepVersions"
        Me.GroupBoxRepVersions.TabStop = False
        '
        'rbUseDateTimeStamp
        '
        resources.ApplyResources(Me.rbUseDateTimeStamp, "rbUseDateTimeStamp")
        Me.rbUseDateTimeStamp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbUseDateTimeStamp.Name = "rbUseDateTimeStamp"
        Me.rbUseDateTimeStamp.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Name = "Label9"
        '
        'numUpDownRepCounter
        '
        resources.ApplyResources(Me.numUpDownRepCounter, "numUpDownRepCounter")
        Me.numUpDownRepCounter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numUpDownRepCounter.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.numUpDownRepCounter.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUpDownRepCounter.Name = "numUpDownRepCounter"
        Me.numUpDownRepCounter.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rbUseNumbers
        '
        resources.ApplyResources(Me.rbUseNumbers, "rbUseNumbers")
        Me.rbUseNumbers.Checked = True
        Me.rbUseNumbers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rbUseNumbers.Name = "rbUseNumbers"
        Me.rbUseNumbers.TabStop = True
        Me.rbUseNumbers.UseVisualStyleBackColor = True
        '
        'SettingsControlPublishToExcel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MinimumSize = New System.Drawing.Size(600, 480)
        Me.Name = "SettingsControlPublishToExcel"
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TableLayoutPanel31.ResumeLayout(False)
        Me.TableLayoutPanel31.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBoxRepVersions.ResumeLayout(False)
        Me.GroupBoxRepVersions.PerformLayout()
        CType(Me.numUpDownRepCounter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tbSubFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenFolder2 As System.Windows.Forms.Button
    Friend WithEvents btnOpenFolder1 As System.Windows.Forms.Button
    Friend WithEvents rbAskFolder As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomFolder As System.Windows.Forms.RadioButton
    Friend WithEvents lblDefExcelFolder As System.Windows.Forms.Label
    Friend WithEvents rbCurrentProjectFolder As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel31 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnBrowseExcelFolder As System.Windows.Forms.Button
    Friend WithEvents tbExcelFolder As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cbOutlining As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbXlsx As System.Windows.Forms.RadioButton
    Friend WithEvents rbXls As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxRepVersions As System.Windows.Forms.GroupBox
    Friend WithEvents rbUseDateTimeStamp As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numUpDownRepCounter As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbUseNumbers As System.Windows.Forms.RadioButton

End Class
