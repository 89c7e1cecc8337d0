' Stand-in for the DataVisualization chart, compiled in only off Windows (see AliceComms.vbproj).
' Mono's System.Windows.Forms.DataVisualization is unimplemented: its Chart.BeginInit throws
' NotImplementedException, so Form1 could not be made. This is a plain renderer with only the
' members that Form1 and its designer use: each series is painted as a line in its colour and
' width across the control, scaled between AxisY.Minimum and Maximum, with the series names as a
' legend.
Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Spline
    End Enum

    Public Class Axis
        Public Property Minimum As Double
        Public Property Maximum As Double
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property IsTextAutoFit As Boolean
        Public Property Font As Font
    End Class

    Public Class DataPoint
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collections.Generic.List(Of DataPoint)
        Friend Owner As Control

        Public Sub AddY(y As Double)
            Add(New DataPoint With {.YValues = {y}})
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property BorderWidth As Integer = 1
        Public Property Color As Color = Color.Black
        Public Property ChartType As SeriesChartType
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class SeriesCollection
        Inherits Collections.Generic.List(Of Series)
        Private ReadOnly chart As Chart

        Friend Sub New(chart As Chart)
            Me.chart = chart
        End Sub

        Public Shadows Sub Add(series As Series)
            MyBase.Add(series)
            series.Points.Owner = chart
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Find(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collections.Generic.List(Of ChartArea)
        Public ReadOnly Property Legends As New Collections.Generic.List(Of Legend)
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            BackColor = Color.White
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            ' Every series is drawn in the first chart area whatever its ChartArea name, unlike
            ' the library, which puts each series in the area it names.
            Dim axisY = ChartAreas(0).AxisY
            ' Unset limits are 0 here and give a fixed span of 1, unlike the library, whose unset
            ' (NaN) limits scale the axis to the data.
            Dim span = If(axisY.Maximum > axisY.Minimum, axisY.Maximum - axisY.Minimum, 1)
            Dim font = If(Legends.Count > 0 AndAlso Legends(0).Font IsNot Nothing, Legends(0).Font, Me.Font)
            Dim legendY = 4
            For Each s In Series
                If s.Points.Count > 1 Then
                    Dim points(s.Points.Count - 1) As PointF
                    For i = 0 To s.Points.Count - 1
                        Dim y = Math.Max(axisY.Minimum, Math.Min(axisY.Minimum + span, s.Points(i).YValues(0)))
                        points(i) = New PointF(i * (Width - 1) / (s.Points.Count - 1), CSng((Height - 1) * (1 - (y - axisY.Minimum) / span)))
                    Next
                    Using pen As New Pen(s.Color, s.BorderWidth)
                        ' Points are joined by straight segments whatever ChartType says, unlike
                        ' the library, where Spline draws a smoothed curve.
                        e.Graphics.DrawLines(pen, points)
                    End Using
                End If
                Using brush As New SolidBrush(s.Color)
                    e.Graphics.DrawString(s.Name, font, brush, 4, legendY)
                End Using
                legendY += font.Height
            Next
        End Sub
    End Class

End Namespace
