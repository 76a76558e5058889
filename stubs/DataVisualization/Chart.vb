' Stand-in for the Chart control of System.Windows.Forms.DataVisualization.Charting, whose Mono
' version throws NotImplementedException as soon as a chart area or series is added. It keeps the
' members the program uses and draws its series plainly: columns, or lines for Line series.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartValueType
        Auto
        [Double]
        [String]
    End Enum

    ''' <summary>
    ''' Only two of the real enumeration's many chart types.
    ''' </summary>
    Public Enum SeriesChartType
        Column
        Line
    End Enum

    Public Class ElementPosition
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single = 100
        Public Property Height As Single = 100
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Public Property Interval As Double
        Public Property LabelStyle As New LabelStyle
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property Position As New ElementPosition
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis

        Public Sub New()
        End Sub

        Public Sub New(Name As String)
            Me.Name = Name
        End Sub
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValue As Double
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(XValue As Object, YValue As Object) As Integer
            Add(New DataPoint With {.AxisLabel = Convert.ToString(XValue), .YValue = Convert.ToDouble(YValue)})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property XValueType As ChartValueType
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection

        Public Sub New()
        End Sub

        Public Sub New(Name As String)
            Me.Name = Name
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Series As New Collection(Of Series)
        ''' <summary>
        ''' Stored but never read in this stub. In the real Chart, True makes it suppress
        ''' non-critical exceptions instead of throwing them.
        ''' </summary>
        Public Property SuppressExceptions As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' The real Chart draws each ChartArea at its Position, with axes that use Interval and
        ''' LabelStyle.Format. This stub draws every series in one fixed area and ignores ChartArea,
        ''' Position, both axes and XValueType.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim Values = Series.SelectMany(Function(s) s.Points).Select(Function(p) p.YValue).DefaultIfEmpty(0)
            Dim Top As Double = Math.Max(Values.Max, 0), Bottom As Double = Math.Min(Values.Min, 0)
            If Top = Bottom Then Top = Bottom + 1
            Dim Slots As Integer = Math.Max(Series.Select(Function(s) s.Points.Count).DefaultIfEmpty(0).Max, 1)
            Dim Area As New RectangleF(10, 10, Math.Max(Width - 20, 1), Math.Max(Height - 30, 1))
            Dim SlotW As Single = Area.Width / Slots
            Dim YOf = Function(v As Double) CSng(Area.Bottom - (v - Bottom) / (Top - Bottom) * Area.Height)
            Dim Colours() As Color = {Color.SteelBlue, Color.DarkOrange}
            e.Graphics.DrawLine(Pens.Gray, Area.Left, YOf(0), Area.Right, YOf(0))
            For si As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(si)
                Dim Colour As Color = Colours(si Mod Colours.Length)
                For i As Integer = 0 To s.Points.Count - 1
                    Dim x As Single = Area.Left + SlotW * i
                    Dim y As Single = YOf(s.Points(i).YValue)
                    If s.ChartType = SeriesChartType.Line Then
                        If i > 0 Then
                            Using p As New Pen(Colour, s.BorderWidth)
                                e.Graphics.DrawLine(p, x - SlotW / 2, YOf(s.Points(i - 1).YValue), x + SlotW / 2, y)
                            End Using
                        End If
                    Else
                        Using b As New SolidBrush(Colour)
                            e.Graphics.FillRectangle(b, x + SlotW * 0.2F, Math.Min(y, YOf(0)), SlotW * 0.6F, Math.Abs(YOf(0) - y))
                        End Using
                    End If
                    If si = 0 Then e.Graphics.DrawString(s.Points(i).AxisLabel, Font, Brushes.Black, x, Area.Bottom + 2)
                Next
            Next
        End Sub
    End Class

End Namespace
