' Renders a small bullet image from a set of style properties. Constructors only store values, and
' Refresh turns them into a new bitmap held in Image, so Image stays Nothing until the first
' Refresh and does not follow later property changes until Refresh runs again. Within Refresh,
' ShapePath builds one outline that is used in turn for the fill, the 3D highlight clip and the
' border, before the text and the rotation are applied.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text

Friend Class BizBullet
    Property Width As Integer = 14  'default size
    Property Height As Integer = 14
    Property ForeColor As Color = Color.DimGray
    Property TxtFont As New Font("Segoe UI", 8, FontStyle.Regular)
    Property Txt As String = ""
    Property BackColor As Color = Color.Transparent '(Transparent) 
    Property BackColorTop As Color = Color.Transparent
    Property BackColorBottom As Color = Color.Transparent
    Property BorderColor As Color = Color.DimGray
    Property BorderThickness As Integer = 1
    Property BorderMargin As Integer = 1
    Property CornerRounding As Integer = 0 '(Square=0)
    Property RotateFlip As RotateFlipType = RotateFlipType.RotateNoneFlipNone
    Property Style3D As Boolean = False
    ''' <summary>
    ''' Stays Nothing until Refresh has run at least once.
    ''' </summary>
    Public Image As Image
    Public Sub New()
    End Sub
    'simplified constructor:
    Public Sub New(Width As Integer, Height As Integer, BackColor As Color, BorderColor As Color, CornerRounding As Integer)
        Me.Width = Width
        Me.Height = Height
        Me.BackColor = BackColor
        Me.BorderColor = BorderColor
        Me.CornerRounding = CornerRounding
    End Sub
    ''' <summary>
    ''' BackColorTop and BackColorBottom are not set here, so they keep their transparent defaults
    ''' and BackColor decides the fill.
    ''' </summary>
    Public Sub New(Width As Integer, Height As Integer, ForeColor As Color, BackColor As Color, BorderColor As Color, Txt As String, TxtFont As Font, BorderThickness As Integer, BorderMargin As Integer, CornerRounding As Integer, RotateFlip As RotateFlipType, Style3D As Boolean)
        Me.Width = Width
        Me.Height = Height
        Me.ForeColor = ForeColor
        Me.BackColor = BackColor
        Me.BorderColor = BorderColor
        Me.Txt = Txt
        Me.TxtFont = TxtFont
        Me.BorderThickness = BorderThickness
        Me.BorderMargin = BorderMargin
        Me.CornerRounding = CornerRounding
        Me.RotateFlip = RotateFlip
        Me.Style3D = Style3D
    End Sub

    ''' <summary>
    ''' Draws Image (a new Width x Height bitmap) from the properties: the shape inset by
    ''' BorderMargin with corners of radius CornerRounding, filled with the Top/Bottom gradient
    ''' when either is visible or else with BackColor, a light upper half when Style3D, the border
    ''' and the centred Txt, then RotateFlip. The previous Image is left as it is, since grids may
    ''' still show it.
    ''' </summary>
    Public Sub Refresh()
        ' Zero or negative sizes are raised to 1 because a bitmap needs positive dimensions.
        Dim bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1), PixelFormat.Format32bppArgb)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit

            ' The extra -1 keeps the pen inside the bitmap. For a 14x14 bitmap with margin 1 the
            ' rectangle spans pixels 1 to 12, leaving column and row 13 free.
            Dim rect As New Rectangle(BorderMargin, BorderMargin, bmp.Width - 2 * BorderMargin - 1, bmp.Height - 2 * BorderMargin - 1)
            ' A margin too large for the size, such as width 2 with margin 1 giving a width of -1,
            ' falls back to the whole bitmap.
            If rect.Width < 1 OrElse rect.Height < 1 Then rect = New Rectangle(0, 0, bmp.Width, bmp.Height)

            Using path As GraphicsPath = ShapePath(rect)
                ' The gradient takes precedence over BackColor as soon as either end has any
                ' alpha.
                If BackColorTop.A > 0 OrElse BackColorBottom.A > 0 Then
                    Using br As New LinearGradientBrush(rect, BackColorTop, BackColorBottom, LinearGradientMode.Vertical)
                        g.FillPath(br, path)
                    End Using
                ElseIf BackColor.A > 0 Then
                    Using br As New SolidBrush(BackColor)
                        g.FillPath(br, path)
                    End Using
                End If

                If Style3D Then
                    ' The highlight covers the top half, at least one pixel high, so the brush
                    ' rectangle is never empty.
                    Dim upper As New Rectangle(rect.X, rect.Y, rect.Width, Math.Max(rect.Height \ 2, 1))
                    Using br As New LinearGradientBrush(upper, Color.FromArgb(140, Color.White), Color.FromArgb(20, Color.White), LinearGradientMode.Vertical)
                        ' Clipping to the path makes the highlight follow the rounded corners.
                        g.SetClip(path)
                        g.FillRectangle(br, upper)
                        g.ResetClip()
                    End Using
                End If

                ' The pen is centred on the path, so half of a thick border spills into the
                ' margin.
                If BorderThickness > 0 AndAlso BorderColor.A > 0 Then
                    Using pn As New Pen(BorderColor, BorderThickness)
                        g.DrawPath(pn, path)
                    End Using
                End If
            End Using

            ' The text is centred on the whole bitmap rather than the inset shape, and it is not
            ' clipped to the shape.
            If Txt <> "" Then
                Using br As New SolidBrush(ForeColor), sf As New StringFormat
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Center
                    g.DrawString(Txt, TxtFont, br, New RectangleF(0, 0, bmp.Width, bmp.Height), sf)
                End Using
            End If
        End Using

        ' Rotation comes last so the text turns with the shape. A 90 or 270 degree turn swaps the
        ' bitmap's width and height.
        bmp.RotateFlip(RotateFlip)
        Image = bmp
    End Sub

    Private Function ShapePath(ByVal rect As Rectangle) As GraphicsPath
        Dim path As New GraphicsPath
        ' CornerRounding acts as a radius, capped so the corner arcs fit the shorter side. For an
        ' 11x11 rectangle, rounding 4 gives d = 8, and rounding 10 gives d = 11, which makes a
        ' circle.
        Dim d As Integer = Math.Min(2 * CornerRounding, Math.Min(rect.Width, rect.Height))
        If d < 1 Then
            path.AddRectangle(rect)
        Else
            ' The four arcs run clockwise from the top-left corner, and the path joins them with
            ' straight edges.
            path.AddArc(rect.X, rect.Y, d, d, 180, 90)
            path.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
            path.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
            path.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
        End If
        Return path
    End Function

End Class
