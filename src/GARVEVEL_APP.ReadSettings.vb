' Handles three form actions: continuous polling of one accelerometer calibration value, clearing
' the log, charts and result labels, and reading sixteen output setting bytes from the device.
' Both device paths put a request code in byte 1 of BufferOut and log it as 'S: with its decimal
' value. They send it with hidWriteEx, then pump Application.DoEvents until DataReceived turns
' True and take the reply from line. Because every reply comes back through that one flag and
' string, each path first disables the other settings and calibration requests and enables them
' again when it ends. read_bt is held True while either device path is reading, and both paths
' first need Button_VELROTEC_M to be green, otherwise they show a USB message.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on both check and uncheck; on check it stays inside the polling loop below, and the
    ''' later uncheck runs this handler again, nested inside that loop's DoEvents, where it takes
    ''' the Else branch while the outer call is still running.
    ''' </summary>
    Private Sub CheckBox_ACC_CAL_270_CheckStateChanged(sender As Object, e As EventArgs) Handles CheckBox_ACC_CAL_270.CheckStateChanged
        If (CheckBox_ACC_CAL_270.Checked = True) Then
            ' A green Button_VELROTEC_M is the connection test here; any other color goes to the
            ' USB message instead of polling.
            If (Button_VELROTEC_M.BackColor = Color.Green) Then
                TextBox_ACC_CAL_270.Enabled = True
                ' Clearing the other three orientation boxes leaves 270 as the only checked
                ' calibration box before polling starts.
                CheckBox_ACC_CAL_90.Checked = False
                CheckBox_ACC_CAL_180.Checked = False
                CheckBox_ACC_CAL_0.Checked = False
                'READ CAL_270 TRESHOLD
                Button_READ_SETTINGS.Enabled = False
                ' Disabled during polling, with the calibration read and apply, so neither can send
                ' its requests in between and consume replies that share DataReceived and line with
                ' this loop.
                Button_APLLY_SETTINGS.Enabled = False
                Button_READ_ACC.Enabled = False
                Button_APPLY_ACC.Enabled = False
                ' read_bt stays True for the whole loop and is cleared only after it exits;
                ' DataReceived is reset so a reply left over from earlier is not taken as the
                ' first result.
                read_bt = True
                DataReceived = False
                ' Checked is tested only at the top of each round, so once the box is cleared the
                ' current round still runs to the end of its pause before the loop exits.
                Do While CheckBox_ACC_CAL_270.Checked = True
                    ' Request code &H7B is 123 decimal, which is the number written into the log
                    ' line for comparing with the receipt.
                    BufferOut(0) = &H0
                    BufferOut(1) = &H7B
                    TextBox_INPUT.AppendText("'S: 123" & vbCrLf) 'to compare with receipt
                    ' hidWriteEx is given VendorID1, ProductID1 and the first element of
                    ' BufferOut, with byte 0 kept at zero and the request code in byte 1.
                    HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    ' This wait ends when DataReceived becomes True, and the reply is then taken
                    ' from line, or when the box is unchecked, so a lost reply cannot hold it.
                    While (Not DataReceived) And CheckBox_ACC_CAL_270.Checked = True
                        ' DoEvents lets queued window messages run while waiting, including the
                        ' click that clears the box; without it the Checked test in this condition
                        ' could not change.
                        Application.DoEvents()
                    End While
                    ' If the wait ended because the box was cleared and no reply came, the text
                    ' box keeps the value from the previous round.
                    If DataReceived Then TextBox_ACC_CAL_270.Text = line
                    DataReceived = False
                    ' 500 sleeps of one millisecond, each followed by DoEvents, space the requests
                    ' at least about half a second apart while the window stays responsive and an
                    ' uncheck can still be handled.
                    For i = 0 To 499
                        Thread.Sleep(1)
                        Application.DoEvents()
                    Next
                Loop
                ' Both shared flags go back to idle only here, after the last round has finished
                ' its pause.
                DataReceived = False
                read_bt = False
            Else
                ' Setting Checked to False raises this handler again, which takes the Else branch
                ' below and enables the four buttons again.
                If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                    CheckBox_ACC_CAL_270.Checked = False
                Else
                    'NOTHING
                End If
            End If
        Else
            ' Reached on every uncheck, including the nested call made while the polling loop is
            ' still pausing; the four buttons are enabled here at once, before the outer loop has
            ' actually exited.
            TextBox_ACC_CAL_270.Enabled = False
            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            Button_READ_ACC.Enabled = True
            Button_APPLY_ACC.Enabled = True
            'NOTHING
        End If
    End Sub

    ''' <summary>
    ''' Nothing is cleared unless the user answers OK to the confirmation; Cancel leaves the log,
    ''' charts and labels as they are.
    ''' </summary>
    Private Sub Button_CLEAR_Click(sender As Object, e As EventArgs) Handles Button_CLEAR.Click
        If MsgBox("CLEAR LOG?", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, "MESSAGE") = MsgBoxResult.Ok Then
            'CLEAN INPUT WINDOW
            TextBox_INPUT.Clear()
            'CLEANING CHARTS
            Chart_ACC.Series("ACC").Points.Clear()
            Chart_PRE.Series("PRE").Points.Clear()
            Chart_ALT.Series("ALT").Points.Clear()
            Chart_VEL.Series("VEL").Points.Clear()
            Chart_TMP.Series("TMP").Points.Clear()
            ' Chart_TMP holds an ALT series as well as its TMP series, and both are emptied here.
            Chart_TMP.Series("ALT").Points.Clear()
            'CLEAN TEXTBOX RESULT
            Label_Xsp.Text = "Xsp="
            Label_Xep.Text = "Xep="
            Label_ALmax.Text = "ALmax="
            Label_ALvma.Text = "ALvma="
            Label_Tasc.Text = "Tasc="
            Label_Tdes.Text = "Tdes="
            Label_Vasc.Text = "Vasc="
            Label_Vmas.Text = "Vmas="
            Label_Vdes.Text = "Vdes="
            Label_Vmde.Text = "Vmde="
            Label_ALffo.Text = "ALffo="
            Label_ALfso.Text = "ALfso="
            Label_ALfto.Text = "ALfto="
            Label_ALfro.Text = "ALfro="
            Label_Tffo.Text = "Tffo="
            Label_Tfso.Text = "Tfso="
            Label_Tfto.Text = "Tfto="
            Label_Tfro.Text = "Tfro="
            Label_Gmax.Text = "Gmax="
            Label_Tgmax.Text = "Tgmax="
            Label_ALgma.Text = "ALgma="
            Label_Gavg.Text = "Gavg="
            Label_Tbo.Text = "Tbo="
            Label_ALbo.Text = "ALbo="
            Label_Vbo.Text = "Vbo="
            Label_Tvmax.Text = "Tvmax="
            'CLEAN TEXTBOX SCALLING X - Y
            TextBox_Xmin.Text = ""
            TextBox_Xmax.Text = ""
            TextBox_Ymin.Text = ""
            TextBox_Ymax.Text = ""

        Else
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the settings and calibration requests, which stay disabled while a
    ''' settings or calibration read waits for its replies.
    ''' </summary>
    Private Sub EnableSettingsRequests(ByVal enabled As Boolean)
        ' The four calibration boxes are included, so none of them can be toggled during a
        ' settings read to start a polling loop; disabling a box does not change whether it is
        ' checked.
        For Each requestControl As Control In {Button_READ_SETTINGS, Button_APLLY_SETTINGS, Button_READ_ACC, Button_APPLY_ACC, CheckBox_ACC_CAL_0, CheckBox_ACC_CAL_90, CheckBox_ACC_CAL_180, CheckBox_ACC_CAL_270}
            requestControl.Enabled = enabled
        Next
    End Sub

    Private Sub Button_READ_SETTINGS_Click(sender As Object, e As EventArgs) Handles Button_READ_SETTINGS.Click
        ' Same green-button connection test as the calibration handler.
        If (Button_VELROTEC_M.BackColor = Color.Green) Then
            ' Each of the 16 reads writes a code, waits for DataReceived, takes line, then clears
            ' the flag before the next write so a reply is never taken twice.
            ' The other settings and calibration requests stay disabled until the read ends, so
            ' none can start in between and take its replies.
            EnableSettingsRequests(False)
            ' read_bt is held True from here until all sixteen replies have been mapped onto the
            ' controls.
            read_bt = True
            DataReceived = False
            ' Codes &H1E to &H21, 30 to 33 in decimal, fetch the four bytes of output 1; the
            ' decimal form is what goes into the log line.
            BufferOut(0) = &H0
            BufferOut(1) = &H1E
            TextBox_INPUT.AppendText("'S: 30" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            ' The only exit from this wait is DataReceived turning True, so the handler stays
            ' here, pumping messages, until the reply arrives.
            While (Not DataReceived)
                Application.DoEvents()
            End While
            ' CByte turns the reply text into a byte: the text must parse as a number, a fraction
            ' is rounded to the nearest even whole number, and a non-numeric value or one outside
            ' 0 to 255 raises an exception.
            PRIMARY_BYTE0 = CByte(line)
            DataReceived = False
            ' The 7 ms sleep separates each reply from the next request; unlike the DoEvents waits
            ' it blocks the form for its length.
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H1F
            TextBox_INPUT.AppendText("'S: 31" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            PRIMARY_BYTE1 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H20
            TextBox_INPUT.AppendText("'S: 32" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            PRIMARY_BYTE2 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H21
            TextBox_INPUT.AppendText("'S: 33" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            PRIMARY_BYTE3 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)
            '========================================================================
            BufferOut(0) = &H0
            BufferOut(1) = &H22
            TextBox_INPUT.AppendText("'S: 34" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            SECONDARY_BYTE0 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H23
            TextBox_INPUT.AppendText("'S: 35" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            SECONDARY_BYTE1 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H24
            TextBox_INPUT.AppendText("'S: 36" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            SECONDARY_BYTE2 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H25
            TextBox_INPUT.AppendText("'S: 37" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            SECONDARY_BYTE3 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)
            '========================================================================
            BufferOut(0) = &H0
            BufferOut(1) = &H32
            TextBox_INPUT.AppendText("'S: 50" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            THIRD_BYTE0 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H33
            TextBox_INPUT.AppendText("'S: 51" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            THIRD_BYTE1 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H34
            TextBox_INPUT.AppendText("'S: 52" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            THIRD_BYTE2 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H35
            TextBox_INPUT.AppendText("'S: 53" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            THIRD_BYTE3 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)
            '========================================================================
            BufferOut(0) = &H0
            BufferOut(1) = &H36
            TextBox_INPUT.AppendText("'S: 54" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            FOURTH_BYTE0 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H37
            TextBox_INPUT.AppendText("'S: 55" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            FOURTH_BYTE1 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H38
            TextBox_INPUT.AppendText("'S: 56" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            FOURTH_BYTE2 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)

            BufferOut(0) = &H0
            BufferOut(1) = &H39
            TextBox_INPUT.AppendText("'S: 57" & vbCrLf) 'to compare with receipt
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            While (Not DataReceived)
                Application.DoEvents()
            End While
            FOURTH_BYTE3 = CByte(line)
            DataReceived = False
            Thread.Sleep(7)
            '========================================================================
            If (PRIMARY_BYTE0 = 0) Then
                ComboBox_OUT1.SelectedIndex = 0 'NONE
            ElseIf (PRIMARY_BYTE0 = 1) Then
                ComboBox_OUT1.SelectedIndex = 1 'ALTITUDE
            ElseIf (PRIMARY_BYTE0 = 2) Then
                ComboBox_OUT1.SelectedIndex = 2 'TEMPERATURE
            ElseIf (PRIMARY_BYTE0 = 3) Then
                ComboBox_OUT1.SelectedIndex = 3 'VELOCITY
            ElseIf (PRIMARY_BYTE0 = 4) Then
                ComboBox_OUT1.SelectedIndex = 4 'ACCELERATION
            ElseIf (PRIMARY_BYTE0 = 5) Then
                ComboBox_OUT1.SelectedIndex = 5 'PRESSURE
            ElseIf (PRIMARY_BYTE0 = 6) Then
                ComboBox_OUT1.SelectedIndex = 6 'GPIO
            End If
            ' The threshold is written only when its text box is enabled, and that test is made
            ' after the combo box index above has already been set.
            If TextBox_OUT1.Enabled = True Then
                ' BitConverter joins BYTE1 and BYTE2 in the machine's byte order; on a
                ' little-endian PC BYTE1 is the low byte, so 232 and 3 give 3 * 256 + 232 = 1000,
                ' and the UShort result becomes the box's text.
                TextBox_OUT1.Text = BitConverter.ToUInt16(New Byte() {PRIMARY_BYTE1, PRIMARY_BYTE2}, 0)
            Else
            End If
            '========================================================================
            If (PRIMARY_BYTE3 = 0) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 0 '000 MS
            ElseIf (PRIMARY_BYTE3 = 1) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 1 '100 MS
            ElseIf (PRIMARY_BYTE3 = 2) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 2 '200 MS
            ElseIf (PRIMARY_BYTE3 = 3) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 3 '300 MS
            ElseIf (PRIMARY_BYTE3 = 4) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 4 '400 MS
            ElseIf (PRIMARY_BYTE3 = 5) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 5 '500 MS
            ElseIf (PRIMARY_BYTE3 = 6) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 6 '600 MS
            ElseIf (PRIMARY_BYTE3 = 7) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 7 '700 MS
            ElseIf (PRIMARY_BYTE3 = 8) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 8 '800 MS
            ElseIf (PRIMARY_BYTE3 = 9) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 9 '900 MS
            ElseIf (PRIMARY_BYTE3 = 10) Then
                ' Index 10 is labelled 999 MS and index 12 0000 MS, so past index 9 the labels do
                ' not follow a plain 100 ms step, while the byte still maps one to one onto the
                ' index.
                ComboBox_ONTIME_OUT1.SelectedIndex = 10 '999 MS
            ElseIf (PRIMARY_BYTE3 = 11) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 11 '1000 MS
            ElseIf (PRIMARY_BYTE3 = 12) Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 12 '0000 MS
            End If
            '========================================================================
            If (SECONDARY_BYTE0 = 0) Then
                ComboBox_OUT2.SelectedIndex = 0 'NONE
            ElseIf (SECONDARY_BYTE0 = 1) Then
                ComboBox_OUT2.SelectedIndex = 1 'ALTITUDE
            ElseIf (SECONDARY_BYTE0 = 2) Then
                ComboBox_OUT2.SelectedIndex = 2 'TEMPERATURE
            ElseIf (SECONDARY_BYTE0 = 3) Then
                ComboBox_OUT2.SelectedIndex = 3 'VELOCITY
            ElseIf (SECONDARY_BYTE0 = 4) Then
                ComboBox_OUT2.SelectedIndex = 4 'ACCELERATION
            ElseIf (SECONDARY_BYTE0 = 5) Then
                ComboBox_OUT2.SelectedIndex = 5 'PRESSURE
            ElseIf (SECONDARY_BYTE0 = 6) Then
                ComboBox_OUT2.SelectedIndex = 6 'GPIO
            End If
            If TextBox_OUT2.Enabled = True Then
                TextBox_OUT2.Text = BitConverter.ToUInt16(New Byte() {SECONDARY_BYTE1, SECONDARY_BYTE2}, 0)
            Else
            End If
            '========================================================================
            If (SECONDARY_BYTE3 = 0) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 0 '000 MS
            ElseIf (SECONDARY_BYTE3 = 1) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 1 '100 MS
            ElseIf (SECONDARY_BYTE3 = 2) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 2 '200 MS
            ElseIf (SECONDARY_BYTE3 = 3) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 3 '300 MS
            ElseIf (SECONDARY_BYTE3 = 4) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 4 '400 MS
            ElseIf (SECONDARY_BYTE3 = 5) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 5 '500 MS
            ElseIf (SECONDARY_BYTE3 = 6) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 6 '600 MS
            ElseIf (SECONDARY_BYTE3 = 7) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 7 '700 MS
            ElseIf (SECONDARY_BYTE3 = 8) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 8 '800 MS
            ElseIf (SECONDARY_BYTE3 = 9) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 9 '900 MS
            ElseIf (SECONDARY_BYTE3 = 10) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 10 '999 MS
            ElseIf (SECONDARY_BYTE3 = 11) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 11 '1000 MS
            ElseIf (SECONDARY_BYTE3 = 12) Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 12 '0000 MS
            End If
            '========================================================================
            If (THIRD_BYTE0 = 0) Then
                ComboBox_OUT3.SelectedIndex = 0 'NONE
            ElseIf (THIRD_BYTE0 = 1) Then
                ComboBox_OUT3.SelectedIndex = 1 'ALTITUDE
            ElseIf (THIRD_BYTE0 = 2) Then
                ComboBox_OUT3.SelectedIndex = 2 'TEMPERATURE
            ElseIf (THIRD_BYTE0 = 3) Then
                ComboBox_OUT3.SelectedIndex = 3 'VELOCITY
            ElseIf (THIRD_BYTE0 = 4) Then
                ComboBox_OUT3.SelectedIndex = 4 'ACCELERATION
            ElseIf (THIRD_BYTE0 = 5) Then
                ComboBox_OUT3.SelectedIndex = 5 'PRESSURE
            ElseIf (THIRD_BYTE0 = 6) Then
                ComboBox_OUT3.SelectedIndex = 6 'GPIO
            End If
            If TextBox_OUT3.Enabled = True Then
                TextBox_OUT3.Text = BitConverter.ToUInt16(New Byte() {THIRD_BYTE1, THIRD_BYTE2}, 0)
            Else
            End If
            '========================================================================
            If (THIRD_BYTE3 = 0) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 0 '000 MS
            ElseIf (THIRD_BYTE3 = 1) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 1 '100 MS
            ElseIf (THIRD_BYTE3 = 2) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 2 '200 MS
            ElseIf (THIRD_BYTE3 = 3) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 3 '300 MS
            ElseIf (THIRD_BYTE3 = 4) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 4 '400 MS
            ElseIf (THIRD_BYTE3 = 5) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 5 '500 MS
            ElseIf (THIRD_BYTE3 = 6) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 6 '600 MS
            ElseIf (THIRD_BYTE3 = 7) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 7 '700 MS
            ElseIf (THIRD_BYTE3 = 8) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 8 '800 MS
            ElseIf (THIRD_BYTE3 = 9) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 9 '900 MS
            ElseIf (THIRD_BYTE3 = 10) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 10 '999 MS
            ElseIf (THIRD_BYTE3 = 11) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 11 '1000 MS
            ElseIf (THIRD_BYTE3 = 12) Then
                ComboBox_ONTIME_OUT3.SelectedIndex = 12 '0000 MS
            End If
            '========================================================================
            If (FOURTH_BYTE0 = 0) Then
                ComboBox_OUT4.SelectedIndex = 0 'NONE
            ElseIf (FOURTH_BYTE0 = 1) Then
                ComboBox_OUT4.SelectedIndex = 1 'ALTITUDE
            ElseIf (FOURTH_BYTE0 = 2) Then
                ComboBox_OUT4.SelectedIndex = 2 'TEMPERATURE
            ElseIf (FOURTH_BYTE0 = 3) Then
                ComboBox_OUT4.SelectedIndex = 3 'VELOCITY
            ElseIf (FOURTH_BYTE0 = 4) Then
                ComboBox_OUT4.SelectedIndex = 4 'ACCELERATION
            ElseIf (FOURTH_BYTE0 = 5) Then
                ComboBox_OUT4.SelectedIndex = 5 'PRESSURE
            ElseIf (FOURTH_BYTE0 = 6) Then
                ComboBox_OUT4.SelectedIndex = 6 'GPIO
            End If
            If TextBox_OUT4.Enabled = True Then
                TextBox_OUT4.Text = BitConverter.ToUInt16(New Byte() {FOURTH_BYTE1, FOURTH_BYTE2}, 0)
            Else
            End If
            '========================================================================
            If (FOURTH_BYTE3 = 0) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 0 '000 MS
            ElseIf (FOURTH_BYTE3 = 1) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 1 '100 MS
            ElseIf (FOURTH_BYTE3 = 2) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 2 '200 MS
            ElseIf (FOURTH_BYTE3 = 3) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 3 '300 MS
            ElseIf (FOURTH_BYTE3 = 4) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 4 '400 MS
            ElseIf (FOURTH_BYTE3 = 5) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 5 '500 MS
            ElseIf (FOURTH_BYTE3 = 6) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 6 '600 MS
            ElseIf (FOURTH_BYTE3 = 7) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 7 '700 MS
            ElseIf (FOURTH_BYTE3 = 8) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 8 '800 MS
            ElseIf (FOURTH_BYTE3 = 9) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 9 '900 MS
            ElseIf (FOURTH_BYTE3 = 10) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 10 '999 MS
            ElseIf (FOURTH_BYTE3 = 11) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 11 '1000 MS
            ElseIf (FOURTH_BYTE3 = 12) Then
                ComboBox_ONTIME_OUT4.SelectedIndex = 12 '0000 MS
            End If
            '========================================================================
            ' Enabled again only while the settings mode is still on.
            EnableSettingsRequests(RadioButton_SETTINGS.Checked)
            ' read_bt is cleared only on this path, after all sixteen replies have been decoded
            ' and the controls updated.
            read_bt = False
        Else
            If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                CheckBox_ACC_CAL_0.Checked = False
            Else
                'NOTHING
            End If
        End If
    End Sub

End Class
