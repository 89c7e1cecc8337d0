Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("AliceComms.Tests.ExitLast", "AliceComms.Tests")>

' Form1 made and shown as the program does, with the logger stand-in's memory in a temporary file
' (no logger when pages is Nothing). Message boxes are read and closed as a person would, after
' HoldBoxes seconds, and their texts kept in Boxes; a folder dialog is answered with FolderToChoose.
Public Class Harness
    Implements IDisposable

    Public ReadOnly Form As Form1
    Public ReadOnly Memory As Byte()
    Public ReadOnly Boxes As New List(Of String)
    Public Property HoldBoxes As Double
    Public Property FolderToChoose As String
    Private ReadOnly printed As New StringWriter
    Private ReadOnly output As TextWriter = TextWriter.Synchronized(printed)
    Private ReadOnly standardOutput As TextWriter = Console.Out
    Private ReadOnly closer As New Timer With {.Interval = 50}
    Private ReadOnly seen As New Dictionary(Of Form, DateTime)
    Private ReadOnly answered As New HashSet(Of Form)
    Private ReadOnly memoryFile As String = Path.GetTempFileName()

    Public Sub New(Optional pages As Integer? = Nothing, Optional marker As Byte = 60, Optional volts As String = Nothing)
        If pages.HasValue Then
            ReDim Memory(pages.Value * 256 - 1)
            For i = 0 To Memory.Length - 1
                Memory(i) = If(i Mod 256 = 0, marker, CByte((i \ 256 + i) Mod 256))
            Next
            File.WriteAllBytes(memoryFile, Memory)
            Environment.SetEnvironmentVariable("ALICE_LOGGER", memoryFile)
        End If
        Environment.SetEnvironmentVariable("ALICE_LOGGER_VOLTS", volts)
        Console.SetOut(output)
        AddHandler closer.Tick, AddressOf AnswerDialogs
        closer.Start()
        Form = New Form1()
        Form.Show()
        Pump(0.3)
    End Sub

    Public Function Find(Of T As Control)(name As String) As T
        Return CType(Form.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Click(name As String)
        Find(Of Button)(name).PerformClick()
    End Sub

    ' What the logger stand-in printed: one line a command, with what it did.
    Public ReadOnly Property Commands As String()
        Get
            SyncLock output
                Return printed.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
            End SyncLock
        End Get
    End Property

    ' Waits until the logger has got a command of this kind, and returns the last command it got.
    Public Function Sent(kind As String) As String
        Assert.True(Until(Function() Commands.Any(Function(c) c.StartsWith(kind))))
        Return Commands.Last()
    End Function

    ' Under Mono, Form1's text replies are handled on the serial thread (the hidden incomingTextBox
    ' has no handle, so InvokeRequired is False): once the result shows, the handler is let finish.
    Public Function Until(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > deadline Then Return False
            Pump(0.01)
        Loop
        Pump(0.1)
        Return True
    End Function

    Public Sub Pump(seconds As Double)
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < deadline
    End Sub

    Public Function Box(text As String, Optional seconds As Double = 10) As Boolean
        Return Until(Function() Boxes.Contains(text), seconds)
    End Function

    Public Sub Connect()
        Click("connect")
        Assert.True(Until(Function() Find(Of Button)("connect").BackColor = Drawing.Color.LimeGreen))
    End Sub

    ' Asks for the erase code, reads it from the box, and types it (or a wrong one) to confirm.
    Public Sub EraseMemory(Optional offset As Integer = 0)
        Click("erasememory")
        Assert.True(Until(Function() Boxes.Any(Function(b) b.StartsWith("Enter "))))
        Dim code = Integer.Parse(Boxes.Last(Function(b) b.StartsWith("Enter ")).Split(" "c)(1))
        Find(Of TextBox)("erase_validate_tb").Text = ((code + offset) Mod 100).ToString()
        Click("erase_validate_button")
    End Sub

    Public Function Count() As String
        Find(Of TextBox)("number_of_pages").Text = ""
        Click("countdatainlogger")
        Assert.True(Until(Function() Find(Of TextBox)("number_of_pages").Text <> ""))
        Return Find(Of TextBox)("number_of_pages").Text
    End Function

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        Dim forms As Form()
        Try
            forms = Application.OpenForms.Cast(Of Form)().ToArray()
        Catch ex As InvalidOperationException
            Return
        End Try
        For Each dialog In forms.Where(Function(f) f IsNot Form)
            If Not seen.ContainsKey(dialog) Then seen(dialog) = DateTime.Now
            If DateTime.Now < seen(dialog).AddSeconds(HoldBoxes) OrElse Not answered.Add(dialog) Then Continue For
            Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then Boxes.Add(CStr(text.GetValue(dialog)))
            If FolderToChoose IsNot Nothing AndAlso TypeOf dialog.AcceptButton Is Button Then
                dialog.BeginInvoke(New Action(AddressOf CType(dialog.AcceptButton, Button).PerformClick))
            Else
                dialog.BeginInvoke(New Action(AddressOf dialog.Close))
            End If
        Next
    End Sub

    ' Chooses the export folder through the program's folder dialog.
    Public Sub ChooseFolder(folder As String)
        FolderToChoose = folder
        Dim dialog = CType(Form.GetType().GetProperty("FolderBrowserDialog1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), FolderBrowserDialog)
        dialog.SelectedPath = folder
        Click("setexportdirectory")
        FolderToChoose = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Stop()
        Form.Dispose()
        Console.SetOut(standardOutput)
        Environment.SetEnvironmentVariable("ALICE_LOGGER", Nothing)
        Environment.SetEnvironmentVariable("ALICE_LOGGER_VOLTS", Nothing)
        File.Delete(memoryFile)
    End Sub
End Class
