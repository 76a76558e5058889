' Stand-in for the BizControls control library (assembly BizCtrlsLib): TabToolStrip, a strip of tabs
' (the Reports module's open views). Tabs are activated by a click, closed by their close mark or a
' middle click, renamed in place by a double click on the active tab (through EditBox) and reordered
' by dragging. It is created by TabStripControl (TabStripControl.Tabs).

Namespace BizControls
    Public Class TabToolStrip
        Inherits ToolStrip

#Region "Event arguments and events"
        Public Class TabEventArgs
            Inherits EventArgs

            Private ReadOnly b_TabItem As ToolStripItem

            Public Sub New(ByVal TabItem As ToolStripItem)
                b_TabItem = TabItem
            End Sub

            Public ReadOnly Property TabItem As ToolStripItem
                Get
                    Return b_TabItem
                End Get
            End Property
        End Class

        Public Class TabCancelEventArgs
            Inherits EventArgs

            ''' <summary>Set to True to stop the tab from being activated or closed.</summary>
            Public Property Cancel As Boolean
        End Class

        Public Class ActiveTabEventArgs
            Inherits EventArgs

            Private ReadOnly b_ActiveTabIndex As Integer

            Public Sub New(ByVal ActiveTabIndex As Integer)
                b_ActiveTabIndex = ActiveTabIndex
            End Sub

            ''' <summary>Index in Items of the active tab; -1 when no tab is active.</summary>
            Public ReadOnly Property ActiveTabIndex As Integer
                Get
                    Return b_ActiveTabIndex
                End Get
            End Property
        End Class

        ''' <summary>Before a tab becomes active; Cancel keeps the current state.</summary>
        Public Event TabActivating(ByRef sender As Object, ByRef e As TabCancelEventArgs)
        ''' <summary>After a tab became active (after TabsActiveIndexChanged).</summary>
        Public Event TabActivated(ByRef sender As Object, ByRef e As TabEventArgs)
        ''' <summary>Before the user closes a tab; Cancel keeps it.</summary>
        Public Event TabClosing(ByRef sender As Object, ByRef e As TabCancelEventArgs)
        ''' <summary>After a tab was removed from Items, by the user or by RemoveTab.</summary>
        Public Event TabClosed(ByRef sender As Object, ByRef e As TabEventArgs)
        ''' <summary>When the active tab changes, and with index -1 when no tab is active any more.</summary>
        Public Event TabsActiveIndexChanged(ByRef sender As Object, ByRef e As ActiveTabEventArgs)
        ''' <summary>After the user dragged a tab to another place.</summary>
        Public Event TabsReordered(ByRef sender As Object, ByRef e As ActiveTabEventArgs)

        Friend Event ScrollStateChanged As EventHandler
#End Region

        Private b_ActiveTab As ToolStripItem
        Private NextTabId As Integer
        Private ReadOnly b_EditBox As xTextBox
        Private EditTab As ToolStripItem
        Private EditOldText As String
        Private FirstVisible As Integer
        Private MovingTab As Boolean
        Private b_TabsOverlap As Boolean

        Private DownTab As BizTabItem
        Private DownPoint As Point
        Private Dragging As Boolean
        Private Reordered As Boolean
        Private CloseDownTab As BizTabItem
        Private LastClickTab As ToolStripItem
        Private LastClickTime As DateTime

        Public Sub New()
            MyBase.New()
            GripStyle = ToolStripGripStyle.Hidden
            CanOverflow = False
            LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow
            ShowItemToolTips = True
            Renderer = New BizTabRenderer()
            b_EditBox = New xTextBox() With {.Visible = False, .BorderStyle = BorderStyle.FixedSingle, .SuppressValidation = True}
            AddHandler b_EditBox.KeyDown, AddressOf EditBox_KeyDown
            AddHandler b_EditBox.Validated, AddressOf EditBox_Validated
        End Sub

