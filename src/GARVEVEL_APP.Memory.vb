' This partial form class drives a USB HID device and the charts and files tied to it. It rescales
' the Y axes of five charts, sends the format and download commands, grabs a screenshot, enables
' the output value boxes and saves the logged data. Each device command goes out through
' HIDDLLInterface.hidWriteEx with byte 0 set to 0 and byte 1 holding the command code. The handler
' then spins on the shared DataReceived flag while read_bt is True. Every command sent is echoed
' into TextBox_INPUT with an 'S: prefix, and the save routine later parses that same log.
' RadioButton1 is selected to undo a choice once an action ends or is cancelled.
Imports System.IO
Imports System.Threading

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets AxisY.Maximum on the ALT, ACC, TMP, PRE and VEL charts, choosing one of four cases per
    ''' chart by which of the two boxes are empty. With both boxes typed, the typed maximum applies
    ''' only if it exceeds the typed minimum, otherwise the axis is left unchanged. With both empty,
    ''' and alt_max 30 with alt_min 5, the ALT maximum becomes 32. Typed text goes through
    ''' Double.Parse with the current culture.
    ''' </summary>
    Private Sub TextBox_Ymax_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox_Ymax.TextChanged
        Try
            ' Both limits typed: the typed minimum is only a bound check here and is not itself
            ' applied to any axis.
            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "") Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            ' Only a maximum typed: it is checked against the chart's own data minimum instead of
            ' a typed one.
            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "") Then
                If Double.Parse(TextBox_Ymax.Text) > alt_min Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            ' Only a minimum typed: the maximum falls back to the data maximum plus a margin of 2,
            ' provided the data still lies above the typed minimum.
            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "") Then
                If (alt_max > Double.Parse(TextBox_Ymin.Text)) Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Maximum = alt_max + 2
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "") Then
                If (alt_max > alt_min) Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Maximum = alt_max + 2
                End If
            End If

            ' The same four cases repeat for ACC, TMP, PRE and VEL with their own _min/_max
            ' fields, so a change to the rule has to be made in all five blocks.
            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "") Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "") Then
                If Double.Parse(TextBox_Ymax.Text) > acc_min Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "") Then
                If (acc_max > Double.Parse(TextBox_Ymin.Text)) Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Maximum = acc_max + 2
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "") Then
                If (acc_max > acc_min) Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Maximum = acc_max + 2
                End If
            End If

            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "") Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "") Then
                If Double.Parse(TextBox_Ymax.Text) > tmp_min Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "") Then
                If (tmp_max > Double.Parse(TextBox_Ymin.Text)) Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Maximum = tmp_max + 2
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "") Then
                If (tmp_max > tmp_min) Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Maximum = tmp_max + 2
                End If
            End If

            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "") Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "") Then
                If Double.Parse(TextBox_Ymax.Text) > pre_min Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "") Then
                If (pre_max > Double.Parse(TextBox_Ymin.Text)) Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Maximum = pre_max + 2
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "") Then
                If (pre_max > pre_min) Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Maximum = pre_max + 2
                End If
            End If

            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "") Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            If (TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "") Then
                If Double.Parse(TextBox_Ymax.Text) > vel_min Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "") Then
                If (vel_max > Double.Parse(TextBox_Ymin.Text)) Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Maximum = vel_max + 2
                End If
            End If

            If (TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "") Then
                If (vel_max > vel_min) Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Maximum = vel_max + 2
                End If
            End If
        Catch ex As Exception
            ' Any text Double.Parse cannot read (for example "12a", or a lone "-" while typing)
            ' throws and lands here. Charts already handled in this pass keep their new maximum,
            ' and the charts after the failing block are not updated.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, sends command 16 (&amp;H10) and waits for the reply before showing
    ''' Form_MSG. The handler also runs when the button becomes unchecked, and the Checked tests
    ''' make that call do nothing.
    ''' </summary>
    Private Sub RadioButton_FORMAT_MEMORY_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles _
        RadioButton_FORMAT_MEMORY.CheckedChanged
        ' The green back colour of Button_VELROTEC_M is the only connection test made here.
        If (Button_VELROTEC_M.BackColor = Color.Green) Then
            If (RadioButton_FORMAT_MEMORY.Checked = True) Then
                If MsgBox("FORMAT MEMORY - ARE YOU SURE", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "ATTENTION") = MsgBoxResult.Cancel Then
                    ' Cancelling selects RadioButton1, so the format choice does not stay
                    ' selected.
                    RadioButton1.Checked = True
                    Exit Sub
                Else
                    ' read_bt stays True for the whole exchange and is cleared on both exits
                    ' below, the unplugged one and the acknowledged one.
                    read_bt = True
                    DataReceived = False
                    ' Byte 0 is 0 and byte 1 is the command code. The log line gives the same code
                    ' in decimal, 16 for &H10.
                    BufferOut(0) = 0
                    BufferOut(1) = &H10
                    TextBox_INPUT.AppendText("'S: 16" & vbCrLf)
                    'CALL dll
                    HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    ' Waits on the UI thread until DataReceived turns True, or until the device is
                    ' unplugged (the status button leaves green), so a missing reply cannot hold it
                    ' for good. DoEvents keeps the form painting and lets other handlers run
                    ' meanwhile. Without the acknowledgement, MEMORY FORMATTED is not shown.
                    While Not DataReceived And Button_VELROTEC_M.BackColor = Color.Green
                        Application.DoEvents()
                    End While
                    If Not DataReceived Then read_bt = False : Exit Sub
                    ' Clears the flag so the next command's wait starts from False and does not
                    ' pass on this reply.
                    DataReceived = False

                    read_bt = False
                    ' ShowDialog blocks until Form_MSG is closed. The wait cursor is set before it
                    ' and reset only afterwards.
                    Cursor.Current = Cursors.WaitCursor
                    Form_MSG.StartPosition = FormStartPosition.CenterParent
                    Form_MSG.ShowDialog()
                    Form_MSG.BringToFront()
                    Cursor.Current = Cursors.Default
                End If
            End If
        ElseIf (RadioButton_FORMAT_MEMORY.Checked = True) Then
            ' The box offers only OK, so the selection always returns to RadioButton1.
            If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                RadioButton1.Checked = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Saves an image of the screen area the form covers as a JPEG, then opens the folder it went
    ''' to.
    ''' </summary>
    Private Sub Button_IMG_Click(sender As Object, e As EventArgs) Handles Button_Image.Click

        Dim bmp As New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        ' Copies from the screen at the form's outer location and size, title bar and border
        ' included. Any window lying over the form at that moment is captured as well.
        gr.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        gr.Dispose()

        ' Date parts are not zero-padded, and shots taken within the same second get the same
        ' name. The file goes to the current working directory, which is not necessarily the
        ' program's folder. Path.Combine: the image is written by native code, which takes no
        ' backslash for a folder separator outside Windows.
        bmp.Save(Path.Combine(Directory.GetCurrentDirectory, "VELROTEC_UV_" & System.DateTime.Now.Year & "_" & System.DateTime.Now.Month & "_" & System.DateTime.Now.Day & "_" & System.DateTime.Now.Hour & "_" & System.DateTime.Now.Minute & "_" & System.DateTime.Now.Second & ".jpg"), Imaging.ImageFormat.Jpeg)
        ' Releases the bitmap's GDI memory once the file has been written.
        bmp.Dispose()
        ' Opens Windows Explorer on the same working directory the image was saved to.
        Process.Start("explorer.exe", Directory.GetCurrentDirectory)

    End Sub

    ''' <summary>
    ''' Reads the device memory in three stages: command 17 opens the download, command 18 is
    ''' repeated once per record, and command 1 closes it. Each reply is waited for through
    ''' DataReceived in the same way as for the format command.
    ''' </summary>
    Private Sub RadioButton_DOWNLOAD_MEMORY_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles _
        RadioButton_DOWNLOAD_MEMORY.CheckedChanged

        Try
            If (RadioButton_DOWNLOAD_MEMORY.Checked = True) Then
                If (Button_VELROTEC_M.BackColor = Color.Green) Then
                    If MsgBox("DOWNLOAD MEMORY", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "MESSAGE") = MsgBoxResult.Cancel Then
                        RadioButton1.Checked = True
                        Exit Sub
                    Else
                        read_bt = True
                        DataReceived = False
                        BufferOut(0) = 0
                        BufferOut(1) = &H11
                        TextBox_INPUT.AppendText("'S: 17" & vbCrLf)
                        'CALL dll
                        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                        ' If the device is unplugged here, the wait ends without a reply. The
                        ' record loop then does not run, and the closing wait ends at once too.
                        While Not DataReceived And Button_VELROTEC_M.BackColor = Color.Green
                            Application.DoEvents()
                        End While
                        DataReceived = False
                        ' Thread.Sleep blocks the UI thread for 100 ms, with no DoEvents, before
                        ' the first record request.
                        Thread.Sleep(100)
                        ' d counts the record requests sent. If the very first reply already
                        ' starts with "255", d ends at 1.
                        d = 0
                        ' Command 18 is sent exactly 16379 times unless stopped early, by the
                        ' last record or by unplugging. d only holds whole numbers, which a Double
                        ' stores exactly, so the <> test is reached.
                        While d <> 16379 And Button_VELROTEC_M.BackColor = Color.Green
                            BufferOut(0) = 0
                            BufferOut(1) = &H12
                            TextBox_INPUT.AppendText("'S: 18" & vbCrLf)
                            'CALL dll
                            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                            While Not DataReceived And Button_VELROTEC_M.BackColor = Color.Green
                                Application.DoEvents()
                            End While
                            DataReceived = False
                            d = d + 1

                            ' After each reply, a line starting with "255" (no record left) ends
                            ' the reads.
                            If (Microsoft.VisualBasic.Left(line, 3) = "255") Then
                                Exit While
                            End If

                        End While

                        ' Command 1 closes the download, after the last record or a full memory.
                        BufferOut(0) = 0
                        BufferOut(1) = &H1
                        TextBox_INPUT.AppendText("'S: 1" & vbCrLf)
                        'CALL dll
                        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                        While Not DataReceived And Button_VELROTEC_M.BackColor = Color.Green
                            Application.DoEvents()
                        End While
                        DataReceived = False
                        Thread.Sleep(100)

                        DataReceived = False
                        ' read_bt is cleared only here, after the closing exchange.
                        read_bt = False
                    End If

                Else
                    If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                        RadioButton1.Checked = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' SelectedIndex 1, 2, 4 and 5 enable TextBox_OUT1, and 0, 3 and 6 disable it. An index of -1
    ''' (no selection) or above 6 leaves it as it was.
    ''' </summary>
    Private Sub ComboBox_OUT1_SelectedIndexChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles ComboBox_OUT1.SelectedIndexChanged

        If (ComboBox_OUT1.SelectedIndex = 0) Then TextBox_OUT1.Enabled = False
        If (ComboBox_OUT1.SelectedIndex = 1) Then TextBox_OUT1.Enabled = True
        If (ComboBox_OUT1.SelectedIndex = 2) Then TextBox_OUT1.Enabled = True
        If (ComboBox_OUT1.SelectedIndex = 3) Then TextBox_OUT1.Enabled = False
        If (ComboBox_OUT1.SelectedIndex = 4) Then TextBox_OUT1.Enabled = True
        If (ComboBox_OUT1.SelectedIndex = 5) Then TextBox_OUT1.Enabled = True
        If (ComboBox_OUT1.SelectedIndex = 6) Then TextBox_OUT1.Enabled = False

    End Sub

    ''' <summary>
    ''' Same index-to-enabled mapping as OUT1, applied to TextBox_OUT2.
    ''' </summary>
    Private Sub ComboBox_OUT2_SelectedIndexChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles ComboBox_OUT2.SelectedIndexChanged

        If (ComboBox_OUT2.SelectedIndex = 0) Then TextBox_OUT2.Enabled = False
        If (ComboBox_OUT2.SelectedIndex = 1) Then TextBox_OUT2.Enabled = True
        If (ComboBox_OUT2.SelectedIndex = 2) Then TextBox_OUT2.Enabled = True
        If (ComboBox_OUT2.SelectedIndex = 3) Then TextBox_OUT2.Enabled = False
        If (ComboBox_OUT2.SelectedIndex = 4) Then TextBox_OUT2.Enabled = True
        If (ComboBox_OUT2.SelectedIndex = 5) Then TextBox_OUT2.Enabled = True
        If (ComboBox_OUT2.SelectedIndex = 6) Then TextBox_OUT2.Enabled = False

    End Sub

    ''' <summary>
    ''' Same index-to-enabled mapping as OUT1, applied to TextBox_OUT3.
    ''' </summary>
    Private Sub ComboBox_OUT3_SelectedIndexChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles ComboBox_OUT3.SelectedIndexChanged

        If (ComboBox_OUT3.SelectedIndex = 0) Then TextBox_OUT3.Enabled = False
        If (ComboBox_OUT3.SelectedIndex = 1) Then TextBox_OUT3.Enabled = True
        If (ComboBox_OUT3.SelectedIndex = 2) Then TextBox_OUT3.Enabled = True
        If (ComboBox_OUT3.SelectedIndex = 3) Then TextBox_OUT3.Enabled = False
        If (ComboBox_OUT3.SelectedIndex = 4) Then TextBox_OUT3.Enabled = True
        If (ComboBox_OUT3.SelectedIndex = 5) Then TextBox_OUT3.Enabled = True
        If (ComboBox_OUT3.SelectedIndex = 6) Then TextBox_OUT3.Enabled = False

    End Sub

    ''' <summary>
    ''' Same index-to-enabled mapping as OUT1, applied to TextBox_OUT4.
    ''' </summary>
    Private Sub ComboBox_OUT4_SelectedIndexChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles ComboBox_OUT4.SelectedIndexChanged

        If (ComboBox_OUT4.SelectedIndex = 0) Then TextBox_OUT4.Enabled = False
        If (ComboBox_OUT4.SelectedIndex = 1) Then TextBox_OUT4.Enabled = True
        If (ComboBox_OUT4.SelectedIndex = 2) Then TextBox_OUT4.Enabled = True
        If (ComboBox_OUT4.SelectedIndex = 3) Then TextBox_OUT4.Enabled = False
        If (ComboBox_OUT4.SelectedIndex = 4) Then TextBox_OUT4.Enabled = True
        If (ComboBox_OUT4.SelectedIndex = 5) Then TextBox_OUT4.Enabled = True
        If (ComboBox_OUT4.SelectedIndex = 6) Then TextBox_OUT4.Enabled = False

    End Sub

    ''' <summary>
    ''' Builds the file text from a fixed header block, one converted line per data line in the
    ''' TextBox_INPUT log, and a footer. It then asks for a file name and writes the text there.
    ''' </summary>
    Private Sub RadioButton_SAVE_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles _
        RadioButton_SAVE.CheckedChanged

        Try
            If (RadioButton_SAVE.Checked = True) Then
                If MsgBox("SAVE FLIGHT DATA TO FILE", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "MESSAGE") = MsgBoxResult.Cancel Then
                    RadioButton1.Checked = True
                    Exit Sub
                End If
                SaveString = "'*****************************************************************************" & vbCrLf & _
                    "'**************************** GARVEVEL APP v.1.00 ***************************" & vbCrLf & _
                    "'                                                                           **" & vbCrLf & _
                    "'    GARVEVEL APP - VELROTEC UV                                                **" & vbCrLf & _
                    "'    Copyright (C) <2014>  <ALEX MARSH>" & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "'    This program is free software: you can redistribute it and/or modify   **" & vbCrLf & _
                    "'    it under the terms of the GNU General Public License as published by   **" & vbCrLf & _
                    "'    the Free Software Foundation, either version 3 of the License, or      **" & vbCrLf & _
                    "'    (at your option) any later version." & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "'    This program is distributed in the hope that it will be useful,        **" & vbCrLf & _
                    "'    but WITHOUT ANY WARRANTY; without even the implied warranty of         **" & vbCrLf & _
                    "'    MERCHANTABILITY or FITNESS FOR A PARTICULAR PURPOSE.  See the          **" & vbCrLf & _
                    "'    GNU General Public License for more details.                           **" & vbCrLf & _
                    "'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "'    You should have received a copy of the GNU General Public License      **" & vbCrLf & _
                    "'    along with this program.  If not, see <http://www.gnu.org/licenses/>.  **" & vbCrLf & _
                    "'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "' ALEX MARSH" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "' alex.marsh@mail.example " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "    **" & vbCrLf & _
                    "' www.flightlog.example " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "' www.blog.flightlog.example " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                    "'*****************************************************************************" & vbCrLf & _
                    "'*****************************************************************************" & vbCrLf & _
                    "'" & vbCrLf & _
                    "'" & vbCrLf & _
                    "'*****************************************************************************" & vbCrLf & _
                    "'*********************************** DEVICE **********************************" & vbCrLf & _
                    "'VELROTEC UV" & vbCrLf & _
                    "'*****************************************************************************" & vbCrLf & _
                    "'*********************************** OUTPUT DATA *****************************" & vbCrLf

                ' Works on the array returned by Lines, so the prefix stripping below does not
                ' alter the text shown in the box.
                temp_string_array = TextBox_INPUT.Lines

                ' The loop stops one short of the last element. Because AppendText always ends
                ' lines with vbCrLf, that last element is the empty line after the final break, so
                ' every real log line is still covered.
                For i = 0 To UBound(temp_string_array) - 1
                    ' Removes the sent and received prefixes, so received data lines now begin
                    ' with "D".
                    temp_string_array(i) = Replace(temp_string_array(i), "'S: ", "")
                    temp_string_array(i) = Replace(temp_string_array(i), "'R: ", "")
                Next i

                For i = 0 To UBound(temp_string_array) - 1
                    ' Only lines starting with "D" reach the file. Command echoes such as "16" or
                    ' "18" are dropped.
                    If (Microsoft.VisualBasic.Left(temp_string_array(i), 1) = "D") Then
                        ' Replace removes every "D;" in the line, not only the leading one, and
                        ' Trim drops the surrounding spaces before the split.
                        temp_string_array(i) = Replace(temp_string_array(i), "D;", "")
                        temp_string_array(i) = Trim(temp_string_array(i))
                        ' Fields 0 to 5 are copied as text and fields 6 and 7 are read as the high
                        ' and low status bytes. A line with fewer than eight fields throws here.
                        ' Any fields after the eighth are left out of the output.
                        CH = temp_string_array(i).Split(StringSeparators, StringSplitOptions.None)

                        ' Byte.Parse accepts only whole numbers from 0 to 255. Anything else
                        ' throws, is reported at the catch, and no file is written.
                        status_byte_high = Byte.Parse(CH(6))
                        status_byte_low = Byte.Parse(CH(7))

                        ' A BitArray built from one byte puts its least significant bit at index
                        ' 0.
                        lba = New BitArray(New Byte() {status_byte_low})
                        hba = New BitArray(New Byte() {status_byte_high})

                        For j = 0 To 7
                            If (hba.Get(j) = True) Then
                                bh(j) = "1"
                            Else
                                bh(j) = "0"
                            End If
                            If (lba.Get(j) = True) Then
                                bl(j) = "1"
                            Else
                                bl(j) = "0"
                            End If
                        Next j

                        temp_string_array(i) = CH(0) & ";" & CH(1) & ";" & CH(2) & ";" & CH(3) & ";" & CH(4) & ";" & CH(5) & ";"
                        ' Bits are written from 7 down to 0, most significant first. A high byte
                        ' of 5 (binary 101) becomes "0;0;0;0;0;1;0;1". The complete line has 22
                        ' semicolon-separated values, with no semicolon after the last.
                        temp_string_array(i) = temp_string_array(i) & bh(7) & ";" & bh(6) & ";" & bh(5) & ";" & bh(4) & ";" & bh(3) & ";" & bh(2) & ";" & bh(1) & ";" & bh(0) & ";"
                        temp_string_array(i) = temp_string_array(i) & bl(7) & ";" & bl(6) & ";" & bl(5) & ";" & bl(4) & ";" & bl(3) & ";" & bl(2) & ";" & bl(1) & ";" & bl(0)

                        SaveString = SaveString & temp_string_array(i) & vbCrLf
                    End If
                Next i

                SaveString = SaveString & "'*********************************** END OF DATA *****************************" & vbCrLf & _
                    "'*****************************************************************************"

                saveFileDialog1.InitialDirectory = Directory.GetCurrentDirectory
                ' The filter lists only .txt files, but the name typed is used as given.
                saveFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

                ' Cancelling this dialog writes nothing and shows no FILE SAVED box.
                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    ' The False argument overwrites an existing file of the same name instead of
                    ' appending to it.
                    My.Computer.FileSystem.WriteAllText(saveFileDialog1.FileName, SaveString, False)
                Else
                    RadioButton1.Checked = True
                    Exit Sub
                End If

                ' The box has only an OK button, so after a save the selection always returns to
                ' RadioButton1.
                If MsgBox("FILE SAVED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                    RadioButton1.Checked = True
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Catches parse and split failures from the conversion, and write errors from
            ' WriteAllText. Nothing is saved, and the radio button stays selected.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
