' Stand-in for System.IO.Ports.SerialPort with the Alice logger (a device) on its far end, in the
' same process; compiled in only off Windows (see AliceComms.vbproj). Mono's SerialPort cannot open
' a pseudo-terminal and never raises DataReceived, so no reply would reach Form1.
' The logger is attached when ALICE_LOGGER names a file: its memory at power-on (the port's Open),
' in 256-byte pages. ALICE_LOGGER_VOLTS sets its battery voltage (3.7 if unset). Each command it
' receives is written to standard output with what it did; each reply comes on a thread of the
' port's own, after the time the bytes take on the line, as one DataReceived.
Namespace Global.System.IO.Ports

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs
    End Class

    Public Class SerialPort
        Inherits ComponentModel.Component

        Private ReadOnly received As New Collections.Generic.Queue(Of Byte)
        Private commands As Collections.Concurrent.BlockingCollection(Of String)
        Private sent As String = ""
        Private logger As AliceLogger

        Public Property PortName As String
        Public Property BaudRate As Integer = 9600
        Public ReadOnly Property IsOpen As Boolean

        Public Event DataReceived(sender As Object, e As SerialDataReceivedEventArgs)

        Public Sub New(container As ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Shared Function GetPortNames() As String()
            If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("ALICE_LOGGER")) Then Return {}
            Return {"COM1"}
        End Function

        Public Sub Open()
            logger = New AliceLogger(File.ReadAllBytes(Environment.GetEnvironmentVariable("ALICE_LOGGER")))
            commands = New Collections.Concurrent.BlockingCollection(Of String)
            _IsOpen = True
            Dim line As New Threading.Thread(AddressOf Deliver) With {.IsBackground = True}
            line.Start(commands)
        End Sub

        ' Commands are 17 characters from "$$$"; anything between them is dropped. Form1 writes from
        ' its own thread and from the serial one.
        Public Sub Write(text As String)
            SyncLock commands
                sent += text
                Dim start = sent.IndexOf("$$$")
                Do While start >= 0 AndAlso sent.Length - start >= 17
                    commands.Add(sent.Substring(start, 17))
                    sent = sent.Substring(start + 17)
                    start = sent.IndexOf("$$$")
                Loop
            End SyncLock
        End Sub

        Public Sub WriteLine(text As String)
            Write(text + Environment.NewLine)
        End Sub

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock received
                    Return received.Count
                End SyncLock
            End Get
        End Property

        Public Function ReadByte() As Integer
            SyncLock received
                Return received.Dequeue()
            End SyncLock
        End Function

        Public Function ReadExisting() As String
            SyncLock received
                Dim text = Global.System.Text.Encoding.ASCII.GetString(received.ToArray())
                received.Clear()
                Return text
            End SyncLock
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            _IsOpen = False
            If commands IsNot Nothing Then commands.CompleteAdding()
            MyBase.Dispose(disposing)
        End Sub

        ' The logger answers one command at a time; a command written from a DataReceived handler
        ' waits until that handler has returned.
        Private Sub Deliver(queue As Object)
            For Each request In CType(queue, Collections.Concurrent.BlockingCollection(Of String)).GetConsumingEnumerable()
                Dim reply = logger.Answer(request)
                If reply Is Nothing Then Continue For
                Threading.Thread.Sleep(reply.Length * 10000 \ BaudRate)
                If Not IsOpen Then Return
                SyncLock received
                    For Each b In reply
                        received.Enqueue(b)
                    Next
                End SyncLock
                Try
                    RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs)
                Catch ex As Exception When Not IsOpen
                    ' The port was closed under a handler that was still running: nobody listens.
                End Try
            Next
        End Sub
    End Class

    ' The Alice logger: its memory, clock, settings, battery and a simulated moving sensor.
    Friend Class AliceLogger
        Private Shared ReadOnly SampleRates As Integer() = {10, 20, 40, 80, 200}
        Private memory As Byte()
        Private clockSetTo As New DateTime(2000, 1, 1)
        Private ReadOnly clockRunning As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Private settings As String = ""
        Private sample As Integer

        Public Sub New(memory As Byte())
            Me.memory = memory
        End Sub

        Public Function Answer(command As String) As Byte()
            Dim reply As Byte() = Nothing
            Dim did As String
            Select Case command(3)
                Case "1"c
                    reply = Ascii("1")
                    did = "connected"
                Case "3"c
                    Dim pages = (memory.Length \ 256).ToString()
                    reply = Ascii(pages)
                    did = "counted " + pages + " pages"
                Case "5"c
                    memory = {}
                    reply = Ascii("58")
                    did = "erased the memory"
                Case "6"c
                    clockSetTo = DateTime.ParseExact(command.Substring(4, 12), "HHmmssddMMyy", Globalization.CultureInfo.InvariantCulture)
                    clockRunning.Restart()
                    did = "clock set to " + clockSetTo.ToString("HH:mm:ss dd/MM/yy")
                Case "7"c
                    reply = Ascii("$$$##" + clockSetTo.Add(clockRunning.Elapsed).ToString("HHmmssddMMyy"))
                    did = "told its clock"
                Case "8"c
                    Dim page = Long.Parse(command.Substring(4, 12)) + (CLng(Val(command(16))) - 1) * 1048576
                    ReDim reply(16383)
                    For i = 0 To reply.Length - 1
                        Dim address = page * 256 + i
                        reply(i) = If(address >= 0 AndAlso address < memory.Length, memory(address), CByte(&HFF))
                    Next
                    did = "sent 64 pages from page " + page.ToString()
                Case "9"c
                    Threading.Thread.Sleep(1000 \ SampleRates(Math.Min(CInt(Val(command(5))), 4)))
                    sample += 1
                    Dim values As Short() = {
                        CShort(1366 * Math.Sin(sample / 10.0)), CShort(1366 * Math.Cos(sample / 10.0)), CShort(-1366 + 400 * Math.Sin(sample / 7.0)),
                        CShort(4000 * Math.Sin(sample / 30.0)), CShort(-3000 * Math.Cos(sample / 25.0)), CShort(2000 * Math.Sin(sample / 15.0))}
                    reply = New Byte(11) {}
                    For i = 0 To 5
                        BitConverter.GetBytes(values(i)).CopyTo(reply, i * 2)
                    Next
                    did = "frame " + String.Join(" ", values)
                Case "D"c
                    Dim volts = Environment.GetEnvironmentVariable("ALICE_LOGGER_VOLTS")
                    Dim v = If(String.IsNullOrEmpty(volts), 3.7, Double.Parse(volts, Globalization.CultureInfo.InvariantCulture))
                    reply = Ascii(CInt((v * 611.5 + 39.5) * 6.6 / 5).ToString("00000"))
                    did = "battery at " + v.ToString(Globalization.CultureInfo.InvariantCulture) + " V"
                Case Else
                    settings = command.Substring(4)
                    did = "keeps " + settings
            End Select
            Console.WriteLine(command + " -> " + did)
            Return reply
        End Function

        Private Shared Function Ascii(text As String) As Byte()
            Return Global.System.Text.Encoding.ASCII.GetBytes(text)
        End Function
    End Class

End Namespace

Namespace My
    ' My.Computer.Ports hands out the stand-in, so SendSerialData compiles unchanged.
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Ports As New SerialPorts

        Friend Class SerialPorts
            Public Function OpenSerialPort(portName As String) As IO.Ports.SerialPort
                Dim port As New IO.Ports.SerialPort(Nothing) With {.PortName = portName}
                port.Open()
                Return port
            End Function
        End Class
    End Class
End Namespace
