<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.erasememory = New System.Windows.Forms.Button()
        Me.countdatainlogger = New System.Windows.Forms.Button()
        Me.transferdatatopc = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.setexportdirectory = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.connect = New System.Windows.Forms.Button()
        Me.realtimeplot = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.incomingTextBox = New System.Windows.Forms.TextBox()
        Me.set_grange_button = New System.Windows.Forms.Button()
        Me.number_of_events = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.settime = New System.Windows.Forms.Button()
        Me.erase_validate_tb = New System.Windows.Forms.TextBox()
        Me.erase_validate_button = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rescan_button = New System.Windows.Forms.Button()
        Me.request_current_logger_time_button = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.scratchval = New System.Windows.Forms.TextBox()
        Me.TextBox3h = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.number_of_pages = New System.Windows.Forms.TextBox()
        Me.page_from = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.page_to = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.percent_complete_tb = New System.Windows.Forms.TextBox()
        Me.resume_transfer_button = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.voltage_TB = New System.Windows.Forms.TextBox()
        Me.voltage_check_button = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ComboHour = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboMonth = New System.Windows.Forms.ComboBox()
        Me.ComboDay = New System.Windows.Forms.ComboBox()
        Me.enable_realtime_button = New System.Windows.Forms.Button()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.exit_button = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.test_memory_button = New System.Windows.Forms.Button()
        Me.deviceSelect = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label27 = New System.Windows.Forms.Label()
        Me.aLiteGPSThresholdTB = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"+/- 2g", "+/- 16g", "+/- 4g", "+/- 8g"})
        Me.ComboBox1.Location = New System.Drawing.Point(433, 25)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(91, 32)
        Me.ComboBox1.TabIndex = 0
        '
        'erasememory
        '
        Me.erasememory.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.erasememory.Location = New System.Drawing.Point(6, 13)
        Me.erasememory.Name = "erasememory"
        Me.erasememory.Size = New System.Drawing.Size(149, 40)
        Me.erasememory.TabIndex = 4
        Me.erasememory.Text = "Erase memory"
        Me.erasememory.UseVisualStyleBackColor = True
        '
        'countdatainlogger
        '
        Me.countdatainlogger.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.countdatainlogger.Location = New System.Drawing.Point(6, 25)
        Me.countdatainlogger.Name = "countdatainlogger"
        Me.countdatainlogger.Size = New System.Drawing.Size(320, 42)
        Me.countdatainlogger.TabIndex = 5
        Me.countdatainlogger.Text = "Count data in logger"
        Me.countdatainlogger.UseVisualStyleBackColor = True
        '
        'transferdatatopc
        '
        Me.transferdatatopc.Enabled = False
        Me.transferdatatopc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.transferdatatopc.Location = New System.Drawing.Point(745, 51)
        Me.transferdatatopc.Name = "transferdatatopc"
        Me.transferdatatopc.Size = New System.Drawing.Size(324, 42)
        Me.transferdatatopc.TabIndex = 6
        Me.transferdatatopc.Text = "Transfer data to file on PC"
        Me.transferdatatopc.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(378, 67)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(320, 29)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "Filename"
        '
        'setexportdirectory
        '
        Me.setexportdirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.setexportdirectory.Location = New System.Drawing.Point(378, 102)
        Me.setexportdirectory.Name = "setexportdirectory"
        Me.setexportdirectory.Size = New System.Drawing.Size(320, 42)
        Me.setexportdirectory.TabIndex = 8
        Me.setexportdirectory.Text = "Set data export directory"
        Me.setexportdirectory.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(378, 152)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(320, 29)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.Text = "Export directory"
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(7, 15)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(121, 32)
        Me.ComboBox5.TabIndex = 10
        '
        'connect
        '
        Me.connect.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.connect.Location = New System.Drawing.Point(140, 9)
        Me.connect.Name = "connect"
        Me.connect.Size = New System.Drawing.Size(95, 42)
        Me.connect.TabIndex = 11
        Me.connect.Text = "Connect"
        Me.connect.UseVisualStyleBackColor = True
        '
        'realtimeplot
        '
        Me.realtimeplot.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.realtimeplot.Location = New System.Drawing.Point(6, 71)
        Me.realtimeplot.Name = "realtimeplot"
        Me.realtimeplot.Size = New System.Drawing.Size(209, 42)
        Me.realtimeplot.TabIndex = 12
        Me.realtimeplot.Text = "Start real time plot"
        Me.realtimeplot.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 460800
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(42, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 24)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Current time"
        '
        'incomingTextBox
        '
        Me.incomingTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incomingTextBox.ForeColor = System.Drawing.Color.Gray
        Me.incomingTextBox.Location = New System.Drawing.Point(687, 173)
        Me.incomingTextBox.Name = "incomingTextBox"
        Me.incomingTextBox.Size = New System.Drawing.Size(286, 31)
        Me.incomingTextBox.TabIndex = 14
        Me.incomingTextBox.Visible = False
        '
        'set_grange_button
        '
        Me.set_grange_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.set_grange_button.Location = New System.Drawing.Point(1446, 130)
        Me.set_grange_button.Name = "set_grange_button"
        Me.set_grange_button.Size = New System.Drawing.Size(320, 42)
        Me.set_grange_button.TabIndex = 15
        Me.set_grange_button.Text = "Send parameters"
        Me.set_grange_button.UseVisualStyleBackColor = True
        Me.set_grange_button.Visible = False
        '
        'number_of_events
        '
        Me.number_of_events.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_of_events.Location = New System.Drawing.Point(6, 108)
        Me.number_of_events.Name = "number_of_events"
        Me.number_of_events.ReadOnly = True
        Me.number_of_events.Size = New System.Drawing.Size(148, 29)
        Me.number_of_events.TabIndex = 16
        Me.number_of_events.Text = "-"
        Me.number_of_events.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(160, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Data points"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(42, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 24)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Current date"
        '
        'settime
        '
        Me.settime.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.settime.Location = New System.Drawing.Point(6, 116)
        Me.settime.Name = "settime"
        Me.settime.Size = New System.Drawing.Size(320, 42)
        Me.settime.TabIndex = 17
        Me.settime.Text = "Send current Date / Time to logger"
        Me.settime.UseVisualStyleBackColor = True
        '
        'erase_validate_tb
        '
        Me.erase_validate_tb.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.erase_validate_tb.Location = New System.Drawing.Point(158, 18)
        Me.erase_validate_tb.Name = "erase_validate_tb"
        Me.erase_validate_tb.Size = New System.Drawing.Size(61, 29)
        Me.erase_validate_tb.TabIndex = 18
        Me.erase_validate_tb.Text = "0"
        Me.erase_validate_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.erase_validate_tb.Visible = False
        '
        'erase_validate_button
        '
        Me.erase_validate_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.erase_validate_button.Location = New System.Drawing.Point(221, 13)
        Me.erase_validate_button.Name = "erase_validate_button"
        Me.erase_validate_button.Size = New System.Drawing.Size(88, 40)
        Me.erase_validate_button.TabIndex = 19
        Me.erase_validate_button.Text = "Confirm"
        Me.erase_validate_button.UseVisualStyleBackColor = True
        Me.erase_validate_button.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(223, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "(HH:MM:SS)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(223, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 20)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "(DD/MM/YY)"
        '
        'rescan_button
        '
        Me.rescan_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rescan_button.Location = New System.Drawing.Point(241, 9)
        Me.rescan_button.Name = "rescan_button"
        Me.rescan_button.Size = New System.Drawing.Size(86, 42)
        Me.rescan_button.TabIndex = 20
        Me.rescan_button.Text = "Rescan"
        Me.rescan_button.UseVisualStyleBackColor = True
        '
        'request_current_logger_time_button
        '
        Me.request_current_logger_time_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.request_current_logger_time_button.Location = New System.Drawing.Point(346, 116)
        Me.request_current_logger_time_button.Name = "request_current_logger_time_button"
        Me.request_current_logger_time_button.Size = New System.Drawing.Size(320, 42)
        Me.request_current_logger_time_button.TabIndex = 21
        Me.request_current_logger_time_button.Text = "Request current logger time value"
        Me.request_current_logger_time_button.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1453, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Diag info"
        Me.Label8.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(555, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 20)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "(HH:MM:SS)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(555, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "(DD/MM/YY)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(374, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 24)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Current time"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(374, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 24)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Current date"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(171, 25)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "PC / Laptop time"
        '
        'scratchval
        '
        Me.scratchval.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scratchval.ForeColor = System.Drawing.Color.Gray
        Me.scratchval.Location = New System.Drawing.Point(1648, 220)
        Me.scratchval.Name = "scratchval"
        Me.scratchval.Size = New System.Drawing.Size(108, 26)
        Me.scratchval.TabIndex = 14
        Me.scratchval.Visible = False
        '
        'TextBox3h
        '
        Me.TextBox3h.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3h.ForeColor = System.Drawing.Color.Gray
        Me.TextBox3h.Location = New System.Drawing.Point(1432, 348)
        Me.TextBox3h.Multiline = True
        Me.TextBox3h.Name = "TextBox3h"
        Me.TextBox3h.Size = New System.Drawing.Size(204, 33)
        Me.TextBox3h.TabIndex = 14
        Me.TextBox3h.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(160, 149)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 20)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Pages"
        '
        'number_of_pages
        '
        Me.number_of_pages.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.number_of_pages.Location = New System.Drawing.Point(6, 143)
        Me.number_of_pages.Name = "number_of_pages"
        Me.number_of_pages.ReadOnly = True
        Me.number_of_pages.Size = New System.Drawing.Size(148, 29)
        Me.number_of_pages.TabIndex = 16
        Me.number_of_pages.Text = "-"
        Me.number_of_pages.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'page_from
        '
        Me.page_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.page_from.Location = New System.Drawing.Point(1548, 178)
        Me.page_from.Name = "page_from"
        Me.page_from.Size = New System.Drawing.Size(86, 29)
        Me.page_from.TabIndex = 16
        Me.page_from.Text = "0"
        Me.page_from.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.page_from.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1442, 184)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 20)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Export pages:"
        Me.Label17.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(1643, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 20)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "To"
        Me.Label18.Visible = False
        '
        'page_to
        '
        Me.page_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.page_to.Location = New System.Drawing.Point(1680, 178)
        Me.page_to.Name = "page_to"
        Me.page_to.Size = New System.Drawing.Size(86, 29)
        Me.page_to.TabIndex = 16
        Me.page_to.Text = "1"
        Me.page_to.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.page_to.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(752, 108)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 20)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Progress"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(830, 103)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(123, 29)
        Me.TextBox3.TabIndex = 18
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(745, 142)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(236, 42)
        Me.ProgressBar1.TabIndex = 23
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"10", "20", "40", "80", "200"})
        Me.ComboBox2.Location = New System.Drawing.Point(433, 62)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(91, 32)
        Me.ComboBox2.TabIndex = 24
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(234, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(193, 24)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Acceleration 'g range'"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(234, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(198, 24)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Acc freq (Mag at 1/6th)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(341, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Logger time"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(378, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(206, 24)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Export data to filename:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(117, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Memory usage:"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(129, 73)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(116, 29)
        Me.ProgressBar2.TabIndex = 26
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(251, 73)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(49, 29)
        Me.TextBox4.TabIndex = 27
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(303, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 20)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "%"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCoral
        Me.Panel1.Controls.Add(Me.erasememory)
        Me.Panel1.Controls.Add(Me.erase_validate_tb)
        Me.Panel1.Controls.Add(Me.erase_validate_button)
        Me.Panel1.Location = New System.Drawing.Point(6, 144)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 65)
        Me.Panel1.TabIndex = 28
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(655, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(423, 50)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Deploy by waking with magnet"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Lime
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Location = New System.Drawing.Point(1107, 76)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(157, 89)
        Me.Panel2.TabIndex = 30
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(18, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(127, 39)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "All Set!"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.settime)
        Me.GroupBox1.Controls.Add(Me.request_current_logger_time_button)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(674, 178)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Logger timing"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.percent_complete_tb)
        Me.GroupBox2.Controls.Add(Me.resume_transfer_button)
        Me.GroupBox2.Controls.Add(Me.countdatainlogger)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.setexportdirectory)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.number_of_events)
        Me.GroupBox2.Controls.Add(Me.ProgressBar2)
        Me.GroupBox2.Controls.Add(Me.number_of_pages)
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.transferdatatopc)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 241)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1078, 188)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Data extraction"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(394, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 31
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(743, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(324, 42)
        Me.Button3.TabIndex = 30
        Me.Button3.Text = "Transfer all data from logger"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'percent_complete_tb
        '
        Me.percent_complete_tb.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent_complete_tb.Location = New System.Drawing.Point(987, 148)
        Me.percent_complete_tb.Name = "percent_complete_tb"
        Me.percent_complete_tb.Size = New System.Drawing.Size(80, 29)
        Me.percent_complete_tb.TabIndex = 29
        Me.percent_complete_tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'resume_transfer_button
        '
        Me.resume_transfer_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.resume_transfer_button.Location = New System.Drawing.Point(959, 96)
        Me.resume_transfer_button.Name = "resume_transfer_button"
        Me.resume_transfer_button.Size = New System.Drawing.Size(108, 42)
        Me.resume_transfer_button.TabIndex = 28
        Me.resume_transfer_button.Text = "Resume"
        Me.resume_transfer_button.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.aLiteGPSThresholdTB)
        Me.GroupBox3.Controls.Add(Me.voltage_TB)
        Me.GroupBox3.Controls.Add(Me.voltage_check_button)
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.ComboHour)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.ComboMonth)
        Me.GroupBox3.Controls.Add(Me.ComboDay)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Controls.Add(Me.ComboBox2)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(7, 435)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1213, 215)
        Me.GroupBox3.TabIndex = 33
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Prepare for deployment"
        '
        'voltage_TB
        '
        Me.voltage_TB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.voltage_TB.Location = New System.Drawing.Point(164, 25)
        Me.voltage_TB.Name = "voltage_TB"
        Me.voltage_TB.Size = New System.Drawing.Size(64, 29)
        Me.voltage_TB.TabIndex = 37
        Me.voltage_TB.Text = "0"
        Me.voltage_TB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'voltage_check_button
        '
        Me.voltage_check_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.voltage_check_button.Location = New System.Drawing.Point(11, 25)
        Me.voltage_check_button.Name = "voltage_check_button"
        Me.voltage_check_button.Size = New System.Drawing.Size(143, 29)
        Me.voltage_check_button.TabIndex = 36
        Me.voltage_check_button.Text = "Voltage check"
        Me.voltage_check_button.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(591, 122)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(561, 50)
        Me.Button5.TabIndex = 35
        Me.Button5.Text = "Begin logging at the above hour and date"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'ComboHour
        '
        Me.ComboHour.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.ComboHour.FormattingEnabled = True
        Me.ComboHour.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.ComboHour.Location = New System.Drawing.Point(743, 83)
        Me.ComboHour.Name = "ComboHour"
        Me.ComboHour.Size = New System.Drawing.Size(63, 32)
        Me.ComboHour.TabIndex = 34
        Me.ComboHour.Text = "00"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(612, 89)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 26)
        Me.Label26.TabIndex = 33
        Me.Label26.Text = "OR:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Label25.Location = New System.Drawing.Point(676, 90)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(52, 24)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "Hour"
        '
        'ComboMonth
        '
        Me.ComboMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.ComboMonth.FormattingEnabled = True
        Me.ComboMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.ComboMonth.Location = New System.Drawing.Point(922, 83)
        Me.ComboMonth.Name = "ComboMonth"
        Me.ComboMonth.Size = New System.Drawing.Size(121, 32)
        Me.ComboMonth.TabIndex = 32
        Me.ComboMonth.Text = "January"
        '
        'ComboDay
        '
        Me.ComboDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.ComboDay.FormattingEnabled = True
        Me.ComboDay.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.ComboDay.Location = New System.Drawing.Point(831, 84)
        Me.ComboDay.Name = "ComboDay"
        Me.ComboDay.Size = New System.Drawing.Size(64, 32)
        Me.ComboDay.TabIndex = 31
        Me.ComboDay.Text = "01"
        '
        'enable_realtime_button
        '
        Me.enable_realtime_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enable_realtime_button.Location = New System.Drawing.Point(6, 23)
        Me.enable_realtime_button.Name = "enable_realtime_button"
        Me.enable_realtime_button.Size = New System.Drawing.Size(209, 42)
        Me.enable_realtime_button.TabIndex = 34
        Me.enable_realtime_button.Text = "Enable real time plot"
        Me.enable_realtime_button.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(1390, 408)
        Me.Chart1.Name = "Chart1"
        Series1.BorderWidth = 4
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series1.Color = System.Drawing.Color.Red
        Series1.Legend = "Legend1"
        Series1.Name = "Acc X axis"
        Series2.BorderWidth = 4
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series2.Color = System.Drawing.Color.Lime
        Series2.Legend = "Legend1"
        Series2.Name = "Acc Y axis"
        Series3.BorderWidth = 4
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series3.Color = System.Drawing.Color.Blue
        Series3.Legend = "Legend1"
        Series3.Name = "Acc Z axis"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Series.Add(Series3)
        Me.Chart1.Size = New System.Drawing.Size(1359, 210)
        Me.Chart1.TabIndex = 35
        Me.Chart1.Text = "Chart1"
        Me.Chart1.Visible = False
        '
        'Chart2
        '
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Legend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend2)
        Me.Chart2.Location = New System.Drawing.Point(1390, 624)
        Me.Chart2.Name = "Chart2"
        Series4.BorderWidth = 4
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series4.Color = System.Drawing.Color.Red
        Series4.Legend = "Legend1"
        Series4.Name = "Mag X axis"
        Series5.BorderWidth = 4
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series5.Color = System.Drawing.Color.Lime
        Series5.Legend = "Legend1"
        Series5.Name = "Mag Y axis"
        Series6.BorderWidth = 4
        Series6.ChartArea = "ChartArea1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series6.Color = System.Drawing.Color.Blue
        Series6.Legend = "Legend1"
        Series6.Name = "Mag Z axis"
        Me.Chart2.Series.Add(Series4)
        Me.Chart2.Series.Add(Series5)
        Me.Chart2.Series.Add(Series6)
        Me.Chart2.Size = New System.Drawing.Size(1359, 218)
        Me.Chart2.TabIndex = 37
        Me.Chart2.Text = "Chart2"
        Me.Chart2.Visible = False
        '
        'exit_button
        '
        Me.exit_button.BackColor = System.Drawing.Color.Red
        Me.exit_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exit_button.Location = New System.Drawing.Point(1090, 241)
        Me.exit_button.Name = "exit_button"
        Me.exit_button.Size = New System.Drawing.Size(130, 188)
        Me.exit_button.TabIndex = 38
        Me.exit_button.Text = "Exit App"
        Me.exit_button.UseVisualStyleBackColor = False
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(369, 31)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(67, 29)
        Me.TextBox5.TabIndex = 39
        Me.TextBox5.Text = "2"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(221, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(142, 20)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Acceleration range"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(442, 25)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 42)
        Me.Button2.TabIndex = 40
        Me.Button2.Text = "Set"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Olive
        Me.GroupBox4.Controls.Add(Me.enable_realtime_button)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.realtimeplot)
        Me.GroupBox4.Controls.Add(Me.TextBox5)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(687, 57)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(533, 115)
        Me.GroupBox4.TabIndex = 41
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Real time plots"
        '
        'test_memory_button
        '
        Me.test_memory_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.test_memory_button.Location = New System.Drawing.Point(512, 9)
        Me.test_memory_button.Name = "test_memory_button"
        Me.test_memory_button.Size = New System.Drawing.Size(169, 42)
        Me.test_memory_button.TabIndex = 42
        Me.test_memory_button.Text = "Test memory"
        Me.test_memory_button.UseVisualStyleBackColor = True
        Me.test_memory_button.Visible = False
        '
        'deviceSelect
        '
        Me.deviceSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.deviceSelect.FormattingEnabled = True
        Me.deviceSelect.Items.AddRange(New Object() {"Alice1.0", "Alice2.0"})
        Me.deviceSelect.Location = New System.Drawing.Point(333, 14)
        Me.deviceSelect.Name = "deviceSelect"
        Me.deviceSelect.Size = New System.Drawing.Size(107, 32)
        Me.deviceSelect.TabIndex = 43
        Me.deviceSelect.Text = "Alice1.0"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Gray
        Me.TextBox6.Location = New System.Drawing.Point(687, 204)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(286, 31)
        Me.TextBox6.TabIndex = 14
        Me.TextBox6.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 108)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(429, 24)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "'A_LITE_GPS' light threshold (0 'dark' - 4095 'light')"
        '
        'aLiteGPSThresholdTB
        '
        Me.aLiteGPSThresholdTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.aLiteGPSThresholdTB.Location = New System.Drawing.Point(433, 105)
        Me.aLiteGPSThresholdTB.Name = "aLiteGPSThresholdTB"
        Me.aLiteGPSThresholdTB.Size = New System.Drawing.Size(91, 29)
        Me.aLiteGPSThresholdTB.TabIndex = 37
        Me.aLiteGPSThresholdTB.Text = "4095"
        Me.aLiteGPSThresholdTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1228, 668)
        Me.ControlBox = False
        Me.Controls.Add(Me.deviceSelect)
        Me.Controls.Add(Me.test_memory_button)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.exit_button)
        Me.Controls.Add(Me.Chart2)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.incomingTextBox)
        Me.Controls.Add(Me.scratchval)
        Me.Controls.Add(Me.rescan_button)
        Me.Controls.Add(Me.page_to)
        Me.Controls.Add(Me.page_from)
        Me.Controls.Add(Me.set_grange_button)
        Me.Controls.Add(Me.TextBox3h)
        Me.Controls.Add(Me.connect)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.MaximumSize = New System.Drawing.Size(1244, 707)
        Me.MinimumSize = New System.Drawing.Size(1244, 707)
        Me.Name = "Form1"
        Me.Text = "Alice Comm's v4"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents erasememory As Button
    Friend WithEvents countdatainlogger As Button
    Friend WithEvents transferdatatopc As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents setexportdirectory As Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents connect As Button
    Friend WithEvents realtimeplot As Button
    Friend WithEvents SerialPort1 As IO.Ports.SerialPort
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label3 As Label
    Friend WithEvents incomingTextBox As TextBox
    Friend WithEvents set_grange_button As Button
    Friend WithEvents number_of_events As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents settime As Button
    Friend WithEvents erase_validate_tb As TextBox
    Friend WithEvents erase_validate_button As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents rescan_button As Button
    Friend WithEvents request_current_logger_time_button As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents scratchval As TextBox
    Friend WithEvents TextBox3h As TextBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Label16 As Label
    Friend WithEvents number_of_pages As TextBox
    Friend WithEvents page_from As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents page_to As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents ProgressBar2 As ProgressBar
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label22 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents enable_realtime_button As Button
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents Chart2 As DataVisualization.Charting.Chart
    Friend WithEvents exit_button As Button
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents test_memory_button As Button
    Friend WithEvents resume_transfer_button As Button
    Friend WithEvents percent_complete_tb As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents ComboHour As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents ComboMonth As ComboBox
    Friend WithEvents ComboDay As ComboBox
    Friend WithEvents Label26 As Label
    Friend WithEvents deviceSelect As ComboBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents voltage_TB As TextBox
    Friend WithEvents voltage_check_button As Button
    Friend WithEvents Timer2 As Timer
    Friend WithEvents aLiteGPSThresholdTB As TextBox
    Friend WithEvents Label27 As Label
End Class
