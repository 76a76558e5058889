<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParamsPopUp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParamsPopUp))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tsControlMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbtnOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnClose = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelParams = New System.Windows.Forms.Panel()
        Me.rtbDescr = New System.Windows.Forms.RichTextBox()
        Me.tsParams = New System.Windows.Forms.ToolStrip()
        Me.tslblType = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslblYears = New System.Windows.Forms.ToolStripLabel()
        Me.tslblColumnSetup = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslblTemplate = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslblScen = New System.Windows.Forms.ToolStripLabel()
        Me.tslblCC = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslblUnits = New System.Windows.Forms.ToolStripLabel()
        Me.tslblPresentation = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tsControlMenu.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.PanelParams.SuspendLayout()
        Me.tsParams.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.tsControlMenu, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'tsControlMenu
        '
        Me.tsControlMenu.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tsControlMenu, "tsControlMenu")
        Me.tsControlMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsControlMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtnOpen, Me.tsbtnClose})
        Me.tsControlMenu.Name = "tsControlMenu"
        Me.tsControlMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'tsbtnOpen
        '
        Me.tsbtnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnOpen, "tsbtnOpen")
        Me.tsbtnOpen.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbtnOpen.Name = "tsbtnOpen"
        '
        'tsbtnClose
        '
        Me.tsbtnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        resources.ApplyResources(Me.tsbtnClose, "tsbtnClose")
        Me.tsbtnClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnClose.ForeColor = System.Drawing.Color.Gray
        Me.tsbtnClose.Margin = New System.Windows.Forms.Padding(0)
        Me.tsbtnClose.Name = "tsbtnClose"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.PanelParams, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'PanelParams
        '
        Me.PanelParams.Controls.Add(Me.rtbDescr)
        Me.PanelParams.Controls.Add(Me.tsParams)
        resources.ApplyResources(Me.PanelParams, "PanelParams")
        Me.PanelParams.Name = "PanelParams"
        '
        'rtbDescr
        '
        Me.rtbDescr.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rtbDescr.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbDescr, "rtbDescr")
        Me.rtbDescr.Name = "rtbDescr"
        Me.rtbDescr.ReadOnly = True
        '
        'tsParams
        '
        Me.tsParams.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsParams.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblType, Me.ToolStripSeparator1, Me.tslblYears, Me.tslblColumnSetup, Me.ToolStripSeparator2, Me.tslblTemplate, Me.ToolStripSeparator3, Me.tslblScen, Me.tslblCC, Me.ToolStripSeparator4, Me.tslblUnits, Me.tslblPresentation, Me.ToolStripSeparator6})
        Me.tsParams.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        resources.ApplyResources(Me.tsParams, "tsParams")
        Me.tsParams.Name = "tsParams"
        '
        'tslblType
        '
        Me.tslblType.Name = "tslblType"
        Me.tslblType.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblType, "tslblType")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tslblYears
        '
        Me.tslblYears.Name = "tslblYears"
        Me.tslblYears.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblYears, "tslblYears")
        '
        'tslblColumnSetup
        '
        Me.tslblColumnSetup.Name = "tslblColumnSetup"
        Me.tslblColumnSetup.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblColumnSetup, "tslblColumnSetup")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tslblTemplate
        '
        Me.tslblTemplate.Name = "tslblTemplate"
        Me.tslblTemplate.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblTemplate, "tslblTemplate")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'tslblScen
        '
        Me.tslblScen.Name = "tslblScen"
        Me.tslblScen.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblScen, "tslblScen")
        '
        'tslblCC
        '
        Me.tslblCC.Name = "tslblCC"
        Me.tslblCC.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblCC, "tslblCC")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'tslblUnits
        '
        Me.tslblUnits.Name = "tslblUnits"
        Me.tslblUnits.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblUnits, "tslblUnits")
        '
        'tslblPresentation
        '
        Me.tslblPresentation.Name = "tslblPresentation"
        Me.tslblPresentation.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        resources.ApplyResources(Me.tslblPresentation, "tslblPresentation")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ParamsPopUp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ParamsPopUp"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tsControlMenu.ResumeLayout(False)
        Me.tsControlMenu.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.PanelParams.ResumeLayout(False)
        Me.PanelParams.PerformLayout()
        Me.tsParams.ResumeLayout(False)
        Me.tsParams.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsControlMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsParams As System.Windows.Forms.ToolStrip
    Friend WithEvents tslblType As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslblYears As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblColumnSetup As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslblTemplate As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslblScen As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblCC As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslblUnits As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblPresentation As System.Windows.Forms.ToolStripLabel
    Friend WithEvents rtbDescr As System.Windows.Forms.RichTextBox
    Friend WithEvents PanelParams As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
End Class
