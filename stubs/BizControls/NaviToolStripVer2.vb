' Stand-in for the BizControls control library (assembly BizCtrlsLib): NaviToolStripVer2, the main
' window's navigation strip. Its buttons look like tabs; the checked button is the active tab.

Namespace BizControls
    Public Class NaviToolStripVer2
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
            GripStyle = ToolStripGripStyle.Hidden
            Renderer = New NaviToolStripVer2Renderer()
        End Sub

        ''' <summary>Draw the text of the active (checked) tab in bold.</summary>
        Public Property ActiveTabTextInBold As Boolean = True
        ''' <summary>Kept for the designer; every button is drawn as a tab.</summary>
        Public Property AlwaysFullyTabbed As Boolean
        ''' <summary>Kept for the designer; CanOverflow decides the overflow button.</summary>
        Public Property UseOverflowMenu As Boolean
        ''' <summary>Kept for the designer; tabs take the width of their text.</summary>
        Public Property UseScaledTabs As Boolean

        Private b_BackColorTop As Color = Color.Gainsboro
        Private b_BackColorBottom As Color = Color.GhostWhite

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

        ' A button's PerformClick raises ItemClicked as a mouse click does (the program switches
        ' modules that way); Mono's ToolStripItem.PerformClick raises only the item's Click.
        Private ItemClickRaised As ToolStripItem

        Protected Overrides Sub OnItemAdded(ByVal e As ToolStripItemEventArgs)
            MyBase.OnItemAdded(e)
            AddHandler e.Item.Click, AddressOf Item_Click
        End Sub

        Protected Overrides Sub OnItemClicked(ByVal e As ToolStripItemClickedEventArgs)
            ItemClickRaised = e.ClickedItem
            MyBase.OnItemClicked(e)
        End Sub

        Private Sub Item_Click(ByVal sender As Object, ByVal e As EventArgs)
            If ItemClickRaised IsNot sender Then OnItemClicked(New ToolStripItemClickedEventArgs(CType(sender, ToolStripItem)))
            ItemClickRaised = Nothing
        End Sub
    End Class

    ''' <summary>Renderer of NaviToolStripVer2: gradient background, a base line, buttons as tabs.</summary>
    Friend Class NaviToolStripVer2Renderer
        Inherits ToolStripProfessionalRenderer

        Private Const TabLine As Integer = 2

        Public Sub New()
            MyBase.New()
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            Dim ts As NaviToolStripVer2 = TryCast(e.ToolStrip, NaviToolStripVer2)
            If ts Is Nothing Then
                MyBase.OnRenderToolStripBackground(e)
                Return
            End If
            BizPaint.FillGradient(e.Graphics, New Rectangle(Point.Empty, ts.Size), ts.BackColorTop, ts.BackColorBottom)
            Using b As New SolidBrush(ts.BackColor)
                e.Graphics.FillRectangle(b, 0, ts.Height - TabLine, ts.Width, TabLine)
            End Using
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            If Not TypeOf e.ToolStrip Is NaviToolStripVer2 Then MyBase.OnRenderToolStripBorder(e)
        End Sub

        Private Sub DrawTab(ByVal e As ToolStripItemRenderEventArgs, ByVal Active As Boolean, ByVal Hot As Boolean)
            Dim ts As ToolStrip = e.ToolStrip
            Dim it As ToolStripItem = e.Item
            Dim r As New Rectangle(0, 1, it.Width - 1, it.Height + 2)
            Dim HasOwnColor As Boolean = it.BackColor <> ts.BackColor AndAlso it.BackColor <> SystemColors.Control
            If Active Then
                BizPaint.FillRound(e.Graphics, r, 3, ts.BackColor, ts.BackColor, Color.Silver, True, False)
            ElseIf HasOwnColor Then
                BizPaint.FillRound(e.Graphics, r, 3, ControlPaint.Light(it.BackColor), it.BackColor, Color.Empty, True, False)
            ElseIf Hot Then
                BizPaint.FillRound(e.Graphics, r, 3, Color.FromArgb(150, Color.White), Color.FromArgb(60, Color.White), Color.FromArgb(120, Color.Silver), True, False)
            End If
        End Sub

        Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            If Not TypeOf e.ToolStrip Is NaviToolStripVer2 Then
                MyBase.OnRenderButtonBackground(e)
                Return
            End If
            Dim b As ToolStripButton = TryCast(e.Item, ToolStripButton)
            DrawTab(e, b IsNot Nothing AndAlso b.Checked, e.Item.Selected OrElse e.Item.Pressed)
        End Sub

        Protected Overrides Sub OnRenderDropDownButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            If Not TypeOf e.ToolStrip Is NaviToolStripVer2 Then
                MyBase.OnRenderDropDownButtonBackground(e)
                Return
            End If
            DrawTab(e, False, e.Item.Selected OrElse e.Item.Pressed)
        End Sub

        Protected Overrides Sub OnRenderItemBackground(ByVal e As ToolStripItemRenderEventArgs)
            If Not TypeOf e.ToolStrip Is NaviToolStripVer2 Then MyBase.OnRenderItemBackground(e)
        End Sub

        Protected Overrides Sub OnRenderItemText(ByVal e As ToolStripItemTextRenderEventArgs)
            Dim ts As NaviToolStripVer2 = TryCast(e.ToolStrip, NaviToolStripVer2)
            Dim b As ToolStripButton = TryCast(e.Item, ToolStripButton)
            If ts IsNot Nothing AndAlso ts.ActiveTabTextInBold AndAlso b IsNot Nothing AndAlso b.Checked Then
                Using f As New Font(e.TextFont, e.TextFont.Style Or FontStyle.Bold)
                    Dim r As Rectangle = e.TextRectangle
                    r.Inflate(4, 0)
                    TextRenderer.DrawText(e.Graphics, e.Text, f, r, e.TextColor,
                                          TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoClipping)
                End Using
                Return
            End If
            MyBase.OnRenderItemText(e)
        End Sub
    End Class
End Namespace