#Region "Properties"
        Public Property AllowTabReorder As Boolean
        Public Property AllowTabClose As Boolean
        Public Property AllowTabRename As Boolean
        ''' <summary>When the active tab is closed, activate its neighbour (otherwise no tab stays active).</summary>
        Public Property AutoActivateTabs As Boolean = True

        ''' <summary>Neighbouring tabs share their border.</summary>
        Public Property TabsOverlap As Boolean
            Get
                Return b_TabsOverlap
            End Get
            Set(ByVal value As Boolean)
                b_TabsOverlap = value
                For Each it As ToolStripItem In Items
                    If TypeOf it Is BizTabItem Then it.Margin = TabMargin()
                Next
            End Set
        End Property

        ''' <summary>The number of tabs; they are Items(0) to Items(Count - 1).</summary>
        Public ReadOnly Property Count As Integer
            Get
                Dim n As Integer = 0
                For Each it As ToolStripItem In Items
                    If TypeOf it Is BizTabItem Then n += 1
                Next
                Return n
            End Get
        End Property

        ''' <summary>The active tab, or Nothing.</summary>
        Public ReadOnly Property ActiveTab As ToolStripItem
            Get
                Return b_ActiveTab
            End Get
        End Property

        ''' <summary>The box that renames a tab in place. When it is validated its text goes into the tab.</summary>
        Public ReadOnly Property EditBox As xTextBox
            Get
                Return b_EditBox
            End Get
        End Property
#End Region

#Region "Tabs"
        Private Function TabMargin() As Padding
            Return If(b_TabsOverlap, New Padding(-1, 0, 0, 0), New Padding(1, 0, 1, 0))
        End Function

        ''' <summary>
        ''' Adds a tab after the last one and returns its index in Items. The tab's Name is a new
        ''' number (1, 2, 3 ...) and its Tag the same number; ToolTip, when given, is its tool tip and
        ''' TabColor (when not empty) a stripe on its top. Activate activates it at once.
        ''' </summary>
        Public Function AddNewTab(ByVal Text As String, ByVal ToolTip As String, ByVal TabColor As Color, ByVal Activate As Boolean) As Integer
            NextTabId += 1
            Dim t As New BizTabItem() With {.Text = Text, .Name = CStr(NextTabId), .Tag = NextTabId,
                                            .TabColor = TabColor, .Margin = TabMargin()}
            If Not String.IsNullOrEmpty(ToolTip) Then t.ToolTipText = ToolTip
            Items.Insert(Count, t)
            UpdateScroll()
            If Activate Then ActivateTab(t)
            Return Items.IndexOf(t)
        End Function

        Public Sub ActivateTab(ByVal Index As Integer)
            If Index >= 0 AndAlso Index < Items.Count Then ActivateTab(Items(Index))
        End Sub

        ''' <summary>Raises TabActivating (which may cancel), then TabsActiveIndexChanged and TabActivated.</summary>
        Public Sub ActivateTab(ByVal Tab As ToolStripItem)
            If Tab Is Nothing OrElse Tab Is b_ActiveTab OrElse Tab.Owner IsNot Me OrElse Not TypeOf Tab Is BizTabItem Then Return
            Dim s As Object = Me
            Dim ce As New TabCancelEventArgs()
            RaiseEvent TabActivating(s, ce)
            If ce.Cancel Then Return
            b_ActiveTab = Tab
            ScrollActiveTabToView()
            Invalidate()
            Dim ia As New ActiveTabEventArgs(Items.IndexOf(Tab))
            RaiseEvent TabsActiveIndexChanged(s, ia)
            Dim ta As New TabEventArgs(Tab)
            RaiseEvent TabActivated(s, ta)
        End Sub

        ''' <summary>No tab is active any more; raises TabsActiveIndexChanged with -1.</summary>
        Public Sub DeactivateTab()
            If b_ActiveTab Is Nothing Then Return
            b_ActiveTab = Nothing
            Invalidate()
            Dim s As Object = Me
            Dim ia As New ActiveTabEventArgs(-1)
            RaiseEvent TabsActiveIndexChanged(s, ia)
        End Sub

        ''' <summary>
        ''' Removes the tab from Items and raises TabClosed. If it was the active tab, its neighbour is
        ''' activated afterwards (AutoActivateTabs), or no tab stays active.
        ''' </summary>
        Public Sub RemoveTab(ByVal Tab As ToolStripItem)
            If Tab Is Nothing Then Return
            Dim Index As Integer = Items.IndexOf(Tab)
            If Index < 0 Then Return
            Dim WasActive As Boolean = Tab Is b_ActiveTab
            If Tab Is EditTab Then CancelRename()
            If Tab Is DownTab Then DownTab = Nothing
            Items.Remove(Tab)
            Dim s As Object = Me
            Dim ta As New TabEventArgs(Tab)
            RaiseEvent TabClosed(s, ta)
            If WasActive AndAlso b_ActiveTab Is Tab Then
                Dim n As Integer = Count
                If AutoActivateTabs AndAlso n > 0 Then ActivateTab(Items(Math.Min(Index, n - 1)))
                If b_ActiveTab Is Tab Then DeactivateTab()
            End If
            UpdateScroll()
            Invalidate()
        End Sub

        ''' <summary>Shows (or takes away) a wait sign as the image of the tab named TabName.</summary>
        Public Sub ShowWaitIcon(ByVal TabName As String, ByVal Show As Boolean)
            Dim t As BizTabItem = TryCast(Items(TabName), BizTabItem)
            If t Is Nothing Then Return
            If Show Then
                If t.Waiting Then Return
                t.SavedImage = t.Image
                t.Waiting = True
                t.Image = MakeWaitImage()
                t.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ElseIf t.Waiting Then
                t.Waiting = False
                t.Image = t.SavedImage
                t.SavedImage = Nothing
            End If
        End Sub

        Private Shared Function MakeWaitImage() As Image
            Dim bmp As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Using p As New Pen(Color.SteelBlue, 2)
                    g.DrawArc(p, 2, 2, 11, 11, -90, 270)
                End Using
                Using p As New Pen(Color.SteelBlue, 1.5F)
                    g.DrawLine(p, 8, 8, 8, 4)
                    g.DrawLine(p, 8, 8, 11, 8)
                End Using
            End Using
            Return bmp
        End Function

        Private Sub CloseTabByUser(ByVal Tab As BizTabItem)
            Dim s As Object = Me
            Dim ce As New TabCancelEventArgs()
            RaiseEvent TabClosing(s, ce)
            If Not ce.Cancel Then RemoveTab(Tab)
        End Sub

        ''' <summary>Moves a tab to another index without raising ItemRemoved.</summary>
        Private Sub MoveTab(ByVal Tab As ToolStripItem, ByVal NewIndex As Integer)
            MovingTab = True
            Try
                Items.Remove(Tab)
                Items.Insert(NewIndex, Tab)
            Finally
                MovingTab = False
            End Try
            Invalidate()
        End Sub

        Protected Overrides Sub OnItemRemoved(ByVal e As ToolStripItemEventArgs)
            If MovingTab Then Return
            MyBase.OnItemRemoved(e)
        End Sub

        Private ReadOnly Property ActiveIndex As Integer
            Get
                Return If(b_ActiveTab Is Nothing, -1, Items.IndexOf(b_ActiveTab))
            End Get
        End Property
