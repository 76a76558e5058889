' Stand-in for the BizControls control library (assembly BizCtrlsLib): ZoomSliderToolStripControlHost,
' a zoom slider for a status strip (percentage label, minus button, slider, plus button).

Namespace BizControls
    Public Class ZoomSliderToolStripControlHost
        Inherits ToolStripControlHost

        Public Class ZoomEventArgs
            Inherits EventArgs

            Private ReadOnly b_ZoomFactor As Double

            Public Sub New(ByVal ZoomFactor As Double)
                b_ZoomFactor = ZoomFactor
            End Sub

            ''' <summary>The new zoom factor (1 = 100 %).</summary>
            Public ReadOnly Property ZoomFactor As Double
                Get
                    Return b_ZoomFactor
                End Get
            End Property
        End Class

        ''' <summary>Raised whenever ZoomFactor changes, by the user or by code.</summary>
        Public Event ZoomFactorChanged(ByRef sender As Object, ByRef e As ZoomEventArgs)

        Friend Const MinZoom As Double = 0.1
        Friend Const MaxZoom As Double = 4.0

        Private ReadOnly b_ChildToolStrip As ToolStrip
        Private ReadOnly PercentLabel As ToolStripLabel
        Private ReadOnly Track As BizZoomTrack
        Private b_ZoomFactor As Double = 1.0

        Public Sub New()
            MyBase.New(New ToolStrip())
            b_ChildToolStrip = DirectCast(Control, ToolStrip)
            With b_ChildToolStrip
                .GripStyle = ToolStripGripStyle.Hidden
                .CanOverflow = False
                .Dock = DockStyle.None
                .Padding = New Padding(0)
                .Renderer = New BizZoomChildRenderer()
            End With
            PercentLabel = New ToolStripLabel("100%") With {.AutoSize = False, .Width = 48,
                                                           .TextAlign = ContentAlignment.MiddleRight, .ToolTipText = "100%"}
            Dim Minus As New ToolStripButton() With {.DisplayStyle = ToolStripItemDisplayStyle.Image,
                                                     .Image = MakeSignImage(False), .AutoToolTip = False}
            Dim Plus As New ToolStripButton() With {.DisplayStyle = ToolStripItemDisplayStyle.Image,
                                                    .Image = MakeSignImage(True), .AutoToolTip = False}
            Track = New BizZoomTrack() With {.Size = New Size(110, 18)}
            Dim TrackHost As New ToolStripControlHost(Track) With {.AutoSize = False, .Size = New Size(110, 18),
                                                                   .Margin = New Padding(1, 2, 1, 2)}
            b_ChildToolStrip.Items.AddRange(New ToolStripItem() {PercentLabel, Minus, TrackHost, Plus})

            AddHandler PercentLabel.Click, Sub() ZoomFactor = 1.0
            AddHandler Minus.Click, Sub() ZoomFactor = Math.Max(MinZoom, Math.Round(b_ZoomFactor * 10 - 1.0) / 10)
            AddHandler Plus.Click, Sub() ZoomFactor = Math.Min(MaxZoom, Math.Round(b_ZoomFactor * 10 + 1.0) / 10)
            AddHandler Track.PositionChosen, Sub(z As Double) ZoomFactor = z

            AutoSize = False
            Size = New Size(212, 22)
            ShowZoom()
        End Sub

        ''' <summary>The tool strip inside the host (label, buttons and slider).</summary>
        Public ReadOnly Property ChildToolStrip As ToolStrip
            Get
                Return b_ChildToolStrip
            End Get
        End Property

        ''' <summary>The zoom factor (1 = 100 %). Setting a new value raises ZoomFactorChanged.</summary>
        Public Property ZoomFactor As Double
            Get
                Return b_ZoomFactor
            End Get
            Set(ByVal value As Double)
                If value = b_ZoomFactor Then Return
                b_ZoomFactor = value
                ShowZoom()
                Dim s As Object = Me
                Dim e As New ZoomEventArgs(value)
                RaiseEvent ZoomFactorChanged(s, e)
            End Set
        End Property

        Private Sub ShowZoom()
            PercentLabel.Text = CInt(Math.Round(b_ZoomFactor * 100)).ToString() & "%"
            Track.Position = BizZoomTrack.ZoomToPosition(b_ZoomFactor)
        End Sub

        Private Shared Function MakeSignImage(ByVal Plus As Boolean) As Image
            Dim bmp As New Bitmap(12, 12)
            Using g As Graphics = Graphics.FromImage(bmp)
                Using p As New Pen(Color.DimGray, 2)
                    g.DrawLine(p, 1, 6, 11, 6)
                    If Plus Then g.DrawLine(p, 6, 1, 6, 11)
                End Using
            End Using
            Return bmp
        End Function
    End Class

    ''' <summary>The slider of the zoom control: 0 to 0.5 maps 10 % to 100 %, 0.5 to 1 maps 100 % to 400 %.</summary>
    Friend Class BizZoomTrack
        Inherits Control

        Friend Event PositionChosen(ByVal Zoom As Double)

        Private b_Position As Double = 0.5
        Private Const EdgeGap As Integer = 5

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            TabStop = False
        End Sub

        Friend Property Position As Double
            Get
                Return b_Position
            End Get
            Set(ByVal value As Double)
                b_Position = Math.Max(0, Math.Min(1, value))
                Invalidate()
            End Set
        End Property

        Friend Shared Function ZoomToPosition(ByVal z As Double) As Double
            z = Math.Max(ZoomSliderToolStripControlHost.MinZoom, Math.Min(ZoomSliderToolStripControlHost.MaxZoom, z))
            If z <= 1 Then Return (z - ZoomSliderToolStripControlHost.MinZoom) / (1 - ZoomSliderToolStripControlHost.MinZoom) * 0.5
            Return 0.5 + (z - 1) / (ZoomSliderToolStripControlHost.MaxZoom - 1) * 0.5
        End Function

        Friend Shared Function PositionToZoom(ByVal t As Double) As Double
            Dim z As Double
            If t <= 0.5 Then
                z = ZoomSliderToolStripControlHost.MinZoom + t / 0.5 * (1 - ZoomSliderToolStripControlHost.MinZoom)
            Else
                z = 1 + (t - 0.5) / 0.5 * (ZoomSliderToolStripControlHost.MaxZoom - 1)
            End If
            Return Math.Round(z * 20) / 20 ' steps of 5 %
        End Function

        Private Sub Choose(ByVal X As Integer)
            Dim W As Integer = Math.Max(1, Width - 2 * EdgeGap)
            Dim t As Double = Math.Max(0, Math.Min(1, (X - EdgeGap) / CDbl(W)))
            RaiseEvent PositionChosen(PositionToZoom(t))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then Choose(e.X)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then Choose(e.X)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Using b As New SolidBrush(If(Parent IsNot Nothing, Parent.BackColor, BackColor))
                g.FillRectangle(b, ClientRectangle)
            End Using
            Dim Col As Color = If(Enabled, Color.DimGray, Color.Silver)
            Dim cy As Integer = Height \ 2
            Dim W As Integer = Width - 2 * EdgeGap
            Using p As New Pen(Col)
                g.DrawLine(p, EdgeGap, cy, EdgeGap + W, cy)
                g.DrawLine(p, EdgeGap + W \ 2, cy - 3, EdgeGap + W \ 2, cy + 3)
            End Using
            Dim x As Integer = EdgeGap + CInt(b_Position * W)
            Dim Thumb As New Rectangle(x - 3, cy - 6, 6, 12)
            Using b As New SolidBrush(If(Enabled, Color.White, Color.Gainsboro))
                g.FillRectangle(b, Thumb)
            End Using
            Using p As New Pen(Col)
                g.DrawRectangle(p, Thumb)
            End Using
        End Sub
    End Class

    ''' <summary>Plain background for the zoom slider's inner strip.</summary>
    Friend Class BizZoomChildRenderer
        Inherits ToolStripProfessionalRenderer

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            Using b As New SolidBrush(e.ToolStrip.BackColor)
                e.Graphics.FillRectangle(b, New Rectangle(Point.Empty, e.ToolStrip.Size))
            End Using
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
        End Sub
    End Class
End Namespace
