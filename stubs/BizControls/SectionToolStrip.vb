' Stand-in for the BizControls control library (assembly BizCtrlsLib): SectionToolStrip, a vertical
' tool strip whose first item is a header button; the header's Checked state shows (True) or hides
' (False) the other items. Also the renderer behind SectionToolStrip.MyRenderer and SectionStrip, the
' part SectionToolStrip shares with DropDownToolStrip.

Namespace BizControls
    Public Class SectionToolStrip
        Inherits SectionStrip

        Private ReadOnly b_MyRenderer As SectionToolStripRenderer

        Public Sub New()
            MyBase.New()
            b_MyRenderer = New SectionToolStripRenderer()
            Renderer = b_MyRenderer
        End Sub

        Public ReadOnly Property MyRenderer As SectionToolStripRenderer
            Get
                Return b_MyRenderer
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Draws a section: a framed body in the strip's BackColorTop/BackColorBottom and the header
    ''' (Items(0)) as a band in the Hdr colours (the HdrSel colours while the mouse is on it).
    ''' </summary>
    Public Class SectionToolStripRenderer
        Inherits ToolStripProfessionalRenderer

        Public Property TabRounding As Integer = 3
        Public Property HdrBackColorTop As Color = Color.GhostWhite
        Public Property HdrBackColorBottom As Color = Color.Gainsboro
        Public Property HdrBorderColor As Color = Color.Silver
        Public Property HdrSelBackColorTop As Color = Color.NavajoWhite
        Public Property HdrSelBackColorBottom As Color = Color.PapayaWhip

        Public Sub New()
            MyBase.New()
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            Dim Section As SectionStrip = TryCast(e.ToolStrip, SectionStrip)
            If Section Is Nothing Then
                MyBase.OnRenderToolStripBackground(e)
                Return
            End If
            Dim ts As ToolStrip = e.ToolStrip
            Dim g As Graphics = e.Graphics
            Dim OuterBack As Color = If(ts.Parent IsNot Nothing, ts.Parent.BackColor, ts.BackColor)
            Using b As New SolidBrush(OuterBack)
                g.FillRectangle(b, New Rectangle(Point.Empty, ts.Size))
            End Using
            Dim Body As New Rectangle(0, 0, ts.Width - 1, Math.Max(2, ts.Height - 1 - Section.BorderOffsetBottom))
            BizPaint.FillRound(g, Body, TabRounding, Section.BackColorTop, Section.BackColorBottom, Section.BorderColor)

            Dim Hdr As ToolStripItem = Section.Header
            If Hdr IsNot Nothing AndAlso Hdr.Available Then
                Dim hb As Rectangle = Hdr.Bounds
                Dim Band As New Rectangle(0, hb.Top, ts.Width - 1, Math.Min(hb.Height, Body.Bottom - hb.Top))
                Dim Hot As Boolean = Hdr.Selected OrElse Hdr.Pressed
                BizPaint.FillRound(g, Band, TabRounding,
                                   If(Hot, HdrSelBackColorTop, HdrBackColorTop),
                                   If(Hot, HdrSelBackColorBottom, HdrBackColorBottom),
                                   HdrBorderColor, True, Section.IsCollapsed)
                ' A small triangle on the right: pointing down when open, right when closed.
                Dim cx As Integer = Band.Right - 10, cy As Integer = Band.Top + Band.Height \ 2
                Dim Pts As Point() = If(Section.IsCollapsed,
                    {New Point(cx - 2, cy - 4), New Point(cx + 2, cy), New Point(cx - 2, cy + 4)},
                    {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)})
                Using b As New SolidBrush(Color.FromArgb(160, Color.DimGray))
                    g.FillPolygon(b, Pts)
                End Using
            End If
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            If TryCast(e.ToolStrip, SectionStrip) Is Nothing Then MyBase.OnRenderToolStripBorder(e)
        End Sub

        Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            Dim Section As SectionStrip = TryCast(e.ToolStrip, SectionStrip)
            If Section IsNot Nothing AndAlso e.Item Is Section.Header Then Return ' drawn with the background
            MyBase.OnRenderButtonBackground(e)
        End Sub

        Protected Overrides Sub OnRenderItemBackground(ByVal e As ToolStripItemRenderEventArgs)
            ' Buttons and labels sit on the section's body; their BackColor is the bullet/header colour.
            If TryCast(e.ToolStrip, SectionStrip) IsNot Nothing AndAlso (TypeOf e.Item Is ToolStripButton OrElse TypeOf e.Item Is ToolStripLabel) Then Return
            MyBase.OnRenderItemBackground(e)
        End Sub

        Protected Overrides Sub OnRenderLabelBackground(ByVal e As ToolStripItemRenderEventArgs)
            If TryCast(e.ToolStrip, SectionStrip) IsNot Nothing Then Return ' labels sit on the section's body
            MyBase.OnRenderLabelBackground(e)
        End Sub
    End Class

    ''' <summary>The look, the state and the show/hide logic shared by SectionToolStrip and
    ''' DropDownToolStrip: a vertical strip whose first item is the header button.</summary>
    Public MustInherit Class SectionStrip
        Inherits ToolStrip

        Private b_BackColorTop As Color = Color.WhiteSmoke
        Private b_BackColorBottom As Color = Color.Gainsboro
        Private b_BorderColor As Color = Color.Silver
        Private b_BorderOffsetBottom As Integer = 6
        Private b_Header As ToolStripButton
        Private Collapsed As Boolean
        Private ExpandedAutoSize As Boolean = True
        Private ExpandedHeight As Integer

        Protected Sub New()
            MyBase.New()
            GripStyle = ToolStripGripStyle.Hidden
            LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            CanOverflow = False
            ApplyPadding()
        End Sub

        Public Property BackColorTop As Color
            Get
                Return b_BackColorTop
            End Get
            Set(ByVal value As Color)
                b_BackColorTop = value
                Invalidate()
            End Set
        End Property

        Public Property BackColorBottom As Color
            Get
                Return b_BackColorBottom
            End Get
            Set(ByVal value As Color)
                b_BackColorBottom = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return b_BorderColor
            End Get
            Set(ByVal value As Color)
                b_BorderColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Free space in pixels below the section's frame.</summary>
        Public Property BorderOffsetBottom As Integer
            Get
                Return b_BorderOffsetBottom
            End Get
            Set(ByVal value As Integer)
                b_BorderOffsetBottom = value
                ApplyPadding()
            End Set
        End Property

        ''' <summary>Kept for the designer; items keep their own BackColor.</summary>
        Public Property UseItemBackColor As Boolean

        ''' <summary>Kept for the designer; the stand-in shows and hides the items at once.</summary>
        Public Property AnimationSpeed As Integer = 10

        Friend ReadOnly Property Header As ToolStripButton
            Get
                Return b_Header
            End Get
        End Property

        Friend ReadOnly Property IsCollapsed As Boolean
            Get
                Return Collapsed
            End Get
        End Property

        Private Sub ApplyPadding()
            Padding = New Padding(1, 1, 1, Math.Max(0, b_BorderOffsetBottom) + 2)
        End Sub

        Protected Overrides Sub OnItemAdded(ByVal e As ToolStripItemEventArgs)
            MyBase.OnItemAdded(e)
            ItemsChanged()
        End Sub

        Protected Overrides Sub OnItemRemoved(ByVal e As ToolStripItemEventArgs)
            MyBase.OnItemRemoved(e)
            ItemsChanged()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            Apply()
        End Sub

        ''' <summary>Follows Items(0), the header button, and re-applies its state.</summary>
        Private Sub ItemsChanged()
            Dim h As ToolStripButton = If(Items.Count > 0, TryCast(Items(0), ToolStripButton), Nothing)
            If h IsNot b_Header Then
                If b_Header IsNot Nothing Then RemoveHandler b_Header.CheckedChanged, AddressOf Header_CheckedChanged
                b_Header = h
                If b_Header IsNot Nothing Then
                    AddHandler b_Header.CheckedChanged, AddressOf Header_CheckedChanged
                    b_Header.Overflow = ToolStripItemOverflow.Never
                End If
            End If
            If IsHandleCreated Then Apply()
        End Sub

        Private Sub Header_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            Apply()
        End Sub

        ''' <summary>Shows all items while the header is checked, otherwise only the header.</summary>
        Private Sub Apply()
            Dim Expand As Boolean = b_Header Is Nothing OrElse b_Header.Checked
            If Expand AndAlso Collapsed Then
                Collapsed = False
                AutoSize = ExpandedAutoSize
                If Not ExpandedAutoSize Then Height = ExpandedHeight
            ElseIf Not Expand AndAlso Not Collapsed Then
                Collapsed = True
                ExpandedAutoSize = AutoSize
                ExpandedHeight = Height
                AutoSize = False
                Height = CollapsedHeight()
            End If
            PerformLayout()
            Invalidate()
        End Sub

        Private Function CollapsedHeight() As Integer
            Dim h As Integer = b_Header.GetPreferredSize(Size.Empty).Height
            Return Padding.Vertical + b_Header.Margin.Vertical + h
        End Function
    End Class
End Namespace
