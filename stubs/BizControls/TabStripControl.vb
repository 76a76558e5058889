' Stand-in for the BizControls control library (assembly BizCtrlsLib): TabStripControl, the Reports
' module's tab bar: the tabs (Tabs, a TabToolStrip) and, on the right, a small strip (ToolStripRight)
' with the buttons that scroll the tabs when they do not all fit.

Namespace BizControls
    Public Class TabStripControl
        Inherits UserControl

        Private ReadOnly b_Tabs As TabToolStrip
        Private ReadOnly b_ToolStripRight As ToolStrip
        Private ReadOnly BtnLeft As ToolStripButton
        Private ReadOnly BtnRight As ToolStripButton
        Private b_BackColorTop As Color = Color.White
        Private b_BackColorBottom As Color = Color.WhiteSmoke

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            b_Tabs = New TabToolStrip() With {.Dock = DockStyle.Fill, .Name = "Tabs"}
            BtnLeft = New ToolStripButton() With {.DisplayStyle = ToolStripItemDisplayStyle.Image, .Image = MakeArrow(True),
                                                   .AutoToolTip = False, .Enabled = False}
            BtnRight = New ToolStripButton() With {.DisplayStyle = ToolStripItemDisplayStyle.Image, .Image = MakeArrow(False),
                                                    .AutoToolTip = False, .Enabled = False}
            b_ToolStripRight = New ToolStrip() With {.Dock = DockStyle.Right, .GripStyle = ToolStripGripStyle.Hidden,
                                                     .CanOverflow = False, .AutoSize = True,
                                                     .LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow,
                                                     .Renderer = New BizTabRenderer(), .Name = "ToolStripRight"}
            b_ToolStripRight.Items.AddRange(New ToolStripItem() {BtnLeft, BtnRight})
            AddHandler BtnLeft.Click, Sub() b_Tabs.ScrollBy(-1)
            AddHandler BtnRight.Click, Sub() b_Tabs.ScrollBy(1)
            AddHandler b_Tabs.ScrollStateChanged, AddressOf Tabs_ScrollStateChanged

            Controls.Add(b_Tabs)
            Controls.Add(b_ToolStripRight)
            Controls.Add(b_Tabs.EditBox)
            Size = New Size(400, 28)
        End Sub

        ''' <summary>The tabs.</summary>
        Public ReadOnly Property Tabs As TabToolStrip
            Get
                Return b_Tabs
            End Get
        End Property

        ''' <summary>The strip right of the tabs (scroll buttons).</summary>
        Public ReadOnly Property ToolStripRight As ToolStrip
            Get
                Return b_ToolStripRight
            End Get
        End Property

        Public Property BackColorTop As Color
            Get
                Return b_BackColorTop
            End Get
            Set(ByVal value As Color)
                b_BackColorTop = value
                Invalidate(True)
            End Set
        End Property

        Public Property BackColorBottom As Color
            Get
                Return b_BackColorBottom
            End Get
            Set(ByVal value As Color)
                b_BackColorBottom = value
                Invalidate(True)
            End Set
        End Property

        ''' <summary>Scrolls the tabs so that the active tab can be seen.</summary>
        Public Sub ScrollActiveTabToView()
            b_Tabs.ScrollActiveTabToView()
        End Sub

        Private Sub Tabs_ScrollStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            BtnLeft.Enabled = b_Tabs.CanScrollLeft
            BtnRight.Enabled = b_Tabs.CanScrollRight
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            BizPaint.FillGradient(e.Graphics, ClientRectangle, b_BackColorTop, b_BackColorBottom)
        End Sub

        Private Shared Function MakeArrow(ByVal Left As Boolean) As Image
            Dim bmp As New Bitmap(12, 12)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Dim Pts As Point() = If(Left, {New Point(8, 2), New Point(3, 6), New Point(8, 10)},
                                               {New Point(4, 2), New Point(9, 6), New Point(4, 10)})
                g.FillPolygon(Brushes.DimGray, Pts)
            End Using
            Return bmp
        End Function
    End Class
End Namespace
