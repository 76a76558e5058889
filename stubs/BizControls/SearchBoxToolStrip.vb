' Stand-in for the BizControls control library (assembly BizCtrlsLib): SearchBoxToolStrip, a tool strip
' holding one search text box (with a cue text and a clear button) that raises SearchTextChanged as the
' user types, and SearchBoxRenderer, which draws the box's frame.

Namespace BizControls
    Public Class SearchBoxToolStrip
        Inherits ToolStrip

        Public Class SearchEventArgs
            Inherits EventArgs

            Private ReadOnly b_Text As String
            Private ReadOnly b_CancelSearch As Boolean

            Public Sub New(ByVal Text As String, ByVal CancelSearch As Boolean)
                b_Text = Text
                b_CancelSearch = CancelSearch
            End Sub

            ''' <summary>The search text as typed.</summary>
            Public ReadOnly Property Text As String
                Get
                    Return b_Text
                End Get
            End Property

            ''' <summary>True when the search was cleared: any filter is to be removed.</summary>
            Public ReadOnly Property CancelSearch As Boolean
                Get
                    Return b_CancelSearch
                End Get
            End Property
        End Class

        Public Event SearchTextChanged(ByRef sender As Object, ByRef e As SearchEventArgs)

        Private ReadOnly b_SearchBox As BizSearchTextBox
        Private ReadOnly ClearButton As ToolStripButton
        Private b_MyRenderer As SearchBoxRenderer
        Private b_PromptTxt As String = ""
        Private ShowingPrompt As Boolean
        Private InternalChange As Boolean
        Private TextColor As Color = SystemColors.WindowText
        Private InLayout As Boolean

        Public Sub New()
            MyBase.New()
            GripStyle = ToolStripGripStyle.Hidden
            CanOverflow = False
            Padding = New Padding(3, 1, 3, 1)

            b_SearchBox = New BizSearchTextBox() With {.AutoSize = False, .BorderStyle = BorderStyle.None,
                                                        .Margin = New Padding(6, 0, 2, 0), .Name = "SearchBox",
                                                        .Size = New Size(150, 20)}
            ClearButton = New ToolStripButton() With {.DisplayStyle = ToolStripItemDisplayStyle.Image,
                                                      .Image = MakeClearImage(), .AutoToolTip = False,
                                                      .Margin = New Padding(0, 1, 2, 1), .Visible = False,
                                                      .Alignment = ToolStripItemAlignment.Right, .Name = "ClearButton"}
            Items.AddRange(New ToolStripItem() {b_SearchBox, ClearButton})
            AddHandler b_SearchBox.TextChanged, AddressOf SearchBox_TextChanged
            AddHandler b_SearchBox.TextBox.GotFocus, AddressOf SearchBox_Enter
            AddHandler b_SearchBox.TextBox.LostFocus, AddressOf SearchBox_Leave
            AddHandler b_SearchBox.KeyDown, AddressOf SearchBox_KeyDown
            AddHandler ClearButton.Click, AddressOf ClearButton_Click

            MyRenderer = New SearchBoxRenderer()
        End Sub

        ''' <summary>The cue text shown in the empty box while it does not have the focus.</summary>
        Public Property PromptTxt As String
            Get
                Return b_PromptTxt
            End Get
            Set(ByVal value As String)
                b_PromptTxt = If(value, "")
                UpdatePrompt()
            End Set
        End Property

        Public Property MyRenderer As SearchBoxRenderer
            Get
                Return b_MyRenderer
            End Get
            Set(ByVal value As SearchBoxRenderer)
                b_MyRenderer = value
                If value IsNot Nothing Then Renderer = value
            End Set
        End Property

        Public ReadOnly Property SearchBox As ToolStripTextBox
            Get
                Return b_SearchBox
            End Get
        End Property

        ''' <summary>The search text, without the cue text.</summary>
        Private ReadOnly Property SearchText As String
            Get
                Return If(ShowingPrompt, "", b_SearchBox.Text)
            End Get
        End Property

        Private Sub SearchBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If InternalChange Then Return
            Dim T As String = SearchText
            ClearButton.Visible = T.Length > 0
            If b_MyRenderer IsNot Nothing Then b_MyRenderer.StateSel = T.Length > 0
            Invalidate()
            Dim s As Object = Me
            Dim ea As New SearchEventArgs(T, T.Length = 0)
            RaiseEvent SearchTextChanged(s, ea)
        End Sub

        Private Sub SearchBox_Enter(ByVal sender As Object, ByVal e As EventArgs)
            If ShowingPrompt Then
                InternalChange = True
                ShowingPrompt = False
                b_SearchBox.Text = ""
                b_SearchBox.ForeColor = TextColor
                InternalChange = False
            End If
            Invalidate()
        End Sub

        Private Sub SearchBox_Leave(ByVal sender As Object, ByVal e As EventArgs)
            UpdatePrompt()
            Invalidate()
        End Sub

        Private Sub SearchBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Escape
                    e.Handled = True
                    e.SuppressKeyPress = True
                    ClearSearch()
                Case Keys.Enter
                    e.Handled = True
                    e.SuppressKeyPress = True
            End Select
        End Sub

        Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            ClearSearch()
        End Sub

        ''' <summary>Empties the box; TextChanged then raises SearchTextChanged with CancelSearch.</summary>
        Private Sub ClearSearch()
            If SearchText.Length = 0 Then Return
            b_SearchBox.Text = ""
            UpdatePrompt()
        End Sub

        ''' <summary>Shows the cue text in the empty box while it does not have the focus.</summary>
        Private Sub UpdatePrompt()
            Dim Want As Boolean = b_PromptTxt.Length > 0 AndAlso SearchText.Length = 0 AndAlso Not b_SearchBox.Focused
            InternalChange = True
            If Want Then
                If Not ShowingPrompt Then TextColor = b_SearchBox.ForeColor
                ShowingPrompt = True
                b_SearchBox.ForeColor = Color.Gray
                b_SearchBox.Text = b_PromptTxt
            ElseIf ShowingPrompt Then
                ShowingPrompt = False
                b_SearchBox.Text = ""
                b_SearchBox.ForeColor = TextColor
            End If
            InternalChange = False
        End Sub

        ''' <summary>The box takes all the width the clear button leaves.</summary>
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            ' Not while it is disposed: a disposed box has no font left to measure.
            If Not InLayout AndAlso Not IsDisposed AndAlso Not Disposing AndAlso b_SearchBox IsNot Nothing AndAlso ClearButton IsNot Nothing AndAlso Not b_SearchBox.TextBox.IsDisposed Then
                InLayout = True
                Try
                    Dim W As Integer = DisplayRectangle.Width - b_SearchBox.Margin.Horizontal - ClearButton.Width - ClearButton.Margin.Horizontal
                    Dim H As Integer = b_SearchBox.TextBox.PreferredHeight
                    If W > 30 Then b_SearchBox.WantedWidth = W
                    If b_SearchBox.TextBox.Height <> H Then b_SearchBox.TextBox.Height = H
                Finally
                    InLayout = False
                End Try
            End If
            MyBase.OnLayout(e)
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            PerformLayout()
        End Sub

        Private Shared Function MakeClearImage() As Image
            Dim bmp As New Bitmap(12, 12)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Using p As New Pen(Color.DimGray, 1.6F)
                    g.DrawLine(p, 2, 2, 9, 9)
                    g.DrawLine(p, 9, 2, 2, 9)
                End Using
            End Using
            Return bmp
        End Function
    End Class

    ''' <summary>The box of SearchBoxToolStrip: as wide as the strip allows (Mono sizes a ToolStripTextBox by its text).</summary>
    Friend Class BizSearchTextBox
        Inherits ToolStripTextBox

        Friend WantedWidth As Integer = 150

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            Return New Size(WantedWidth, TextBox.Height)
        End Function

        Protected Overrides Sub OnBoundsChanged()
            If TextBox.Width <> Bounds.Width Then TextBox.Width = Bounds.Width
            MyBase.OnBoundsChanged()
        End Sub
    End Class

    ''' <summary>Draws the frame of a SearchBoxToolStrip's box: BorderHighlightColor while the box has the focus or a search is active (StateSel).</summary>
    Public Class SearchBoxRenderer
        Inherits ToolStripProfessionalRenderer

        Public Property BackColorSearchBox As Color = Color.White
        Public Property BorderColor As Color = Color.DarkGray
        Public Property BorderHighlightColor As Color = Color.Orange
        Public Property CornerRounding As Integer = 2

        ''' <summary>True while a search is active (the box holds text).</summary>
        Public Property StateSel As Boolean

        Public Sub New()
            MyBase.New()
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            Dim ts As SearchBoxToolStrip = TryCast(e.ToolStrip, SearchBoxToolStrip)
            If ts Is Nothing Then
                MyBase.OnRenderToolStripBackground(e)
                Return
            End If
            Using b As New SolidBrush(ts.BackColor)
                e.Graphics.FillRectangle(b, New Rectangle(Point.Empty, ts.Size))
            End Using
            Dim Box As ToolStripTextBox = ts.SearchBox
            Dim Frame As New Rectangle(1, 0, ts.Width - 3, ts.Height - 1)
            Dim Hot As Boolean = StateSel OrElse Box.Focused
            BizPaint.FillRound(e.Graphics, Frame, CornerRounding, BackColorSearchBox, BackColorSearchBox, If(Hot, BorderHighlightColor, BorderColor))
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            If Not TypeOf e.ToolStrip Is SearchBoxToolStrip Then MyBase.OnRenderToolStripBorder(e)
        End Sub
    End Class
End Namespace
