Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text

''' <summary>
''' Property initializers run before any constructor body, so values passed to a constructor replace
''' these defaults.
''' </summary>
Friend Class BizBullet
    Property Width As Integer = 14  'default size
    Property Height As Integer = 14
    Property ForeColor As Color = Color.DimGray
    Property TxtFont As New Font("Segoe UI", 8, FontStyle.Regular)
    Property Txt As String = ""
    Property BackColor As Color = Color.Transparent '(Transparent) 
    ''' <summary>
    ''' Neither constructor sets the gradient colours or Image. They keep their defaults unless
    ''' assigned afterwards.
    ''' </summary>
    Property BackColorTop As Color = Color.Transparent
    Property BackColorBottom As Color = Color.Transparent
    Property BorderColor As Color = Color.DimGray
    Property BorderThickness As Integer = 1
    Property BorderMargin As Integer = 1
    Property CornerRounding As Integer = 0 '(Square=0)
    Property RotateFlip As RotateFlipType = RotateFlipType.RotateNoneFlipNone
    Property Style3D As Boolean = False
    Public Image As Image
    Public Sub New()
    End Sub
    'simplified constructor:
    Public Sub New(Width As Integer, Height As Integer, BackColor As Color, BorderColor As Color, CornerRounding As Integer)
        ' Fields not listed here, such as ForeColor, Txt and TxtFont, keep their defaults.
        Me.Width = Width
        Me.Height = Height
        Me.BackColor = BackColor
        Me.BorderColor = BorderColor
        Me.CornerRounding = CornerRounding
    End Sub
    Public Sub New(Width As Integer, Height As Integer, ForeColor As Color, BackColor As Color, BorderColor As Color, Txt As String, TxtFont As Font, BorderThickness As Integer, BorderMargin As Integer, CornerRounding As Integer, RotateFlip As RotateFlipType, Style3D As Boolean)
        Me.Width = Width
        Me.Height = Height
        Me.ForeColor = ForeColor
        Me.BackColor = BackColor
        Me.BorderColor = BorderColor
        Me.Txt = Txt
        ' Stores the caller's Font reference rather than a copy, so that object is shared with
        ' this bullet.
        Me.TxtFont = TxtFont
        Me.BorderThickness = BorderThickness
        Me.BorderMargin = BorderMargin
        Me.CornerRounding = CornerRounding
        Me.RotateFlip = RotateFlip
        Me.Style3D = Style3D
    End Sub

End Class
