<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsControlRepLines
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsControlRepLines))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel33 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnColourLevel9 = New System.Windows.Forms.Button()
        Me.btnColourLevel8 = New System.Windows.Forms.Button()
        Me.btnColourLevel7 = New System.Windows.Forms.Button()
        Me.btnColourLevel6 = New System.Windows.Forms.Button()
        Me.btnColourLevel5 = New System.Windows.Forms.Button()
        Me.lblColour7 = New System.Windows.Forms.Label()
        Me.lblColour6 = New System.Windows.Forms.Label()
        Me.lblColour5 = New System.Windows.Forms.Label()
        Me.lblColorLevel5 = New System.Windows.Forms.Label()
        Me.lblColorLevel6 = New System.Windows.Forms.Label()
        Me.lblColorLevel7 = New System.Windows.Forms.Label()
        Me.lblColorLevel8 = New System.Windows.Forms.Label()
        Me.lblColorLevel9 = New System.Windows.Forms.Label()
        Me.lblColour9 = New System.Windows.Forms.Label()
        Me.lblColour8 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnColourLevel4 = New System.Windows.Forms.Button()
        Me.btnColourLevel3 = New System.Windows.Forms.Button()
        Me.btnColourLevel2 = New System.Windows.Forms.Button()
        Me.btnColourLevel1 = New System.Windows.Forms.Button()
        Me.btnColourLevel0 = New System.Windows.Forms.Button()
        Me.lblColour2 = New System.Windows.Forms.Label()
        Me.lblColour1 = New System.Windows.Forms.Label()
        Me.lblColour0 = New System.Windows.Forms.Label()
        Me.lblColorLevel0 = New System.Windows.Forms.Label()
        Me.lblColorLevel1 = New System.Windows.Forms.Label()
        Me.lblColorLevel2 = New System.Windows.Forms.Label()
        Me.lblColorLevel3 = New System.Windows.Forms.Label()
        Me.lblColorLevel4 = New System.Windows.Forms.Label()
        Me.lblColour4 = New System.Windows.Forms.Label()
        Me.lblColour3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel33.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.GroupBox7)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel33)
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel21)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'TableLayoutPanel33
        '
        resources.ApplyResources(Me.TableLayoutPanel33, "TableLayoutPanel33")
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel9, 2, 4)
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel8, 2, 3)
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel7, 2, 2)
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel6, 2, 1)
        Me.TableLayoutPanel33.Controls.Add(Me.btnColourLevel5, 2, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour7, 1, 2)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour6, 1, 1)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour5, 1, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel5, 0, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel6, 0, 1)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel7, 0, 2)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel8, 0, 3)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColorLevel9, 0, 4)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour9, 1, 4)
        Me.TableLayoutPanel33.Controls.Add(Me.lblColour8, 1, 3)
        Me.TableLayoutPanel33.Name = "TableLayoutPanel33"
        '
        'btnColourLevel9
        '
        resources.ApplyResources(Me.btnColourLevel9, "btnColourLevel9")
        Me.btnColourLevel9.Name = "btnColourLevel9"
        Me.btnColourLevel9.UseVisualStyleBackColor = True
        '
        'btnColourLevel8
        '
        resources.ApplyResources(Me.btnColourLevel8, "btnColourLevel8")
        Me.btnColourLevel8.Name = "btnColourLevel8"
        Me.btnColourLevel8.UseVisualStyleBackColor = True
        '
        'btnColourLevel7
        '
        resources.ApplyResources(Me.btnColourLevel7, "btnColourLevel7")
        Me.btnColourLevel7.Name = "btnColourLevel7"
        Me.btnColourLevel7.UseVisualStyleBackColor = True
        '
        'btnColourLevel6
        '
        resources.ApplyResources(Me.btnColourLevel6, "btnColourLevel6")
        Me.btnColourLevel6.Name = "btnColourLevel6"
        Me.btnColourLevel6.UseVisualStyleBackColor = True
        '
        'btnColourLevel5
        '
        resources.ApplyResources(Me.btnColourLevel5, "btnColourLevel5")
        Me.btnColourLevel5.Name = "btnColourLevel5"
        Me.btnColourLevel5.UseVisualStyleBackColor = True
        '
        'lblColour7
        '
        resources.ApplyResources(Me.lblColour7, "lblColour7")
        Me.lblColour7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour7.Name = "lblColour7"
        '
        'lblColour6
        '
        resources.ApplyResources(Me.lblColour6, "lblColour6")
        Me.lblColour6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour6.Name = "lblColour6"
        '
        'lblColour5
        '
        resources.ApplyResources(Me.lblColour5, "lblColour5")
        Me.lblColour5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour5.Name = "lblColour5"
        '
        'lblColorLevel5
        '
        resources.ApplyResources(Me.lblColorLevel5, "lblColorLevel5")
        Me.lblColorLevel5.Name = "lblColorLevel5"
        '
        'lblColorLevel6
        '
        resources.ApplyResources(Me.lblColorLevel6, "lblColorLevel6")
        Me.lblColorLevel6.Name = "lblColorLevel6"
        '
        'lblColorLevel7
        '
        resources.ApplyResources(Me.lblColorLevel7, "lblColorLevel7")
        Me.lblColorLevel7.Name = "lblColorLevel7"
        '
        'lblColorLevel8
        '
        resources.ApplyResources(Me.lblColorLevel8, "lblColorLevel8")
        Me.lblColorLevel8.Name = "lblColorLevel8"
        '
        'lblColorLevel9
        '
        resources.ApplyResources(Me.lblColorLevel9, "lblColorLevel9")
        Me.lblColorLevel9.Name = "lblColorLevel9"
        '
        'lblColour9
        '
        resources.ApplyResources(Me.lblColour9, "lblColour9")
        Me.lblColour9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour9.Name = "lblColour9"
        '
        'lblColour8
        '
        resources.ApplyResources(Me.lblColour8, "lblColour8")
        Me.lblColour8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour8.Name = "lblColour8"
        '
        'TableLayoutPanel21
        '
        resources.ApplyResources(Me.TableLayoutPanel21, "TableLayoutPanel21")
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel4, 2, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel3, 2, 3)
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel2, 2, 2)
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel1, 2, 1)
        Me.TableLayoutPanel21.Controls.Add(Me.btnColourLevel0, 2, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour2, 1, 2)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour1, 1, 1)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour0, 1, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel0, 0, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel1, 0, 1)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel2, 0, 2)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel3, 0, 3)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColorLevel4, 0, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour4, 1, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.lblColour3, 1, 3)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        '
        'btnColourLevel4
        '
        resources.ApplyResources(Me.btnColourLevel4, "btnColourLevel4")
        Me.btnColourLevel4.Name = "btnColourLevel4"
        Me.btnColourLevel4.UseVisualStyleBackColor = True
        '
        'btnColourLevel3
        '
        resources.ApplyResources(Me.btnColourLevel3, "btnColourLevel3")
        Me.btnColourLevel3.Name = "btnColourLevel3"
        Me.btnColourLevel3.UseVisualStyleBackColor = True
        '
        'btnColourLevel2
        '
        resources.ApplyResources(Me.btnColourLevel2, "btnColourLevel2")
        Me.btnColourLevel2.Name = "btnColourLevel2"
        Me.btnColourLevel2.UseVisualStyleBackColor = True
        '
        'btnColourLevel1
        '
        resources.ApplyResources(Me.btnColourLevel1, "btnColourLevel1")
        Me.btnColourLevel1.Name = "btnColourLevel1"
        Me.btnColourLevel1.UseVisualStyleBackColor = True
        '
        'btnColourLevel0
        '
        resources.ApplyResources(Me.btnColourLevel0, "btnColourLevel0")
        Me.btnColourLevel0.Name = "btnColourLevel0"
        Me.btnColourLevel0.UseVisualStyleBackColor = True
        '
        'lblColour2
        '
        resources.ApplyResources(Me.lblColour2, "lblColour2")
        Me.lblColour2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour2.Name = "lblColour2"
        '
        'lblColour1
        '
        resources.ApplyResources(Me.lblColour1, "lblColour1")
        Me.lblColour1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour1.Name = "lblColour1"
        '
        'lblColour0
        '
        resources.ApplyResources(Me.lblColour0, "lblColour0")
        Me.lblColour0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour0.Name = "lblColour0"
        '
        'lblColorLevel0
        '
        resources.ApplyResources(Me.lblColorLevel0, "lblColorLevel0")
        Me.lblColorLevel0.Name = "lblColorLevel0"
        '
        'lblColorLevel1
        '
        resources.ApplyResources(Me.lblColorLevel1, "lblColorLevel1")
        Me.lblColorLevel1.Name = "lblColorLevel1"
        '
        'lblColorLevel2
        '
        resources.ApplyResources(Me.lblColorLevel2, "lblColorLevel2")
        Me.lblColorLevel2.Name = "lblColorLevel2"
        '
        'lblColorLevel3
        '
        resources.ApplyResources(Me.lblColorLevel3, "lblColorLevel3")
        Me.lblColorLevel3.Name = "lblColorLevel3"
        '
        'lblColorLevel4
        '
        resources.ApplyResources(Me.lblColorLevel4, "lblColorLevel4")
        Me.lblColorLevel4.Name = "lblColorLevel4"
        '
        'lblColour4
        '
        resources.ApplyResources(Me.lblColour4, "lblColour4")
        Me.lblColour4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour4.Name = "lblColour4"
        '
        'lblColour3
        '
        resources.ApplyResources(Me.lblColour3, "lblColour3")
        Me.lblColour3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblColour3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblColour3.Name = "lblColour3"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Name = "Label7"
        '
        'SettingsControlRepLines
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me, "$this")
        Me.Name = "SettingsControlRepLines"
        Me.Panel2.ResumeLayout(false)
        Me.GroupBox7.ResumeLayout(false)
        Me.TableLayoutPanel33.ResumeLayout(false)
        Me.TableLayoutPanel33.PerformLayout
        Me.TableLayoutPanel21.ResumeLayout(false)
        Me.TableLayoutPanel21.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel33 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnColourLevel9 As System.Windows.Forms.Button
    Friend WithEvents btnColourLevel8 As System.Windows.Forms.Button
    Friend WithEvents btnColourLevel7 As System.Windows.Forms.Button
    Friend WithEvents btnColourLevel6 As System.Windows.Forms.Button
    Friend WithEvents btnColourLevel5 As System.Windows.Forms.Button
    Friend WithEvents lblColour7 As System.Windows.Forms.Label
    Friend WithEvents lblColour6 As System.Windows.Forms.Label
    Friend WithEvents lblColour5 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel5 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel6 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel7 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel8 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel9 As System.Windows.Forms.Label
    Friend WithEvents lblColour9 As System.Windows.Forms.Label
    Friend WithEvents lblColour8 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel21 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnColourLevel4 As System.Windows.Forms.Button
    Friend WithEvents btnColourLevel3 As System.Windows.Forms.Button
    Friend WithEvents btnColourLevel2 As System.Windows.Forms.Button
    Friend WithEvents btnColourLevel1 As System.Windows.Forms.Button
    Friend WithEvents btnColourLevel0 As System.Windows.Forms.Button
    Friend WithEvents lblColour2 As System.Windows.Forms.Label
    Friend WithEvents lblColour1 As System.Windows.Forms.Label
    Friend WithEvents lblColour0 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel0 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel1 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel2 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel3 As System.Windows.Forms.Label
    Friend WithEvents lblColorLevel4 As System.Windows.Forms.Label
    Friend WithEvents lblColour4 As System.Windows.Forms.Label
    Friend WithEvents lblColour3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
