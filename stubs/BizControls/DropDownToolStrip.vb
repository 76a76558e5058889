' Stand-in for the BizControls control library (assembly BizCtrlsLib): DropDownToolStrip, a vertical
' tool strip that works like a drop-down list. Items(0) is the header button (Checked = the list is
' shown); a click on another button selects it (Checked and bold) and raises SelectedItemChanged.

Namespace BizControls
    Public Class DropDownToolStrip
        Inherits SectionStrip

        Public Class SelectedItemEventArgs
            Inherits EventArgs

            Private ReadOnly b_ClickedItem As ToolStripItem

            Public Sub New(ByVal ClickedItem As ToolStripItem)
                b_ClickedItem = ClickedItem
            End Sub

            Public ReadOnly Property ClickedItem As ToolStripItem
                Get
                    Return b_ClickedItem
                End Get
            End Property
        End Class

        Public Event SelectedItemChanged(ByRef sender As Object, ByRef e As SelectedItemEventArgs)

        Private ReadOnly b_MyRenderer As DropDownToolStripRenderer

        Public Sub New()
            MyBase.New()
            b_MyRenderer = New DropDownToolStripRenderer()
            Renderer = b_MyRenderer
        End Sub

        Public ReadOnly Property MyRenderer As DropDownToolStripRenderer
            Get
                Return b_MyRenderer
            End Get
        End Property

        ''' <summary>Hide the list (uncheck the header) once an item has been chosen.</summary>
        Public Property AutoCollapse As Boolean

        ''' <summary>Draw each item's BackColor as a bullet left of its text (same as MyRenderer.ShowColorBullets).</summary>
        Public Property ShowColorBullets As Boolean
            Get
                Return b_MyRenderer.ShowColorBullets
            End Get
            Set(ByVal value As Boolean)
                b_MyRenderer.ShowColorBullets = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Marks Item as the selected one (Checked, bold) and raises SelectedItemChanged.</summary>
        Public Sub SelectItem(ByVal Item As ToolStripItem)
            If Item Is Nothing OrElse Item.Owner IsNot Me Then Return
            MarkSelected(Item)
            Dim s As Object = Me
            Dim e As New SelectedItemEventArgs(Item)
            RaiseEvent SelectedItemChanged(s, e)
        End Sub

        Private Sub MarkSelected(ByVal Item As ToolStripItem)
            For Each tsi As ToolStripItem In Items
                Dim b As ToolStripButton = TryCast(tsi, ToolStripButton)
                If b Is Nothing OrElse b Is Header Then Continue For
                Dim Sel As Boolean = b Is Item
                If b.Checked <> Sel Then b.Checked = Sel
                Dim Style As FontStyle = If(Sel, b.Font.Style Or FontStyle.Bold, b.Font.Style And Not FontStyle.Bold)
                If b.Font.Style <> Style Then b.Font = New Font(b.Font, Style)
            Next
        End Sub

        Protected Overrides Sub OnItemClicked(ByVal e As ToolStripItemClickedEventArgs)
            Dim Item As ToolStripItem = e.ClickedItem
            If Item Is Nothing OrElse Item Is Header OrElse Not TypeOf Item Is ToolStripButton Then
                MyBase.OnItemClicked(e)
                Return
            End If
            ' The selection is marked before ItemClicked, so its handlers already see the new item.
            MarkSelected(Item)
            MyBase.OnItemClicked(e)
            Dim s As Object = Me
            Dim ea As New SelectedItemEventArgs(Item)
            RaiseEvent SelectedItemChanged(s, ea)
            If AutoCollapse AndAlso Header IsNot Nothing AndAlso Header.Checked Then Header.Checked = False
        End Sub
    End Class

    ''' <summary>The section renderer plus colour bullets and the selected item's highlight.</summary>
    Public Class DropDownToolStripRenderer
        Inherits SectionToolStripRenderer

        Public Property ShowColorBullets As Boolean

        Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            Dim Section As SectionStrip = TryCast(e.ToolStrip, SectionStrip)
            If Section Is Nothing OrElse e.Item Is Section.Header Then
                MyBase.OnRenderButtonBackground(e)
                Return
            End If
            Dim g As Graphics = e.Graphics
            Dim r As New Rectangle(0, 0, e.Item.Width - 1, e.Item.Height - 1)
            Dim b As ToolStripButton = TryCast(e.Item, ToolStripButton)
            If b IsNot Nothing AndAlso b.Checked Then
                BizPaint.FillRound(g, r, TabRounding, HdrSelBackColorTop, HdrSelBackColorBottom, Color.Empty)
            ElseIf e.Item.Selected Then
                BizPaint.FillRound(g, r, TabRounding, Color.FromArgb(120, HdrSelBackColorTop), Color.FromArgb(120, HdrSelBackColorBottom), Color.Empty)
            End If
            If ShowColorBullets Then
                Dim d As Integer = Math.Min(10, e.Item.Height - 4)
                Dim Bullet As New Rectangle(Math.Max(2, (e.Item.Padding.Left - d) \ 2), (e.Item.Height - d) \ 2, d, d)
                Dim OldMode As Drawing2D.SmoothingMode = g.SmoothingMode
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Using br As New SolidBrush(e.Item.BackColor)
                    g.FillEllipse(br, Bullet)
                End Using
                g.SmoothingMode = OldMode
            End If
        End Sub
    End Class
End Namespace
