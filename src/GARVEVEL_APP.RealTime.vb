' Runs the form's live acquisition loop and sets the lower Y bound of its charts. A RUN click,
' when the device shows as connected, sends a start command. It then keeps sending one command
' code per checked channel through hidWriteEx, waits until DataReceived turns True, and reads the
' reply from line into a DataTable, the min/max labels and a chart. The loop runs inside the click
' handler and pumps messages with Application.DoEvents, so a STOP click is handled re-entrantly
' and ends the loop by restoring the caption. The per-channel min/max fields written here are read
' by the Ymin handler to decide whether and where to move each axis bound.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'identify the USB port in the computer

    'value variables


    Private Sub Button_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RUN.Click

        ' Any exception, including a reply that Double.Parse cannot read, goes to the Catch, which
        ' restores RUN and clears read_bt so a failed run does not leave the loop state half set.
        Try
            ' These are sentinels. Any reading within ±1,000,000 passes both the >= max and the <=
            ' min tests, so the first sample sets min and max to the same value. These lines run
            ' on the click that starts a run; the one that stops it keeps the recorded extremes.
            If Button_RUN.Text = "RUN" Then
                acc_min = 1000000
                alt_min = 1000000
                pre_min = 1000000
                tmp_min = 1000000
                acc_max = -1000000
                alt_max = -1000000
                pre_max = -1000000
                tmp_max = -1000000
            End If


            ' The green back colour of Button_VELROTEC_M serves as the connection flag. Any other
            ' colour shows the USB message and does nothing else.
            If Button_VELROTEC_M.BackColor = Color.Green Then
                ' The caption doubles as the run state: RUN means idle and STOP means the loop
                ' below is active. A click while STOP only restores RUN in the Else branch and
                ' returns. The first invocation, still spinning in DoEvents, then sees RUN and
                ' leaves its loops.
                If Button_RUN.Text = "RUN" Then
                    Button_RUN.Text = "STOP"
                    ' read_bt stays True for the whole run and is cleared when the loop ends or
                    ' when an exception is caught.
                    read_bt = True
                    DataReceived = False

                    ' Clearing the table drops the previous run's rows. The axis settings turn on
                    ' auto intervals, grids, a user cursor with range selection and scroll bars,
                    ' so a long run can be zoomed and scrolled.
                    dt_acc.Clear()
                    Chart_ACC.ChartAreas("ACC").AxisX.IntervalAutoMode = True
                    Chart_ACC.ChartAreas("ACC").AxisX.MajorGrid.Enabled = True
                    Chart_ACC.ChartAreas("ACC").AxisY.IntervalAutoMode = True
                    Chart_ACC.ChartAreas("ACC").AxisY.MajorGrid.Enabled = True
                    Chart_ACC.ChartAreas("ACC").AxisY.LabelStyle.Enabled = True
                    Chart_ACC.ChartAreas("ACC").CursorX.IsUserEnabled = True
                    Chart_ACC.ChartAreas("ACC").CursorX.IsUserSelectionEnabled = True
                    Chart_ACC.ChartAreas("ACC").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
                    Chart_ACC.ChartAreas("ACC").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

                    dt_pre.Clear()
                    Chart_PRE.ChartAreas("PRE").AxisX.IntervalAutoMode = True
                    Chart_PRE.ChartAreas("PRE").AxisX.MajorGrid.Enabled = True
                    Chart_PRE.ChartAreas("PRE").AxisY.IntervalAutoMode = True
                    Chart_PRE.ChartAreas("PRE").AxisY.MajorGrid.Enabled = True
                    Chart_PRE.ChartAreas("PRE").AxisY.LabelStyle.Enabled = True
                    Chart_PRE.ChartAreas("PRE").CursorX.IsUserEnabled = True
                    Chart_PRE.ChartAreas("PRE").CursorX.IsUserSelectionEnabled = True
                    Chart_PRE.ChartAreas("PRE").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
                    Chart_PRE.ChartAreas("PRE").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

                    dt_alt.Clear()
                    Chart_ALT.ChartAreas("ALT").AxisX.IntervalAutoMode = True
                    Chart_ALT.ChartAreas("ALT").AxisX.MajorGrid.Enabled = True
                    Chart_ALT.ChartAreas("ALT").AxisY.IntervalAutoMode = True
                    Chart_ALT.ChartAreas("ALT").AxisY.MajorGrid.Enabled = True
                    Chart_ALT.ChartAreas("ALT").AxisY.LabelStyle.Enabled = True
                    Chart_ALT.ChartAreas("ALT").CursorX.IsUserEnabled = True
                    Chart_ALT.ChartAreas("ALT").CursorX.IsUserSelectionEnabled = True
                    Chart_ALT.ChartAreas("ALT").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
                    Chart_ALT.ChartAreas("ALT").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

                    dt_tmp.Clear()
                    Chart_TMP.ChartAreas("TMP").AxisX.IntervalAutoMode = True
                    Chart_TMP.ChartAreas("TMP").AxisX.MajorGrid.Enabled = True
                    Chart_TMP.ChartAreas("TMP").AxisY.IntervalAutoMode = True
                    Chart_TMP.ChartAreas("TMP").AxisY.MajorGrid.Enabled = True
                    Chart_TMP.ChartAreas("TMP").AxisY.LabelStyle.Enabled = True
                    Chart_TMP.ChartAreas("TMP").CursorX.IsUserEnabled = True
                    Chart_TMP.ChartAreas("TMP").CursorX.IsUserSelectionEnabled = True
                    Chart_TMP.ChartAreas("TMP").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
                    Chart_TMP.ChartAreas("TMP").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

                    dt_vel.Clear()

                    ' Byte 1 carries the command code, and each request is echoed to
                    ' TextBox_INPUT. Code 133 is sent once per run, and its reply becomes the Pb
                    ' value in the altitude check box caption; for example, a reply of 1013.25
                    ' gives "ALTITUDE (m) Pb=1013.25".
                    BufferOut(0) = 0
                    BufferOut(1) = 133 'S:133
                    TextBox_INPUT.AppendText("'S: " + BufferOut(1).ToString() + vbCrLf)
                    hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    ' This wait has no timeout. It ends when DataReceived turns True, and line is
                    ' then read as the reply, or when STOP or unplugging sets the caption back to
                    ' RUN, so a lost reply cannot hold it. DoEvents keeps the form responsive
                    ' during the wait, including a STOP click.
                    While DataReceived = False And Button_RUN.Text = "STOP"
                        Application.DoEvents()
                    End While
                    ' If STOP ends the wait first, DataReceived is False and the caption keeps its
                    ' old text. The sampling loop is then skipped because the caption already
                    ' reads RUN.
                    If DataReceived Then CheckBox_ALT_LIVE.Text = "ALTITUDE (m) Pb=" + Double.Parse(line).ToString()
                    DataReceived = False
                    Thread.Sleep(100)

                    ' Each pass polls the checked channels in the fixed order ACC, PRE, ALT, TMP,
                    ' with one request and one reply at a time, so each reply belongs to the last
                    ' code sent. Unchecked channels are skipped, and with none checked a pass only
                    ' waits.
                    While Button_RUN.Text = "STOP"

                        If CheckBox_ACC_LIVE.Checked = True Then
                            BufferOut(0) = 0
                            BufferOut(1) = 130 'S:130 ACC
                            TextBox_INPUT.AppendText("'S: " + BufferOut(1).ToString() + vbCrLf)
                            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                            While DataReceived = False And Button_RUN.Text = "STOP"
                                Application.DoEvents()
                            End While
                            ' Exit While here leaves the outer sampling loop, because the wait
                            ' loop has already finished. A STOP during any wait therefore ends the
                            ' run without touching this channel's data.
                            If Not DataReceived Then Exit While
                            TextBox_LIVE_ACC.Text = line
                            DataReceived = False

                            '''''''''' FOR MAX and MIN
                            If (Double.Parse(line) >= acc_max) Then
                                acc_max = Double.Parse(line)
                                Label_ACC_MAX.Text = "Max=" + line
                            End If

                            If (Double.Parse(line) <= acc_min) Then
                                acc_min = Double.Parse(line)
                                Label_ACC_MIN.Text = "Min=" + line
                            End If
                            Label_ACC_CUR.Text = "Cur=" + line

                            ' The Y range is the observed range padded by 1 on each side, so a
                            ' constant reading of 20 still gets a span from 19 to 21. It is
                            ' reapplied on every sample, which replaces any minimum set from
                            ' TextBox_Ymin during a run.
                            Chart_ACC.ChartAreas("ACC").AxisY.Minimum = acc_min - 1.0

                            Chart_ACC.ChartAreas("ACC").AxisY.Maximum = acc_max + 1.0
                            '''''''''' FOR MAX and MIN

                            dt_acc.Rows.Add(New Object() {Date.Now.ToString("HH:mm:ss"), line})
                            ' The row just added is the last one, so the point takes its HH:mm:ss
                            ' text as X and the reply text as Y. The tooltip's #AXISLABEL and
                            ' #VALY then show that time label beside the value.
                            Chart_ACC.Series("ACC").Points.AddXY(dt_acc.Rows(dt_acc.Rows.Count - 1)(0), New Object() {dt_acc.Rows(dt_acc.Rows.Count - 1)(1)})
                            Chart_ACC.Series("ACC").ToolTip = "#AXISLABEL : #VALY"

                        End If

                        ' Same steps as the ACC block, using code 131 and filling the PRE labels,
                        ' dt_pre and Chart_PRE.
                        If CheckBox_PRE_LIVE.Checked = True Then
                            BufferOut(0) = 0
                            BufferOut(1) = 131 'S:131 PRE
                            TextBox_INPUT.AppendText("'S: " + BufferOut(1).ToString() + vbCrLf)
                            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                            While DataReceived = False And Button_RUN.Text = "STOP"
                                Application.DoEvents()
                            End While
                            If Not DataReceived Then Exit While
                            TextBox_LIVE_PRE.Text = line
                            DataReceived = False

                            ''''''''''' FOR MAX and MIN
                            If (Double.Parse(line) >= pre_max) Then
                                pre_max = Double.Parse(line)
                                Label_PRE_MAX.Text = "Max=" + line
                            End If

                            If (Double.Parse(line) <= pre_min) Then
                                pre_min = Double.Parse(line)
                                Label_PRE_MIN.Text = "Min=" + line
                            End If
                            Label_PRE_CUR.Text = "Cur=" + line

                            Chart_PRE.ChartAreas("PRE").AxisY.Minimum = pre_min - 1.0

                            Chart_PRE.ChartAreas("PRE").AxisY.Maximum = pre_max + 1.0
                            ''''''''''' FOR MAX and MIN

                            dt_pre.Rows.Add(New Object() {Date.Now.ToString("HH:mm:ss"), line})
                            Chart_PRE.Series("PRE").Points.AddXY(dt_pre.Rows(dt_pre.Rows.Count - 1)(0), New Object() {dt_pre.Rows(dt_pre.Rows.Count - 1)(1)})
                            Chart_PRE.Series("PRE").ToolTip = "#AXISLABEL : #VALY"
                        End If

                        ' Same steps as the ACC block, using code 132 and filling the ALT labels,
                        ' dt_alt and Chart_ALT.
                        If CheckBox_ALT_LIVE.Checked = True Then
                            BufferOut(0) = 0
                            BufferOut(1) = 132 'S:132 ALT
                            TextBox_INPUT.AppendText("'S: " + BufferOut(1).ToString() + vbCrLf)
                            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                            While DataReceived = False And Button_RUN.Text = "STOP"
                                Application.DoEvents()
                            End While
                            If Not DataReceived Then Exit While

                            TextBox_LIVE_ALT.Text = line
                            DataReceived = False

                            ''''''''' FOR MAX and MIN
                            If (Double.Parse(line) >= alt_max) Then
                                alt_max = Double.Parse(line)
                                Label_ALT_MAX.Text = "Max=" + line
                            End If

                            If (Double.Parse(line) <= alt_min) Then
                                alt_min = Double.Parse(line)
                                Label_ALT_MIN.Text = "Min=" + line
                            End If
                            Label_ALT_CUR.Text = "Cur=" + line

                            Chart_ALT.ChartAreas("ALT").AxisY.Minimum = alt_min - 1.0

                            Chart_ALT.ChartAreas("ALT").AxisY.Maximum = alt_max + 1.0
                            ''''''''' FOR MAX and MIN

                            dt_alt.Rows.Add(New Object() {Date.Now.ToString("HH:mm:ss"), line})
                            Chart_ALT.Series("ALT").Points.AddXY(dt_alt.Rows(dt_alt.Rows.Count - 1)(0), New Object() {dt_alt.Rows(dt_alt.Rows.Count - 1)(1)})
                            Chart_ALT.Series("ALT").ToolTip = "#AXISLABEL : #VALY"
                        End If

                        ' Same steps using code 134; code 133 is kept for the start command sent
                        ' before the loop.
                        If CheckBox_TMP_LIVE.Checked = True Then
                            BufferOut(0) = 0
                            BufferOut(1) = 134 'S:134 TMP
                            TextBox_INPUT.AppendText("'S: " + BufferOut(1).ToString() + vbCrLf)
                            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                            While DataReceived = False And Button_RUN.Text = "STOP"
                                Application.DoEvents()
                            End While
                            If Not DataReceived Then Exit While
                            TextBox_LIVE_TMP.Text = line
                            DataReceived = False

                            ''''''''''''' FOR MAX AND MIN
                            If Double.Parse(line) >= tmp_max Then
                                tmp_max = Double.Parse(line)
                                Label_TMP_MAX.Text = "Max=" + line
                            End If

                            If Double.Parse(line) <= tmp_min Then
                                tmp_min = Double.Parse(line)
                                Label_TMP_MIN.Text = "Min=" + line
                            End If

                            Label_TMP_CUR.Text = "Cur=" + line

                            Chart_TMP.ChartAreas("TMP").AxisY.Minimum = tmp_min - 1.0
                            Chart_TMP.ChartAreas("TMP").AxisY.Maximum = tmp_max + 1.0
                            ''''''''''''' FOR MAX AND MIN

                            dt_tmp.Rows.Add(New Object() {Date.Now.ToString("HH:mm:ss"), line})
                            Chart_TMP.Series("TMP").Points.AddXY(dt_tmp.Rows(dt_tmp.Rows.Count - 1)(0), New Object() {dt_tmp.Rows(dt_tmp.Rows.Count - 1)(1)})
                            Chart_TMP.Series("TMP").ToolTip = "#AXISLABEL : #VALY"
                        End If


                        ' The pause between passes counts 500 × interval iterations, each a
                        ' Thread.Sleep(1) plus DoEvents. An interval of 2 gives 1000 iterations,
                        ' so at least about one second, and longer whenever a sleep or a message
                        ' takes over 1 ms. The interval text is parsed again on every pass, so an
                        ' edit takes effect on the next pass, while a non-number ends the run
                        ' through the Catch.
                        d = 0

                        While d < (500 * Double.Parse(TextBox_LIVE_INTERVAL.Text))
                            Thread.Sleep(1)
                            Application.DoEvents()
                            d = d + 1
                        End While
                    End While
                    ' Clearing the flags after the loop means a leftover True is not taken as the
                    ' reply to the next run's start command.
                    DataReceived = False
                    read_bt = False
                Else
                    Button_RUN.Text = "RUN"
                End If
            Else
                ' With no connection the click only shows the message and returns. The caption
                ' stays RUN, but the min/max trackers were already reset above.
                If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Button_RUN.Text = "RUN"
            read_bt = False
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets only AxisY.Minimum on the five charts, choosing by which boxes are filled. With both
    ''' filled and Ymax greater than Ymin, the bound is Ymin. With only Ymin filled, it is Ymin if
    ''' the channel's max exceeds it. With Ymin empty, it falls back to the channel's min minus 2,
    ''' provided the Ymax value (or the channel max when Ymax is empty) is above that min. Ymax is
    ''' used only as a check.
    ''' </summary>
    Private Sub TextBox_Ymin_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Ymin.TextChanged
        Try
            If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then
                ' For example, Ymin "5", an empty Ymax and alt_max 12 set the ALT bound to 5; with
                ' alt_max 3 the axis is left unchanged, so a bound above all seen data is refused.
                If alt_max > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then
                If Double.Parse(TextBox_Ymax.Text) > alt_min Then
                    ' Ymax only gates this branch. For example, Ymax "50" with alt_min 10 sets the
                    ' bound to 8, the same fallback as with both boxes empty.
                    Chart_ALT.ChartAreas("ALT").AxisY.Minimum = alt_min - 2.0
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then
                ' After a RUN click with no samples yet, the sentinels give max -1000000 and min
                ' 1000000. The test then fails, so the axis is not set to about 999998.
                If alt_max > alt_min Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Minimum = alt_min - 2.0
                End If
            End If


            ' Same choice for Chart_PRE, using pre_min and pre_max.
            If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then
                If pre_max > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then
                If Double.Parse(TextBox_Ymax.Text) > pre_min Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Minimum = pre_min - 2.0
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then
                If pre_max > pre_min Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Minimum = pre_min - 2.0
                End If
            End If


            ' Same choice for Chart_ACC, using acc_min and acc_max.
            If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then
                If acc_max > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then
                If Double.Parse(TextBox_Ymax.Text) > acc_min Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Minimum = acc_min - 2.0
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then
                If acc_max > acc_min Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Minimum = acc_min - 2.0
                End If
            End If

            ' Same choice for Chart_TMP, using tmp_min and tmp_max.
            If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then
                If tmp_max > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then
                If Double.Parse(TextBox_Ymax.Text) > tmp_min Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Minimum = tmp_min - 2.0
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then
                If tmp_max > tmp_min Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Minimum = tmp_min - 2.0
                End If
            End If

            ' Same choice for Chart_VEL, using vel_min and vel_max, which the sampling loop in
            ' this file does not update.
            If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then
                If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then
                If vel_max > Double.Parse(TextBox_Ymin.Text) Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                End If
            ElseIf TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then
                If Double.Parse(TextBox_Ymax.Text) > vel_min Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Minimum = vel_min - 2.0
                End If
            ElseIf TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then
                If vel_max > vel_min Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Minimum = vel_min - 2.0
                End If
            End If

        Catch ex As Exception
            ' A partial entry such as "-" or "." typed on the way to a number fails Double.Parse
            ' and shows the exception message. The block that fails and all blocks after it are
            ' skipped for that keystroke.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
