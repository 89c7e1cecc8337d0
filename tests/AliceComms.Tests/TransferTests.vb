' Jobs 7, 8 and 9: choosing the export folder, transferring the logger's memory to a file, resuming.
Public Class TransferTests
    Implements IDisposable

    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ' The file holds the blocks the logger sent: its memory, then erased flash. The file is closed
    ' after the "Transfer complete" box.
    Private Shared Sub AssertBlocks(h As Harness, file As String, count As Integer)
        Assert.True(h.Until(Function() New FileInfo(file).Length = count * 16384))
        Assert.Equal(h.Memory.Concat(Enumerable.Repeat(CByte(&HFF), count * 16384)).Take(count * 16384), IO.File.ReadAllBytes(file))
    End Sub

    Private Function Transfer(h As Harness) As String
        h.Connect()
        h.Count()
        h.ChooseFolder(folder)
        h.Click("transferdatatopc")
        Return Path.Combine(folder, "Filename.alc")
    End Function

    ' A person asks for the logger time while the first block is on its way: the block is taken
    ' for the time's reply and the transfer stalls with its file open.
    Private Function InterruptedTransfer(h As Harness) As String
        Dim file = Transfer(h)
        h.Click("request_current_logger_time_button")
        Assert.True(h.Until(Function() h.Find(Of Label)("Label13").Text.StartsWith("00:")))
        Return file
    End Function

    <Fact>
    Public Sub Choosing_the_folder_enables_the_transfer()
        Using h As New Harness(pages:=1)
            h.ChooseFolder(folder)
            Assert.Equal(folder, h.Find(Of TextBox)("TextBox2").Text)
            Assert.True(h.Find(Of Button)("transferdatatopc").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Transfer_writes_every_block_the_logger_sends()
        Using h As New Harness(pages:=200)
            Dim file = Transfer(h)
            ' Mono tells of a control used off its own thread only when asked to.
            Control.CheckForIllegalCrossThreadCalls = True
            Assert.True(h.Box("Transfer complete"))
            AssertBlocks(h, file, 5)
            Assert.Equal("256", h.Find(Of TextBox)("TextBox3").Text)
            Assert.Equal(100, h.Find(Of ProgressBar)("ProgressBar1").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Wrong_device_marker_ends_the_transfer_after_one_block_even_with_its_boxes_left_open()
        Using h As New Harness(pages:=200) With {.HoldBoxes = 3.5}
            h.Find(Of ComboBox)("deviceSelect").SelectedIndex = 0
            Dim file = Transfer(h)
            Assert.True(h.Box("Terminating early. First byte not 57"))
            Assert.True(h.Box("Transfer complete", 15))
            h.Pump(1)
            AssertBlocks(h, file, 1)
            Assert.Single(h.Commands.Where(Function(c) c.StartsWith("$$$8")))
        End Using
    End Sub

    ' The plot's first frame comes in after the transfer has begun, ahead of the first block.
    <Fact>
    Public Sub A_frame_on_its_way_when_the_transfer_starts_does_not_stop_the_export()
        Using h As New Harness(pages:=200)
            h.Find(Of ComboBox)("ComboBox2").SelectedIndex = 0
            h.Connect()
            h.ChooseFolder(folder)
            h.Click("realtimeplot")
            h.Click("transferdatatopc")
            Assert.True(h.Box("Transfer complete"))
            Assert.Equal(16384, New FileInfo(Path.Combine(folder, "Filename.alc")).Length)
        End Using
    End Sub

    <Fact>
    Public Sub Resume_asks_again_for_the_last_page_into_the_open_file()
        Using h As New Harness(pages:=64)
            Dim file = InterruptedTransfer(h)
            h.Click("resume_transfer_button")
            Assert.True(h.Box("Transfer complete"))
            AssertBlocks(h, file, 2)
            Assert.Equal(2, h.Commands.Count(Function(c) c.StartsWith("$$$80000000000001")))
        End Using
    End Sub

    <Fact>
    Public Sub Watchdog_asks_again_for_a_stalled_block()
        Using h As New Harness(pages:=64)
            Dim file = InterruptedTransfer(h)
            Assert.True(h.Box("Transfer complete"))
            AssertBlocks(h, file, 2)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Control.CheckForIllegalCrossThreadCalls = False
        Directory.Delete(folder, True)
    End Sub
End Class
