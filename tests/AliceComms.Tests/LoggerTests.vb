' Jobs 4, 5, 6, 10, 11, 12, 13 and 16: the commands that set up and check the logger.
Public Class LoggerTests

    ' Deployment is offered once the logger has confirmed an erase (Button5 is enabled last).
    Private Shared Sub ReadyToDeploy(h As Harness)
        h.Connect()
        h.EraseMemory()
        Assert.True(h.Until(Function() h.Find(Of Button)("Button5").Enabled))
    End Sub

    <Fact>
    Public Sub Count_shows_pages_data_points_and_memory_usage()
        Using h As New Harness(pages:=100)
            h.Connect()
            ' The stub answers its memory length over 256, here 25600 bytes giving 100 pages.
            Assert.Equal("100", h.Count())
            ' 3000 events for 100 pages is 30 data points a page.
            Assert.Equal("3000", h.Find(Of TextBox)("number_of_events").Text)
            ' Memory usage is the pages as a percentage of 1048576 pages, 100 / 1048576 * 100,
            ' about 0.0095, compared as the same Double text.
            Assert.Equal((100 / (1024 * 1024) * 100).ToString(), h.Find(Of TextBox)("TextBox4").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Logger_time_is_its_own_clock_until_the_PC_time_is_sent()
        Using h As New Harness(pages:=1)
            h.Connect()
            Dim loggerTime = h.Find(Of Label)("Label13")
            Dim loggerDate = h.Find(Of Label)("Label14")
            h.Click("request_current_logger_time_button")
            ' The stub's clock starts at 01/01/00 00:00:00 and runs from the port's Open, so the
            ' date stays fixed until settime.
            Assert.True(h.Until(Function() loggerDate.Text = "01/01/00"))
            ' Only seconds 0 to 9 pass, so this holds while the test gets here within ten seconds
            ' of connecting.
            Assert.StartsWith("00:00:0", loggerTime.Text)
            h.Click("settime")
            h.Click("request_current_logger_time_button")
            Assert.True(h.Until(Function() loggerDate.Text = DateTime.Now.ToString("dd/MM/yy")))
            ' Both are parsed as times of today, and the logger time read back may trail the PC's
            ' by up to two seconds of round trip and dropped fractions.
            Assert.InRange((DateTime.Parse(loggerTime.Text) - DateTime.Parse(DateTime.Now.ToString("HH:mm:ss"))).TotalSeconds, -2, 0)
        End Using
    End Sub

    <Fact>
    Public Sub Erase_needs_the_shown_code_and_then_enables_deployment()
        Using h As New Harness(pages:=100)
            h.Connect()
            ' An offset of 1 types one more than the shown code, wrapping 99 to 0, so the erase is
            ' refused and the count below stays 100.
            h.EraseMemory(offset:=1)
            Assert.True(h.Box("Incorrect numerical value entered. Memory NOT erased"))
            Assert.Equal("100", h.Count())
            h.EraseMemory()
            Assert.True(h.Box("Erase complete"))
            Assert.True(h.Find(Of Button)("Button1").Enabled)
            Assert.True(h.Find(Of Button)("Button5").Enabled)
            ' The stub empties its memory on the erase command, so the count is 0.
            Assert.Equal("0", h.Count())
        End Using
    End Sub

    <Fact>
    Public Sub Deploy_by_magnet_sends_range_rate_and_padded_threshold()
        Using h As New Harness(pages:=1)
            ReadyToDeploy(h)
            h.Find(Of ComboBox)("ComboBox1").SelectedIndex = 3
            h.Find(Of ComboBox)("ComboBox2").SelectedIndex = 4
            h.Find(Of TextBox)("aLiteGPSThresholdTB").Text = "42"
            h.Click("Button1")
            ' The command reads as 2, range index 3, rate index 4, the threshold 42 padded to
            ' 0042, then 1s up to the 17 characters the stub takes.
            Assert.StartsWith("$$$23400421111111 ->", h.Sent("$$$2"))
            Assert.True(h.Find(Of Panel)("Panel2").Visible)
            Assert.False(h.Find(Of Button)("Button1").Enabled)
            Assert.False(h.Find(Of Button)("Button5").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Begin_logging_sends_the_chosen_hour_day_and_month()
        Using h As New Harness(pages:=1)
            ReadyToDeploy(h)
            h.Find(Of ComboBox)("ComboHour").SelectedIndex = 5
            h.Find(Of ComboBox)("ComboDay").SelectedIndex = 20
            h.Find(Of ComboBox)("ComboMonth").SelectedIndex = 10
            h.Click("Button5")
            ' Hour index 5 appears as 05, day index 20 as 21 and month index 10 as 11, after C1
            ' and before the 1s that fill 17 characters.
            Assert.StartsWith("$$$C1205211111111 ->", h.Sent("$$$C"))
            Assert.True(h.Find(Of Panel)("Panel2").Visible)
            Assert.False(h.Find(Of Button)("Button5").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Voltage_check_shows_the_battery_voltage()
        Using h As New Harness(pages:=1, volts:="3.9")
            h.Connect()
            h.Click("voltage_check_button")
            Dim voltage = h.Find(Of TextBox)("voltage_TB")
            Assert.True(h.Until(Function() voltage.Text <> "0"))
            ' The stub sends CInt((3.9 * 611.5 + 39.5) * 6.6 / 5) = CInt(3200.142) = 3200 as
            ' 03200, and the form must turn that back into 3.9 to two decimal places.
            Assert.Equal(3.9, Double.Parse(voltage.Text), 2)
        End Using
    End Sub

    <Fact>
    Public Sub Enable_real_time_sends_range_and_rate()
        Using h As New Harness(pages:=1)
            h.Connect()
            h.Click("enable_realtime_button")
            ' With the default range and rate, the command carries 1 and 2 after its 0.
            Assert.StartsWith("$$$01211111111111 ->", h.Sent("$$$0"))
        End Using
    End Sub
End Class
