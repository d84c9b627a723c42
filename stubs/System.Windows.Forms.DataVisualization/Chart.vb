' Stand-in for System.Windows.Forms.DataVisualization (the Chart control; Mono's own copy throws
' NotImplementedException). Only what the program uses: the chart, its chart area with the two
' axes, legend and line series as frmMeaContinuous sets them up and fills them. The chart paints
' its plot area and the line series in the axes' current range (a range left at NaN is the range
' of the points), with the range's ends as axis labels.
' Not strong-named on purpose: Mono then loads this file from the exe folder, not its GAC copy.
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line
    End Enum

    Public Class LabelStyle
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Public ReadOnly Property LabelStyle As New LabelStyle
        ''' <summary>The shown range; NaN is automatic (the range of the points).</summary>
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN

        ' The range and the pixels of the plot area it was last painted on.
        Friend ShownMin, ShownMax As Double
        Friend PixelFrom, PixelTo As Double

        ''' <summary>The axis value at a pixel position of the chart, as last painted.</summary>
        Public Function PixelPositionToValue(ByVal position As Double) As Double
            Return ShownMin + (position - PixelFrom) * (ShownMax - ShownMin) / (PixelTo - PixelFrom)
        End Function

        Friend Function ToPixel(ByVal value As Double) As Single
            Return CSng(PixelFrom + (value - ShownMin) * (PixelTo - PixelFrom) / (ShownMax - ShownMin))
        End Function
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property Enabled As Boolean = True
    End Class

    Public Class DataPointCollection
        Friend ReadOnly X As New List(Of Double)
        Friend ReadOnly Y As New List(Of Double)

        Public Sub AddXY(ByVal xValue As Double, ByVal yValue As Double)
            X.Add(xValue)
            Y.Add(yValue)
        End Sub

        Public Sub Clear()
            X.Clear()
            Y.Clear()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property IsVisibleInLegend As Boolean = True
        Public Property Legend As String = ""
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    ''' <summary>
    ''' A chart control: the designer adds its chart areas, legends and series; it paints the plot
    ''' area framed on a white background and each series as a line in its own colour.
    ''' </summary>
    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly SeriesColors As Color() = {Color.Blue, Color.Red, Color.Green, Color.Black}

        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New List(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim plot As New Rectangle(60, 10, Math.Max(1, Width - 80), Math.Max(1, Height - 40))
            Dim ax As Axis = ChartAreas(0).AxisX, ay As Axis = ChartAreas(0).AxisY
            Arrange(ax, plot.Left, plot.Right, Function(s) s.Points.X)
            Arrange(ay, plot.Bottom, plot.Top, Function(s) s.Points.Y)
            e.Graphics.DrawRectangle(Pens.Gray, plot)
            e.Graphics.DrawString(ay.ShownMax.ToString(ay.LabelStyle.Format), Font, Brushes.Black, 2, plot.Top)
            e.Graphics.DrawString(ay.ShownMin.ToString(ay.LabelStyle.Format), Font, Brushes.Black, 2, plot.Bottom - Font.Height)
            e.Graphics.DrawString(ax.ShownMin.ToString(ax.LabelStyle.Format), Font, Brushes.Black, plot.Left, plot.Bottom + 2)
            Dim maxText As String = ax.ShownMax.ToString(ax.LabelStyle.Format)
            e.Graphics.DrawString(maxText, Font, Brushes.Black, plot.Right - e.Graphics.MeasureString(maxText, Font).Width, plot.Bottom + 2)
            e.Graphics.SetClip(plot)
            For i As Integer = 0 To Series.Count - 1
                Dim pts As DataPointCollection = Series(i).Points
                If pts.X.Count < 2 Then Continue For
                Dim line(pts.X.Count - 1) As PointF
                For j As Integer = 0 To pts.X.Count - 1
                    line(j) = New PointF(ax.ToPixel(pts.X(j)), ay.ToPixel(pts.Y(j)))
                Next
                Using pen As New Pen(SeriesColors(i Mod SeriesColors.Length))
                    e.Graphics.DrawLines(pen, line)
                End Using
            Next
            e.Graphics.ResetClip()
        End Sub

        ' The axis range for this paint: its own, or where NaN the range of all points.
        Private Sub Arrange(ByVal axis As Axis, ByVal pixelFrom As Integer, ByVal pixelTo As Integer, ByVal values As Func(Of Series, List(Of Double)))
            Dim all As List(Of Double) = Series.SelectMany(values).ToList()
            axis.ShownMin = If(Double.IsNaN(axis.Minimum), If(all.Count > 0, all.Min(), 0), axis.Minimum)
            axis.ShownMax = If(Double.IsNaN(axis.Maximum), If(all.Count > 0, all.Max(), 1), axis.Maximum)
            If axis.ShownMax <= axis.ShownMin Then axis.ShownMax = axis.ShownMin + 1
            axis.PixelFrom = pixelFrom
            axis.PixelTo = pixelTo
        End Sub
    End Class

End Namespace
