' Stand-in for System.Windows.Forms.DataVisualization (the Chart control; Mono's own copy throws
' NotImplementedException). Only what the program uses: the chart, its chart area, legend and line
' series as frmMeaContinuous's designer sets them up. The chart paints its plot area.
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
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property Enabled As Boolean = True
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property IsVisibleInLegend As Boolean = True
        Public Property Legend As String = ""
    End Class

    ''' <summary>
    ''' A chart control: the designer adds its chart areas, legends and series; it paints the plot
    ''' area framed on a white background.
    ''' </summary>
    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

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
            Dim plot As New Rectangle(40, 10, Math.Max(0, Width - 60), Math.Max(0, Height - 40))
            e.Graphics.DrawRectangle(Pens.Gray, plot)
        End Sub
    End Class

End Namespace
