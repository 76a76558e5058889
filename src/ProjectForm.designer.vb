<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProjectForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProjectForm))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLower = New System.Windows.Forms.Panel()
        Me.PanelUpper = New System.Windows.Forms.Panel()
        Me.LinkLabelAbout = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelCheckForUpdates = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelSupport = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelRegister = New System.Windows.Forms.LinkLabel()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.btnImportExport = New System.Windows.Forms.Button()
        Me.btnCloseDb = New System.Windows.Forms.Button()
        Me.btnOpenDb = New System.Windows.Forms.Button()
        Me.btnNewDb = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelUpper.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.PanelLower, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelUpper, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'PanelLower
        '
        resources.ApplyResources(Me.PanelLower, "PanelLower")
        Me.PanelLower.Name = "PanelLower"
        '
        'PanelUpper
        '
        resources.ApplyResources(Me.PanelUpper, "PanelUpper")
        Me.PanelUpper.Controls.Add(Me.LinkLabelAbout)
        Me.PanelUpper.Controls.Add(Me.LinkLabelCheckForUpdates)
        Me.PanelUpper.Controls.Add(Me.LinkLabelSupport)
        Me.PanelUpper.Controls.Add(Me.LinkLabelRegister)
        Me.PanelUpper.Controls.Add(Me.btnSettings)
        Me.PanelUpper.Controls.Add(Me.btnImportExport)
        Me.PanelUpper.Controls.Add(Me.btnCloseDb)
        Me.PanelUpper.Controls.Add(Me.btnOpenDb)
        Me.PanelUpper.Controls.Add(Me.btnNewDb)
        Me.PanelUpper.Name = "PanelUpper"
        '
        'LinkLabelAbout
        '
        resources.ApplyResources(Me.LinkLabelAbout, "LinkLabelAbout")
        Me.LinkLabelAbout.Name = "LinkLabelAbout"
        Me.LinkLabelAbout.TabStop = True
        '
        'LinkLabelCheckForUpdates
        '
        resources.ApplyResources(Me.LinkLabelCheckForUpdates, "LinkLabelCheckForUpdates")
        Me.LinkLabelCheckForUpdates.Name = "LinkLabelCheckForUpdates"
        Me.LinkLabelCheckForUpdates.TabStop = True
        '
        'LinkLabelSupport
        '
        resources.ApplyResources(Me.LinkLabelSupport, "LinkLabelSupport")
        Me.LinkLabelSupport.Name = "LinkLabelSupport"
        Me.LinkLabelSupport.TabStop = True
        '
        'LinkLabelRegister
        '
        resources.ApplyResources(Me.LinkLabelRegister, "LinkLabelRegister")
        Me.LinkLabelRegister.Name = "LinkLabelRegister"
        Me.LinkLabelRegister.TabStop = True
        '
        'btnSettings
        '
        resources.ApplyResources(Me.btnSettings, "btnSettings")
        Me.btnSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnSettings.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSettings.FlatAppearance.MouseDownBackColor = System.Drawing.Color.NavajoWhite
        Me.btnSettings.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PapayaWhip
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.UseVisualStyleBackColor = False
        '
        'btnImportExport
        '
        resources.ApplyResources(Me.btnImportExport, "btnImportExport")
        Me.btnImportExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnImportExport.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnImportExport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.NavajoWhite
        Me.btnImportExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PapayaWhip
        Me.btnImportExport.Name = "btnImportExport"
        Me.btnImportExport.UseVisualStyleBackColor = False
        '
        'btnCloseDb
        '
        resources.ApplyResources(Me.btnCloseDb, "btnCloseDb")
        Me.btnCloseDb.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnCloseDb.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnCloseDb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.NavajoWhite
        Me.btnCloseDb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PapayaWhip
        Me.btnCloseDb.Name = "btnCloseDb"
        Me.btnCloseDb.UseVisualStyleBackColor = False
        '
        'btnOpenDb
        '
        resources.ApplyResources(Me.btnOpenDb, "btnOpenDb")
        Me.btnOpenDb.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnOpenDb.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOpenDb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.NavajoWhite
        Me.btnOpenDb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PapayaWhip
        Me.btnOpenDb.Name = "btnOpenDb"
        Me.btnOpenDb.UseVisualStyleBackColor = False
        '
        'btnNewDb
        '
        resources.ApplyResources(Me.btnNewDb, "btnNewDb")
        Me.btnNewDb.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.btnNewDb.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNewDb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.NavajoWhite
        Me.btnNewDb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PapayaWhip
        Me.btnNewDb.Name = "btnNewDb"
        Me.btnNewDb.UseVisualStyleBackColor = False
        '
        'ProjectForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProjectForm"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelUpper.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelLower As System.Windows.Forms.Panel
    Friend WithEvents PanelUpper As System.Windows.Forms.Panel
    Friend WithEvents btnNewDb As System.Windows.Forms.Button
    Friend WithEvents btnCloseDb As System.Windows.Forms.Button
    Friend WithEvents btnOpenDb As System.Windows.Forms.Button
    Friend WithEvents btnImportExport As System.Windows.Forms.Button
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents LinkLabelRegister As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelCheckForUpdates As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelAbout As System.Windows.Forms.LinkLabel

End Class
