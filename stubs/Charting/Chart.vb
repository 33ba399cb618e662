' Stand-in for the commercial dotnetCHARTING.WinForms chart control (not served by any registry),
' so that the program's charts run here. It holds the types and members that the program calls,
' and the Chart control plainly draws its series (values over dates, one line per series) with
' its title and legend text. It is a renderer stand-in, not the real control.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace dotnetCHARTING.WinForms

    Public Enum ChartType
        Combo
    End Enum

    Public Enum SeriesType
        Spline
    End Enum

    Public Enum TimeInterval
        Hours
        Days
        Weeks
    End Enum

    Public Enum TimeScaleLabelMode
        [Default]
        Smart
    End Enum

    Public Enum ChartAreaLayoutMode
        MultiColumn
        Manual
    End Enum

    Public Enum TitleBoxPosition
        Left
        TopMiddle
    End Enum

    Public Enum ShadingEffectMode
        Five
    End Enum

    Public Delegate Function ChangeValueDelegate(ByVal value As String) As String

    Public Class Background
        Public Color As Color = Color.White
        Public ShadingEffectMode As ShadingEffectMode
    End Class

    Public Class Label
        Public Text As String = ""
        Public Font As Font
    End Class

    Public Class Marker
        Public Visible As Boolean = True
    End Class

    Public Class Line
        Public Width As Integer = 1

        Public Sub New()
        End Sub

        ''' <summary>A zoom area's outline; the stand-in draws no zoom areas.</summary>
        Public Sub New(ByVal color As Color, ByVal dashStyle As DashStyle)
        End Sub
    End Class

    Public Class ScaleRange
        Public ValueLow As Object
        Public ValueHigh As Object

        Public Sub New(ByVal low As Object, ByVal high As Object)
            ValueLow = low
            ValueHigh = high
        End Sub
    End Class

    Public Class TimeScaleLabelInfo
        Public RangeIntervals As New List(Of TimeInterval)
        Public Mode As TimeScaleLabelMode
    End Class

    Public Class Axis
        Public Label As New Label
        Public TimeInterval As TimeInterval
        Public Interval As Double
        Public MinimumInterval As Double
        Public TimeScaleLabels As New TimeScaleLabelInfo
        Public ScaleRange As ScaleRange
        Private ValueConverter As ChangeValueDelegate

        ''' <summary>A new axis whose labels are the given converter's answer for each value.</summary>
        Public Function Calculate(ByVal name As String, ByVal converter As ChangeValueDelegate) As Axis
            Dim calculated As New Axis
            calculated.Label.Text = name
            calculated.ScaleRange = ScaleRange
            calculated.ValueConverter = converter
            Return calculated
        End Function

        Friend Function FormatValue(ByVal value As Double) As String
            If ValueConverter Is Nothing Then Return value.ToString()
            Return ValueConverter(value.ToString())
        End Function
    End Class

    Public Class Element
        Public YValue As Double
        Public XDateTime As DateTime
        Public Color As Color = Color.Empty
        ''' <summary>
        ''' ShowValue, Marker, SmartLabel and ToolTip are held only; Draw shows no markers, value
        ''' labels or tooltips for an element, unlike the real control.
        ''' </summary>
        Public ShowValue As Boolean
        Public Marker As New Marker
        Public SmartLabel As New Label
        Public ToolTip As String
    End Class

    Public Class ElementCollection
        Inherits List(Of Element)
    End Class

    Public Class Series
        Public Name As String = ""
        Public Type As SeriesType
        Public Line As New Line
        Public Elements As New ElementCollection
        Public DefaultElement As New Element
    End Class

    Public Class SeriesCollection
        Inherits List(Of Series)

        Public Overloads Sub Add(ByVal series As Series)
            If series IsNot Nothing Then MyBase.Add(series)
        End Sub

        ''' <summary>Adds every series of another collection; Nothing adds none.</summary>
        Public Overloads Sub Add(ByVal collection As SeriesCollection)
            If collection IsNot Nothing Then AddRange(collection)
        End Sub
    End Class

    Public Class LegendEntry
        Public Name As String = ""
        Public Value As String = ""
    End Class

    Public Class LegendBox
        Public Visible As Boolean = True
        Public DefaultEntry As New LegendEntry
    End Class

    Public Class TitleBox
        Public Position As TitleBoxPosition
        Public Background As New Background
    End Class

    Public Class ChartAreaLayout
        Public Mode As ChartAreaLayoutMode
    End Class

    Public Class ChartArea
        Public YAxis As New Axis
        Public DefaultElement As New Element
        Public Background As New Background

        ''' <summary>A new area for the given x range; the stand-in draws the main area only.</summary>
        Public Function GetXZoomChartArea(ByVal axis As Axis, ByVal range As ScaleRange, ByVal line As Line) As ChartArea
            Return New ChartArea
        End Function
    End Class

    Public Class Chart
        Inherits Control

        Public Type As ChartType
        Public TempDirectory As String
        Public Debug As Boolean
        ''' <summary>
        ''' Use3D is only held; Draw always paints a flat chart, whereas the real control draws the
        ''' chart in three dimensions when it is set.
        ''' </summary>
        Public Use3D As Boolean
        Public Title As String = ""
        Public XAxis As New Axis
        Public YAxis As New Axis
        Public DefaultSeries As New Series
        Public DefaultElement As New Element
        Public LegendBox As New LegendBox
        Public TitleBox As New TitleBox
        Public ChartAreaLayout As New ChartAreaLayout
        Public ChartArea As New ChartArea
        Public PriceArea As New ChartArea
        ''' <summary>
        ''' Areas added here are never drawn: Draw paints one plot, filled with PriceArea's
        ''' background, where the real control lays out and draws each added area.
        ''' </summary>
        Public ExtraChartAreas As New List(Of ChartArea)
        Public SeriesCollection As New SeriesCollection

        Private Shared ReadOnly Palette() As Color = {Color.Red, Color.Green, Color.Blue, Color.Magenta, Color.Orange, Color.Black}

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        ''' <summary>The chart as drawn now, at the control's size (at least 400 x 300).</summary>
        Public Function GetChartBitmap() As Bitmap
            Dim bmp As New Bitmap(Math.Max(Width, 400), Math.Max(Height, 300))
            Using g As Graphics = Graphics.FromImage(bmp)
                Draw(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
            End Using
            Return bmp
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        Private Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
            g.Clear(Color.White)
            Using textFont As New Font(FontFamily.GenericSansSerif, 9.0F)
                g.DrawString(Title, textFont, Brushes.Black, bounds.Left + 4, bounds.Top + 4)
                Dim legendWidth As Integer = 20
                If LegendBox.Visible Then
                    For Each s As Series In SeriesCollection
                        legendWidth = Math.Max(legendWidth, CInt(g.MeasureString(s.Name, textFont).Width) + 40)
                    Next
                End If
                Dim plot As New Rectangle(bounds.Left + 50, bounds.Top + 30, Math.Max(bounds.Width - 50 - legendWidth, 10), Math.Max(bounds.Height - 60, 10))
                g.FillRectangle(New SolidBrush(PriceArea.Background.Color), plot)
                g.DrawRectangle(Pens.Gray, plot)

                Dim first As DateTime = DateTime.MaxValue, last As DateTime = DateTime.MinValue
                Dim low As Double = 0, high As Double = 100
                If YAxis.ScaleRange IsNot Nothing Then
                    low = CDbl(YAxis.ScaleRange.ValueLow) : high = CDbl(YAxis.ScaleRange.ValueHigh)
                End If
                For Each s As Series In SeriesCollection
                    For Each el As Element In s.Elements
                        If el.XDateTime < first Then first = el.XDateTime
                        If el.XDateTime > last Then last = el.XDateTime
                    Next
                Next
                If first > last Then Return
                Dim span As Double = Math.Max((last - first).TotalSeconds, 1)

                g.DrawString(YAxis.FormatValue(high), textFont, Brushes.Black, bounds.Left + 4, plot.Top)
                g.DrawString(YAxis.FormatValue(low), textFont, Brushes.Black, bounds.Left + 4, plot.Bottom - 12)
                g.DrawString(first.ToString("yyyy/MM/dd"), textFont, Brushes.Black, plot.Left, plot.Bottom + 4)
                ' Only the first and last dates are written under the plot, whatever the axis's
                ' TimeInterval or TimeScaleLabels, where the real control labels the time scale at
                ' each interval.
                g.DrawString(last.ToString("yyyy/MM/dd"), textFont, Brushes.Black, plot.Right - 70, plot.Bottom + 4)

                Dim legendY As Integer = plot.Top
                Dim index As Integer = 0
                For Each s As Series In SeriesCollection
                    ' A series without its own colour takes the next one of a few plain colours.
                    Dim lineColor As Color = If(s.DefaultElement.Color.IsEmpty, Palette(index Mod Palette.Length), s.DefaultElement.Color)
                    index += 1
                    Using pen As New Pen(lineColor, Math.Max(DefaultSeries.Line.Width, 1))
                        Dim points As New List(Of PointF)
                        For Each el As Element In s.Elements
                            Dim x As Single = CSng(plot.Left + plot.Width * (el.XDateTime - first).TotalSeconds / span)
                            Dim y As Single = CSng(plot.Bottom - plot.Height * (el.YValue - low) / Math.Max(high - low, 1))
                            points.Add(New PointF(x, y))
                        Next
                        ' Points are joined by straight segments whatever the series Type, so a
                        ' Spline series is not smoothed into a curve here as it is in the real
                        ' control.
                        If points.Count > 1 Then g.DrawLines(pen, points.ToArray())
                        If points.Count = 1 Then g.DrawEllipse(pen, points(0).X - 2, points(0).Y - 2, 4, 4)
                        If LegendBox.Visible Then
                            g.DrawLine(pen, plot.Right + 8, legendY + 7, plot.Right + 28, legendY + 7)
                            g.DrawString(s.Name, textFont, Brushes.Black, plot.Right + 32, legendY)
                            legendY += 16
                        End If
                    End Using
                Next
            End Using
        End Sub
    End Class

End Namespace
