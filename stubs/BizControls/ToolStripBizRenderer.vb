' Stand-in for the BizControls control library (assembly BizCtrlsLib): ToolStripBizRenderer, the
' renderer the program's tool bars use (a vertical gradient background without a border).

Namespace BizControls
    Public Class ToolStripBizRenderer
        Inherits ToolStripProfessionalRenderer

        Public Property BackColorTop As Color = Color.White
        Public Property BackColorBottom As Color = Color.WhiteSmoke

        Public Sub New()
            MyBase.New()
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            If TypeOf e.ToolStrip Is ToolStripDropDown Then
                MyBase.OnRenderToolStripBackground(e)
                Return
            End If
            BizPaint.FillGradient(e.Graphics, New Rectangle(Point.Empty, e.ToolStrip.Size), BackColorTop, BackColorBottom)
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            If TypeOf e.ToolStrip Is ToolStripDropDown Then MyBase.OnRenderToolStripBorder(e)
        End Sub
    End Class

    ''' <summary>Small drawing helpers shared by the stand-in's renderers.</summary>
    Friend NotInheritable Class BizPaint
        Private Sub New()
        End Sub

        Friend Shared Sub FillGradient(ByVal g As Graphics, ByVal r As Rectangle, ByVal Top As Color, ByVal Bottom As Color)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            If Top.IsEmpty Then Top = SystemColors.Control
            If Bottom.IsEmpty Then Bottom = Top
            Using b As New Drawing2D.LinearGradientBrush(New Rectangle(r.X, r.Y - 1, r.Width, r.Height + 2), Top, Bottom, Drawing2D.LinearGradientMode.Vertical)
                g.FillRectangle(b, r)
            End Using
        End Sub

        ''' <summary>A rectangle with rounded corners; Top/Bottom choose which corners are rounded.</summary>
        Friend Shared Function RoundRect(ByVal r As Rectangle, ByVal Radius As Integer, Optional ByVal RoundTop As Boolean = True, Optional ByVal RoundBottom As Boolean = True) As Drawing2D.GraphicsPath
            Dim p As New Drawing2D.GraphicsPath()
            Dim d As Integer = Math.Min(Math.Max(Radius, 0) * 2, Math.Min(r.Width, r.Height))
            If d <= 1 Then
                p.AddRectangle(r)
                Return p
            End If
            If RoundTop Then
                p.AddArc(r.X, r.Y, d, d, 180, 90)
                p.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            Else
                p.AddLine(r.X, r.Y, r.Right, r.Y)
            End If
            If RoundBottom Then
                p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            Else
                p.AddLine(r.Right, r.Bottom, r.X, r.Bottom)
            End If
            p.CloseFigure()
            Return p
        End Function

        Friend Shared Sub FillRound(ByVal g As Graphics, ByVal r As Rectangle, ByVal Radius As Integer, ByVal Top As Color, ByVal Bottom As Color, ByVal Border As Color, Optional ByVal RoundTop As Boolean = True, Optional ByVal RoundBottom As Boolean = True)
            If r.Width <= 1 OrElse r.Height <= 1 Then Return
            Dim OldMode As Drawing2D.SmoothingMode = g.SmoothingMode
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Using p As Drawing2D.GraphicsPath = RoundRect(r, Radius, RoundTop, RoundBottom)
                If Top.IsEmpty Then Top = Color.White
                If Bottom.IsEmpty Then Bottom = Top
                Using b As New Drawing2D.LinearGradientBrush(New Rectangle(r.X, r.Y - 1, r.Width, r.Height + 2), Top, Bottom, Drawing2D.LinearGradientMode.Vertical)
                    g.FillPath(b, p)
                End Using
                If Not Border.IsEmpty AndAlso Border.A > 0 Then
                    Using pen As New Pen(Border)
                        g.DrawPath(pen, p)
                    End Using
                End If
            End Using
            g.SmoothingMode = OldMode
        End Sub
    End Class
End Namespace
