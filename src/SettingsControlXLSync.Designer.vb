<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsControlXLSync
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsControlXLSync))
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel29 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridViewScanHdrs = New System.Windows.Forms.DataGridView()
        Me.ScanHeaderID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScanHeaderName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ScanHeaderCustom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxScanTag = New System.Windows.Forms.TextBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel30 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnBrowseScanFolder = New System.Windows.Forms.Button()
        Me.TextBoxScanFolder = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel29.SuspendLayout()
        CType(Me.DataGridViewScanHdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel30.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel6
        '
        resources.ApplyResources(Me.TableLayoutPanel6, "TableLayoutPanel6")
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox6, 0, 1)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel5)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'TableLayoutPanel5
        '
        resources.ApplyResources(Me.TableLayoutPanel5, "TableLayoutPanel5")
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel29, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel28, 0, 1)
        Me.TableLayoutPanel5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        '
        'TableLayoutPanel29
        '
        resources.ApplyResources(Me.TableLayoutPanel29, "TableLayoutPanel29")
        Me.TableLayoutPanel29.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.DataGridViewScanHdrs, 0, 1)
        Me.TableLayoutPanel29.Name = "TableLayoutPanel29"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'DataGridViewScanHdrs
        '
        Me.DataGridViewScanHdrs.AllowUserToAddRows = False
        Me.DataGridViewScanHdrs.AllowUserToDeleteRows = False
        Me.DataGridViewScanHdrs.AllowUserToResizeRows = False
        Me.DataGridViewScanHdrs.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewScanHdrs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewScanHdrs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ScanHeaderID, Me.ScanHeaderName, Me.ScanHeaderCustom})
        resources.ApplyResources(Me.DataGridViewScanHdrs, "DataGridViewScanHdrs")
        Me.DataGridViewScanHdrs.GridColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewScanHdrs.MultiSelect = False
        Me.DataGridViewScanHdrs.Name = "DataGridViewScanHdrs"
        Me.DataGridViewScanHdrs.RowHeadersVisible = False
        Me.DataGridViewScanHdrs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ScanHeaderID
        '
        resources.ApplyResources(Me.ScanHeaderID, "ScanHeaderID")
        Me.ScanHeaderID.Name = "ScanHeaderID"
        Me.ScanHeaderID.ReadOnly = True
        '
        'ScanHeaderName
        '
        Me.ScanHeaderName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.ScanHeaderName, "ScanHeaderName")
        Me.ScanHeaderName.Name = "ScanHeaderName"
        Me.ScanHeaderName.ReadOnly = True
        '
        'ScanHeaderCustom
        '
        Me.ScanHeaderCustom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.ScanHeaderCustom, "ScanHeaderCustom")
        Me.ScanHeaderCustom.Name = "ScanHeaderCustom"
        '
        'TableLayoutPanel28
        '
        resources.ApplyResources(Me.TableLayoutPanel28, "TableLayoutPanel28")
        Me.TableLayoutPanel28.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.TextBoxScanTag, 0, 1)
        Me.TableLayoutPanel28.Controls.Add(Me.btnReset, 2, 1)
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TextBoxScanTag
        '
        resources.ApplyResources(Me.TextBoxScanTag, "TextBoxScanTag")
        Me.TextBoxScanTag.Name = "TextBoxScanTag"
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.Name = "btnReset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel30)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.ForeColor = System.Drawing.Color.SlateGray
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'TableLayoutPanel30
        '
        resources.ApplyResources(Me.TableLayoutPanel30, "TableLayoutPanel30")
        Me.TableLayoutPanel30.Controls.Add(Me.btnBrowseScanFolder, 1, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.TextBoxScanFolder, 0, 0)
        Me.TableLayoutPanel30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TableLayoutPanel30.Name = "TableLayoutPanel30"
        '
        'btnBrowseScanFolder
        '
        resources.ApplyResources(Me.btnBrowseScanFolder, "btnBrowseScanFolder")
        Me.btnBrowseScanFolder.Name = "btnBrowseScanFolder"
        Me.btnBrowseScanFolder.UseVisualStyleBackColor = True
        '
        'TextBoxScanFolder
        '
        Me.TextBoxScanFolder.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TextBoxScanFolder, "TextBoxScanFolder")
        Me.TextBoxScanFolder.Name = "TextBoxScanFolder"
        Me.TextBoxScanFolder.ReadOnly = True
        '
        'SettingsControlXLSync
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TableLayoutPanel6)
        resources.ApplyResources(Me, "$this")
        Me.MinimumSize = New System.Drawing.Size(465, 430)
        Me.Name = "SettingsControlXLSync"
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel29.ResumeLayout(False)
        Me.TableLayoutPanel29.PerformLayout()
        CType(Me.DataGridViewScanHdrs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.TableLayoutPanel28.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TableLayoutPanel30.ResumeLayout(False)
        Me.TableLayoutPanel30.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel29 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewScanHdrs As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel28 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxScanTag As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel30 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnBrowseScanFolder As System.Windows.Forms.Button
    Friend WithEvents TextBoxScanFolder As System.Windows.Forms.TextBox
    Friend WithEvents ScanHeaderID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScanHeaderName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScanHeaderCustom As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
