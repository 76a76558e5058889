<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RefreshViewControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RefreshViewControl))
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.tlpGrid = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblInfoIcon = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tlpBorder = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpGrid.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tlpBorder.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoEllipsis = True
        Me.btnRefresh.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnRefresh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.NavajoWhite
        Me.btnRefresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PapayaWhip
        Me.btnRefresh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'tlpGrid
        '
        Me.tlpGrid.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tlpGrid, "tlpGrid")
        Me.tlpGrid.Controls.Add(Me.Panel1, 0, 0)
        Me.tlpGrid.Controls.Add(Me.Panel2, 0, 2)
        Me.tlpGrid.Controls.Add(Me.btnRefresh, 1, 1)
        Me.tlpGrid.Name = "tlpGrid"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.tlpGrid.SetColumnSpan(Me.Panel1, 3)
        Me.Panel1.Controls.Add(Me.lblInfoIcon)
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Name = "Panel1"
        '
        'lblInfoIcon
        '
        resources.ApplyResources(Me.lblInfoIcon, "lblInfoIcon")
        Me.lblInfoIcon.Name = "lblInfoIcon"
        '
        'lblStatus
        '
        Me.lblStatus.AutoEllipsis = True
        resources.ApplyResources(Me.lblStatus, "lblStatus")
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblStatus.Name = "lblStatus"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.tlpGrid.SetColumnSpan(Me.Panel2, 3)
        Me.Panel2.Name = "Panel2"
        '
        'tlpBorder
        '
        Me.tlpBorder.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tlpBorder, "tlpBorder")
        Me.tlpBorder.Controls.Add(Me.tlpGrid, 0, 0)
        Me.tlpBorder.Name = "tlpBorder"
        '
        'RefreshViewControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlpBorder)
        resources.ApplyResources(Me, "$this")
        Me.Name = "RefreshViewControl"
        Me.tlpGrid.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlpBorder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents tlpGrid As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpBorder As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblInfoIcon As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
