' Handles the form's startup and shutdown, the USB HID plug and read events, and the reading and
' writing of four accelerometer calibration values through one-byte command reports. A reply
' reaches the form through OnRead: PassBuffer copies the report past its first byte, and
' PortDataReceived decodes it into the shared field line and sets DataReceived, but only while
' read_bt is set. Request code sets read_bt, clears DataReceived, sends a command and spins on
' DoEvents until the flag comes back. Every request first checks that the connection button is
' green, the colour OnPlugged gives it. Each sent and received line is echoed to TextBox_INPUT,
' and its change handler appends each completed line to temp.log in the working folder.
Imports System.IO
Imports System.Text
Imports System.Threading
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops a second running copy, sets the culture and opens the HID link. It then gives the data
    ''' tables their columns and starts the range values. It disables every settings control until
    ''' the settings radio button is chosen. A timestamp line is appended to temp.log last.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A named mutex is shared across processes. WaitOne with a zero timeout returns False at
        ' once when another process holds it. End then stops this copy before anything else is set
        ' up.
        objMutex = New System.Threading.Mutex(False, "MyApplicationName")
        If objMutex.WaitOne(0, False) = False Then
            objMutex.Close()
            objMutex = Nothing
            MessageBox.Show("Another instance is already running!")
            End
        End If

        ' en-US makes numeric text conversions in this form read a dot as the decimal separator,
        ' whatever the Windows regional settings are. The calibration boxes rely on this.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        ' The connection is opened before any request handler can run, since every request control
        ' starts disabled below.
        ConnectToHID(Me)

        ' With read_bt False, PortDataReceived ignores reports that arrive before any request.
        ' DataReceived True means no wait is pending.
        read_bt = False
        DataReceived = True

        Button_RUN.Enabled = False

        'DATA TABLE
        dt_acc.Columns.Add("CH0")
        dt_acc.Columns.Add("CH1")

        ' Each table gets its column layout once here, before any row is added. Columns added by
        ' name alone hold text.
        dt_pre.Columns.Add("CH0")
        dt_pre.Columns.Add("CH1")

        ' dt_alt gets seventeen channel columns, CH0 to CH16, while the other channel tables get
        ' two each.
        dt_alt.Columns.Add("CH0")
        dt_alt.Columns.Add("CH1")
        dt_alt.Columns.Add("CH2")
        dt_alt.Columns.Add("CH3")
        dt_alt.Columns.Add("CH4")
        dt_alt.Columns.Add("CH5")
        dt_alt.Columns.Add("CH6")
        dt_alt.Columns.Add("CH7")
        dt_alt.Columns.Add("CH8")
        dt_alt.Columns.Add("CH9")
        dt_alt.Columns.Add("CH10")
        dt_alt.Columns.Add("CH11")
        dt_alt.Columns.Add("CH12")
        dt_alt.Columns.Add("CH13")
        dt_alt.Columns.Add("CH14")
        dt_alt.Columns.Add("CH15")
        dt_alt.Columns.Add("CH16")

        dt_tmp.Columns.Add("CH0")
        dt_tmp.Columns.Add("CH1")

        ' dt_vel uses named columns instead of channel numbers; only the names are set here.
        dt_vel.Columns.Add("x")
        dt_vel.Columns.Add("y")
        dt_vel.Columns.Add("Sw")
        dt_vel.Columns.Add("Swx")
        dt_vel.Columns.Add("Swx2")
        dt_vel.Columns.Add("Swy")
        dt_vel.Columns.Add("Swxy")
        dt_vel.Columns.Add("D")
        dt_vel.Columns.Add("b")
        dt_vel.Columns.Add("m")
        dt_vel.Columns.Add("y1")

        ' Minimums start at 1000000 and maximums at -1000000, the reverse of a range. A first
        ' value such as 12.5 is below the one and above the other.
        acc_min = 1000000
        alt_min = 1000000
        pre_min = 1000000
        vel_min = 1000000
        tmp_min = 1000000

        acc_max = -1000000
        alt_max = -1000000
        pre_max = -1000000
        vel_max = -1000000
        tmp_max = -1000000

        ' All mode radio buttons start unchecked, so no mode's controls are enabled until the user
        ' picks one.
        RadioButton_SETTINGS.Checked = False
        RadioButton_REAL_TIME.Checked = False
        RadioButton_OPEN.Checked = False
        RadioButton_DOWNLOAD_MEMORY.Checked = False
        RadioButton_FORMAT_MEMORY.Checked = False
        RadioButton_SAVE.Checked = False

        RadioButton1.Checked = True

        ' The settings and calibration controls start disabled.
        ' RadioButton_SETTINGS_CheckedChanged is where they are turned on.
        Button_READ_SETTINGS.Enabled = False
        Button_APLLY_SETTINGS.Enabled = False
        ComboBox_OUT1.Enabled = False
        TextBox_OUT1.Enabled = False
        ComboBox_ONTIME_OUT1.Enabled = False

        ComboBox_OUT2.Enabled = False
        TextBox_OUT2.Enabled = False
        ComboBox_ONTIME_OUT2.Enabled = False

        ComboBox_OUT3.Enabled = False
        TextBox_OUT3.Enabled = False
        ComboBox_ONTIME_OUT3.Enabled = False

        ComboBox_OUT4.Enabled = False
        TextBox_OUT4.Enabled = False
        ComboBox_ONTIME_OUT4.Enabled = False

        Button_READ_ACC.Enabled = False
        Button_APPLY_ACC.Enabled = False

        CheckBox_ACC_CAL_0.Enabled = False
        TextBox_ACC_CAL_0.Enabled = False

        CheckBox_ACC_CAL_270.Enabled = False
        TextBox_ACC_CAL_270.Enabled = False

        TextBox_ACC_CAL_90.Enabled = False
        CheckBox_ACC_CAL_90.Enabled = False

        TextBox_ACC_CAL_180.Enabled = False
        CheckBox_ACC_CAL_180.Enabled = False

        ' The progress box stays hidden until some operation shows it.
        TextBox_Progress.Visible = False

        Try
            ' Append mode True keeps earlier sessions in the log. Each session starts with an
            ' apostrophe-prefixed timestamp, the same prefix the 'S: and 'R: lines carry.
            sw = My.Computer.FileSystem.OpenTextFileWriter(Directory.GetCurrentDirectory & "\temp.log", True)
            sw.WriteLine("'" & Format(Now, "General Date"))
            sw.Close()
        Catch ex As Exception
            ' A failure only shows a message; the form still finishes loading.
            MsgBox("THE temp.log FILE CAN NOT BE OPENED." & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "TEMP.LOG")
        End Try

    End Sub

    ''' <summary>
    ''' The HID link is closed first, then the single-instance mutex handle taken in Form1_Load.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        DisconnectFromHID()

        objMutex.Close()
        objMutex = Nothing

    End Sub

    ''' <summary>
    ''' Runs when a HID device is attached. Only a device whose vendor and product IDs both match
    ''' VendorID1 and ProductID1 turns the button green. That colour is the connected test every
    ''' request in this file checks.
    ''' </summary>
    Public Sub OnPlugged(ByVal pHandle1 As Integer)

        BufferIn(0) = 0                                                    'This prevents the wrong buffer's data from being displayed.
        If (hidGetVendorID(pHandle1) = VendorID1 And _
             hidGetProductID(pHandle1) = ProductID1) Then
            Button_VELROTEC_M.BackColor = Drawing.Color.Green
            Button_VELROTEC_M.Text = "VELROTEC UV USB CONNECTED"
        End If

    End Sub

    Public Sub OnUnplugged(ByVal pHandle1 As Integer)

        ' The same ID match as OnPlugged, so unplugging some other HID device leaves the state
        ' alone.
        If (hidGetVendorID(pHandle1) = VendorID1 And _
            hidGetProductID(pHandle1) = ProductID1) Then
            ' Read notification for the device is switched off. The brown colour then makes every
            ' later request show USB NOT CONNECTED instead of writing.
            hidSetReadNotify(hidGetHandle(VendorID1, ProductID1), False)
            Button_VELROTEC_M.BackColor = Drawing.Color.Brown
            Button_VELROTEC_M.Text = "VELROTEC UV USB NOT CONNECTED"
            Button_RUN.Text = "RUN"
        End If


    End Sub

    ''' <summary>
    ''' Refreshes the shared pHandle1 field and turns read notification on for the matching device.
    ''' OnPlugged only changes the button and does not do this.
    ''' </summary>
    Public Sub OnChanged()
        pHandle1 = hidGetHandle(VendorID1, ProductID1)
        hidSetReadNotify(hidGetHandle(VendorID1, ProductID1), True) 'Set th Read Notify. 
    End Sub

    Public Sub OnRead(ByVal pHandle1 As Integer)
        ' PortDataReceived runs only when hidRead got a report, so a failed read is not taken for a
        ' reply.
        If hidRead(pHandle1, BufferIn(0)) = True Then
            ' PassBuffer must run first, because PortDataReceived decodes TempBuffer, not
            ' BufferIn.
            PassBuffer()
            PortDataReceived()
        End If
    End Sub

    ''' <summary>
    ''' Drops the first byte of BufferIn and moves the rest down one place into TempBuffer. ReDim
    ''' without Preserve gives a fresh zeroed array on each call, sized like BufferIn, so its last
    ''' slot stays 0. For example, with UBound 64, BufferIn(1..64) lands in TempBuffer(0..63) and
    ''' TempBuffer(64) is 0.
    ''' </summary>
    Public Sub PassBuffer()

        ReDim TempBuffer(UBound(BufferIn))

        For i = 1 To UBound(BufferIn)      ' Get the current byte array.
            TempBuffer(i - 1) = BufferIn(i)
        Next i

    End Sub

    ''' <summary>
    ''' Decodes the whole TempBuffer as ASCII into the shared field line, and the waiting request
    ''' copies that into a text box. When read_bt is False, a report is dropped without touching
    ''' line or the flag.
    ''' </summary>
    Public Sub PortDataReceived()
        If read_bt Then
            line = System.Text.Encoding.ASCII.GetString(TempBuffer)
            ' 'R: marks a received line, as 'S: marks a sent one. NewLine is appended separately,
            ' and only that second append makes TextBox_INPUT_TextChanged write the line to the
            ' log.
            TextBox_INPUT.AppendText("'R: " + line)
            TextBox_INPUT.AppendText(System.Environment.NewLine)
            ' Setting this releases the DoEvents loops that wait for a reply.
            DataReceived = True
        End If


    End Sub

    ''' <summary>
    ''' Runs after Load, which has already appended to temp.log. The size is in units of 1024 ^ 2 =
    ''' 1048576 bytes, so a 3145728-byte log gives 3 and brings up the prompt, while exactly 2 does
    ''' not. Cancel keeps the log, and OK overwrites it with a single new timestamp line.
    ''' </summary>
    Private Sub GARVEVEL_APP_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        infoReader = My.Computer.FileSystem.GetFileInfo(Directory.GetCurrentDirectory & "\temp.log")
        megabytes = Math.Round(infoReader.Length / 1024 ^ 2, 2)
        If megabytes > 2 Then
            If MsgBox("LOG FILE IS " & megabytes & "MB, CLEAR LOG FILE?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "MESSAGE") = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                Try
                    sw = My.Computer.FileSystem.OpenTextFileWriter(Directory.GetCurrentDirectory & "\temp.log", False)
                    sw.WriteLine("'" & Format(Now, "General Date"))
                    sw.Close()
                Catch ex As Exception
                    MsgBox("THE temp.log FILE CAN NOT BE OPENED." & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "TEMP.LOG")
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes one log line each time a line of TextBox_INPUT is completed. After an append that
    ''' ends in a newline, Lines ends with an empty element, and the element before it is the
    ''' finished line. Appending "'S: 124" plus NewLine gives Lines ending in "'S: 124" and "", so
    ''' that line goes to temp.log. Appending "'R: " + line alone leaves a non-empty last element
    ''' and writes nothing until its NewLine follows.
    ''' </summary>
    Private Sub TextBox_INPUT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_INPUT.TextChanged
        Try
            If TextBox_INPUT.Text <> "" Then

                temp_string_array = TextBox_INPUT.Lines

                If temp_string_array(UBound(temp_string_array)) = "" And temp_string_array(UBound(temp_string_array) - 1) <> "" Then
                    ' The file is opened and closed for each line, so every completed line is on
                    ' disk before the next append.
                    sw = My.Computer.FileSystem.OpenTextFileWriter(Directory.GetCurrentDirectory & "\temp.log", True)
                    sw.WriteLine(temp_string_array(UBound(temp_string_array) - 1))
                    sw.Close()
                End If

            End If
        Catch ex As Exception
            MsgBox("THE temp.log FILE CAN NOT BE OPENED.", MsgBoxStyle.OkOnly, "TEMP.LOG")
        End Try

    End Sub

    ''' <summary>
    ''' Checking enables every settings and calibration control, empties the output boxes and sets
    ''' the calibration boxes to 0. Unchecking disables them and unchecks the calibration check
    ''' boxes. That ends the polling loops below, since each one runs only while its own box is
    ''' checked.
    ''' </summary>
    Private Sub RadioButton_SETTINGS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_SETTINGS.CheckedChanged
        If RadioButton_SETTINGS.Checked Then

            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True

            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            ComboBox_OUT1.Enabled = True
            TextBox_OUT1.Enabled = True
            ComboBox_ONTIME_OUT1.Enabled = True

            ComboBox_OUT2.Enabled = True
            TextBox_OUT2.Enabled = True
            ComboBox_ONTIME_OUT2.Enabled = True

            ComboBox_OUT3.Enabled = True
            TextBox_OUT3.Enabled = True
            ComboBox_ONTIME_OUT3.Enabled = True

            ComboBox_OUT4.Enabled = True
            TextBox_OUT4.Enabled = True
            ComboBox_ONTIME_OUT4.Enabled = True

            Button_READ_ACC.Enabled = True
            Button_APPLY_ACC.Enabled = True

            CheckBox_ACC_CAL_0.Enabled = True
            TextBox_ACC_CAL_0.Enabled = True

            CheckBox_ACC_CAL_270.Enabled = True
            TextBox_ACC_CAL_270.Enabled = True

            TextBox_ACC_CAL_90.Enabled = True
            CheckBox_ACC_CAL_90.Enabled = True

            TextBox_ACC_CAL_180.Enabled = True
            CheckBox_ACC_CAL_180.Enabled = True

            TextBox_OUT1.Text = ""
            TextBox_OUT2.Text = ""
            TextBox_OUT3.Text = ""
            TextBox_OUT4.Text = ""

            ' The number 0 becomes the text "0", a value the check in Button_APPLY_ACC_Click
            ' accepts.
            TextBox_ACC_CAL_0.Text = 0
            TextBox_ACC_CAL_90.Text = 0
            TextBox_ACC_CAL_180.Text = 0
            TextBox_ACC_CAL_270.Text = 0

        Else

            Button_READ_SETTINGS.Enabled = False
            Button_APLLY_SETTINGS.Enabled = False
            ComboBox_OUT1.Enabled = False
            TextBox_OUT1.Enabled = False
            ComboBox_ONTIME_OUT1.Enabled = False

            ComboBox_OUT2.Enabled = False
            TextBox_OUT2.Enabled = False
            ComboBox_ONTIME_OUT2.Enabled = False

            ComboBox_OUT3.Enabled = False
            TextBox_OUT3.Enabled = False
            ComboBox_ONTIME_OUT3.Enabled = False

            ComboBox_OUT4.Enabled = False
            TextBox_OUT4.Enabled = False
            ComboBox_ONTIME_OUT4.Enabled = False

            Button_READ_ACC.Enabled = False
            Button_APPLY_ACC.Enabled = False

            CheckBox_ACC_CAL_0.Enabled = False
            TextBox_ACC_CAL_0.Enabled = False

            CheckBox_ACC_CAL_270.Enabled = False
            TextBox_ACC_CAL_270.Enabled = False

            TextBox_ACC_CAL_90.Enabled = False
            CheckBox_ACC_CAL_90.Enabled = False

            TextBox_ACC_CAL_180.Enabled = False
            CheckBox_ACC_CAL_180.Enabled = False

            CheckBox_ACC_CAL_270.Checked = False
            CheckBox_ACC_CAL_180.Checked = False
            CheckBox_ACC_CAL_90.Checked = False
            CheckBox_ACC_CAL_0.Checked = False

            TextBox_OUT1.Clear()
            TextBox_ACC_CAL_0.Clear()
            TextBox_ACC_CAL_270.Clear()
            TextBox_ACC_CAL_180.Clear()
            TextBox_ACC_CAL_90.Clear()

        End If
    End Sub

    ''' <summary>
    ''' Reads the four calibration values in order with commands 124 to 127. Each command is sent
    ''' only after the previous reply has set DataReceived, because all replies share the one line
    ''' field and flag. Each reply's text goes into its box, with a 7 ms pause before the next
    ''' command.
    ''' </summary>
    Private Sub Button_READ_ACC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_READ_ACC.Click
        If (Button_VELROTEC_M.BackColor = Drawing.Color.Green) Then
            ' As in the settings read, the other requests stay disabled until the read ends.
            EnableSettingsRequests(False)
            ' read_bt must be True before the write so PortDataReceived accepts the reply.
            ' DataReceived is cleared so the wait below holds until that reply comes.
            read_bt = True
            DataReceived = False
            ' Each report is a leading 0 byte followed by the command byte, and hidWriteEx gets
            ' BufferOut(0) as the start of it. The receive side matches this by dropping
            ' BufferIn's first byte in PassBuffer.
            BufferOut(0) = 0 'R_ACC_CAL_0
            BufferOut(1) = 124
            TextBox_INPUT.AppendText("'S: 124" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            ' DoEvents keeps the form processing messages while waiting. The loop ends only when
            ' PortDataReceived sets DataReceived.
            While Not DataReceived
                Application.DoEvents()
            End While
            TextBox_ACC_CAL_0.Text = line
            ' The flag is cleared again before the next command, so the next wait cannot end on
            ' this reply.
            DataReceived = False
            Threading.Thread.Sleep(7)
            BufferOut(0) = 0 'R_ACC_CAL_90
            BufferOut(1) = 125
            TextBox_INPUT.AppendText("'S: 125" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While Not DataReceived
                Application.DoEvents()
            End While
            TextBox_ACC_CAL_90.Text = line
            DataReceived = False
            Threading.Thread.Sleep(7)
            BufferOut(0) = 0 'R_ACC_CAL_180
            BufferOut(1) = 126
            TextBox_INPUT.AppendText("'S: 126" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While Not DataReceived
                Application.DoEvents()
            End While
            TextBox_ACC_CAL_180.Text = line
            DataReceived = False
            Threading.Thread.Sleep(7)
            BufferOut(0) = 0 'R_ACC_CAL_270
            BufferOut(1) = 127
            TextBox_INPUT.AppendText("'S: 127" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While Not DataReceived
                Application.DoEvents()
            End While
            TextBox_ACC_CAL_270.Text = line
            DataReceived = False
            Threading.Thread.Sleep(7)
            EnableSettingsRequests(RadioButton_SETTINGS.Checked)
            read_bt = False
        Else
            If (MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok) Then
                CheckBox_ACC_CAL_0.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks all four boxes, then sends each value as four reports in this order: LSB register
    ''' code, low byte, MSB register code, high byte. The code pairs are 60/61, 62/63, 64/65 and
    ''' 66/67. No reply is awaited; only the 7 ms sleeps separate the writes.
    ''' </summary>
    Private Sub Button_APPLY_ACC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_APPLY_ACC.Click

        If (Button_VELROTEC_M.BackColor = Drawing.Color.Green) Then

            ' Each box must hold a whole number from 0 to 65535 before the first write, so a
            ' missing or wrong value sends nothing.
            For Each calibrationBox As TextBox In {TextBox_ACC_CAL_0, TextBox_ACC_CAL_90, TextBox_ACC_CAL_180, TextBox_ACC_CAL_270}
                If Not UInt16.TryParse(calibrationBox.Text, Nothing) Then
                    MsgBox("ENTER ACCELEROMETER CALIBRATION VALUES", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE")
                    Exit Sub
                End If
            Next

            ' The text converts implicitly under the en-US culture set in Load.
            ACC_CAL_0 = TextBox_ACC_CAL_0.Text    'READ/WRITE_ACC_CAL_0(60::61)=> accel calibr
            ' Only bytes(0) and bytes(1) are sent. On little-endian Windows these are the low and
            ' high bytes, so an integer 300 goes out as 44 then 1; the check above keeps the higher
            ' bytes 0.
            bytes = BitConverter.GetBytes(ACC_CAL_0)
            ' Each register code goes in its own report and the data byte follows in the next. For
            ' the value 300 the first group sends 60, 44, 61, 1.
            BufferOut(0) = 0
            BufferOut(1) = 60                     ' LSB W_ACC_CAL_0
            TextBox_INPUT.AppendText("'S: 60" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = bytes(0)               ' LSB W_ACC_CAL_0
            TextBox_INPUT.AppendText("'S: " + bytes(0).ToString + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = 61                     ' MSB W_ACC_CAL_0
            TextBox_INPUT.AppendText("'S: 61" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = bytes(1)               ' MSB W_ACC_CAL_0
            TextBox_INPUT.AppendText("'S: " + bytes(1).ToString + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            ACC_CAL_90 = TextBox_ACC_CAL_90.Text  'READ/WRITE_ACC_CAL_90(62::63)=> accel calibr
            bytes = BitConverter.GetBytes(ACC_CAL_90)
            ' Same four-report pattern for the 90 value, with codes 62 and 63.
            BufferOut(0) = 0
            BufferOut(1) = 62                     ' LSB W_ACC_CAL_90
            TextBox_INPUT.AppendText("'S: 62" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = bytes(0)               ' LSB W_ACC_CAL_90
            TextBox_INPUT.AppendText("'S: " + bytes(0).ToString + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = 63                     ' MSB W_ACC_CAL_90
            TextBox_INPUT.AppendText("'S: 63" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = bytes(1)               ' MSB W_ACC_CAL_90
            TextBox_INPUT.AppendText("'S: " + bytes(1).ToString + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            ACC_CAL_180 = TextBox_ACC_CAL_180.Text 'READ/WRITE_ACC_CAL_180(64::65)=> accel calibr
            bytes = BitConverter.GetBytes(ACC_CAL_180)
            ' Same pattern for the 180 value, with codes 64 and 65.
            BufferOut(0) = 0
            BufferOut(1) = 64                     ' LSB W_ACC_CAL_180
            TextBox_INPUT.AppendText("'S: 64" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = bytes(0)               ' LSB W_ACC_CAL_180
            TextBox_INPUT.AppendText("'S: " + bytes(0).ToString + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = 65                     ' MSB W_ACC_CAL_180
            TextBox_INPUT.AppendText("'S: 65" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = bytes(1)               ' MSB W_ACC_CAL_180
            TextBox_INPUT.AppendText("'S: " + bytes(1).ToString + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            ACC_CAL_270 = TextBox_ACC_CAL_270.Text 'READ/WRITE_ACC_CAL_270(66::67)=> accel calibr
            bytes = BitConverter.GetBytes(ACC_CAL_270)
            ' Same pattern for the 270 value, with codes 66 and 67. This is the last group sent.
            BufferOut(0) = 0
            BufferOut(1) = 66                     ' LSB W_ACC_CAL_270
            TextBox_INPUT.AppendText("'S: 66" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = bytes(0)               ' LSB W_ACC_CAL_270
            TextBox_INPUT.AppendText("'S: " + bytes(0).ToString + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = 67                     ' MSB W_ACC_CAL_270
            TextBox_INPUT.AppendText("'S: 67" + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = bytes(1)               ' MSB W_ACC_CAL_270
            TextBox_INPUT.AppendText("'S: " + bytes(1).ToString + System.Environment.NewLine)
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Threading.Thread.Sleep(7)

            read_bt = False
        Else
            If (MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok) Then
                CheckBox_ACC_CAL_0.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' While the box stays checked, polls the 0 value with command 120 and shows each reply in
    ''' TextBox_ACC_CAL_0. Unchecking the box ends the loop, and its Else branch turns the request
    ''' buttons back on.
    ''' </summary>
    Private Sub CheckBox_ACC_CAL_0_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ACC_CAL_0.CheckStateChanged
        If CheckBox_ACC_CAL_0.Checked Then
            If (Button_VELROTEC_M.BackColor = Drawing.Color.Green) Then

                TextBox_ACC_CAL_0.Enabled = True
                ' Unchecking the other boxes runs their Else branches, which re-enable the four
                ' request buttons. That is why the buttons are disabled only after these three
                ' lines.
                CheckBox_ACC_CAL_90.Checked = False
                CheckBox_ACC_CAL_180.Checked = False
                CheckBox_ACC_CAL_270.Checked = False
                ' Settings and calibration read and apply stay disabled while polling, so no other
                ' command shares the single reply flag. The Else branch below re-enables them.
                Button_READ_SETTINGS.Enabled = False
                Button_APLLY_SETTINGS.Enabled = False
                Button_READ_ACC.Enabled = False
                Button_APPLY_ACC.Enabled = False

                ' read_bt stays True for the whole loop, so every reply in it is accepted.
                read_bt = True
                DataReceived = False
                While CheckBox_ACC_CAL_0.Checked
                    'READ_ACC_CAL_0
                    BufferOut(0) = 0
                    BufferOut(1) = 120
                    TextBox_INPUT.AppendText("'S: 120" + System.Environment.NewLine)
                    hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                    ' The wait tests the box as well as the flag, so a wait with no reply still
                    ' ends when the box is unchecked.
                    While Not DataReceived And CheckBox_ACC_CAL_0.Checked
                        Application.DoEvents()
                    End While
                    ' Only a real reply replaces the text. When the wait ended by unchecking, the
                    ' box keeps its last value.
                    If DataReceived Then TextBox_ACC_CAL_0.Text = line
                    DataReceived = False

                    ' The wait also ends when the box is unchecked, so a lost reply cannot hold it.
                    ' Five hundred 1 ms sleeps with DoEvents poll at most about twice a second.
                    ' They keep the form responsive so the box can be unchecked.
                    For i = 0 To 499
                        Threading.Thread.Sleep(1)
                        Application.DoEvents()
                    Next
                End While
                ' Both flags are reset once polling stops, so later reports are ignored until the
                ' next request sets read_bt.
                DataReceived = False
                read_bt = False
            Else
                ' When not connected, the box is unchecked again. This runs the Else branch, which
                ' disables the box and re-enables the buttons.
                If (MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok) Then
                    CheckBox_ACC_CAL_0.Checked = False
                End If
            End If

        Else
            TextBox_ACC_CAL_0.Enabled = False
            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            Button_READ_ACC.Enabled = True
            Button_APPLY_ACC.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Same polling as the 0 handler, with command 121 and TextBox_ACC_CAL_90. Checking it unchecks
    ''' the 0, 180 and 270 boxes first, and that ends their loops.
    ''' </summary>
    Private Sub CheckBox_ACC_CAL_90_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ACC_CAL_90.CheckStateChanged
        If CheckBox_ACC_CAL_90.Checked Then
            If (Button_VELROTEC_M.BackColor = Drawing.Color.Green) Then

                TextBox_ACC_CAL_90.Enabled = True
                CheckBox_ACC_CAL_0.Checked = False
                CheckBox_ACC_CAL_180.Checked = False
                CheckBox_ACC_CAL_270.Checked = False
                Button_READ_SETTINGS.Enabled = False
                Button_APLLY_SETTINGS.Enabled = False
                Button_READ_ACC.Enabled = False
                Button_APPLY_ACC.Enabled = False

                read_bt = True
                DataReceived = False
                While CheckBox_ACC_CAL_90.Checked
                    'READ_ACC_CAL_90 = 121
                    BufferOut(0) = 0
                    BufferOut(1) = 121
                    TextBox_INPUT.AppendText("'S: 121" + System.Environment.NewLine)
                    hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                    While Not DataReceived And CheckBox_ACC_CAL_90.Checked
                        Application.DoEvents()
                    End While
                    ' As in the 0 handler, the text changes only when a reply actually arrived.
                    If DataReceived Then TextBox_ACC_CAL_90.Text = line
                    DataReceived = False

                    For i = 0 To 499
                        Threading.Thread.Sleep(1)
                        Application.DoEvents()
                    Next
                End While
                ' The flags are reset after the loop, as in the 0 handler.
                DataReceived = False
                read_bt = False
            Else
                If (MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok) Then
                    CheckBox_ACC_CAL_90.Checked = False
                End If
            End If

        Else
            TextBox_ACC_CAL_90.Enabled = False
            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            Button_READ_ACC.Enabled = True
            Button_APPLY_ACC.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same polling with command 122 and TextBox_ACC_CAL_180. The other three boxes are unchecked
    ''' before the buttons are disabled, so their Else branches cannot leave the buttons on.
    ''' </summary>
    Private Sub CheckBox_ACC_CAL_180_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ACC_CAL_180.CheckStateChanged
        If CheckBox_ACC_CAL_180.Checked Then
            If (Button_VELROTEC_M.BackColor = Drawing.Color.Green) Then

                TextBox_ACC_CAL_180.Enabled = True
                CheckBox_ACC_CAL_270.Checked = False
                CheckBox_ACC_CAL_0.Checked = False
                CheckBox_ACC_CAL_90.Checked = False
                Button_READ_SETTINGS.Enabled = False
                Button_APLLY_SETTINGS.Enabled = False
                Button_READ_ACC.Enabled = False
                Button_APPLY_ACC.Enabled = False

                read_bt = True
                DataReceived = False
                While CheckBox_ACC_CAL_180.Checked
                    'READ_ACC_CAL_180 = 122
                    BufferOut(0) = 0
                    BufferOut(1) = 122
                    TextBox_INPUT.AppendText("'S: 122" + System.Environment.NewLine)
                    hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                    While Not DataReceived And CheckBox_ACC_CAL_180.Checked
                        Application.DoEvents()
                    End While
                    ' The box keeps its last value when unchecking ended the wait.
                    If DataReceived Then TextBox_ACC_CAL_180.Text = line
                    DataReceived = False

                    For i = 0 To 499
                        Threading.Thread.Sleep(1)
                        Application.DoEvents()
                    Next
                End While
                ' The flags are reset after the loop, as in the other polling handlers.
                DataReceived = False
                read_bt = False
            Else
                If (MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok) Then
                    CheckBox_ACC_CAL_180.Checked = False
                End If
            End If
        Else
            TextBox_ACC_CAL_180.Enabled = False
            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            Button_READ_ACC.Enabled = True
            Button_APPLY_ACC.Enabled = True
        End If

    End Sub

End Class
