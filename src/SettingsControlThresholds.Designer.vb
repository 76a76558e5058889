<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsControlThresholds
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsControlThresholds))
        Me.TableLayoutPanel32 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnResetThresholds = New System.Windows.Forms.Button()
        Me.btnResetColours = New System.Windows.Forms.Button()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow16 = New System.Windows.Forms.Panel()
        Me.tbLow16 = New System.Windows.Forms.TextBox()
        Me.PanelZero6 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.PanelHigh16 = New System.Windows.Forms.Panel()
        Me.tbHigh16 = New System.Windows.Forms.TextBox()
        Me.PanelHigh26 = New System.Windows.Forms.Panel()
        Me.tbHigh26 = New System.Windows.Forms.TextBox()
        Me.PanelLow26 = New System.Windows.Forms.Panel()
        Me.tbLow26 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow15 = New System.Windows.Forms.Panel()
        Me.tbLow15 = New System.Windows.Forms.TextBox()
        Me.PanelZero5 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.PanelHigh15 = New System.Windows.Forms.Panel()
        Me.tbHigh15 = New System.Windows.Forms.TextBox()
        Me.PanelHigh25 = New System.Windows.Forms.Panel()
        Me.tbHigh25 = New System.Windows.Forms.TextBox()
        Me.PanelLow25 = New System.Windows.Forms.Panel()
        Me.tbLow25 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow14 = New System.Windows.Forms.Panel()
        Me.tbLow14 = New System.Windows.Forms.TextBox()
        Me.PanelZero4 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.PanelHigh14 = New System.Windows.Forms.Panel()
        Me.tbHigh14 = New System.Windows.Forms.TextBox()
        Me.PanelHigh24 = New System.Windows.Forms.Panel()
        Me.tbHigh24 = New System.Windows.Forms.TextBox()
        Me.PanelLow24 = New System.Windows.Forms.Panel()
        Me.tbLow24 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow13 = New System.Windows.Forms.Panel()
        Me.tbLow13 = New System.Windows.Forms.TextBox()
        Me.PanelZero3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.PanelHigh13 = New System.Windows.Forms.Panel()
        Me.tbHigh13 = New System.Windows.Forms.TextBox()
        Me.PanelHigh23 = New System.Windows.Forms.Panel()
        Me.tbHigh23 = New System.Windows.Forms.TextBox()
        Me.PanelLow23 = New System.Windows.Forms.Panel()
        Me.tbLow23 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow12 = New System.Windows.Forms.Panel()
        Me.tbLow12 = New System.Windows.Forms.TextBox()
        Me.PanelZero2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.PanelHigh12 = New System.Windows.Forms.Panel()
        Me.tbHigh12 = New System.Windows.Forms.TextBox()
        Me.PanelHigh22 = New System.Windows.Forms.Panel()
        Me.tbHigh22 = New System.Windows.Forms.TextBox()
        Me.PanelLow22 = New System.Windows.Forms.Panel()
        Me.tbLow22 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelLow11 = New System.Windows.Forms.Panel()
        Me.tbLow11 = New System.Windows.Forms.TextBox()
        Me.PanelZero1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.PanelHigh11 = New System.Windows.Forms.Panel()
        Me.tbHigh11 = New System.Windows.Forms.TextBox()
        Me.PanelHigh21 = New System.Windows.Forms.Panel()
        Me.tbHigh21 = New System.Windows.Forms.TextBox()
        Me.PanelLow21 = New System.Windows.Forms.Panel()
        Me.tbLow21 = New System.Windows.Forms.TextBox()
        Me.lblBarTitle1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnColour2 = New System.Windows.Forms.Button()
        Me.btnColour1 = New System.Windows.Forms.Button()
        Me.btnColour0 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel32.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.PanelLow16.SuspendLayout()
        Me.PanelZero6.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.PanelHigh16.SuspendLayout()
        Me.PanelHigh26.SuspendLayout()
        Me.PanelLow26.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.PanelLow15.SuspendLayout()
        Me.PanelZero5.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.PanelHigh15.SuspendLayout()
        Me.PanelHigh25.SuspendLayout()
        Me.PanelLow25.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.PanelLow14.SuspendLayout()
        Me.PanelZero4.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.PanelHigh14.SuspendLayout()
        Me.PanelHigh24.SuspendLayout()
        Me.PanelLow24.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.PanelLow13.SuspendLayout()
        Me.PanelZero3.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.PanelHigh13.SuspendLayout()
        Me.PanelHigh23.SuspendLayout()
        Me.PanelLow23.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.PanelLow12.SuspendLayout()
        Me.PanelZero2.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.PanelHigh12.SuspendLayout()
        Me.PanelHigh22.SuspendLayout()
        Me.PanelLow22.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.PanelLow11.SuspendLayout()
        Me.PanelZero1.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.PanelHigh11.SuspendLayout()
        Me.PanelHigh21.SuspendLayout()
        Me.PanelLow21.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel32
        '
        resources.ApplyResources(Me.TableLayoutPanel32, "TableLayoutPanel32")
        Me.TableLayoutPanel32.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.GroupBox8, 0, 1)
        Me.TableLayoutPanel32.Name = "TableLayoutPanel32"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Name = "Label6"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.btnResetThresholds)
        Me.Panel3.Controls.Add(Me.btnResetColours)
        Me.Panel3.Controls.Add(Me.TableLayoutPanel7)
        Me.Panel3.Name = "Panel3"
        '
        'btnResetThresholds
        '
        resources.ApplyResources(Me.btnResetThresholds, "btnResetThresholds")
        Me.btnResetThresholds.Name = "btnResetThresholds"
        Me.btnResetThresholds.UseVisualStyleBackColor = True
        '
        'btnResetColours
        '
        resources.ApplyResources(Me.btnResetColours, "btnResetColours")
        Me.btnResetColours.Name = "btnResetColours"
        Me.btnResetColours.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        resources.ApplyResources(Me.TableLayoutPanel7, "TableLayoutPanel7")
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel25, 5, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel22, 4, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel17, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel14, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel11, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel8, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel20, 6, 0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel25, "TableLayoutPanel25")
        Me.TableLayoutPanel25.Controls.Add(Me.TableLayoutPanel26, 0, 1)
        Me.TableLayoutPanel25.Controls.Add(Me.lblBarTitle6, 0, 0)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel26, "TableLayoutPanel26")
        Me.TableLayoutPanel26.Controls.Add(Me.PanelLow16, 0, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.PanelZero6, 0, 2)
        Me.TableLayoutPanel26.Controls.Add(Me.PanelHigh16, 0, 1)
        Me.TableLayoutPanel26.Controls.Add(Me.PanelHigh26, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.PanelLow26, 0, 4)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        '
        'PanelLow16
        '
        Me.PanelLow16.BackColor = System.Drawing.Color.Orange
        Me.PanelLow16.Controls.Add(Me.tbLow16)
        resources.ApplyResources(Me.PanelLow16, "PanelLow16")
        Me.PanelLow16.Name = "PanelLow16"
        '
        'tbLow16
        '
        Me.tbLow16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow16, "tbLow16")
        Me.tbLow16.Name = "tbLow16"
        '
        'PanelZero6
        '
        Me.PanelZero6.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero6.Controls.Add(Me.TableLayoutPanel27)
        resources.ApplyResources(Me.PanelZero6, "PanelZero6")
        Me.PanelZero6.Name = "PanelZero6"
        '
        'TableLayoutPanel27
        '
        resources.ApplyResources(Me.TableLayoutPanel27, "TableLayoutPanel27")
        Me.TableLayoutPanel27.Controls.Add(Me.TextBox7, 0, 1)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        '
        'PanelHigh16
        '
        Me.PanelHigh16.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh16.Controls.Add(Me.tbHigh16)
        resources.ApplyResources(Me.PanelHigh16, "PanelHigh16")
        Me.PanelHigh16.Name = "PanelHigh16"
        '
        'tbHigh16
        '
        Me.tbHigh16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh16, "tbHigh16")
        Me.tbHigh16.Name = "tbHigh16"
        '
        'PanelHigh26
        '
        Me.PanelHigh26.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh26.Controls.Add(Me.tbHigh26)
        resources.ApplyResources(Me.PanelHigh26, "PanelHigh26")
        Me.PanelHigh26.Name = "PanelHigh26"
        '
        'tbHigh26
        '
        Me.tbHigh26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh26, "tbHigh26")
        Me.tbHigh26.Name = "tbHigh26"
        '
        'PanelLow26
        '
        Me.PanelLow26.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow26.Controls.Add(Me.tbLow26)
        resources.ApplyResources(Me.PanelLow26, "PanelLow26")
        Me.PanelLow26.Name = "PanelLow26"
        '
        'tbLow26
        '
        Me.tbLow26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow26, "tbLow26")
        Me.tbLow26.Name = "tbLow26"
        '
        'lblBarTitle6
        '
        Me.lblBarTitle6.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle6, "lblBarTitle6")
        Me.lblBarTitle6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarTitle6.Name = "lblBarTitle6"
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel22, "TableLayoutPanel22")
        Me.TableLayoutPanel22.Controls.Add(Me.TableLayoutPanel23, 0, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.lblBarTitle5, 0, 0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel23, "TableLayoutPanel23")
        Me.TableLayoutPanel23.Controls.Add(Me.PanelLow15, 0, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.PanelZero5, 0, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.PanelHigh15, 0, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.PanelHigh25, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.PanelLow25, 0, 4)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        '
        'PanelLow15
        '
        Me.PanelLow15.BackColor = System.Drawing.Color.Orange
        Me.PanelLow15.Controls.Add(Me.tbLow15)
        resources.ApplyResources(Me.PanelLow15, "PanelLow15")
        Me.PanelLow15.Name = "PanelLow15"
        '
        'tbLow15
        '
        Me.tbLow15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow15, "tbLow15")
        Me.tbLow15.Name = "tbLow15"
        '
        'PanelZero5
        '
        Me.PanelZero5.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero5.Controls.Add(Me.TableLayoutPanel24)
        resources.ApplyResources(Me.PanelZero5, "PanelZero5")
        Me.PanelZero5.Name = "PanelZero5"
        '
        'TableLayoutPanel24
        '
        resources.ApplyResources(Me.TableLayoutPanel24, "TableLayoutPanel24")
        Me.TableLayoutPanel24.Controls.Add(Me.TextBox2, 0, 1)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        '
        'PanelHigh15
        '
        Me.PanelHigh15.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh15.Controls.Add(Me.tbHigh15)
        resources.ApplyResources(Me.PanelHigh15, "PanelHigh15")
        Me.PanelHigh15.Name = "PanelHigh15"
        '
        'tbHigh15
        '
        Me.tbHigh15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh15, "tbHigh15")
        Me.tbHigh15.Name = "tbHigh15"
        '
        'PanelHigh25
        '
        Me.PanelHigh25.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh25.Controls.Add(Me.tbHigh25)
        resources.ApplyResources(Me.PanelHigh25, "PanelHigh25")
        Me.PanelHigh25.Name = "PanelHigh25"
        '
        'tbHigh25
        '
        Me.tbHigh25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh25, "tbHigh25")
        Me.tbHigh25.Name = "tbHigh25"
        '
        'PanelLow25
        '
        Me.PanelLow25.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow25.Controls.Add(Me.tbLow25)
        resources.ApplyResources(Me.PanelLow25, "PanelLow25")
        Me.PanelLow25.Name = "PanelLow25"
        '
        'tbLow25
        '
        Me.tbLow25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow25, "tbLow25")
        Me.tbLow25.Name = "tbLow25"
        '
        'lblBarTitle5
        '
        Me.lblBarTitle5.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle5, "lblBarTitle5")
        Me.lblBarTitle5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarTitle5.Name = "lblBarTitle5"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel17, "TableLayoutPanel17")
        Me.TableLayoutPanel17.Controls.Add(Me.TableLayoutPanel18, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.lblBarTitle4, 0, 0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel18, "TableLayoutPanel18")
        Me.TableLayoutPanel18.Controls.Add(Me.PanelLow14, 0, 3)
        Me.TableLayoutPanel18.Controls.Add(Me.PanelZero4, 0, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.PanelHigh14, 0, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.PanelHigh24, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.PanelLow24, 0, 4)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        '
        'PanelLow14
        '
        Me.PanelLow14.BackColor = System.Drawing.Color.Orange
        Me.PanelLow14.Controls.Add(Me.tbLow14)
        resources.ApplyResources(Me.PanelLow14, "PanelLow14")
        Me.PanelLow14.Name = "PanelLow14"
        '
        'tbLow14
        '
        Me.tbLow14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow14, "tbLow14")
        Me.tbLow14.Name = "tbLow14"
        '
        'PanelZero4
        '
        Me.PanelZero4.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero4.Controls.Add(Me.TableLayoutPanel19)
        resources.ApplyResources(Me.PanelZero4, "PanelZero4")
        Me.PanelZero4.Name = "PanelZero4"
        '
        'TableLayoutPanel19
        '
        resources.ApplyResources(Me.TableLayoutPanel19, "TableLayoutPanel19")
        Me.TableLayoutPanel19.Controls.Add(Me.TextBox11, 0, 1)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        '
        'PanelHigh14
        '
        Me.PanelHigh14.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh14.Controls.Add(Me.tbHigh14)
        resources.ApplyResources(Me.PanelHigh14, "PanelHigh14")
        Me.PanelHigh14.Name = "PanelHigh14"
        '
        'tbHigh14
        '
        Me.tbHigh14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh14, "tbHigh14")
        Me.tbHigh14.Name = "tbHigh14"
        '
        'PanelHigh24
        '
        Me.PanelHigh24.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh24.Controls.Add(Me.tbHigh24)
        resources.ApplyResources(Me.PanelHigh24, "PanelHigh24")
        Me.PanelHigh24.Name = "PanelHigh24"
        '
        'tbHigh24
        '
        Me.tbHigh24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh24, "tbHigh24")
        Me.tbHigh24.Name = "tbHigh24"
        '
        'PanelLow24
        '
        Me.PanelLow24.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow24.Controls.Add(Me.tbLow24)
        resources.ApplyResources(Me.PanelLow24, "PanelLow24")
        Me.PanelLow24.Name = "PanelLow24"
        '
        'tbLow24
        '
        Me.tbLow24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow24, "tbLow24")
        Me.tbLow24.Name = "tbLow24"
        '
        'lblBarTitle4
        '
        Me.lblBarTitle4.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle4, "lblBarTitle4")
        Me.lblBarTitle4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarTitle4.Name = "lblBarTitle4"
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel14, "TableLayoutPanel14")
        Me.TableLayoutPanel14.Controls.Add(Me.TableLayoutPanel15, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.lblBarTitle3, 0, 0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel15, "TableLayoutPanel15")
        Me.TableLayoutPanel15.Controls.Add(Me.PanelLow13, 0, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.PanelZero3, 0, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.PanelHigh13, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.PanelHigh23, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.PanelLow23, 0, 4)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        '
        'PanelLow13
        '
        Me.PanelLow13.BackColor = System.Drawing.Color.Orange
        Me.PanelLow13.Controls.Add(Me.tbLow13)
        resources.ApplyResources(Me.PanelLow13, "PanelLow13")
        Me.PanelLow13.Name = "PanelLow13"
        '
        'tbLow13
        '
        Me.tbLow13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow13, "tbLow13")
        Me.tbLow13.Name = "tbLow13"
        '
        'PanelZero3
        '
        Me.PanelZero3.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero3.Controls.Add(Me.TableLayoutPanel16)
        resources.ApplyResources(Me.PanelZero3, "PanelZero3")
        Me.PanelZero3.Name = "PanelZero3"
        '
        'TableLayoutPanel16
        '
        resources.ApplyResources(Me.TableLayoutPanel16, "TableLayoutPanel16")
        Me.TableLayoutPanel16.Controls.Add(Me.TextBox10, 0, 1)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        '
        'PanelHigh13
        '
        Me.PanelHigh13.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh13.Controls.Add(Me.tbHigh13)
        resources.ApplyResources(Me.PanelHigh13, "PanelHigh13")
        Me.PanelHigh13.Name = "PanelHigh13"
        '
        'tbHigh13
        '
        Me.tbHigh13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh13, "tbHigh13")
        Me.tbHigh13.Name = "tbHigh13"
        '
        'PanelHigh23
        '
        Me.PanelHigh23.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh23.Controls.Add(Me.tbHigh23)
        resources.ApplyResources(Me.PanelHigh23, "PanelHigh23")
        Me.PanelHigh23.Name = "PanelHigh23"
        '
        'tbHigh23
        '
        Me.tbHigh23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh23, "tbHigh23")
        Me.tbHigh23.Name = "tbHigh23"
        '
        'PanelLow23
        '
        Me.PanelLow23.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow23.Controls.Add(Me.tbLow23)
        resources.ApplyResources(Me.PanelLow23, "PanelLow23")
        Me.PanelLow23.Name = "PanelLow23"
        '
        'tbLow23
        '
        Me.tbLow23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow23, "tbLow23")
        Me.tbLow23.Name = "tbLow23"
        '
        'lblBarTitle3
        '
        Me.lblBarTitle3.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle3, "lblBarTitle3")
        Me.lblBarTitle3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarTitle3.Name = "lblBarTitle3"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel11, "TableLayoutPanel11")
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel12, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.lblBarTitle2, 0, 0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel12, "TableLayoutPanel12")
        Me.TableLayoutPanel12.Controls.Add(Me.PanelLow12, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.PanelZero2, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.PanelHigh12, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.PanelHigh22, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.PanelLow22, 0, 4)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        '
        'PanelLow12
        '
        Me.PanelLow12.BackColor = System.Drawing.Color.Orange
        Me.PanelLow12.Controls.Add(Me.tbLow12)
        resources.ApplyResources(Me.PanelLow12, "PanelLow12")
        Me.PanelLow12.Name = "PanelLow12"
        '
        'tbLow12
        '
        Me.tbLow12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow12, "tbLow12")
        Me.tbLow12.Name = "tbLow12"
        '
        'PanelZero2
        '
        Me.PanelZero2.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero2.Controls.Add(Me.TableLayoutPanel13)
        resources.ApplyResources(Me.PanelZero2, "PanelZero2")
        Me.PanelZero2.Name = "PanelZero2"
        '
        'TableLayoutPanel13
        '
        resources.ApplyResources(Me.TableLayoutPanel13, "TableLayoutPanel13")
        Me.TableLayoutPanel13.Controls.Add(Me.TextBox9, 0, 1)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        '
        'PanelHigh12
        '
        Me.PanelHigh12.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh12.Controls.Add(Me.tbHigh12)
        resources.ApplyResources(Me.PanelHigh12, "PanelHigh12")
        Me.PanelHigh12.Name = "PanelHigh12"
        '
        'tbHigh12
        '
        Me.tbHigh12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh12, "tbHigh12")
        Me.tbHigh12.Name = "tbHigh12"
        '
        'PanelHigh22
        '
        Me.PanelHigh22.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh22.Controls.Add(Me.tbHigh22)
        resources.ApplyResources(Me.PanelHigh22, "PanelHigh22")
        Me.PanelHigh22.Name = "PanelHigh22"
        '
        'tbHigh22
        '
        Me.tbHigh22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh22, "tbHigh22")
        Me.tbHigh22.Name = "tbHigh22"
        '
        'PanelLow22
        '
        Me.PanelLow22.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow22.Controls.Add(Me.tbLow22)
        resources.ApplyResources(Me.PanelLow22, "PanelLow22")
        Me.PanelLow22.Name = "PanelLow22"
        '
        'tbLow22
        '
        Me.tbLow22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow22, "tbLow22")
        Me.tbLow22.Name = "tbLow22"
        '
        'lblBarTitle2
        '
        Me.lblBarTitle2.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle2, "lblBarTitle2")
        Me.lblBarTitle2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarTitle2.Name = "lblBarTitle2"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel8, "TableLayoutPanel8")
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel9, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.lblBarTitle1, 0, 0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.TableLayoutPanel9, "TableLayoutPanel9")
        Me.TableLayoutPanel9.Controls.Add(Me.PanelLow11, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.PanelZero1, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.PanelHigh11, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.PanelHigh21, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.PanelLow21, 0, 4)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        '
        'PanelLow11
        '
        Me.PanelLow11.BackColor = System.Drawing.Color.Orange
        Me.PanelLow11.Controls.Add(Me.tbLow11)
        resources.ApplyResources(Me.PanelLow11, "PanelLow11")
        Me.PanelLow11.Name = "PanelLow11"
        '
        'tbLow11
        '
        Me.tbLow11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow11, "tbLow11")
        Me.tbLow11.Name = "tbLow11"
        '
        'PanelZero1
        '
        Me.PanelZero1.BackColor = System.Drawing.Color.LightGreen
        Me.PanelZero1.Controls.Add(Me.TableLayoutPanel10)
        resources.ApplyResources(Me.PanelZero1, "PanelZero1")
        Me.PanelZero1.Name = "PanelZero1"
        '
        'TableLayoutPanel10
        '
        resources.ApplyResources(Me.TableLayoutPanel10, "TableLayoutPanel10")
        Me.TableLayoutPanel10.Controls.Add(Me.TextBox8, 0, 1)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        '
        'PanelHigh11
        '
        Me.PanelHigh11.BackColor = System.Drawing.Color.Orange
        Me.PanelHigh11.Controls.Add(Me.tbHigh11)
        resources.ApplyResources(Me.PanelHigh11, "PanelHigh11")
        Me.PanelHigh11.Name = "PanelHigh11"
        '
        'tbHigh11
        '
        Me.tbHigh11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh11, "tbHigh11")
        Me.tbHigh11.Name = "tbHigh11"
        '
        'PanelHigh21
        '
        Me.PanelHigh21.BackColor = System.Drawing.Color.Tomato
        Me.PanelHigh21.Controls.Add(Me.tbHigh21)
        resources.ApplyResources(Me.PanelHigh21, "PanelHigh21")
        Me.PanelHigh21.Name = "PanelHigh21"
        '
        'tbHigh21
        '
        Me.tbHigh21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbHigh21, "tbHigh21")
        Me.tbHigh21.Name = "tbHigh21"
        '
        'PanelLow21
        '
        Me.PanelLow21.BackColor = System.Drawing.Color.Tomato
        Me.PanelLow21.Controls.Add(Me.tbLow21)
        resources.ApplyResources(Me.PanelLow21, "PanelLow21")
        Me.PanelLow21.Name = "PanelLow21"
        '
        'tbLow21
        '
        Me.tbLow21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbLow21, "tbLow21")
        Me.tbLow21.Name = "tbLow21"
        '
        'lblBarTitle1
        '
        Me.lblBarTitle1.AutoEllipsis = True
        resources.ApplyResources(Me.lblBarTitle1, "lblBarTitle1")
        Me.lblBarTitle1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBarTitle1.Name = "lblBarTitle1"
        '
        'TableLayoutPanel20
        '
        resources.ApplyResources(Me.TableLayoutPanel20, "TableLayoutPanel20")
        Me.TableLayoutPanel20.Controls.Add(Me.btnColour2, 0, 1)
        Me.TableLayoutPanel20.Controls.Add(Me.btnColour1, 0, 2)
        Me.TableLayoutPanel20.Controls.Add(Me.btnColour0, 0, 3)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        '
        'btnColour2
        '
        resources.ApplyResources(Me.btnColour2, "btnColour2")
        Me.btnColour2.Name = "btnColour2"
        Me.btnColour2.UseVisualStyleBackColor = True
        '
        'btnColour1
        '
        resources.ApplyResources(Me.btnColour1, "btnColour1")
        Me.btnColour1.Name = "btnColour1"
        Me.btnColour1.UseVisualStyleBackColor = True
        '
        'btnColour0
        '
        resources.ApplyResources(Me.btnColour0, "btnColour0")
        Me.btnColour0.Name = "btnColour0"
        Me.btnColour0.UseVisualStyleBackColor = True
        '
        'SettingsControlThresholds
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TableLayoutPanel32)
        resources.ApplyResources(Me, "$this")
        Me.MinimumSize = New System.Drawing.Size(500, 465)
        Me.Name = "SettingsControlThresholds"
        Me.TableLayoutPanel32.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.PanelLow16.ResumeLayout(False)
        Me.PanelLow16.PerformLayout()
        Me.PanelZero6.ResumeLayout(False)
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.PanelHigh16.ResumeLayout(False)
        Me.PanelHigh16.PerformLayout()
        Me.PanelHigh26.ResumeLayout(False)
        Me.PanelHigh26.PerformLayout()
        Me.PanelLow26.ResumeLayout(False)
        Me.PanelLow26.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.PanelLow15.ResumeLayout(False)
        Me.PanelLow15.PerformLayout()
        Me.PanelZero5.ResumeLayout(False)
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.PanelHigh15.ResumeLayout(False)
        Me.PanelHigh15.PerformLayout()
        Me.PanelHigh25.ResumeLayout(False)
        Me.PanelHigh25.PerformLayout()
        Me.PanelLow25.ResumeLayout(False)
        Me.PanelLow25.PerformLayout()
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.PanelLow14.ResumeLayout(False)
        Me.PanelLow14.PerformLayout()
        Me.PanelZero4.ResumeLayout(False)
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.PanelHigh14.ResumeLayout(False)
        Me.PanelHigh14.PerformLayout()
        Me.PanelHigh24.ResumeLayout(False)
        Me.PanelHigh24.PerformLayout()
        Me.PanelLow24.ResumeLayout(False)
        Me.PanelLow24.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.PanelLow13.ResumeLayout(False)
        Me.PanelLow13.PerformLayout()
        Me.PanelZero3.ResumeLayout(False)
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.PanelHigh13.ResumeLayout(False)
        Me.PanelHigh13.PerformLayout()
        Me.PanelHigh23.ResumeLayout(False)
        Me.PanelHigh23.PerformLayout()
        Me.PanelLow23.ResumeLayout(False)
        Me.PanelLow23.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.PanelLow12.ResumeLayout(False)
        Me.PanelLow12.PerformLayout()
        Me.PanelZero2.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.PanelHigh12.ResumeLayout(False)
        Me.PanelHigh12.PerformLayout()
        Me.PanelHigh22.ResumeLayout(False)
        Me.PanelHigh22.PerformLayout()
        Me.PanelLow22.ResumeLayout(False)
        Me.PanelLow22.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.PanelLow11.ResumeLayout(False)
        Me.PanelLow11.PerformLayout()
        Me.PanelZero1.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.PanelHigh11.ResumeLayout(False)
        Me.PanelHigh11.PerformLayout()
        Me.PanelHigh21.ResumeLayout(False)
        Me.PanelHigh21.PerformLayout()
        Me.PanelLow21.ResumeLayout(False)
        Me.PanelLow21.PerformLayout()
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel32 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel25 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel26 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelLow16 As System.Windows.Forms.Panel
    Friend WithEvents tbLow16 As System.Windows.Forms.TextBox
    Friend WithEvents PanelZero6 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel27 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh16 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh16 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh26 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh26 As System.Windows.Forms.TextBox
    Friend WithEvents PanelLow26 As System.Windows.Forms.Panel
    Friend WithEvents tbLow26 As System.Windows.Forms.TextBox
    Friend WithEvents lblBarTitle6 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel23 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelLow15 As System.Windows.Forms.Panel
    Friend WithEvents tbLow15 As System.Windows.Forms.TextBox
    Friend WithEvents PanelZero5 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel24 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh15 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh15 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh25 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh25 As System.Windows.Forms.TextBox
    Friend WithEvents PanelLow25 As System.Windows.Forms.Panel
    Friend WithEvents tbLow25 As System.Windows.Forms.TextBox
    Friend WithEvents lblBarTitle5 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelLow14 As System.Windows.Forms.Panel
    Friend WithEvents tbLow14 As System.Windows.Forms.TextBox
    Friend WithEvents PanelZero4 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel19 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh14 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh14 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh24 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh24 As System.Windows.Forms.TextBox
    Friend WithEvents PanelLow24 As System.Windows.Forms.Panel
    Friend WithEvents tbLow24 As System.Windows.Forms.TextBox
    Friend WithEvents lblBarTitle4 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelLow13 As System.Windows.Forms.Panel
    Friend WithEvents tbLow13 As System.Windows.Forms.TextBox
    Friend WithEvents PanelZero3 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh13 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh13 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh23 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh23 As System.Windows.Forms.TextBox
    Friend WithEvents PanelLow23 As System.Windows.Forms.Panel
    Friend WithEvents tbLow23 As System.Windows.Forms.TextBox
    Friend WithEvents lblBarTitle3 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelLow12 As System.Windows.Forms.Panel
    Friend WithEvents tbLow12 As System.Windows.Forms.TextBox
    Friend WithEvents PanelZero2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh12 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh12 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh22 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh22 As System.Windows.Forms.TextBox
    Friend WithEvents PanelLow22 As System.Windows.Forms.Panel
    Friend WithEvents tbLow22 As System.Windows.Forms.TextBox
    Friend WithEvents lblBarTitle2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanelLow11 As System.Windows.Forms.Panel
    Friend WithEvents tbLow11 As System.Windows.Forms.TextBox
    Friend WithEvents PanelZero1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh11 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh11 As System.Windows.Forms.TextBox
    Friend WithEvents PanelHigh21 As System.Windows.Forms.Panel
    Friend WithEvents tbHigh21 As System.Windows.Forms.TextBox
    Friend WithEvents PanelLow21 As System.Windows.Forms.Panel
    Friend WithEvents tbLow21 As System.Windows.Forms.TextBox
    Friend WithEvents lblBarTitle1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnColour2 As System.Windows.Forms.Button
    Friend WithEvents btnColour1 As System.Windows.Forms.Button
    Friend WithEvents btnColour0 As System.Windows.Forms.Button
    Friend WithEvents btnResetColours As System.Windows.Forms.Button
    Friend WithEvents btnResetThresholds As System.Windows.Forms.Button

End Class
