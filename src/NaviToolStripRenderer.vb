' Renders tool strips with square corners. Instead of a background fill, it paints a 4-pixel band
' along the bottom edge and hides the grip each time the background is drawn.
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports System.Windows.Forms.Design
Imports System.Deployment
Imports System.Deployment.Application
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports System.Resources

Friend Class NaviToolStripRenderer
    Inherits ToolStripProfessionalRenderer

    Private Const LineThickness As Integer = 4

    Public Sub New()
        MyBase.New()
        RoundedEdges = False
    End Sub

    Private Sub NaviToolStripRenderer_RenderToolStripBackground(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripRenderEventArgs) Handles Me.RenderToolStripBackground
        Dim g As Graphics = e.Graphics
        Dim startColor As Color = Color.NavajoWhite
        Dim endColor As Color = Color.NavajoWhite

        Dim rec As Rectangle = New Rectangle(Point.Empty, e.AffectedBounds.Size)
        ' Y starts LineThickness above the bottom and the height is the full strip height. On a
        ' 25-pixel strip, Y is 21, so only rows 21–24 are visible.
        Dim underline As New Rectangle(rec.X, rec.Height - LineThickness, rec.Width, rec.Height)

        ' Start and end colours are equal, so the gradient paints one solid colour.
        Dim b As New Drawing2D.LinearGradientBrush(rec, startColor, endColor, Drawing2D.LinearGradientMode.Vertical)
        e.ToolStrip.GripStyle = ToolStripGripStyle.Hidden
        Try
            g.FillRectangle(b, underline)
        Finally
            b.Dispose()
        End Try
    End Sub
End Class
