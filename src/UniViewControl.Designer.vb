<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UniViewControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UniViewControl))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblInfoIcon = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Group = New System.Windows.Forms.DataGridViewImageColumn()
        Me.RepID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UserLineID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Level = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Order = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineFunction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Subtract = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Reverse = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Hidden = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ThrLow1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThrLow2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThrHigh1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThrHigh2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ThrIsAmount = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LineColour = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LineStyle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.PanelMain, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.Panel1)
        Me.PanelMain.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.PanelMain, "PanelMain")
        Me.PanelMain.Name = "PanelMain"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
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
        'DataGridView1
        '
        Me.DataGridView1.AllowDrop = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(1, 2, 1, 2)
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Group, Me.RepID, Me.LineID, Me.FSI, Me.UserLineID, Me.LineName1, Me.LineName2, Me.Level, Me.Order, Me.ParentID, Me.LineType, Me.LineFunction, Me.Subtract, Me.Reverse, Me.Hidden, Me.ThrLow1, Me.ThrLow2, Me.ThrHigh1, Me.ThrHigh2, Me.ThrIsAmount, Me.LineColour, Me.LineStyle, Me.StatusCode})
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'Group
        '
        Me.Group.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(9, 3, 9, 3)
        Me.Group.DefaultCellStyle = DataGridViewCellStyle15
        Me.Group.Frozen = True
        resources.ApplyResources(Me.Group, "Group")
        Me.Group.Image = My.Resources.Resources.node_dot
        Me.Group.Name = "Group"
        Me.Group.ReadOnly = True
        Me.Group.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'RepID
        '
        Me.RepID.Frozen = True
        resources.ApplyResources(Me.RepID, "RepID")
        Me.RepID.Name = "RepID"
        Me.RepID.ReadOnly = True
        '
        'LineID
        '
        Me.LineID.Frozen = True
        resources.ApplyResources(Me.LineID, "LineID")
        Me.LineID.Name = "LineID"
        Me.LineID.ReadOnly = True
        '
        'FSI
        '
        Me.FSI.Frozen = True
        resources.ApplyResources(Me.FSI, "FSI")
        Me.FSI.Name = "FSI"
        Me.FSI.ReadOnly = True
        '
        'UserLineID
        '
        Me.UserLineID.Frozen = True
        resources.ApplyResources(Me.UserLineID, "UserLineID")
        Me.UserLineID.Name = "UserLineID"
        Me.UserLineID.ReadOnly = True
        '
        'LineName1
        '
        Me.LineName1.Frozen = True
        resources.ApplyResources(Me.LineName1, "LineName1")
        Me.LineName1.Name = "LineName1"
        Me.LineName1.ReadOnly = True
        '
        'LineName2
        '
        Me.LineName2.Frozen = True
        resources.ApplyResources(Me.LineName2, "LineName2")
        Me.LineName2.Name = "LineName2"
        Me.LineName2.ReadOnly = True
        '
        'Level
        '
        Me.Level.Frozen = True
        resources.ApplyResources(Me.Level, "Level")
        Me.Level.Name = "Level"
        Me.Level.ReadOnly = True
        '
        'Order
        '
        Me.Order.Frozen = True
        resources.ApplyResources(Me.Order, "Order")
        Me.Order.Name = "Order"
        Me.Order.ReadOnly = True
        '
        'ParentID
        '
        Me.ParentID.Frozen = True
        resources.ApplyResources(Me.ParentID, "ParentID")
        Me.ParentID.Name = "ParentID"
        Me.ParentID.ReadOnly = True
        '
        'LineType
        '
        Me.LineType.Frozen = True
        resources.ApplyResources(Me.LineType, "LineType")
        Me.LineType.Name = "LineType"
        Me.LineType.ReadOnly = True
        '
        'LineFunction
        '
        Me.LineFunction.Frozen = True
        resources.ApplyResources(Me.LineFunction, "LineFunction")
        Me.LineFunction.Name = "LineFunction"
        Me.LineFunction.ReadOnly = True
        '
        'Subtract
        '
        Me.Subtract.Frozen = True
        resources.ApplyResources(Me.Subtract, "Subtract")
        Me.Subtract.Name = "Subtract"
        Me.Subtract.ReadOnly = True
        '
        'Reverse
        '
        Me.Reverse.Frozen = True
        resources.ApplyResources(Me.Reverse, "Reverse")
        Me.Reverse.Name = "Reverse"
        Me.Reverse.ReadOnly = True
        '
        'Hidden
        '
        Me.Hidden.Frozen = True
        resources.ApplyResources(Me.Hidden, "Hidden")
        Me.Hidden.Name = "Hidden"
        Me.Hidden.ReadOnly = True
        '
        'ThrLow1
        '
        resources.ApplyResources(Me.ThrLow1, "ThrLow1")
        Me.ThrLow1.Name = "ThrLow1"
        Me.ThrLow1.ReadOnly = True
        '
        'ThrLow2
        '
        resources.ApplyResources(Me.ThrLow2, "ThrLow2")
        Me.ThrLow2.Name = "ThrLow2"
        Me.ThrLow2.ReadOnly = True
        '
        'ThrHigh1
        '
        resources.ApplyResources(Me.ThrHigh1, "ThrHigh1")
        Me.ThrHigh1.Name = "ThrHigh1"
        Me.ThrHigh1.ReadOnly = True
        '
        'ThrHigh2
        '
        resources.ApplyResources(Me.ThrHigh2, "ThrHigh2")
        Me.ThrHigh2.Name = "ThrHigh2"
        Me.ThrHigh2.ReadOnly = True
        '
        'ThrIsAmount
        '
        resources.ApplyResources(Me.ThrIsAmount, "ThrIsAmount")
        Me.ThrIsAmount.Name = "ThrIsAmount"
        Me.ThrIsAmount.ReadOnly = True
        Me.ThrIsAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ThrIsAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'LineColour
        '
        resources.ApplyResources(Me.LineColour, "LineColour")
        Me.LineColour.Name = "LineColour"
        Me.LineColour.ReadOnly = True
        '
        'LineStyle
        '
        resources.ApplyResources(Me.LineStyle, "LineStyle")
        Me.LineStyle.Name = "LineStyle"
        Me.LineStyle.ReadOnly = True
        '
        'StatusCode
        '
        resources.ApplyResources(Me.StatusCode, "StatusCode")
        Me.StatusCode.Name = "StatusCode"
        Me.StatusCode.ReadOnly = True
        '
        'UniViewControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "UniViewControl"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblInfoIcon As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Group As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents RepID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserLineID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineFunction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Subtract As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Reverse As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Hidden As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ThrLow1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThrLow2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThrHigh1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThrHigh2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThrIsAmount As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LineColour As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineStyle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusCode As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
