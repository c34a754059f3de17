' Turns the four outputs' fire-mode, on-time and value choices into settings bytes, writes them
' one at a time to the HID device named by VendorID1 and ProductID1, and resets the live readouts
' when real-time mode is left. The apply handler first copies each combo box index into the
' PRIMARY_, SECONDARY_, THIRD_ and FOURTH_ byte fields, stopping with a message at the first
' missing choice, and then checks the enabled value boxes. Only after all checks pass does it send
' each setting as two writes, a code byte then the value, through BufferOut with a 7 ms pause
' after every write, echoing both to TextBox_INPUT. The byte fields, BufferOut, temp_uint and
' bytes are declared outside these handlers, so values set on one click stay there for the next.
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the choices for all four outputs, then sends the 16 settings bytes and logs each sent
    ''' value to TextBox_INPUT. Fire mode, on-time and the enabled value boxes are checked for every
    ''' output before the first write.
    ''' </summary>
    Private Sub Button_APLLY_SETTINGS_Click(sender As System.Object, e As System.EventArgs) Handles Button_APLLY_SETTINGS.Click

        ' PRIMARY OUTPUT 1
        If ComboBox_OUT1.SelectedIndex >= 0 Then
            ' Fire mode index 0 is the only mode that skips the on-time block below, so its
            ' on-time choice is never read into PRIMARY_BYTE3.
            If ComboBox_OUT1.SelectedIndex = 0 Then
                PRIMARY_BYTE0 = 0
                ' The empty Then branch means a chosen on-time is left alone; only an empty
                ' on-time box is changed.
                If ComboBox_ONTIME_OUT1.SelectedIndex >= 0 Then
                Else
                    ' Setting SelectedIndex from code selects the first on-time entry on the form,
                    ' so the box is no longer empty on later clicks even though no on-time byte is
                    ' taken from it while fire mode stays 0.
                    ComboBox_ONTIME_OUT1.SelectedIndex = 0

                End If
            ElseIf ComboBox_OUT1.SelectedIndex = 1 Then
                ' Indices 1 to 6 map to the same number, so index 3 gives PRIMARY_BYTE0 = 3. An
                ' index above 6 matches no branch and leaves PRIMARY_BYTE0 with the value it held
                ' from an earlier click.
                PRIMARY_BYTE0 = 1
            ElseIf ComboBox_OUT1.SelectedIndex = 2 Then
                PRIMARY_BYTE0 = 2
            ElseIf ComboBox_OUT1.SelectedIndex = 3 Then
                PRIMARY_BYTE0 = 3
            ElseIf ComboBox_OUT1.SelectedIndex = 4 Then
                PRIMARY_BYTE0 = 4
            ElseIf ComboBox_OUT1.SelectedIndex = 5 Then
                PRIMARY_BYTE0 = 5
            ElseIf ComboBox_OUT1.SelectedIndex = 6 Then
                PRIMARY_BYTE0 = 6
            End If
        Else
            ' With OkOnly the box returns Ok when dismissed, so the handler stops here before any
            ' byte is written to the device.
            If MsgBox("SELECT OUTPUT1 FIRE MODE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                Exit Sub
            End If
        End If

        ' With fire mode 0 this block is skipped, so PRIMARY_BYTE3 is not touched and byte3 later
        ' sends whatever it held before.
        If ComboBox_OUT1.SelectedIndex > 0 Then
            If ComboBox_ONTIME_OUT1.SelectedIndex >= 0 Then
                If ComboBox_ONTIME_OUT1.SelectedIndex = 0 Then
                    ' The on-time index maps straight to the byte for 0 to 12, so index 7 sends 7;
                    ' an index above 12 matches no branch and leaves PRIMARY_BYTE3 unchanged.
                    PRIMARY_BYTE3 = 0
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 1 Then
                    PRIMARY_BYTE3 = 1
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 2 Then
                    PRIMARY_BYTE3 = 2
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 3 Then
                    PRIMARY_BYTE3 = 3
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 4 Then
                    PRIMARY_BYTE3 = 4
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 5 Then
                    PRIMARY_BYTE3 = 5
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 6 Then
                    PRIMARY_BYTE3 = 6
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 7 Then
                    PRIMARY_BYTE3 = 7
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 8 Then
                    PRIMARY_BYTE3 = 8
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 9 Then
                    PRIMARY_BYTE3 = 9
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 10 Then
                    PRIMARY_BYTE3 = 10
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 11 Then
                    PRIMARY_BYTE3 = 11
                ElseIf ComboBox_ONTIME_OUT1.SelectedIndex = 12 Then
                    PRIMARY_BYTE3 = 12
                End If
            Else
                ' A non-zero fire mode with no on-time stops the handler here; PRIMARY_BYTE0 has
                ' already been set but nothing has been sent.
                If MsgBox("SELECT OUTPUT1 ON TIME", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If

        ' SECONDARY OUTPUT 2
        If ComboBox_OUT2.SelectedIndex >= 0 Then
            ' Output 2 follows the same rules as output 1, into the SECONDARY_ fields: mode 0
            ' skips the on-time read and fills an empty on-time box.
            If ComboBox_OUT2.SelectedIndex = 0 Then
                SECONDARY_BYTE0 = 0
                If ComboBox_ONTIME_OUT2.SelectedIndex >= 0 Then
                Else
                    ComboBox_ONTIME_OUT2.SelectedIndex = 0

                End If
            ElseIf ComboBox_OUT2.SelectedIndex = 1 Then
                ' Index 1 to 6 gives the same number in SECONDARY_BYTE0; a higher index leaves the
                ' old value.
                SECONDARY_BYTE0 = 1
            ElseIf ComboBox_OUT2.SelectedIndex = 2 Then
                SECONDARY_BYTE0 = 2
            ElseIf ComboBox_OUT2.SelectedIndex = 3 Then
                SECONDARY_BYTE0 = 3
            ElseIf ComboBox_OUT2.SelectedIndex = 4 Then
                SECONDARY_BYTE0 = 4
            ElseIf ComboBox_OUT2.SelectedIndex = 5 Then
                SECONDARY_BYTE0 = 5
            ElseIf ComboBox_OUT2.SelectedIndex = 6 Then
                SECONDARY_BYTE0 = 6
            End If
        Else
            ' Stopping here leaves output 1's fields already set from this click, but no write has
            ' been made yet.
            If MsgBox("SELECT OUTPUT2 FIRE MODE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                Exit Sub
            End If
        End If

        ' Only fire modes above 0 read the on-time into SECONDARY_BYTE3.
        If ComboBox_OUT2.SelectedIndex > 0 Then
            If ComboBox_ONTIME_OUT2.SelectedIndex >= 0 Then
                If ComboBox_ONTIME_OUT2.SelectedIndex = 0 Then
                    SECONDARY_BYTE3 = 0
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 1 Then
                    SECONDARY_BYTE3 = 1
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 2 Then
                    SECONDARY_BYTE3 = 2
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 3 Then
                    SECONDARY_BYTE3 = 3
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 4 Then
                    SECONDARY_BYTE3 = 4
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 5 Then
                    SECONDARY_BYTE3 = 5
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 6 Then
                    SECONDARY_BYTE3 = 6
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 7 Then
                    SECONDARY_BYTE3 = 7
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 8 Then
                    SECONDARY_BYTE3 = 8
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 9 Then
                    SECONDARY_BYTE3 = 9
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 10 Then
                    SECONDARY_BYTE3 = 10
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 11 Then
                    SECONDARY_BYTE3 = 11
                ElseIf ComboBox_ONTIME_OUT2.SelectedIndex = 12 Then
                    SECONDARY_BYTE3 = 12
                End If
            Else
                ' Stops before any write; output 1 and SECONDARY_BYTE0 keep the values already set
                ' on this click.
                If MsgBox("SELECT OUTPUT2 ON TIME", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If

        ' THIRD OUTPUT 3
        If ComboBox_OUT3.SelectedIndex >= 0 Then
            ' Output 3 uses the same mapping into the THIRD_ fields.
            If ComboBox_OUT3.SelectedIndex = 0 Then
                THIRD_BYTE0 = 0
                If ComboBox_ONTIME_OUT3.SelectedIndex >= 0 Then
                Else
                    ComboBox_ONTIME_OUT3.SelectedIndex = 0

                End If
            ElseIf ComboBox_OUT3.SelectedIndex = 1 Then
                THIRD_BYTE0 = 1
            ElseIf ComboBox_OUT3.SelectedIndex = 2 Then
                THIRD_BYTE0 = 2
            ElseIf ComboBox_OUT3.SelectedIndex = 3 Then
                THIRD_BYTE0 = 3
            ElseIf ComboBox_OUT3.SelectedIndex = 4 Then
                THIRD_BYTE0 = 4
            ElseIf ComboBox_OUT3.SelectedIndex = 5 Then
                THIRD_BYTE0 = 5
            ElseIf ComboBox_OUT3.SelectedIndex = 6 Then
                THIRD_BYTE0 = 6
            End If
        Else
            ' Outputs 1 and 2 have their fields set by now, yet the device still receives nothing.
            If MsgBox("SELECT OUTPUT3 FIRE MODE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                Exit Sub
            End If
        End If

        ' Fire mode 0 on output 3 leaves THIRD_BYTE3 as it was.
        If ComboBox_OUT3.SelectedIndex > 0 Then
            If ComboBox_ONTIME_OUT3.SelectedIndex >= 0 Then
                If ComboBox_ONTIME_OUT3.SelectedIndex = 0 Then
                    THIRD_BYTE3 = 0
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 1 Then
                    THIRD_BYTE3 = 1
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 2 Then
                    THIRD_BYTE3 = 2
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 3 Then
                    THIRD_BYTE3 = 3
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 4 Then
                    THIRD_BYTE3 = 4
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 5 Then
                    THIRD_BYTE3 = 5
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 6 Then
                    THIRD_BYTE3 = 6
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 7 Then
                    THIRD_BYTE3 = 7
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 8 Then
                    THIRD_BYTE3 = 8
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 9 Then
                    THIRD_BYTE3 = 9
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 10 Then
                    THIRD_BYTE3 = 10
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 11 Then
                    THIRD_BYTE3 = 11
                ElseIf ComboBox_ONTIME_OUT3.SelectedIndex = 12 Then
                    THIRD_BYTE3 = 12
                End If
            Else
                If MsgBox("SELECT OUTPUT3 ON TIME", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If

        ' FOURTH OUTPUT 4
        If ComboBox_OUT4.SelectedIndex >= 0 Then
            ' Output 4 uses the same mapping into the FOURTH_ fields; its on-time later goes out
            ' as the last byte.
            If ComboBox_OUT4.SelectedIndex = 0 Then
                FOURTH_BYTE0 = 0
                If ComboBox_ONTIME_OUT4.SelectedIndex >= 0 Then
                Else
                    ComboBox_ONTIME_OUT4.SelectedIndex = 0

                End If
            ElseIf ComboBox_OUT4.SelectedIndex = 1 Then
                FOURTH_BYTE0 = 1
            ElseIf ComboBox_OUT4.SelectedIndex = 2 Then
                FOURTH_BYTE0 = 2
            ElseIf ComboBox_OUT4.SelectedIndex = 3 Then
                FOURTH_BYTE0 = 3
            ElseIf ComboBox_OUT4.SelectedIndex = 4 Then
                FOURTH_BYTE0 = 4
            ElseIf ComboBox_OUT4.SelectedIndex = 5 Then
                FOURTH_BYTE0 = 5
            ElseIf ComboBox_OUT4.SelectedIndex = 6 Then
                FOURTH_BYTE0 = 6
            End If
        Else
            ' The last fire-mode check; all three earlier outputs are already read into their
            ' fields.
            If MsgBox("SELECT OUTPUT4 FIRE MODE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                Exit Sub
            End If
        End If

        ' Fire mode 0 on output 4 leaves FOURTH_BYTE3 as it was, and that old value is the one
        ' sent in byte15.
        If ComboBox_OUT4.SelectedIndex > 0 Then
            If ComboBox_ONTIME_OUT4.SelectedIndex >= 0 Then
                If ComboBox_ONTIME_OUT4.SelectedIndex = 0 Then
                    FOURTH_BYTE3 = 0
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 1 Then
                    FOURTH_BYTE3 = 1
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 2 Then
                    FOURTH_BYTE3 = 2
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 3 Then
                    FOURTH_BYTE3 = 3
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 4 Then
                    FOURTH_BYTE3 = 4
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 5 Then
                    FOURTH_BYTE3 = 5
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 6 Then
                    FOURTH_BYTE3 = 6
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 7 Then
                    FOURTH_BYTE3 = 7
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 8 Then
                    FOURTH_BYTE3 = 8
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 9 Then
                    FOURTH_BYTE3 = 9
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 10 Then
                    FOURTH_BYTE3 = 10
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 11 Then
                    FOURTH_BYTE3 = 11
                ElseIf ComboBox_ONTIME_OUT4.SelectedIndex = 12 Then
                    FOURTH_BYTE3 = 12
                End If
            Else
                If MsgBox("SELECT OUTPUT4 ON TIME", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If

        ' Each enabled value box must hold a whole number from 0 to 65535 before the first write, so
        ' a missing or wrong value sends nothing.
        Dim valueBoxes As TextBox() = {TextBox_OUT1, TextBox_OUT2, TextBox_OUT3, TextBox_OUT4}
        ' Index n stands for output n + 1, so the message names the right output; for example n =
        ' 2 gives OUTPUT3.
        For n As Integer = 0 To 3
            ' And here is not short-circuit, so TryParse also runs on disabled boxes, but only an
            ' enabled box can fail the check. A disabled box is skipped later and its two value
            ' bytes are not sent at all.
            If valueBoxes(n).Enabled = True And Not UInt16.TryParse(valueBoxes(n).Text, Nothing) Then
                MsgBox("ENTER OUTPUT" & (n + 1) & " FIRE MODE VALUE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE")
                Exit Sub
            End If
        Next

        ' ---------------------ARM SYSTEM---------------------
        ' ---------------------------------------------------
        '             REPORT MODE (byte 0-15)
        ' ---------------------------------------------------

        ' byte0
        BufferOut(0) = 0
        ' Each setting goes out as two writes: a code naming the byte, then its value. Bytes 0 to
        ' 7 use codes 20 + n and bytes 8 to 15 use 32 + n, so byte 0 uses 20, byte 7 uses 27, byte
        ' 8 uses 40 and byte 13 uses 45.
        BufferOut(1) = 20
        ' Each log line starts with 'S: and is added before its write is made, so the code and the
        ' value appear on separate lines.
        TextBox_INPUT.AppendText("'S: " + "20" + vbNewLine)
        ' Only BufferOut(0) is passed to hidWriteEx; before every call the leading element is set
        ' back to 0 and element 1 carries the code or value.
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        ' Sleep blocks the UI thread for 7 ms after each write. With all four value boxes enabled
        ' there are 32 writes, about 224 ms; with none enabled there are 16, about 112 ms.
        System.Threading.Thread.Sleep(7)
        BufferOut(0) = 0
        ' PRIMARY_BYTE0 is the fire-mode index read above, 0 to 6 unless the box holds a higher
        ' index.
        BufferOut(1) = PRIMARY_BYTE0
        TextBox_INPUT.AppendText("'S: " + PRIMARY_BYTE0.ToString + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)

        ' byte1+byte2
        If TextBox_OUT1.Enabled = True Then
            If TextBox_OUT1.Text <> "" Then

                ' store to global variables
                temp_uint = TextBox_OUT1.Text
                ' The check before the first write keeps the value within 0 to 65535, so the low 16
                ' bits carry all of it, low byte first on a little-endian host. For example, 1000
                ' (0x03E8) gives byte1 = 232 and byte2 = 3.
                bytes = BitConverter.GetBytes(temp_uint)
                ' These fields keep the split value after the handler returns, alongside the other
                ' settings bytes.
                PRIMARY_BYTE1 = bytes(0)
                PRIMARY_BYTE2 = bytes(1)

                BufferOut(0) = 0
                ' Code 21 goes before the low byte and 22 before the high byte, so a value of 1000
                ' produces the log lines 'S: 21, 'S: 232, 'S: 22 and 'S: 3.
                BufferOut(1) = 21
                TextBox_INPUT.AppendText("'S: " + "21" + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = PRIMARY_BYTE1
                TextBox_INPUT.AppendText("'S: " + PRIMARY_BYTE1.ToString + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = 22
                TextBox_INPUT.AppendText("'S: " + "22" + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = PRIMARY_BYTE2
                TextBox_INPUT.AppendText("'S: " + PRIMARY_BYTE2.ToString + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)

            Else
                ' Not reached: the check before the first write already stops on an empty box.
                If MsgBox("ENTER OUTPUT1 FIRE MODE VALUE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If

        ' byte3
        BufferOut(0) = 0
        ' Byte3 is sent for every fire mode, including 0, with whatever PRIMARY_BYTE3 last held.
        BufferOut(1) = 23
        TextBox_INPUT.AppendText("'S: " + "23" + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)
        BufferOut(0) = 0
        BufferOut(1) = PRIMARY_BYTE3
        TextBox_INPUT.AppendText("'S: " + PRIMARY_BYTE3.ToString + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)

        ' byte4
        BufferOut(0) = 0
        ' Output 2 starts at code 24, just after output 1's four codes 20 to 23.
        BufferOut(1) = 24
        TextBox_INPUT.AppendText("'S: " + "24" + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)
        BufferOut(0) = 0
        BufferOut(1) = SECONDARY_BYTE0
        TextBox_INPUT.AppendText("'S: " + SECONDARY_BYTE0.ToString + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)

        ' byte5+byte6
        If TextBox_OUT2.Enabled = True Then
            If TextBox_OUT2.Text <> "" Then

                ' store to global variables
                temp_uint = TextBox_OUT2.Text
                ' Same low-16-bit split as bytes 1-2, feeding codes 25 and 26.
                bytes = BitConverter.GetBytes(temp_uint)
                SECONDARY_BYTE1 = bytes(0)
                SECONDARY_BYTE2 = bytes(1)

                BufferOut(0) = 0
                ' Code 25 precedes the low byte and 26 the high byte, the same order as output 1.
                BufferOut(1) = 25
                TextBox_INPUT.AppendText("'S: " + "25" + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = SECONDARY_BYTE1
                TextBox_INPUT.AppendText("'S: " + SECONDARY_BYTE1.ToString + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = 26
                TextBox_INPUT.AppendText("'S: " + "26" + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = SECONDARY_BYTE2
                TextBox_INPUT.AppendText("'S: " + SECONDARY_BYTE2.ToString + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
            Else
                ' Not reached: the check before the first write already stops on an empty box.
                If MsgBox("ENTER OUTPUT2 FIRE MODE VALUE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If

        ' byte7
        BufferOut(0) = 0
        ' Byte7 carries output 2's on-time, which is unchanged from earlier clicks when its fire
        ' mode is 0.
        BufferOut(1) = 27
        TextBox_INPUT.AppendText("'S: " + "27" + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)
        BufferOut(0) = 0
        BufferOut(1) = SECONDARY_BYTE3
        TextBox_INPUT.AppendText("'S: " + SECONDARY_BYTE3.ToString + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)

        ' byte8
        BufferOut(0) = 0
        ' Outputs 3 and 4 use codes from 40 rather than 28, so the code numbers jump here while
        ' the byte numbers continue at 8.
        BufferOut(1) = 40
        TextBox_INPUT.AppendText("'S: " + "40" + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)
        BufferOut(0) = 0
        BufferOut(1) = THIRD_BYTE0
        TextBox_INPUT.AppendText("'S: " + THIRD_BYTE0.ToString + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)

        ' byte9+byte10
        If TextBox_OUT3.Enabled = True Then
            If TextBox_OUT3.Text <> "" Then

                ' store to global variables
                temp_uint = TextBox_OUT3.Text
                ' Same low-16-bit split as bytes 1-2.
                bytes = BitConverter.GetBytes(temp_uint)
                THIRD_BYTE1 = bytes(0)
                THIRD_BYTE2 = bytes(1)

                BufferOut(0) = 0
                ' Code 41 precedes output 3's low byte and 42 its high byte.
                BufferOut(1) = 41
                TextBox_INPUT.AppendText("'S: " + "41" + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = THIRD_BYTE1
                TextBox_INPUT.AppendText("'S: " + THIRD_BYTE1.ToString + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = 42
                TextBox_INPUT.AppendText("'S: " + "42" + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = THIRD_BYTE2
                TextBox_INPUT.AppendText("'S: " + THIRD_BYTE2.ToString + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
            Else
                ' Not reached: the check before the first write already stops on an empty box.
                If MsgBox("ENTER OUTPUT3 FIRE MODE VALUE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If

        ' byte11
        BufferOut(0) = 0
        ' Byte11 carries output 3's on-time and is sent whether or not TextBox_OUT3 was enabled.
        BufferOut(1) = 43
        TextBox_INPUT.AppendText("'S: " + "43" + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)
        BufferOut(0) = 0
        BufferOut(1) = THIRD_BYTE3
        TextBox_INPUT.AppendText("'S: " + THIRD_BYTE3.ToString + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)

        ' byte12
        BufferOut(0) = 0
        ' Output 4 starts at code 44, four codes after output 3's 40.
        BufferOut(1) = 44
        TextBox_INPUT.AppendText("'S: " + "44" + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)
        BufferOut(0) = 0
        BufferOut(1) = FOURTH_BYTE0
        TextBox_INPUT.AppendText("'S: " + FOURTH_BYTE0.ToString + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)

        ' byte13+byte14
        If TextBox_OUT4.Enabled = True Then
            If TextBox_OUT4.Text <> "" Then

                ' store to global variables
                temp_uint = TextBox_OUT4.Text
                ' Same low-16-bit split as bytes 1-2.
                bytes = BitConverter.GetBytes(temp_uint)
                FOURTH_BYTE1 = bytes(0)
                FOURTH_BYTE2 = bytes(1)

                BufferOut(0) = 0
                ' Code 45 precedes output 4's low byte and 46 its high byte.
                BufferOut(1) = 45
                TextBox_INPUT.AppendText("'S: " + "45" + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = FOURTH_BYTE1
                TextBox_INPUT.AppendText("'S: " + FOURTH_BYTE1.ToString + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = 46
                TextBox_INPUT.AppendText("'S: " + "46" + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
                BufferOut(0) = 0
                BufferOut(1) = FOURTH_BYTE2
                TextBox_INPUT.AppendText("'S: " + FOURTH_BYTE2.ToString + vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                System.Threading.Thread.Sleep(7)
            Else
                ' Not reached: the check before the first write already stops on an empty box.
                If MsgBox("ENTER OUTPUT4 FIRE MODE VALUE", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

                    Exit Sub
                End If
            End If
        End If

        ' byte15 (BUFFER FILL)
        BufferOut(0) = 0
        ' Byte15 closes the sequence with code 47 and carries FOURTH_BYTE3, output 4's on-time.
        BufferOut(1) = 47
        TextBox_INPUT.AppendText("'S: " + "47" + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        System.Threading.Thread.Sleep(7)
        BufferOut(0) = 0
        BufferOut(1) = FOURTH_BYTE3
        TextBox_INPUT.AppendText("'S: " + FOURTH_BYTE3.ToString + vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        ' read_bt is cleared only after this last write; any earlier Exit Sub returns with read_bt
        ' as it was.
        System.Threading.Thread.Sleep(7)

        ' ---------------------------------------------------
        ' ---------------------------------------------------


        read_bt = False

    End Sub

    ''' <summary>
    ''' CheckedChanged is raised both when the radio button becomes checked and when it is cleared,
    ''' so each switch into or out of real-time mode runs one of the two branches.
    ''' </summary>
    Private Sub RadioButton_REAL_TIME_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton_REAL_TIME.CheckedChanged

        If RadioButton_REAL_TIME.Checked = True Then
            ' RUN can be pressed only while real-time mode is selected.
            Me.Button_RUN.Enabled = True
        Else
            ' Leaving real-time mode disables RUN, resets the four live readouts to 000.00, and
            ' restores the altitude label and the RUN caption, so no stale reading or caption
            ' stays on screen.
            Me.Button_RUN.Enabled = False
            Me.TextBox_LIVE_ACC.Text = "000.00"
            Me.TextBox_LIVE_PRE.Text = "000.00"
            Me.TextBox_LIVE_ALT.Text = "000.00"
            Me.TextBox_LIVE_TMP.Text = "000.00"
            Me.CheckBox_ALT_LIVE.Text = "ALTITUDE (m)"
            Me.Button_RUN.Text = "RUN"
        End If
    End Sub


End Class
