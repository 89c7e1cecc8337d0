Imports System.IO
Imports System.IO.Ports
Imports System.Threading


Public Class Form1
    Private myPort As Array
    Dim running_flag As Integer
    Dim actionValue As Integer
    Dim erase_validate_random As Integer
    Dim codeint As Integer
    Dim total_pages_count As Integer
    ''' <summary>
    ''' The next page offset to request. It advances by 64 per block.
    ''' </summary>
    Dim total_pages_count_inc As Integer
    Dim codestr As String
    Dim fullstr As String
    Dim tempstr As String
    Dim accumstr As String
    Dim bytepntr As Integer
    Dim bytestoreadfromport As Integer
    ''' <summary>
    ''' Holds one memory block of 16384 bytes. It is reused for 12-byte plot frames.
    ''' </summary>
    Dim byte_array(16384) As Byte
    ''' <summary>
    ''' Only indexes 0 to 599 are used, for 100 samples with 6 values each.
    ''' </summary>
    Dim plot_double_array(100 * 12) As Double
    Dim byteval As Byte
    Dim bytesrxd As Integer
    Dim byte_array_temp(16384) As Byte
    Dim incoming_page As String
    Dim file As FileStream
    Dim scratchvalue As Integer
    Dim FirstCharacter As Integer
    Dim fileisopen As Boolean
    Dim data_erased As Boolean
    Dim showplot As Boolean

    Dim threadUpdateText As Thread

    Dim txtFoo As TextBox

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Check for available serial ports
        myPort = IO.Ports.SerialPort.GetPortNames
        ComboBox5.Items.AddRange(myPort)

        'Set Selected indexes for drop down menus

        Try
            ' Setting index 0 on an empty list throws, and that is how having no serial ports is
            ' detected.
            ComboBox5.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show("No COM ports detected")
        End Try

        ' Defaults are "+/- 16g", "40" and the second device entry, whose block marker byte is 60.
        ComboBox1.SelectedIndex = 1
        ComboBox2.SelectedIndex = 2
        deviceSelect.SelectedIndex = 1
        data_erased = False
        Panel2.Visible = False
        ' The deploy buttons stay disabled until an erase has been confirmed by the logger.
        Button1.Enabled = False
        Button5.Enabled = False
        showplot = False

        Timer1.Start()

        ' The charts are moved into the client area here. The positions set in the designer lie
        ' outside the fixed 1228-pixel width.
        Chart1.Location = New Point(7, 190)
        Chart2.Location = New Point(7, 400)
        Panel2.Location = New Point(855, 45)

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Display PC time and date
        Label3.Text = TimeOfDay.ToString("HH:mm:ss")


        Dim Today As System.DateTime = System.DateTime.Now

        Label5.Text = Today.ToString("dd/MM/yy")

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim byteindexstr As String
        Dim byteindex_length As Integer
        Dim codestr As String
        'ensure no byte loss while serial actions conducted by increasing running_flag...
        ' if not called back then reset and request the serial transaction
        running_flag += 1
        If running_flag > 5 Then
            If SerialPort1.IsOpen = True Then
                actionValue = 8
                ' Any partly received block is discarded, and the re-sent block is refilled from
                ' index 0.
                bytepntr = 0
                'pad out the rest of the data for the string index byteindexstr
                byteindexstr = total_pages_count_inc.ToString
                byteindex_length = byteindexstr.Length
                codestr = "$$$8"
                For i = 1 To 12 - byteindex_length
                    codestr = codestr + "0"
                Next
                codestr = codestr + byteindexstr
                codestr = codestr + "1"
                SerialPort1.Write(codestr)
                running_flag = 0
            End If

        End If




    End Sub

    Sub SendSerialData(data As String)
        ' Use My.Computer.Ports.OpenSerialPort to
        ' open the com port.
        Using com1 As IO.Ports.SerialPort =
                My.Computer.Ports.OpenSerialPort(ComboBox5.Text)
            com1.BaudRate = 230400
            com1.WriteLine(data)
        End Using
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        'Receive raw bytes for cumulative events or for real time plot view
        'Receive strings for all other commands
        If actionValue < 8 Or actionValue = 12 Then
            receivedText(SerialPort1.ReadExisting())
        ElseIf actionValue = 8 Then
            'Receive memory export
            bytestoreadfromport = SerialPort1.BytesToRead
            ' DataReceived runs on a serial worker thread. Bytes are appended at bytepntr, and
            ' bytepntr keeps growing across events until the block is complete.
            For i = 0 To bytestoreadfromport - 1
                byteval = SerialPort1.ReadByte()
                If i + bytepntr < 16384 Then byte_array(i + bytepntr) = byteval
            Next i
            bytepntr = bytepntr + bytestoreadfromport
            ' Export fires once 16384 bytes, one full block, have accumulated; bytes past the block
            ' are dropped. It runs on the UI thread, as it uses the controls and Timer2.
            If bytepntr >= 16384 Then Me.Invoke(New Action(Sub() exportbytes(byte_array)))
        ElseIf actionValue = 9 Then
            'receive plot data
            bytestoreadfromport = SerialPort1.BytesToRead
            For i = 0 To bytestoreadfromport - 1
                byteval = SerialPort1.ReadByte()
                If i + bytepntr < 12 Then byte_array(i + bytepntr) = byteval
            Next i
            bytepntr = bytepntr + bytestoreadfromport
            ' A plot frame is 12 bytes, which is six 16-bit values: accel X, Y, Z and then mag X,
            ' Y, Z. Bytes past the frame are dropped.
            If bytepntr >= 12 Then plotbytes(byte_array)
        End If

    End Sub

    Public Delegate Sub SetTextCallBack(text As String)


    ''' <summary>
    ''' Text replies are marshalled onto the UI thread by invoking this method again synchronously,
    ''' and all parsing below then runs on the UI thread.
    ''' </summary>
    Private Sub receivedText(text As String)
        If Me.incomingTextBox.InvokeRequired Then
            Dim d As New SetTextCallBack(AddressOf receivedText)
            Me.Invoke(d, New Object() {text})
            Return
        ElseIf (actionValue < 8 Or actionValue > 9) Then
            ' The display is replaced rather than appended, so each branch below sees only the
            ' latest chunk. The exception is actionValue 7, which collects its chunks in
            ' TextBox3h.
            incomingTextBox.Text = text
            If actionValue = 7 Then
                ' Get time and date
                TextBox3h.Text += incomingTextBox.Text  'creates a pseudo string buffer so that the sequence is not interrupted between receives.
            End If
        End If

        If actionValue = 12 Then
            'received string of voltage check
            Dim voltage_string As String = Microsoft.VisualBasic.Right(incomingTextBox.Text, 5)
            Dim voltage_d As Double
            If Integer.TryParse(voltage_string, voltage_d) = False Then
                voltage_d = 0
            End If
            ' For example, a raw value of 4000 gives 4000 * 5 / 6.6 = 3030.3, then minus 39.5 =
            ' 2990.8, then divided by 611.5 = 4.89.
            voltage_d = (voltage_d * 5 / 6.6F - 39.5) / (611.5)
            voltage_TB.Text = voltage_d

        End If

        'if only the number is returned, i.e. actionValues that wait for a number as return value
        If (actionValue < 6) And (actionValue > 0) Then
            Dim val_1 As Integer
            If Integer.TryParse(incomingTextBox.Text, val_1) = False Then
                val_1 = 0
            End If

            'Determine if connection to logger established
            If (actionValue = 1) And (val_1 = 1) Then
                connect.BackColor = Color.LimeGreen
                actionValue = 0
            End If
            ' Number of events received, report on user form
            If actionValue = 3 Then
                Dim val_2 As Integer
                ' Each page holds 30 events, so for example 100 pages are shown as 3000 data
                ' points.
                val_2 = val_1 * 30
                number_of_events.Text = val_2
                number_of_pages.Text = val_1
                page_from.Text = 0
                ' page_to bounds the export loop in exportbytes and the progress calculation in
                ' updateText.
                page_to.Text = val_1
                actionValue = 0
                total_pages_count = val_1
                Dim progressbar2_percent As Integer
                Dim progressbar2_rawpercent As Double
                ' Usage is pages out of 1048576. For example, 524288 pages give 50. The bar value
                ' is clamped to 0 to 100, and the unclamped figure goes to TextBox4.
                progressbar2_percent = (val_1 / (1024 * 1024)) * 100
                progressbar2_rawpercent = (val_1 / (1024 * 1024)) * 100
                If progressbar2_percent > 100 Then progressbar2_percent = 100
                If progressbar2_percent < 0 Then progressbar2_percent = 0
                ProgressBar2.Value = progressbar2_percent
                TextBox4.Text = progressbar2_rawpercent.ToString
            End If

            ' When memory is erased when action value = 5, a value of 58 is returned
            If actionValue = 5 Then
                ' The logger replies 58 when the erase has finished. Only then are the two deploy
                ' buttons enabled.
                If val_1 = 58 Then
                    MessageBox.Show("Erase complete")
                    actionValue = 0
                    Button1.Enabled = True
                    Button5.Enabled = True
                End If
            End If

        End If

        'if time requested, readout time string from ASCII letters which come in bytewise.
        If actionValue = 7 Then
            Dim timedatestring As String
            accumstr = TextBox3h.Text
            FirstCharacter = accumstr.IndexOf("$$$##")
            If FirstCharacter > -1 Then
                accumstr = Microsoft.VisualBasic.Right(accumstr, accumstr.Length - FirstCharacter)
                ' A reply is parsed only when exactly 17 characters follow from the marker, and
                ' the last 12 of these are hhmmssddmmyy. For example, "$$$##123456010224" shows
                ' 12:34:56 and 01/02/24.
                If accumstr.Length = 17 Then
                    timedatestring = Microsoft.VisualBasic.Right(accumstr, 12)
                    timedatestring = timedatestring.Insert(2, ":")
                    timedatestring = timedatestring.Insert(5, ":")
                    timedatestring = Microsoft.VisualBasic.Left(timedatestring, 8)
                    Label13.Text = timedatestring
                    timedatestring = accumstr
                    timedatestring = Microsoft.VisualBasic.Right(timedatestring, 6)
                    timedatestring = timedatestring.Insert(2, "/")
                    timedatestring = timedatestring.Insert(5, "/")
                    Label14.Text = timedatestring
                    incomingTextBox.Text = Microsoft.VisualBasic.Right(accumstr, 12)
                    ' The buffer is cleared so that a later request starts a new reply.
                    TextBox3h.Text = ""
                    Application.DoEvents()
                    actionValue = 0
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Writes one 16384-byte block to the open file and then requests the next one. Requests step
    ''' 64 pages at a time, and the loop ends once total_pages_count_inc reaches page_to + 64. The
    ''' file must already be open, because it is created in transferdatatopc_Click or Button3_Click.
    ''' </summary>
    Private Sub exportbytes(byte_array As Byte())
        'Export 6 pages in one byte array as at any time the serial comms will be able to catch up with 6 pages.
        'Byte array increases by one unit if more than byte 256 is accessed as it starts from zero.
        Dim byteindexstr As String
        Dim device_marker_byte As Integer
        Dim byteindex_length As Integer
        Dim codestr As String
        file.Write(byte_array, 0, 16384)

        If deviceSelect.SelectedIndex = 0 Then
            device_marker_byte = 57
        Else
            device_marker_byte = 60
        End If

        ' Byte 256 of each block is compared with 57 when deviceSelect index 0 is chosen, and with
        ' 60 otherwise. On a mismatch, total_pages_count_inc is set to page_to + 64, so the test
        ' below falls into the completion branch and the transfer stops after this block.
        If byte_array(256) <> device_marker_byte Then
            Timer2.Stop()
            MessageBox.Show("Terminating early. First byte not 57")
            total_pages_count_inc = (Convert.ToInt32(page_to.Text) + 64)
        End If

        running_flag = 0
        ' Avoid cross threading error by using invoke instruction
        TextBox3.BeginInvoke(
                New Action(
                    Sub()
                        updateText(total_pages_count_inc.ToString())
                    End Sub)
                )
        'Max addressable memory location sent in furthest position - start from there, miss out addresses that have already been sent
        'e.g. if total mem size was 00012345 (in hex) and total_pages_count_inc was 1048576 (1MB) then first sent address is 00020000 (will return two pages)
        'last address would be 00120000 (will return 1 page). Hence for every transfer request start from the lowest address and increase in intervals of 64 pages (for each 1MB range)

        If total_pages_count_inc < (Convert.ToInt32(page_to.Text) + 64) Then total_pages_count_inc += 64
        If total_pages_count_inc < (Convert.ToInt32(page_to.Text) + 64) Then
            'Below MAXFLASHADDRESS/9 + 00100000 of flash - requires byteindex timestamp address to be made up of only first 4 hex digits - this covers up to 128 days of logging

            If total_pages_count_inc < (1048576) Then
                byteindexstr = total_pages_count_inc.ToString
                byteindex_length = byteindexstr.Length
                codestr = "$$$8"
                For i = 1 To 12 - byteindex_length
                    codestr = codestr + "0"
                Next
                codestr = codestr + byteindexstr
                codestr = codestr + "1" 'chunk number required after MB count until 9 = flash capacity.
            ElseIf total_pages_count_inc > (1048575) And total_pages_count_inc < 2049152 Then
                byteindexstr = (total_pages_count_inc - 1048576).ToString
                byteindex_length = byteindexstr.Length
                codestr = "$$$8"
                For i = 1 To 12 - byteindex_length
                    codestr = codestr + "0"
                Next
                codestr = codestr + byteindexstr
                codestr = codestr + "2" 'chunk number required after MB count until 9 = flash capacity.
            ElseIf total_pages_count_inc > (2049151) Then
                byteindexstr = (total_pages_count_inc - 2049152).ToString
                byteindex_length = byteindexstr.Length
                codestr = "$$$8"
                For i = 1 To 12 - byteindex_length
                    codestr = codestr + "0"
                Next
                codestr = codestr + byteindexstr
                codestr = codestr + "3" 'chunk number required after MB count until 9 = flash capacity.
            End If

            SerialPort1.Write(codestr)
            TextBox6.Text = codestr
            Application.DoEvents()
        Else
            actionValue = 0
            Timer2.Stop()
            MessageBox.Show("Transfer complete")
            file.Close()
            fileisopen = False
        End If
        ' bytepntr is reset so the next block fills byte_array from index 0.
        bytepntr = 0
    End Sub
    ''' <summary>
    ''' Keeps a rolling window of 100 samples with 6 values each, using indexes 0 to 599. Each call
    ''' shifts every sample down by one slot and writes the newest sample at 594 to 599.
    ''' </summary>
    Private Sub plotbytes(byte_array As Byte())
        Dim codestr As String
        'plot 50 pages of accel data and 50 pages of mag data


        For cntr2 = 0 To 98
            plot_double_array(0 + cntr2 * 6) = plot_double_array(0 + (cntr2 + 1) * 6)
            plot_double_array(1 + cntr2 * 6) = plot_double_array(1 + (cntr2 + 1) * 6)
            plot_double_array(2 + cntr2 * 6) = plot_double_array(2 + (cntr2 + 1) * 6)
            plot_double_array(3 + cntr2 * 6) = plot_double_array(3 + (cntr2 + 1) * 6)
            plot_double_array(4 + cntr2 * 6) = plot_double_array(4 + (cntr2 + 1) * 6)
            plot_double_array(5 + cntr2 * 6) = plot_double_array(5 + (cntr2 + 1) * 6)
        Next
        ' Each value is little-endian, with the high byte at the odd index. For example, bytes 16
        ' and 39 give 39 * 256 + 16 = 10000, which scales by 0.000732 to 7.32.
        plot_double_array(594) = byte_array(1) * 256 + byte_array(0)

        plot_double_array(595) = byte_array(3) * 256 + byte_array(2)
        plot_double_array(596) = byte_array(5) * 256 + byte_array(4)
        plot_double_array(597) = byte_array(7) * 256 + byte_array(6)
        plot_double_array(598) = byte_array(9) * 256 + byte_array(8)
        plot_double_array(599) = byte_array(11) * 256 + byte_array(10)

        ' Raw values above 32767 are negative readings (16-bit two's complement).
        If plot_double_array(594) > 32767 Then plot_double_array(594) = plot_double_array(594) - 65536
        If plot_double_array(595) > 32767 Then plot_double_array(595) = plot_double_array(595) - 65536
        If plot_double_array(596) > 32767 Then plot_double_array(596) = plot_double_array(596) - 65536
        If plot_double_array(597) > 32767 Then plot_double_array(597) = plot_double_array(597) - 65536
        If plot_double_array(598) > 32767 Then plot_double_array(598) = plot_double_array(598) - 65536
        If plot_double_array(599) > 32767 Then plot_double_array(599) = plot_double_array(599) - 65536

        plot_double_array(594) = plot_double_array(594) * 0.000732
        plot_double_array(595) = plot_double_array(595) * 0.000732
        plot_double_array(596) = plot_double_array(596) * 0.000732
        plot_double_array(597) = plot_double_array(597) * 0.000732
        plot_double_array(598) = plot_double_array(598) * 0.000732
        plot_double_array(599) = plot_double_array(599) * 0.000732

        ' The chart can only be changed on the UI thread, so the update is invoked from this
        ' serial thread.
        Me.Invoke(
                New Action(
                    Sub()
                        updateChart(plot_double_array)
                    End Sub)
                )

        ' Each sample is polled, so the next frame is requested only after this one has been
        ' plotted, and only while the plot is shown.
        actionValue = 9
        bytepntr = 0
        codestr = "$$$91111111111111"
        If showplot Then SerialPort1.Write(codestr)
        bytepntr = 0
    End Sub
    Private Sub updateChart(ByVal plot_double_array() As Double)
        Me.Chart1.Series("Acc X axis").Points.Clear()
        Me.Chart1.Series("Acc Y axis").Points.Clear()
        Me.Chart1.Series("Acc Z axis").Points.Clear()
        Me.Chart2.Series("Mag X axis").Points.Clear()
        Me.Chart2.Series("Mag Y axis").Points.Clear()
        Me.Chart2.Series("Mag Z axis").Points.Clear()

        For cntr3 = 0 To 99
            Me.Chart1.Series("Acc X axis").Points.AddY(plot_double_array(cntr3 * 6 + 0))
            Me.Chart1.Series("Acc Y axis").Points.AddY(plot_double_array(cntr3 * 6 + 1))
            Me.Chart1.Series("Acc Z axis").Points.AddY(plot_double_array(cntr3 * 6 + 2))
        Next
        For cntr4 = 0 To 99
            Me.Chart2.Series("Mag X axis").Points.AddY(plot_double_array(cntr4 * 6 + 3))
            Me.Chart2.Series("Mag Y axis").Points.AddY(plot_double_array(cntr4 * 6 + 4))
            Me.Chart2.Series("Mag Z axis").Points.AddY(plot_double_array(cntr4 * 6 + 5))
        Next


    End Sub
    ''' <summary>
    ''' Entry point for threadUpdateText. It only posts one progress refresh to the UI thread and
    ''' then returns.
    ''' </summary>
    Private Sub updateText()
        ' Avoid cross threading error by using invoke
        ' instruction to call actual update code in updateText block.
        TextBox3.BeginInvoke(
            New Action(
                Sub()
                    updateText(
                     total_pages_count_inc.ToString()
                    )
                End Sub
            )
        )

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It acts only while an export is running (actionValue 8), and it also
    ''' resets the watchdog counter.
    ''' </summary>
    Private Sub updateText(input As String)
        Dim progressBar1Percent As Integer
        Dim progressBar1RawPercent As Double
        If actionValue = 8 Then
            TextBox3.Text = input
            'progress percent should be bytes exported so far so that continuation can be made easily.
            progressBar1RawPercent = ((total_pages_count_inc - Convert.ToInt32(page_from.Text) + 1) / (Convert.ToInt32(page_to.Text) - Convert.ToInt32(page_from.Text) + 1)) * 100
            progressBar1Percent = progressBar1RawPercent
            If progressBar1Percent > 100 Then progressBar1Percent = 100
            If progressBar1Percent < 0 Then progressBar1Percent = 0
            ProgressBar1.Value = progressBar1Percent
            percent_complete_tb.Text = progressBar1RawPercent.ToString
            running_flag = 0
        End If

    End Sub


    Private Sub connect_Click(sender As Object, e As EventArgs) Handles connect.Click
        Dim codestr As String

        'Establish connection to logger
        data_erased = False
        Panel2.Visible = False
        Button1.Enabled = False
        Button5.Enabled = False
        'Start reception of serial data on try
        If SerialPort1.IsOpen = False Then
            If ComboBox5.SelectedIndex > -1 Then
                SerialPort1.PortName = ComboBox5.Text
                ' This baud rate replaces the 460800 set in the designer, so it has to match the
                ' logger.
                SerialPort1.BaudRate = 921600
                SerialPort1.Open()
                ' The logger answers "1" to this command, and receivedText then turns the Connect
                ' button green.
                actionValue = 1
                codestr = "$$$11111111111111"

                SerialPort1.Write(codestr)
                ' A new thread is created only when none exists or the last one has finished.
                If threadUpdateText Is Nothing Then
                    threadUpdateText = New Thread(AddressOf updateText)
                    threadUpdateText.Start()
                ElseIf threadUpdateText.IsAlive = False Then
                    threadUpdateText = New Thread(AddressOf updateText)
                    threadUpdateText.Start()
                End If

                data_erased = False
                Panel2.Visible = False
                Button1.Enabled = False
                Button5.Enabled = False
                ' create new text thread called outside of the invoke operator.

            Else
                MessageBox.Show("No COM port detected. Please check cable/Daily Diary connection")
            End If
        End If
    End Sub

    Private Sub settime_Click(sender As Object, e As EventArgs) Handles settime.Click
        'Send current time to logger over UART
        If SerialPort1.IsOpen = True Then
            actionValue = 6
            Dim timedatestring As String
            Dim Today As System.DateTime = System.DateTime.Now
            Label5.Text = Today.ToString("dd/MM/yy")

            ' Pull specific portions of the date out of the date time value.
            Dim currenthour = Format(Today, "HH")
            Dim currentmin = Format(Today, "mm")
            Dim currentsec = Format(Today, "ss")
            Dim currentday = Format(Today, "dd")
            Dim currentmonth = Format(Today, "MM")
            Dim currentyear = Format(Today, "yy")
            ' The 12 digits are hhmmssddMMyy, framed as "$$$6" + digits + "1" to make a
            ' 17-character command like the others.
            timedatestring = "$$$6" + currenthour + currentmin + currentsec + currentday + currentmonth + currentyear + "1"
            SerialPort1.Write(timedatestring)
        End If
    End Sub

    Private Sub erasememory_Click(sender As Object, e As EventArgs) Handles erasememory.Click
        Randomize()
        ' The confirmation code is an integer from 0 to 99.
        erase_validate_random = Int((100 * Rnd()))
        erase_validate_tb.Visible = True
        erase_validate_button.Visible = True
        MessageBox.Show("Enter " + erase_validate_random.ToString + " into box and click Set")

    End Sub

    Private Sub countdatainlogger_Click(sender As Object, e As EventArgs) Handles countdatainlogger.Click
        'Count events in logger
        If SerialPort1.IsOpen = True Then
            TextBox4.Text = ""
            actionValue = 3 'To count datapoints there is no special timeout
            Dim codestr As String = "$$$31111111111111"
            SerialPort1.Write(codestr) 'write serial number to be returned with instructions to verify that correct instruction is returned
        End If
    End Sub

    Private Sub transferdatatopc_Click(sender As Object, e As EventArgs) Handles transferdatatopc.Click
        'Initiate write action using new function code from command set
        If SerialPort1.IsOpen = True Then
            If fileisopen = False Then
                'If there is no file made yet, then make one:
                file = New FileStream(TextBox2.Text + "\" + TextBox1.Text + ".alc", FileMode.Create)
            Else
                'If the user wants to overwrite the previous file and make a new one
                'then close the old file and make a new file with the same name
                file.Close()
                file = New FileStream(TextBox2.Text + "\" + TextBox1.Text + ".alc", FileMode.Create)
            End If
            fileisopen = True 'Ensure it knows the file is open
            total_pages_count_inc = 0 'Start from first page
            actionValue = 8 'Expect a 12 digit string response including terminator and ## descriptor
            bytepntr = 0
            Dim byteindexstr As String
            Dim byteindex_length As Integer
            Dim codestr As String

            byteindexstr = total_pages_count_inc.ToString
            byteindex_length = byteindexstr.Length
            codestr = "$$$8"
            For i = 1 To 12 - byteindex_length
                codestr = codestr + "0"
            Next
            codestr = codestr + byteindexstr
            codestr = codestr + "1"

            SerialPort1.Write(codestr)
            ' Timer2 starts the watchdog that re-sends requests if a block stalls.
            Timer2.Start()
        End If

    End Sub

    Private Sub request_page(page As Integer)
        'individual pages do not need to be requested.
    End Sub

    Private Sub setexportdirectory_Click(sender As Object, e As EventArgs) Handles setexportdirectory.Click
        If (FolderBrowserDialog1.ShowDialog() = DialogResult.OK) Then
            TextBox2.Text = FolderBrowserDialog1.SelectedPath
            transferdatatopc.Enabled = True
        End If
    End Sub

    Private Sub realtimeplot_Click(sender As Object, e As EventArgs) Handles realtimeplot.Click
        If SerialPort1.IsOpen = True Then
            actionValue = 9
            bytepntr = 0
            Dim codestr As String
            ' The list indexes are sent rather than the item texts. For example, "+/- 16g" is
            ' index 1 and "40" is index 2.
            codestr = "$$$9" & ComboBox1.SelectedIndex & ComboBox2.SelectedIndex & "11111111111"
            If showplot = False Then SerialPort1.Write(codestr)
            Chart1.ChartAreas(0).AxisY.Minimum = -2
            Chart1.ChartAreas(0).AxisY.Maximum = 2
            Chart2.ChartAreas(0).AxisY.Minimum = -5
            Chart2.ChartAreas(0).AxisY.Maximum = 5
            ' The start command is sent only when the plot is started. Stopping hides the charts,
            ' and plotbytes then asks for no further frame.
            showplot = Not (showplot)
            If showplot = True Then
                Chart1.Visible = True
                Chart2.Visible = True
                realtimeplot.Text = "Stop real time plot"
            Else
                Chart1.Visible = False
                Chart2.Visible = False
                realtimeplot.Text = "Start real time plot"
            End If

        End If
    End Sub

    Private Sub set_grange_button_Click(sender As Object, e As EventArgs) Handles set_grange_button.Click
        If SerialPort1.IsOpen = True Then
            actionValue = 2
            ' Builds a 17-character command: "$$$2", the g-range and rate list indexes as one
            ' digit each, the threshold, and then "1" filler.
            Dim codestr As String = "$$$2" & ComboBox1.SelectedIndex & ComboBox2.SelectedIndex
            Dim thresholdval As Int16

            ' The value is narrowed to Int16, so an entry above 32767 throws OverflowException.
            thresholdval = Convert.ToInt32(aLiteGPSThresholdTB.Text)
            If thresholdval < 10 Then
                codestr = codestr + Convert.ToString(thresholdval) + "1111111111"
            ElseIf thresholdval < 100 Then
                codestr = codestr + Convert.ToString(thresholdval) + "111111111"
            ElseIf thresholdval < 1000 Then
                codestr = codestr + Convert.ToString(thresholdval) + "11111111"
            Else
                codestr = codestr + Convert.ToString(thresholdval) + "1111111"
            End If


            SerialPort1.Write(codestr)
        End If
    End Sub
    Private Sub erase_validate_button_Click(sender As Object, e As EventArgs) Handles erase_validate_button.Click
        'If erase validate random number matches random integer between 0 and 99 then erase memory, else abort
        erase_validate_tb.Visible = False
        erase_validate_button.Visible = False
        ' The memory is erased only on an exact numeric match; other text gets the mismatch message.
        If Int32.TryParse(erase_validate_tb.Text, codeint) AndAlso codeint = erase_validate_random Then
            If SerialPort1.IsOpen = True Then
                actionValue = 5
                Dim codestr As String = "$$$51111111111111"
                SerialPort1.Write(codestr)
            End If
            ' data_erased and the panel are updated even when the port is closed and no command
            ' was sent.
            data_erased = True
            Panel2.Visible = False
        Else
            MessageBox.Show("Incorrect numerical value entered. Memory NOT erased")
        End If

    End Sub

    Private Sub rescan_button_Click(sender As Object, e As EventArgs) Handles rescan_button.Click
        myPort = IO.Ports.SerialPort.GetPortNames
        ComboBox5.Items.Clear()
        ComboBox5.Items.AddRange(myPort)

        'Set Selected indexes for drop down menus

        Try
            ComboBox5.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show("No COM ports detected")
        End Try
    End Sub

    Private Sub request_current_logger_time_button_Click(sender As Object, e As EventArgs) Handles request_current_logger_time_button.Click
        If SerialPort1.IsOpen = True Then
            actionValue = 7
            Dim codestr As String = "$$$71111111111111"
            SerialPort1.Write(codestr)
            accumstr = ""
        End If
    End Sub

    Private Sub close_file_button_Click(sender As Object, e As EventArgs)
        file.Close()
        fileisopen = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If SerialPort1.IsOpen = True Then
            actionValue = 2
            Dim codestr As String = "$$$2" & ComboBox1.SelectedIndex & ComboBox2.SelectedIndex
            Dim threshold_string As String
            Dim thresholdval As Int16

            thresholdval = Convert.ToInt32(aLiteGPSThresholdTB.Text)
            ' The threshold is zero-padded to 4 digits, covering the 0 to 4095 range on the label,
            ' so the command stays 17 characters.
            If thresholdval < 10 Then
                threshold_string = "000" + Convert.ToString(thresholdval) + "1111111"
            ElseIf thresholdval < 100 Then
                threshold_string = "00" + Convert.ToString(thresholdval) + "1111111"
            ElseIf thresholdval < 1000 Then
                threshold_string = "0" + Convert.ToString(thresholdval) + "1111111"
            Else
                threshold_string = Convert.ToString(thresholdval) + "1111111"
            End If

            codestr += threshold_string


            SerialPort1.Write(codestr)
            ' Sending the deploy command hides nothing but shows "All Set!" and disables both
            ' deploy buttons again, so another erase is needed before redeploying.
            data_erased = False
            Panel2.Visible = True
            Button1.Enabled = False
            Button5.Enabled = False
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim hourcode As String
        Dim daycode As String
        Dim monthcode As String
        If SerialPort1.IsOpen = True Then
            actionValue = 2
            ' The hour index is the hour itself. Day and month indexes are zero-based, so 1 is
            ' added, and for example January is sent as "01".
            If Me.ComboHour.SelectedIndex < 10 Then
                hourcode = "0" & Me.ComboHour.SelectedIndex
            Else
                hourcode = Me.ComboHour.SelectedIndex
            End If
            If Me.ComboDay.SelectedIndex < 9 Then
                daycode = "0" + CType(Me.ComboDay.SelectedIndex + 1, String)
            Else
                daycode = Me.ComboDay.SelectedIndex + 1
            End If
            If Me.ComboMonth.SelectedIndex < 9 Then
                monthcode = "0" + CType(Me.ComboMonth.SelectedIndex + 1, String)
            Else
                monthcode = Me.ComboMonth.SelectedIndex + 1
            End If
            ' "$$$C", range digit, rate digit, hh, dd, MM and 5 filler characters make 17
            ' characters.
            Dim codestr As String = "$$$C" & ComboBox1.SelectedIndex & ComboBox2.SelectedIndex & hourcode & daycode & monthcode & "11111"
            SerialPort1.Write(codestr)
            data_erased = False
            Panel2.Visible = True
            Button1.Enabled = False
            Button5.Enabled = False
        End If
    End Sub

    Private Sub enable_realtime_button_Click(sender As Object, e As EventArgs) Handles enable_realtime_button.Click
        If SerialPort1.IsOpen = True Then
            actionValue = 10
            bytepntr = 0
            Dim codestr As String
            codestr = "$$$0" & ComboBox1.SelectedIndex & ComboBox2.SelectedIndex & "11111111111"
            SerialPort1.Write(codestr)
        End If
    End Sub

    Private Sub exit_button_Click(sender As Object, e As EventArgs) Handles exit_button.Click
        Application.Exit()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The Y axis is made symmetric about zero. Convert.ToInt32 throws if TextBox5 is not
        ' numeric.
        Chart1.ChartAreas(0).AxisY.Minimum = 0 - Convert.ToInt32(Me.TextBox5.Text)
        Chart1.ChartAreas(0).AxisY.Maximum = Convert.ToInt32(Me.TextBox5.Text)
    End Sub

    Private Sub test_memory_button_Click(sender As Object, e As EventArgs) Handles test_memory_button.Click
        If SerialPort1.IsOpen = True Then
            actionValue = 11
            bytepntr = 0
            Dim codestr As String
            codestr = "$$$A1111111111111"
            SerialPort1.Write(codestr)
        End If

    End Sub

    Private Sub resume_transfer_button_Click(sender As Object, e As EventArgs) Handles resume_transfer_button.Click
        If SerialPort1.IsOpen = True Then
            actionValue = 8
            bytepntr = 0
            Dim byteindexstr As String
            Dim byteindex_length As Integer
            Dim codestr As String
            ' Resumes from the last requested page and keeps writing to the file that is already
            ' open. It does not reopen or truncate the file.
            byteindexstr = total_pages_count_inc.ToString
            byteindex_length = byteindexstr.Length
            codestr = "$$$8"
            For i = 1 To 12 - byteindex_length
                codestr = codestr + "0"
            Next
            codestr = codestr + byteindexstr
            codestr = codestr + "1"
            SerialPort1.Write(codestr)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The end page is fixed here in place of the counted value. The request uses 13 digits of
        ' padding and no chunk digit, so the command is still 17 characters.
        page_to.Text = "1048574"
        If SerialPort1.IsOpen = True Then
            If fileisopen = False Then
                'If there is no file made yet, then make one:
                file = New FileStream(TextBox2.Text + "\" + TextBox1.Text + ".alc", FileMode.Create)
            Else
                'If the user wants to overwrite the previous file and make a new one
                'then close the old file and make a new file with the same name
                file.Close()
                file = New FileStream(TextBox2.Text + "\" + TextBox1.Text + ".alc", FileMode.Create)
            End If
            fileisopen = True 'Ensure it knows the file is open
            total_pages_count_inc = Convert.ToInt32(page_from.Text) 'Start from first page
            actionValue = 8 'Expect a 12 digit string response including terminator and ## descriptor
            bytepntr = 0
            Dim byteindexstr As String
            Dim byteindex_length As Integer
            Dim codestr As String
            byteindexstr = total_pages_count_inc.ToString
            byteindex_length = byteindexstr.Length
            codestr = "$$$8"
            For i = 1 To 13 - byteindex_length
                codestr = codestr + "0"
            Next
            codestr = codestr + byteindexstr
            Application.DoEvents()
            SerialPort1.Write(codestr)
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        'This function could be on 'stop acquisition'
        'Stop everything so that program accepts no input but starts again if restarted by the logger. 
        'Then turn off power supply of the whole circuit
        'Reset time and date back to ones before the time is received from the daily diary.
        If SerialPort1.IsOpen = True Then
            Dim codestr As String
            codestr = "$$$B1111111111111"
            SerialPort1.Write(codestr)
        End If

    End Sub

    Private Sub voltage_check_button_Click(sender As Object, e As EventArgs) Handles voltage_check_button.Click
        If SerialPort1.IsOpen = True Then
            'Transmit voltage check instruction
            Dim codestr As String
            codestr = "$$$D1111111111111"
            actionValue = 12
            SerialPort1.Write(codestr)
        End If
    End Sub
End Class
