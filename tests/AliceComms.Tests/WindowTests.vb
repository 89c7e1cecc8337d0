Imports System.Text.RegularExpressions

' Jobs 1, 2, 3 and 15: the main window, its ports, the connection, the plot range and exit.
Public Class WindowTests

    <Fact>
    Public Sub Start_shows_clock_defaults_and_no_ports()
        Using h As New Harness()
            ' With no pages, ALICE_LOGGER is unset, so the stub lists no ports and this box has
            ' already been read and closed during the harness's opening pump.
            Assert.Contains("No COM ports detected", h.Boxes)
            Assert.True(h.Until(Function() Regex.IsMatch(h.Find(Of Label)("Label3").Text, "^\d\d:\d\d:\d\d$")))
            Assert.Equal(DateTime.Now.ToString("dd/MM/yy"), h.Find(Of Label)("Label5").Text)
            Assert.Equal("+/- 16g", h.Find(Of ComboBox)("ComboBox1").Text)
            ' 40 is index 2 of the stub's rates 10, 20, 40, 80 and 200.
            Assert.Equal("40", h.Find(Of ComboBox)("ComboBox2").Text)
            Assert.Equal("Alice2.0", h.Find(Of ComboBox)("deviceSelect").Text)
            Assert.Equal(0, h.Find(Of ComboBox)("ComboBox5").Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Rescan_lists_the_logger_port_and_says_when_there_is_none()
        Using h As New Harness(pages:=1)
            Dim ports = h.Find(Of ComboBox)("ComboBox5")
            Assert.Equal("COM1", ports.Text)
            ' With ALICE_LOGGER cleared, the stub's GetPortNames returns an empty array, so the
            ' rescan empties the list; the harness's Dispose clears it again anyway.
            Environment.SetEnvironmentVariable("ALICE_LOGGER", Nothing)
            h.Click("rescan_button")
            Assert.Equal(0, ports.Items.Count)
            Assert.Contains("No COM ports detected", h.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub Connect_turns_green_on_the_logger_answer_and_warns_without_a_port()
        Using h As New Harness()
            h.Click("connect")
            ' Without a logger no port is listed, so connecting only warns.
            Assert.True(h.Box("No COM port detected. Please check cable/Daily Diary connection"))
        End Using
        Using h As New Harness(pages:=1)
            h.Connect()
            ' The connect command is $$$1 filled with 1s to 17 characters, and the stub's reply of
            ' 1 is what turns the button green.
            Assert.Contains("$$$11111111111111 -> connected", h.Commands)
        End Using
    End Sub

    <Fact>
    Public Sub Plot_range_sets_the_acceleration_axis()
        Using h As New Harness()
            h.Find(Of TextBox)("TextBox5").Text = "3"
            h.Click("Button2")
            Dim axis = h.Find(Of DataVisualization.Charting.Chart)("Chart1").ChartAreas(0).AxisY
            ' A range of 3 gives a symmetric axis from -3 to 3.
            Assert.Equal(-3.0, axis.Minimum)
            Assert.Equal(3.0, axis.Maximum)
        End Using
    End Sub
End Class

' Job 17. Application.Exit leaves Mono's WinForms quitting every later message loop, so this runs
' last (ExitLast).
Public Class ExitTests

    <Fact>
    Public Sub Exit_closes_the_window()
        Using h As New Harness()
            h.Click("exit_button")
            Assert.True(h.Until(Function() Not h.Form.Visible))
        End Using
    End Sub
End Class

Public Class ExitLast
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(collections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        ' OrderBy on a Boolean puts False first and keeps the order of equal keys, so only
        ' collections whose name contains ExitTests move to the end.
        Return collections.OrderBy(Function(c) c.DisplayName.Contains(NameOf(ExitTests)))
    End Function
End Class
