<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbtnPageGeneral = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPagePeriod = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPageXLSync = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPagePublishToExcel = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPageThresholds = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPageRepLines = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPageGUI = New System.Windows.Forms.ToolStripButton
        Me.tsbtnPageAdvanced = New System.Windows.Forms.ToolStripButton
        Me.TableLayoutPanelFrame = New System.Windows.Forms.TableLayoutPanel
        Me.PanelHost = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanelFrame.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanelFrame)
        Me.SplitContainer1.TabStop = False
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.CanOverflow = False
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnPageGeneral, Me.tsbtnPagePeriod, Me.tsbtnPageXLSync, Me.tsbtnPagePublishToExcel, Me.tsbtnPageThresholds, Me.tsbtnPageRepLines, Me.tsbtnPageGUI, Me.tsbtnPageAdvanced})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.TabStop = True
        '
        'tsbtnPageGeneral
        '
        Me.tsbtnPageGeneral.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnPageGeneral, "tsbtnPageGeneral")
        Me.tsbtnPageGeneral.Name = "tsbtnPageGeneral"
        Me.tsbtnPageGeneral.Padding = New System.Windows.Forms.Padding(3)
        '
        'tsbtnPagePeriod
        '
        Me.tsbtnPagePeriod.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnPagePeriod, "tsbtnPagePeriod")
        Me.tsbtnPagePeriod.Name = "tsbtnPagePeriod"
        Me.tsbtnPagePeriod.Padding = New System.Windows.Forms.Padding(3)
        '
        'tsbtnPageXLSync
        '
        Me.tsbtnPageXLSync.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnPageXLSync, "tsbtnPageXLSync")
        Me.tsbtnPageXLSync.Name = "tsbtnPageXLSync"
        Me.tsbtnPageXLSync.Padding = New System.Windows.Forms.Padding(3)
        '
        'tsbtnPagePublishToExcel
        '
        Me.tsbtnPagePublishToExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnPagePublishToExcel, "tsbtnPagePublishToExcel")
        Me.tsbtnPagePublishToExcel.Name = "tsbtnPagePublishToExcel"
        Me.tsbtnPagePublishToExcel.Padding = New System.Windows.Forms.Padding(3)
        '
        'tsbtnPageThresholds
        '
        Me.tsbtnPageThresholds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnPageThresholds, "tsbtnPageThresholds")
        Me.tsbtnPageThresholds.Name = "tsbtnPageThresholds"
        Me.tsbtnPageThresholds.Padding = New System.Windows.Forms.Padding(3)
        '
        'tsbtnPageRepLines
        '
        Me.tsbtnPageRepLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnPageRepLines, "tsbtnPageRepLines")
        Me.tsbtnPageRepLines.Name = "tsbtnPageRepLines"
        Me.tsbtnPageRepLines.Padding = New System.Windows.Forms.Padding(3)
        '
        'tsbtnPageGUI
        '
        Me.tsbtnPageGUI.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnPageGUI, "tsbtnPageGUI")
        Me.tsbtnPageGUI.Name = "tsbtnPageGUI"
        Me.tsbtnPageGUI.Padding = New System.Windows.Forms.Padding(3)
        '
        'tsbtnPageAdvanced
        '
        Me.tsbtnPageAdvanced.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnPageAdvanced, "tsbtnPageAdvanced")
        Me.tsbtnPageAdvanced.Name = "tsbtnPageAdvanced"
        Me.tsbtnPageAdvanced.Padding = New System.Windows.Forms.Padding(3)
        '
        'TableLayoutPanelFrame
        '
        Me.TableLayoutPanelFrame.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TableLayoutPanelFrame, "TableLayoutPanelFrame")
        Me.TableLayoutPanelFrame.Controls.Add(Me.PanelHost, 0, 0)
        Me.TableLayoutPanelFrame.Name = "TableLayoutPanelFrame"
        '
        'PanelHost
        '
        resources.ApplyResources(Me.PanelHost, "PanelHost")
        Me.PanelHost.Name = "PanelHost"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCancel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'OptionsForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanelFrame.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnPageXLSync As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnPageThresholds As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanelFrame As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsbtnPageRepLines As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnPagePublishToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnPageGUI As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnPageAdvanced As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnPageGeneral As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnPagePeriod As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelHost As System.Windows.Forms.Panel
End Class
