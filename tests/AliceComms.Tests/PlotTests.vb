Imports System.Windows.Forms.DataVisualization.Charting

' Job 14: the real-time plot of the logger's accelerometer (Chart1) and magnetometer (Chart2).
Public Class PlotTests

    <Fact>
    Public Sub Plot_shows_the_frames_the_logger_sends_and_a_second_click_stops_it()
        Using h As New Harness(pages:=1)
            h.Connect()
            h.Click("realtimeplot")
            Dim frames = Function() h.Commands.Where(Function(c) c.Contains(" -> frame ")).Select(Function(c) c.Split(" "c).Skip(3).Select(Function(v) Integer.Parse(v) * 0.000732).ToArray()).ToList()
            Assert.True(h.Until(Function() frames().Count >= 5))
            Dim series = From chart In {"Chart1", "Chart2"}, s In h.Find(Of Chart)(chart).Series Select s
            Assert.All(series, Sub(s) Assert.Equal(100, s.Points.Count))
            Assert.All(series, Sub(s) Assert.True(s.Points.Select(Function(p) p.YValues(0)).Distinct().Count() > 2))
            ' The newest two points of the six series are two frames in a row that the logger sent.
            Dim newest = series.Select(Function(s) s.Points(99).YValues(0)).ToArray()
            Dim before = series.Select(Function(s) s.Points(98).YValues(0)).ToArray()
            Dim sent = frames()
            Dim k = sent.FindLastIndex(Function(f) f.SequenceEqual(newest))
            Assert.True(k > 0, "newest points " + String.Join(" ", newest) + " were not sent")
            Assert.Equal(sent(k - 1), before)
            Assert.Contains(newest, Function(v) v < 0)
            Assert.True(h.Find(Of Chart)("Chart1").Visible)
            Assert.Equal("Stop real time plot", h.Find(Of Button)("realtimeplot").Text)

            h.Click("realtimeplot")
            h.Pump(0.3)
            Dim stopped = h.Commands.Length
            h.Pump(0.5)
            Assert.Equal(stopped, h.Commands.Length)
            Assert.False(h.Find(Of Chart)("Chart1").Visible)
            Assert.False(h.Find(Of Chart)("Chart2").Visible)
            Assert.Equal("Start real time plot", h.Find(Of Button)("realtimeplot").Text)
        End Using
    End Sub

    ' A block of memory asked for by Resume comes in after the plot has started, ahead of its frame.
    <Fact>
    Public Sub Plot_goes_on_after_more_than_a_frame_comes_in_at_once()
        Using h As New Harness(pages:=1)
            h.Connect()
            h.Click("resume_transfer_button")
            h.Click("realtimeplot")
            Assert.True(h.Until(Function() h.Commands.Count(Function(c) c.Contains(" -> frame ")) >= 5))
        End Using
    End Sub
End Class