#End Region

#Region "Scrolling (tabs that do not fit are hidden from the left)"
        Private Shared Function TabWidth(ByVal it As ToolStripItem) As Integer
            Return it.GetPreferredSize(Size.Empty).Width + it.Margin.Horizontal
        End Function

        Private Function WidthFrom(ByVal First As Integer, ByVal Last As Integer) As Integer
            Dim w As Integer = 0
            For i As Integer = First To Last
                w += TabWidth(Items(i))
            Next
            Return w
        End Function

        Private Sub UpdateScroll()
            Dim n As Integer = Count
            If FirstVisible > n - 1 Then FirstVisible = Math.Max(0, n - 1)
            Dim Avail As Integer = DisplayRectangle.Width
            Do While FirstVisible > 0 AndAlso WidthFrom(FirstVisible - 1, n - 1) <= Avail
                FirstVisible -= 1
            Loop
            SuspendLayout()
            For i As Integer = 0 To n - 1
                Dim v As Boolean = i >= FirstVisible
                If Items(i).Available <> v Then Items(i).Available = v
            Next
            ResumeLayout()
            RaiseEvent ScrollStateChanged(Me, EventArgs.Empty)
        End Sub

        Friend ReadOnly Property CanScrollLeft As Boolean
            Get
                Return FirstVisible > 0
            End Get
        End Property

        Friend ReadOnly Property CanScrollRight As Boolean
            Get
                Dim n As Integer = Count
                Return n > 0 AndAlso FirstVisible < n - 1 AndAlso WidthFrom(FirstVisible, n - 1) > DisplayRectangle.Width
            End Get
        End Property

        Friend Sub ScrollBy(ByVal Delta As Integer)
            If Delta > 0 AndAlso Not CanScrollRight Then Return
            FirstVisible = Math.Max(0, Math.Min(Count - 1, FirstVisible + Delta))
            UpdateScroll()
        End Sub

        ''' <summary>Scrolls the tabs so that the active tab can be seen.</summary>
        Friend Sub ScrollActiveTabToView()
            Dim idx As Integer = ActiveIndex
            If idx < 0 Then Return
            If idx < FirstVisible Then
                FirstVisible = idx
            Else
                Dim Avail As Integer = DisplayRectangle.Width
                Dim w As Integer = WidthFrom(FirstVisible, idx)
                Do While w > Avail AndAlso FirstVisible < idx
                    w -= TabWidth(Items(FirstVisible))
                    FirstVisible += 1
                Loop
            End If
            UpdateScroll()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            UpdateScroll()
        End Sub
#End Region

#Region "Mouse: activate, close, rename, reorder"
        ''' <summary>The tab under a point of the strip (Mono's ToolStrip has no GetItemAt).</summary>
        Private Function TabAt(ByVal p As Point) As BizTabItem
            For Each it As ToolStripItem In Items
                If it.Available AndAlso it.Bounds.Contains(p) Then Return TryCast(it, BizTabItem)
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            DownTab = Nothing
            CloseDownTab = Nothing
            Dragging = False
            Reordered = False
            Dim t As BizTabItem = TabAt(e.Location)
            If t Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
            If AllowTabClose AndAlso t.CloseMarkHitBounds.Contains(e.Location) Then
                CloseDownTab = t
                Return
            End If
            Dim Now As DateTime = DateTime.Now
            Dim IsDouble As Boolean = t Is LastClickTab AndAlso (Now - LastClickTime).TotalMilliseconds <= SystemInformation.DoubleClickTime
            LastClickTab = t
            LastClickTime = Now
            If IsDouble Then
                LastClickTab = Nothing
                If AllowTabRename AndAlso t Is b_ActiveTab AndAlso EditTab Is Nothing Then BeginRename(t)
                Return
            End If
            If t IsNot b_ActiveTab Then ActivateTab(t)
            If AllowTabReorder AndAlso t.Owner Is Me Then
                DownTab = t
                DownPoint = e.Location
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If DownTab Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
            If Not Dragging Then
                Dim ds As Size = SystemInformation.DragSize
                If Math.Abs(e.X - DownPoint.X) < ds.Width AndAlso Math.Abs(e.Y - DownPoint.Y) < ds.Height Then Return
                Dragging = True
                Cursor = Cursors.SizeWE
            End If
            Dim Target As BizTabItem = TabAt(New Point(e.X, DownTab.Bounds.Top + DownTab.Height \ 2))
            If Target Is Nothing OrElse Target Is DownTab Then Return
            Dim di As Integer = Items.IndexOf(DownTab), ti As Integer = Items.IndexOf(Target)
            Dim Mid As Integer = Target.Bounds.Left + Target.Width \ 2
            If (ti > di AndAlso e.X >= Mid) OrElse (ti < di AndAlso e.X <= Mid) Then
                MoveTab(DownTab, ti)
                Reordered = True
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim t As BizTabItem = TabAt(e.Location)
            If CloseDownTab IsNot Nothing Then
                Dim c As BizTabItem = CloseDownTab
                CloseDownTab = Nothing
                If t Is c AndAlso c.CloseMarkHitBounds.Contains(e.Location) Then CloseTabByUser(c)
            ElseIf e.Button = MouseButtons.Middle AndAlso t IsNot Nothing AndAlso AllowTabClose Then
                CloseTabByUser(t)
            End If
            If Dragging Then Cursor = Cursors.Default
            If Dragging AndAlso Reordered Then
                Dim s As Object = Me
                Dim ia As New ActiveTabEventArgs(ActiveIndex)
                RaiseEvent TabsReordered(s, ia)
            End If
            DownTab = Nothing
            Dragging = False
            Reordered = False
        End Sub
#End Region

#Region "Rename in place"
        Private Sub BeginRename(ByVal Tab As ToolStripItem)
            Dim Host As Control = b_EditBox.Parent
            If Host Is Nothing Then
                If Parent Is Nothing Then Return
                Parent.Controls.Add(b_EditBox)
                Host = Parent
            End If
            EditTab = Tab
            EditOldText = Tab.Text
            b_EditBox.Text = Tab.Text
            b_EditBox.ClearUndo()
            Dim r As Rectangle = Tab.Bounds
            Dim p As Point = Host.PointToClient(PointToScreen(r.Location))
            b_EditBox.SetBounds(p.X + 2, p.Y + Math.Max(0, (r.Height - b_EditBox.Height) \ 2), Math.Max(r.Width - 4, 90), b_EditBox.Height)
            b_EditBox.SuppressValidation = False
            b_EditBox.Visible = True
            b_EditBox.BringToFront()
            b_EditBox.Focus()
            b_EditBox.SelectAll()
        End Sub

        ''' <summary>Validates the box (Validating handlers may refuse); on success Validated ends the edit.</summary>
        Private Sub CommitRename()
            If EditTab Is Nothing Then Return
            b_EditBox.RaiseValidation()
        End Sub

        Private Sub EditBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    e.SuppressKeyPress = True
                    CommitRename()
                Case Keys.Escape
                    e.Handled = True
                    e.SuppressKeyPress = True
                    If EditTab IsNot Nothing Then
                        b_EditBox.Text = EditOldText
                        CommitRename()
                    End If
            End Select
        End Sub

        ''' <summary>The text was accepted: it goes into the tab and the box is hidden.</summary>
        Private Sub EditBox_Validated(ByVal sender As Object, ByVal e As EventArgs)
            If EditTab Is Nothing Then Return
            Dim t As ToolStripItem = EditTab
            EditTab = Nothing
            t.Text = b_EditBox.Text.Trim()
            b_EditBox.SuppressValidation = True
            b_EditBox.Visible = False
            UpdateScroll()
            Invalidate()
        End Sub

        Private Sub CancelRename()
            EditTab = Nothing
            b_EditBox.SuppressValidation = True
            b_EditBox.Visible = False
        End Sub
#End Region
    End Class

    ''' <summary>A tab of TabToolStrip.</summary>
    Friend Class BizTabItem
        Inherits ToolStripButton

        Friend Const CloseMarkSize As Integer = 9
        Friend TabColor As Color
        Friend Waiting As Boolean
        Friend SavedImage As Image

        Public Sub New()
            MyBase.New()
            DisplayStyle = ToolStripItemDisplayStyle.Text
            TextImageRelation = TextImageRelation.ImageBeforeText
            AutoToolTip = False
            Padding = New Padding(8, 2, CloseMarkSize + 10, 2)
        End Sub

        ''' <summary>The close mark, in the item's own coordinates.</summary>
        Friend ReadOnly Property CloseMarkBounds As Rectangle
            Get
                Return New Rectangle(Width - CloseMarkSize - 6, (Height - CloseMarkSize) \ 2 + 1, CloseMarkSize, CloseMarkSize)
            End Get
        End Property

        ''' <summary>Where a click closes the tab, in the strip's coordinates.</summary>
        Friend ReadOnly Property CloseMarkHitBounds As Rectangle
            Get
                Dim r As Rectangle = CloseMarkBounds
                r.Offset(Bounds.Location)
                r.Inflate(3, 3)
                Return r
            End Get
        End Property
    End Class

    ''' <summary>Draws the tabs of TabToolStrip (and the background of TabStripControl's strips).</summary>
    Friend Class BizTabRenderer
        Inherits ToolStripProfessionalRenderer

        Private Shared ReadOnly TabBorder As Color = Color.FromArgb(170, 170, 170)

        Public Sub New()
            MyBase.New()
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            If TypeOf e.ToolStrip Is ToolStripDropDown Then
                MyBase.OnRenderToolStripBackground(e)
                Return
            End If
            Dim ts As ToolStrip = e.ToolStrip
            Dim Host As TabStripControl = TryCast(ts.Parent, TabStripControl)
            Dim Top As Color = If(Host IsNot Nothing, Host.BackColorTop, ts.BackColor)
            Dim Bottom As Color = If(Host IsNot Nothing, Host.BackColorBottom, ts.BackColor)
            BizPaint.FillGradient(e.Graphics, New Rectangle(Point.Empty, ts.Size), Top, Bottom)
            Using p As New Pen(TabBorder)
                e.Graphics.DrawLine(p, 0, ts.Height - 1, ts.Width, ts.Height - 1)
            End Using
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            If TypeOf e.ToolStrip Is ToolStripDropDown Then MyBase.OnRenderToolStripBorder(e)
        End Sub

        Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            Dim t As BizTabItem = TryCast(e.Item, BizTabItem)
            If t Is Nothing Then
                MyBase.OnRenderButtonBackground(e)
                Return
            End If
            Dim ts As TabToolStrip = TryCast(e.ToolStrip, TabToolStrip)
            Dim Active As Boolean = ts IsNot Nothing AndAlso ts.ActiveTab Is t
            Dim Hot As Boolean = t.Selected OrElse t.Pressed
            Dim g As Graphics = e.Graphics
            Dim r As New Rectangle(0, 0, t.Width - 1, t.Height - If(Active, 0, 1))
            If Active Then
                BizPaint.FillRound(g, r, 4, Color.White, Color.White, TabBorder, True, False)
            ElseIf Hot Then
                BizPaint.FillRound(g, r, 4, Color.White, Color.FromArgb(225, 230, 238), TabBorder, True, False)
            Else
                BizPaint.FillRound(g, r, 4, Color.FromArgb(238, 238, 238), Color.FromArgb(212, 212, 212), TabBorder, True, False)
            End If
            If Not t.TabColor.IsEmpty Then
                Using b As New SolidBrush(t.TabColor)
                    g.FillRectangle(b, 3, 1, Math.Max(0, t.Width - 7), 3)
                End Using
            End If
            If ts IsNot Nothing AndAlso ts.AllowTabClose Then
                Dim c As Rectangle = t.CloseMarkBounds
                Dim OldMode As Drawing2D.SmoothingMode = g.SmoothingMode
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Using p As New Pen(If(Active OrElse Hot, Color.DimGray, Color.DarkGray), 1.6F)
                    g.DrawLine(p, c.Left + 1, c.Top + 1, c.Right - 1, c.Bottom - 1)
                    g.DrawLine(p, c.Right - 1, c.Top + 1, c.Left + 1, c.Bottom - 1)
                End Using
                g.SmoothingMode = OldMode
            End If
        End Sub

        Protected Overrides Sub OnRenderItemBackground(ByVal e As ToolStripItemRenderEventArgs)
            If TypeOf e.Item Is ToolStripButton AndAlso Not TypeOf e.ToolStrip Is ToolStripDropDown Then Return
            MyBase.OnRenderItemBackground(e)
        End Sub

        Protected Overrides Sub OnRenderItemText(ByVal e As ToolStripItemTextRenderEventArgs)
            If TypeOf e.Item Is BizTabItem Then
                Dim ts As TabToolStrip = TryCast(e.ToolStrip, TabToolStrip)
                If ts IsNot Nothing AndAlso ts.ActiveTab IsNot e.Item Then e.TextColor = Color.FromArgb(70, 70, 70)
            End If
            MyBase.OnRenderItemText(e)
        End Sub
    End Class
End Namespace
