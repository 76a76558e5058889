<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PeriodCloseForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PeriodCloseForm))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStripMain = New System.Windows.Forms.ToolStrip()
        Me.tslblTitle = New System.Windows.Forms.ToolStripLabel()
        Me.tsbtnApply = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnDefaults = New System.Windows.Forms.ToolStripButton()
        Me.tsbtnUseModule = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblNetPriorProfitBS = New System.Windows.Forms.Label()
        Me.lblNetCashBS = New System.Windows.Forms.Label()
        Me.lblNetCashCF = New System.Windows.Forms.Label()
        Me.lblNetProfitBS = New System.Windows.Forms.Label()
        Me.lblNetProfitIS = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxProfitReserveFSIBS = New System.Windows.Forms.TextBox()
        Me.TextBoxNetCashFSIBS = New System.Windows.Forms.TextBox()
        Me.TextBoxNetCashFSICF = New System.Windows.Forms.TextBox()
        Me.TextBoxNetProfitFSIBS = New System.Windows.Forms.TextBox()
        Me.TextBoxNetProfitFSIIS = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxNetCashActBS = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxNetProfitActBS = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxProfitReserveActBS = New System.Windows.Forms.TextBox()
        Me.TextBoxNetCashActCF = New System.Windows.Forms.TextBox()
        Me.TextBoxNetProfitActIS = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBoxTrasferProfit = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStripMain.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStripMain, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'ToolStripMain
        '
        Me.ToolStripMain.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ToolStripMain, "ToolStripMain")
        Me.ToolStripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblTitle, Me.tsbtnApply, Me.tsbtnDefaults, Me.tsbtnUseModule})
        Me.ToolStripMain.Name = "ToolStripMain"
        Me.ToolStripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'tslblTitle
        '
        resources.ApplyResources(Me.tslblTitle, "tslblTitle")
        Me.tslblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tslblTitle.Margin = New System.Windows.Forms.Padding(0, 1, 6, 2)
        Me.tslblTitle.Name = "tslblTitle"
        Me.tslblTitle.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        '
        'tsbtnApply
        '
        Me.tsbtnApply.Image = Global.SolnoLix.My.Resources.Resources.tick_16
        resources.ApplyResources(Me.tsbtnApply, "tsbtnApply")
        Me.tsbtnApply.Name = "tsbtnApply"
        '
        'tsbtnDefaults
        '
        Me.tsbtnDefaults.Image = Global.SolnoLix.My.Resources.Resources.undo_square_16
        resources.ApplyResources(Me.tsbtnDefaults, "tsbtnDefaults")
        Me.tsbtnDefaults.Name = "tsbtnDefaults"
        '
        'tsbtnUseModule
        '
        Me.tsbtnUseModule.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbtnUseModule.CheckOnClick = True
        Me.tsbtnUseModule.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.tsbtnUseModule, "tsbtnUseModule")
        Me.tsbtnUseModule.Margin = New System.Windows.Forms.Padding(3, 1, 6, 2)
        Me.tsbtnUseModule.Name = "tsbtnUseModule"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel2)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblNetPriorProfitBS)
        Me.GroupBox2.Controls.Add(Me.lblNetCashBS)
        Me.GroupBox2.Controls.Add(Me.lblNetCashCF)
        Me.GroupBox2.Controls.Add(Me.lblNetProfitBS)
        Me.GroupBox2.Controls.Add(Me.lblNetProfitIS)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TextBoxProfitReserveFSIBS)
        Me.GroupBox2.Controls.Add(Me.TextBoxNetCashFSIBS)
        Me.GroupBox2.Controls.Add(Me.TextBoxNetCashFSICF)
        Me.GroupBox2.Controls.Add(Me.TextBoxNetProfitFSIBS)
        Me.GroupBox2.Controls.Add(Me.TextBoxNetProfitFSIIS)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBoxNetCashActBS)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBoxNetProfitActBS)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBoxProfitReserveActBS)
        Me.GroupBox2.Controls.Add(Me.TextBoxNetCashActCF)
        Me.GroupBox2.Controls.Add(Me.TextBoxNetProfitActIS)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.CheckBoxTrasferProfit)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label10)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lblNetPriorProfitBS
        '
        resources.ApplyResources(Me.lblNetPriorProfitBS, "lblNetPriorProfitBS")
        Me.lblNetPriorProfitBS.Name = "lblNetPriorProfitBS"
        '
        'lblNetCashBS
        '
        resources.ApplyResources(Me.lblNetCashBS, "lblNetCashBS")
        Me.lblNetCashBS.Name = "lblNetCashBS"
        '
        'lblNetCashCF
        '
        resources.ApplyResources(Me.lblNetCashCF, "lblNetCashCF")
        Me.lblNetCashCF.Name = "lblNetCashCF"
        '
        'lblNetProfitBS
        '
        resources.ApplyResources(Me.lblNetProfitBS, "lblNetProfitBS")
        Me.lblNetProfitBS.Name = "lblNetProfitBS"
        '
        'lblNetProfitIS
        '
        resources.ApplyResources(Me.lblNetProfitIS, "lblNetProfitIS")
        Me.lblNetProfitIS.Name = "lblNetProfitIS"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'TextBoxProfitReserveFSIBS
        '
        resources.ApplyResources(Me.TextBoxProfitReserveFSIBS, "TextBoxProfitReserveFSIBS")
        Me.TextBoxProfitReserveFSIBS.Name = "TextBoxProfitReserveFSIBS"
        '
        'TextBoxNetCashFSIBS
        '
        resources.ApplyResources(Me.TextBoxNetCashFSIBS, "TextBoxNetCashFSIBS")
        Me.TextBoxNetCashFSIBS.Name = "TextBoxNetCashFSIBS"
        '
        'TextBoxNetCashFSICF
        '
        resources.ApplyResources(Me.TextBoxNetCashFSICF, "TextBoxNetCashFSICF")
        Me.TextBoxNetCashFSICF.Name = "TextBoxNetCashFSICF"
        '
        'TextBoxNetProfitFSIBS
        '
        resources.ApplyResources(Me.TextBoxNetProfitFSIBS, "TextBoxNetProfitFSIBS")
        Me.TextBoxNetProfitFSIBS.Name = "TextBoxNetProfitFSIBS"
        '
        'TextBoxNetProfitFSIIS
        '
        resources.ApplyResources(Me.TextBoxNetProfitFSIIS, "TextBoxNetProfitFSIIS")
        Me.TextBoxNetProfitFSIIS.Name = "TextBoxNetProfitFSIIS"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'TextBoxNetCashActBS
        '
        Me.TextBoxNetCashActBS.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.SolnoLix.My.MySettings.Default, "p_PeriodCloseActNetCashBS", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBoxNetCashActBS, "TextBoxNetCashActBS")
        Me.TextBoxNetCashActBS.Name = "TextBoxNetCashActBS"
        Me.TextBoxNetCashActBS.Tag = "A9000000"
        Me.TextBoxNetCashActBS.Text = Global.SolnoLix.My.MySettings.Default.p_PeriodCloseActNetCashBS
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'TextBoxNetProfitActBS
        '
        Me.TextBoxNetProfitActBS.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.SolnoLix.My.MySettings.Default, "p_PeriodCloseActNetProfitBS", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBoxNetProfitActBS, "TextBoxNetProfitActBS")
        Me.TextBoxNetProfitActBS.Name = "TextBoxNetProfitActBS"
        Me.TextBoxNetProfitActBS.Tag = "L9000000"
        Me.TextBoxNetProfitActBS.Text = Global.SolnoLix.My.MySettings.Default.p_PeriodCloseActNetProfitBS
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'TextBoxProfitReserveActBS
        '
        Me.TextBoxProfitReserveActBS.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.SolnoLix.My.MySettings.Default, "p_PeriodCloseActPriorProfitBS", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBoxProfitReserveActBS, "TextBoxProfitReserveActBS")
        Me.TextBoxProfitReserveActBS.Name = "TextBoxProfitReserveActBS"
        Me.TextBoxProfitReserveActBS.Tag = "L8000000"
        Me.TextBoxProfitReserveActBS.Text = Global.SolnoLix.My.MySettings.Default.p_PeriodCloseActPriorProfitBS
        '
        'TextBoxNetCashActCF
        '
        Me.TextBoxNetCashActCF.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.SolnoLix.My.MySettings.Default, "p_PeriodCloseActNetCashCF", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBoxNetCashActCF, "TextBoxNetCashActCF")
        Me.TextBoxNetCashActCF.Name = "TextBoxNetCashActCF"
        Me.TextBoxNetCashActCF.Tag = "C9000000"
        Me.TextBoxNetCashActCF.Text = Global.SolnoLix.My.MySettings.Default.p_PeriodCloseActNetCashCF
        '
        'TextBoxNetProfitActIS
        '
        Me.TextBoxNetProfitActIS.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.SolnoLix.My.MySettings.Default, "p_PeriodCloseActNetProfitIS", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextBoxNetProfitActIS, "TextBoxNetProfitActIS")
        Me.TextBoxNetProfitActIS.Name = "TextBoxNetProfitActIS"
        Me.TextBoxNetProfitActIS.Tag = "I9000000"
        Me.TextBoxNetProfitActIS.Text = Global.SolnoLix.My.MySettings.Default.p_PeriodCloseActNetProfitIS
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'CheckBoxTrasferProfit
        '
        resources.ApplyResources(Me.CheckBoxTrasferProfit, "CheckBoxTrasferProfit")
        Me.CheckBoxTrasferProfit.Checked = Global.SolnoLix.My.MySettings.Default.p_PeriodCloseYNTransferProfit
        Me.CheckBoxTrasferProfit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxTrasferProfit.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.SolnoLix.My.MySettings.Default, "p_PeriodCloseYNTransferProfit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxTrasferProfit.Name = "CheckBoxTrasferProfit"
        Me.CheckBoxTrasferProfit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.LightGray
        Me.Label10.Name = "Label10"
        '
        'PeriodCloseForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "PeriodCloseForm"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStripMain.ResumeLayout(False)
        Me.ToolStripMain.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxTrasferProfit As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProfitReserveActBS As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNetCashActCF As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNetProfitActIS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNetCashActBS As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNetProfitActBS As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblNetPriorProfitBS As System.Windows.Forms.Label
    Friend WithEvents lblNetCashBS As System.Windows.Forms.Label
    Friend WithEvents lblNetCashCF As System.Windows.Forms.Label
    Friend WithEvents lblNetProfitBS As System.Windows.Forms.Label
    Friend WithEvents lblNetProfitIS As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProfitReserveFSIBS As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNetCashFSIBS As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNetCashFSICF As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNetProfitFSIBS As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNetProfitFSIIS As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbtnApply As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnDefaults As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnUseModule As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslblTitle As System.Windows.Forms.ToolStripLabel
End Class
