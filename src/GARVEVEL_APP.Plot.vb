' Draws the flight plots when the plot button is clicked. It reads the form's logged tables
' (dt_alt, dt_tmp, dt_pre, dt_acc), picks a flight window of row indices, fills the altitude,
' temperature, velocity, pressure and acceleration charts over that window, writes summary figures
' into labels and marks event points in red. The sections must run in the order written, because
' later ones read form fields that earlier ones set: the window bounds, max_altitude_position, the
' speed table dt_vel and each event's point offset. Each section has its own Try, so a failure
' shows a message box and the next section still runs on whatever state exists.
Imports System.IO.Directory
Imports Microsoft.VisualBasic.PowerPacks


Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting

Imports System.Windows


Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the plot button. The data tables are treated as row-aligned: row i of each is taken
    ''' as the same sample, with column 0 as time and column 1 as the reading, so one row range
    ''' serves every chart. dt_alt also carries flag columns 2 to 5, each tested for the value 1.
    ''' Window bounds, extremes and event positions are form fields shared by every section below,
    ''' so they are reset or recomputed here before any chart is filled.
    ''' </summary>
    Private Sub Button_PLOT_Click_1(sender As System.Object, e As System.EventArgs) Handles Button_PLOT.Click
        Try
            ' Clears every series first so that a second click redraws the charts instead of
            ' appending to the previous plot; the temperature chart holds two series, both
            ' cleared.
            Chart_ACC.Series("ACC").Points.Clear()
            Chart_PRE.Series("PRE").Points.Clear()
            Chart_ALT.Series("ALT").Points.Clear()
            Chart_VEL.Series("VEL").Points.Clear()
            Chart_TMP.Series("TMP").Points.Clear()
            Chart_TMP.Series("ALT").Points.Clear()

            ' The same axis setup is applied to each of the five chart areas: automatic tick
            ' intervals, major grids on both axes and visible Y labels, so the scale follows
            ' whatever range is plotted.
            Chart_ACC.ChartAreas("ACC").AxisX.IntervalAutoMode = True
            Chart_ACC.ChartAreas("ACC").AxisX.MajorGrid.Enabled = True
            Chart_ACC.ChartAreas("ACC").AxisY.IntervalAutoMode = True
            Chart_ACC.ChartAreas("ACC").AxisY.MajorGrid.Enabled = True
            Chart_ACC.ChartAreas("ACC").AxisY.LabelStyle.Enabled = True

            ' Enabling the X cursor and user selection lets the user drag across an X range on the
            ' chart, and the scrollbar buttons let them move along a zoomed axis.
            Chart_ACC.ChartAreas("ACC").CursorX.IsUserEnabled = True
            Chart_ACC.ChartAreas("ACC").CursorX.IsUserSelectionEnabled = True
            Chart_ACC.ChartAreas("ACC").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_ACC.ChartAreas("ACC").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All


            Chart_PRE.ChartAreas("PRE").AxisX.IntervalAutoMode = True
            Chart_PRE.ChartAreas("PRE").AxisX.MajorGrid.Enabled = True
            Chart_PRE.ChartAreas("PRE").AxisY.IntervalAutoMode = True
            Chart_PRE.ChartAreas("PRE").AxisY.MajorGrid.Enabled = True
            Chart_PRE.ChartAreas("PRE").AxisY.LabelStyle.Enabled = True

            Chart_PRE.ChartAreas("PRE").CursorX.IsUserEnabled = True
            Chart_PRE.ChartAreas("PRE").CursorX.IsUserSelectionEnabled = True
            Chart_PRE.ChartAreas("PRE").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_PRE.ChartAreas("PRE").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_ALT.ChartAreas("ALT").AxisX.IntervalAutoMode = True
            Chart_ALT.ChartAreas("ALT").AxisX.MajorGrid.Enabled = True
            Chart_ALT.ChartAreas("ALT").AxisY.IntervalAutoMode = True
            Chart_ALT.ChartAreas("ALT").AxisY.MajorGrid.Enabled = True
            Chart_ALT.ChartAreas("ALT").AxisY.LabelStyle.Enabled = True

            Chart_ALT.ChartAreas("ALT").CursorX.IsUserEnabled = True
            Chart_ALT.ChartAreas("ALT").CursorX.IsUserSelectionEnabled = True
            Chart_ALT.ChartAreas("ALT").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_ALT.ChartAreas("ALT").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_VEL.ChartAreas("VEL").AxisX.IntervalAutoMode = True
            Chart_VEL.ChartAreas("VEL").AxisX.MajorGrid.Enabled = True
            Chart_VEL.ChartAreas("VEL").AxisY.IntervalAutoMode = True
            Chart_VEL.ChartAreas("VEL").AxisY.MajorGrid.Enabled = True
            Chart_VEL.ChartAreas("VEL").AxisY.LabelStyle.Enabled = True

            Chart_VEL.ChartAreas("VEL").CursorX.IsUserEnabled = True
            Chart_VEL.ChartAreas("VEL").CursorX.IsUserSelectionEnabled = True
            Chart_VEL.ChartAreas("VEL").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_VEL.ChartAreas("VEL").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All


            Chart_TMP.ChartAreas("TMP").AxisX.IntervalAutoMode = True
            Chart_TMP.ChartAreas("TMP").AxisX.MajorGrid.Enabled = True
            Chart_TMP.ChartAreas("TMP").AxisY.IntervalAutoMode = True
            Chart_TMP.ChartAreas("TMP").AxisY.MajorGrid.Enabled = True
            Chart_TMP.ChartAreas("TMP").AxisY.LabelStyle.Enabled = True

            Chart_TMP.ChartAreas("TMP").CursorX.IsUserEnabled = True
            Chart_TMP.ChartAreas("TMP").CursorX.IsUserSelectionEnabled = True
            Chart_TMP.ChartAreas("TMP").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_TMP.ChartAreas("TMP").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            ' Moves the altitude series of the temperature chart onto the secondary Y axis, so
            ' metres and temperature each get their own scale on one shared time axis.
            Chart_TMP.Series("ALT").YAxisType = DataVisualization.Charting.AxisType.Secondary

            ' Launch detection: takes the first row i where the altitudes in rows i to i+5 rise
            ' strictly five times in a row. For altitudes 0, 0, 1, 2, 3, 4, 5 the match is i = 1.
            ' The loop stops at Count - 6 so that row i + 5 exists. If no rise is found, start_alt
            ' keeps the value it had before this click, because it is not reset here.
            For i = 0 To (dt_alt.Rows.Count - 6)
                If Double.Parse(dt_alt.Rows(i + 5)(1)) > Double.Parse(dt_alt.Rows(i + 4)(1)) Then
                    If Double.Parse(dt_alt.Rows(i + 4)(1)) > Double.Parse(dt_alt.Rows(i + 3)(1)) Then
                        If Double.Parse(dt_alt.Rows(i + 3)(1)) > Double.Parse(dt_alt.Rows(i + 2)(1)) Then
                            If Double.Parse(dt_alt.Rows(i + 2)(1)) > Double.Parse(dt_alt.Rows(i + 1)(1)) Then
                                If Double.Parse(dt_alt.Rows(i + 1)(1)) > Double.Parse(dt_alt.Rows(i + 0)(1)) Then
                                    start_alt = i
                                    start_acc = i
                                    start_pre = i
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            ' Landing detection: ends at the first row after start_alt whose altitude is at or
            ' below 0. The Else branch moves the end forward on every other row, so when no such
            ' row exists the end lands on the last row.
            For i = 0 To (dt_alt.Rows.Count - 1)
                If (Double.Parse(dt_alt.Rows(i)(1)) <= 0) And (i > start_alt) Then
                    end_alt = i
                    end_acc = i
                    end_pre = i
                    Exit For
                Else
                    end_alt = i
                    end_acc = i
                    end_pre = i
                End If
            Next

            ' When the end reached the last row, falls back to the first run of six equal altitude
            ' readings after start_alt whose value is at or below 5. For example, readings 3, 3,
            ' 3, 3, 3, 3 starting at row 900 give end = 900. If there is no such run, the end
            ' stays on the last row.
            If end_alt = (dt_alt.Rows.Count - 1) Then

                For i = 0 To (dt_alt.Rows.Count - 6)
                    If Double.Parse(dt_alt.Rows(i + 0)(1)) = Double.Parse(dt_alt.Rows(i + 1)(1)) Then
                        If Double.Parse(dt_alt.Rows(i + 1)(1)) = Double.Parse(dt_alt.Rows(i + 2)(1)) Then
                            If Double.Parse(dt_alt.Rows(i + 2)(1)) = Double.Parse(dt_alt.Rows(i + 3)(1)) Then
                                If Double.Parse(dt_alt.Rows(i + 3)(1)) = Double.Parse(dt_alt.Rows(i + 4)(1)) Then
                                    If Double.Parse(dt_alt.Rows(i + 4)(1)) = Double.Parse(dt_alt.Rows(i + 5)(1)) Then
                                        If (i > start_alt) Then
                                            If (Double.Parse(dt_alt.Rows(i + 0)(1)) <= 5) Then
                                                end_alt = i
                                                end_acc = i
                                                end_pre = i
                                                Exit For
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If


            ' A non-empty Xmin or Xmax box replaces the detected bound with a row index, in the
            ' same units as start_alt and end_alt. A non-numeric entry makes Integer.Parse throw,
            ' so the resets below are skipped for this click.
            If TextBox_Xmin.Text <> "" Then
                start_acc = Integer.Parse(TextBox_Xmin.Text)
                start_alt = Integer.Parse(TextBox_Xmin.Text)
                start_pre = Integer.Parse(TextBox_Xmin.Text)

            End If
            If TextBox_Xmax.Text <> "" Then
                end_acc = Integer.Parse(TextBox_Xmax.Text)
                end_alt = Integer.Parse(TextBox_Xmax.Text)
                end_pre = Integer.Parse(TextBox_Xmax.Text)
            End If

            ' Min and max trackers start at opposite extremes, so the first sample in each range
            ' replaces both.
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

            ' Event indices start at 0, and the marker blocks at the end read 0 as "not found" and
            ' draw nothing.
            ffo = 0
            fso = 0
            fto = 0
            fro = 0

            max_altitude = -1000000
            max_altitude_position = 0
            max_velocity_position = 0
            max_velocity_asc = -100000
            max_velocity_des = -100000
            max_velocity = -100000

            temp_acc_position = 0
            max_acc_position = 0
            max_g = -100000
            burnout_position = 0


            ' Shows the chosen start and end rows so that the user can copy them into the X boxes
            ' and narrow the window.
            Label_Xsp.Text = "Xsp=" & start_alt.ToString
            Label_Xep.Text = "Xep=" & end_alt.ToString


        Catch ex As Exception
            ' On any failure above, the remaining steps of this block are skipped and the window
            ' keeps whatever values were already assigned.
            MsgBox(ex.Message)
        End Try

        '===========================================================
        '	"ALTITUDE DIAGRAM"
        '==========================================================
        Try
            ' Takes the first row in the window whose flag column 5 equals 1, then shows its
            ' altitude and its shifted time. ffo holds a row index until the altitude loop turns
            ' it into a point index.
            For i = start_alt To end_alt
                If Double.Parse(dt_alt.Rows(i)(5)) = 1 Then


                    Label_ALffo.Text = "ALffo=" & (Math.Round(Double.Parse(dt_alt.Rows(i)(1)), 0)).ToString & " m"
                    ' The shifted time is column 0 minus start_alt × 0.025. For example, with
                    ' start_alt = 400 a row whose time is 12.5 shows 12.5 − 10 = 2.5 sec.
                    Label_Tffo.Text = "Tffo=" & (Math.Round((Double.Parse(dt_alt.Rows(i)(0)) - (start_alt * 0.025)), 2)).ToString & " sec"


                    ffo = i
                    Exit For
                End If
            Next

            ' Same search as above on flag column 4, giving fso.
            For i = start_alt To end_alt
                If Double.Parse(dt_alt.Rows(i)(4)) = 1 Then


                    Label_ALfso.Text = "ALfso=" & (Math.Round(Double.Parse(dt_alt.Rows(i)(1)), 0)).ToString & " m"
                    Label_Tfso.Text = "Tfso=" & (Math.Round((Double.Parse(dt_alt.Rows(i)(0)) - (start_alt * 0.025)), 2)).ToString & " sec"

                    fso = i
                    Exit For
                End If
            Next

            ' Same search on flag column 3, giving fto.
            For i = start_alt To end_alt
                If Double.Parse(dt_alt.Rows(i)(3)) = 1 Then

                    Label_ALfto.Text = "ALfto=" & (Math.Round(Double.Parse(dt_alt.Rows(i)(1)), 0)).ToString & " m"
                    Label_Tfto.Text = "Tfto=" & (Math.Round((Double.Parse(dt_alt.Rows(i)(0)) - (start_alt * 0.025)), 2)).ToString & " sec"

                    fto = i
                    Exit For
                End If

            Next

            ' Same search on flag column 2, giving fro.
            For i = start_alt To end_alt
                If Double.Parse(dt_alt.Rows(i)(2)) = 1 Then

                    Label_ALfro.Text = "ALfro=" & (Math.Round(Double.Parse(dt_alt.Rows(i)(1)), 0)).ToString & " m"
                    Label_Tfro.Text = "Tfro=" & (Math.Round((Double.Parse(dt_alt.Rows(i)(0)) - (start_alt * 0.025)), 2)).ToString & " sec"
                    fro = i
                    Exit For
                End If
            Next

            ' Apogee search. Because the test is >=, the last row holding the peak value wins:
            ' altitudes 100, 120, 120, 110 pick the second 120. The position is stored as an
            ' offset from start_alt, which matches the point index in each chart that starts at
            ' start_alt.
            For i = start_alt To end_alt
                If Double.Parse(dt_alt.Rows(i)(1)) >= max_altitude Then
                    max_altitude = Double.Parse(dt_alt.Rows(i)(1))
                    max_altitude_position = i - start_alt
                End If
            Next

            Label_ALmax.Text = "ALmax=" & (Math.Round(max_altitude, 0)).ToString & " m"
            ' Ascent time is the time at the apogee row minus the time at start_alt; descent time
            ' runs from apogee to end_alt.
            Label_Tasc.Text = "Tasc=" & (Math.Round((Double.Parse(dt_alt.Rows(max_altitude_position + start_alt)(0)) - Double.Parse(dt_alt.Rows(start_alt)(0))), 2)).ToString & " sec"
            Label_Tdes.Text = "Tdes=" & (Math.Round((Double.Parse(dt_alt.Rows(end_alt)(0)) - Double.Parse(dt_alt.Rows(max_altitude_position + start_alt)(0))), 2)).ToString & " sec"
            ' Average rates divide the peak altitude itself by the ascent or descent time. For
            ' example, 1200 m reached in 15 sec shows Vasc = 80. A zero time here gives a
            ' non-finite result instead of an exception, because the division is on Double.
            Label_Vasc.Text = "Vasc=" & (Math.Round(max_altitude / (Double.Parse(dt_alt.Rows(max_altitude_position + start_alt)(0)) - Double.Parse(dt_alt.Rows(start_alt)(0))), 0)).ToString & " m/sec"
            Label_Vdes.Text = "Vdes=" & (Math.Round(max_altitude / (Double.Parse(dt_alt.Rows(end_alt)(0)) - Double.Parse(dt_alt.Rows(max_altitude_position + start_alt)(0))), 0)).ToString & " m/sec"

            For i = start_alt To end_alt


                ' Running min and max of altitude over the window, used for the automatic Y
                ' limits.
                If Double.Parse(dt_alt.Rows(i)(1)) >= alt_max Then

                    alt_max = Double.Parse(dt_alt.Rows(i)(1))
                End If

                If Double.Parse(dt_alt.Rows(i)(1)) <= alt_min Then

                    alt_min = Double.Parse(dt_alt.Rows(i)(1))
                End If

                ' Y limits are reassigned on every pass, so the values left after the loop come
                ' from the full window: the user's Ymin/Ymax when given, otherwise the data range
                ' widened by 2 units on each side. The same two boxes apply to every chart.
                If TextBox_Ymin.Text <> "" Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                Else
                    Chart_ALT.ChartAreas("ALT").AxisY.Minimum = alt_min - 2
                End If

                If TextBox_Ymax.Text <> "" Then
                    Chart_ALT.ChartAreas("ALT").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                Else
                    Chart_ALT.ChartAreas("ALT").AxisY.Maximum = alt_max + 2
                End If

                ' X values are the shifted time rounded to 3 decimals and passed as strings, so
                ' the chart uses them as category labels; #AXISLABEL in the tooltip shows that
                ' text.
                time_stamp = (Math.Round((Double.Parse(dt_alt.Rows(i)(0)) - (start_alt * 0.025)), 3))
                Chart_ALT.Series("ALT").Points.AddXY(time_stamp.ToString, {Double.Parse(dt_alt.Rows(i)(1))})
                Chart_ALT.Series("ALT").ToolTip = "#AXISLABEL sec : #VALY m"


                ' Converts each event's row index into its point index in the altitude series, as
                ' the count of points so far minus 1. For example, row 450 in a window that starts
                ' at 400 becomes point 50. An event row that lies outside the loop range keeps its
                ' row index.
                If i = ffo Then
                    ffo = Chart_ALT.Series("ALT").Points.Count - 1
                End If

                If i = fso Then
                    fso = Chart_ALT.Series("ALT").Points.Count - 1
                End If

                If i = fto Then
                    fto = Chart_ALT.Series("ALT").Points.Count - 1
                End If

                If i = fro Then
                    fro = Chart_ALT.Series("ALT").Points.Count - 1
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        '===========================================================
        '	"TEMPERATUREDIAGRAM"
        '==========================================================
        Try
            ' Temperature uses the altitude window on dt_tmp, so dt_tmp must have at least end_alt
            ' + 1 rows.
            For i = start_alt To end_alt
                If Double.Parse(dt_tmp.Rows(i)(1)) >= tmp_max Then

                    tmp_max = Double.Parse(dt_tmp.Rows(i)(1))
                End If

                If Double.Parse(dt_tmp.Rows(i)(1)) <= tmp_min Then

                    tmp_min = Double.Parse(dt_tmp.Rows(i)(1))
                End If

                If TextBox_Ymin.Text <> "" Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                Else
                    Chart_TMP.ChartAreas("TMP").AxisY.Minimum = tmp_min - 2
                End If

                If TextBox_Ymax.Text <> "" Then
                    Chart_TMP.ChartAreas("TMP").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                Else
                    Chart_TMP.ChartAreas("TMP").AxisY.Maximum = tmp_max + 2
                End If

                time_stamp = (Math.Round((Double.Parse(dt_tmp.Rows(i)(0)) - (start_alt * 0.025)), 3))
                Chart_TMP.Series("TMP").Points.AddXY(time_stamp.ToString, {Double.Parse(dt_tmp.Rows(i)(1))})
                Chart_TMP.Series("TMP").ToolTip = "#AXISLABEL sec : #VALY C"
                ' Adds the altitude of the same row as a second series, with the same time label,
                ' on the secondary axis set earlier.
                Chart_TMP.Series("ALT").Points.AddXY(time_stamp.ToString, {Double.Parse(dt_alt.Rows(i)(1))})
                Chart_TMP.Series("ALT").ToolTip = "#AXISLABEL sec : #VALY m"
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        '===========================================================
        '	"VELOCITY DIAGRAM"
        '==========================================================
        Try
            'After Smoothing

            dt_vel.Clear()
            ' Row 0 of dt_vel gets speed 0, since no earlier samples exist to difference.
            dt_vel.Rows.Add((dt_alt.Rows(0)(0)), 0)

            ' Builds one raw speed row per dt_alt row, in the same order, so dt_vel row i pairs
            ' with dt_alt row i. The reads up to row 5 need at least six
            ' rows. Speed is the change between two consecutive moving averages of altitude,
            ' divided by 0.025 sec and taken as an absolute value, so descent speeds are positive
            ' too.
            x1 = Double.Parse(dt_alt.Rows(0)(1))
            x2 = Double.Parse(dt_alt.Rows(1)(1))
            x3 = Double.Parse(dt_alt.Rows(2)(1))

            ' Row 1 uses 3-sample averages. For altitudes 0, 1, 2, 3: a1 = 1, a2 = 2, and the
            ' speed is 1 / 0.025 = 40.
            a1 = (x1 + x2 + x3) / 3
            x1 = Double.Parse(dt_alt.Rows(1)(1))
            x2 = Double.Parse(dt_alt.Rows(2)(1))
            x3 = Double.Parse(dt_alt.Rows(3)(1))

            a2 = (x1 + x2 + x3) / 3
            dt_vel.Rows.Add((dt_alt.Rows(1)(0)), (Math.Abs((a2 - a1) / 0.025)))

            x1 = Double.Parse(dt_alt.Rows(0)(1))
            x2 = Double.Parse(dt_alt.Rows(1)(1))
            x3 = Double.Parse(dt_alt.Rows(2)(1))
            x4 = Double.Parse(dt_alt.Rows(3)(1))
            x5 = Double.Parse(dt_alt.Rows(4)(1))

            ' Row 2 uses 5-sample averages over rows 0 to 4 and rows 1 to 5.
            a1 = (x1 + x2 + x3 + x4 + x5) / 5
            x1 = Double.Parse(dt_alt.Rows(1)(1))
            x2 = Double.Parse(dt_alt.Rows(2)(1))
            x3 = Double.Parse(dt_alt.Rows(3)(1))
            x4 = Double.Parse(dt_alt.Rows(4)(1))
            x5 = Double.Parse(dt_alt.Rows(5)(1))

            a2 = (x1 + x2 + x3 + x4 + x5) / 5
            dt_vel.Rows.Add((dt_alt.Rows(2)(0)), (Math.Abs((a2 - a1) / 0.025)))

            ' Interior rows compare a 5-sample average centred on i with one centred on i + 1, so
            ' a steady rise of 2 m per row gives a difference of 2 and a speed of 80. The loop
            ' ends at Count − 4 so that row i + 3 exists.
            For i = 3 To (dt_alt.Rows.Count - 4)
                x1 = Double.Parse(dt_alt.Rows(i - 2)(1))
                x2 = Double.Parse(dt_alt.Rows(i - 1)(1))
                x3 = Double.Parse(dt_alt.Rows(i - 0)(1))
                x4 = Double.Parse(dt_alt.Rows(i + 1)(1))
                x5 = Double.Parse(dt_alt.Rows(i + 2)(1))
                a1 = (x1 + x2 + x3 + x4 + x5) / 5

                x1 = Double.Parse(dt_alt.Rows(i - 1)(1))
                x2 = Double.Parse(dt_alt.Rows(i - 0)(1))
                x3 = Double.Parse(dt_alt.Rows(i + 1)(1))
                x4 = Double.Parse(dt_alt.Rows(i + 2)(1))
                x5 = Double.Parse(dt_alt.Rows(i + 3)(1))
                a2 = (x1 + x2 + x3 + x4 + x5) / 5
                dt_vel.Rows.Add((dt_alt.Rows(i)(0)), (Math.Abs((a2 - a1) / 0.025)))
            Next

            ' Row Count − 3 uses the last two 5-sample windows, matching the interior rule at the
            ' end of the table.
            x1 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 6)(1))
            x2 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 5)(1))
            x3 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 4)(1))
            x4 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 3)(1))
            x5 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 2)(1))

            a1 = (x1 + x2 + x3 + x4 + x5) / 5

            x1 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 5)(1))
            x2 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 4)(1))
            x3 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 3)(1))
            x4 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 2)(1))
            x5 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 1)(1))

            a2 = (x1 + x2 + x3 + x4 + x5) / 5
            dt_vel.Rows.Add((dt_alt.Rows(dt_alt.Rows.Count - 3)(0)), (Math.Abs((a2 - a1) / 0.025)))

            ' Row Count − 2 uses 3-sample averages, mirroring row 1.
            x1 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 4)(1))
            x2 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 3)(1))
            x3 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 2)(1))

            a1 = (x1 + x2 + x3) / 3

            x1 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 3)(1))
            x2 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 2)(1))
            x3 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 1)(1))

            a2 = (x1 + x2 + x3) / 3
            dt_vel.Rows.Add((dt_alt.Rows(dt_alt.Rows.Count - 2)(0)), (Math.Abs((a2 - a1) / 0.025)))
            ' The last row gets speed 0, so dt_vel ends with exactly as many rows as dt_alt.
            dt_vel.Rows.Add((dt_alt.Rows(dt_alt.Rows.Count - 1)(0)), 0)

            'Critical Coefs Evaluation
            For i = start_alt + 2 To end_alt - 2

                ' For each row from start_alt + 2 to end_alt − 2, fits a weighted straight line of
                ' speed (column 1) against time (column 0) over the five rows i − 2 to i + 2. The
                ' symmetric weights are 0.348…, 0.893…, 1, 0.893…, 0.348…, and column 2 holds
                ' their sum. The arithmetic on the cells is done on untyped Object values.
                dt_vel.Rows(i)(2) = 3.48285322359396

                ' Column 3 is the weighted sum of times and column 4 the weighted sum of squared
                ' times.
                dt_vel.Rows(i)(3) = (0.34847330183407 * (dt_vel.Rows(i - 2)(0))) + (0.892953309962912 * (dt_vel.Rows(i - 1)(0))) + (1 * (dt_vel.Rows(i - 0)(0))) + (0.892953309962912 * (dt_vel.Rows(i + 1)(0))) + (0.34847330183407 * (dt_vel.Rows(i + 2)(0)))
                dt_vel.Rows(i)(4) = (0.34847330183407 * (dt_vel.Rows(i - 2)(0) ^ 2)) + (0.892953309962912 * (dt_vel.Rows(i - 1)(0) ^ 2)) + (1 * (dt_vel.Rows(i - 0)(0) ^ 2)) + (0.892953309962912 * (dt_vel.Rows(i + 1)(0) ^ 2)) + (0.34847330183407 * (dt_vel.Rows(i + 2)(0) ^ 2))
                ' Column 5 is the weighted sum of speeds and column 6 the weighted sum of time ×
                ' speed.
                dt_vel.Rows(i)(5) = (0.34847330183407 * (dt_vel.Rows(i - 2)(1))) + (0.892953309962912 * (dt_vel.Rows(i - 1)(1))) + (1 * (dt_vel.Rows(i - 0)(1))) + (0.892953309962912 * (dt_vel.Rows(i + 1)(1))) + (0.34847330183407 * (dt_vel.Rows(i + 2)(1)))
                dt_vel.Rows(i)(6) = (0.34847330183407 * (dt_vel.Rows(i - 2)(0))) * (dt_vel.Rows(i - 2)(1)) + (0.892953309962912 * (dt_vel.Rows(i - 1)(0))) * (dt_vel.Rows(i - 1)(1)) + (1 * (dt_vel.Rows(i - 0)(0))) * (dt_vel.Rows(i - 0)(1)) + (0.892953309962912 * (dt_vel.Rows(i + 1)(0))) * (dt_vel.Rows(i + 1)(1)) + (0.34847330183407 * (dt_vel.Rows(i + 2)(0))) * (dt_vel.Rows(i + 2)(1))
                ' Column 7 is the determinant of the normal equations (sum of weights × weighted
                ' sum of squared times − (weighted sum of times)²). If all five times are equal it
                ' is zero, and the divisions below are undefined.
                dt_vel.Rows(i)(7) = (dt_vel.Rows(i)(2) * dt_vel.Rows(i)(4) - (dt_vel.Rows(i)(3) ^ 2))
                ' Column 8 is the intercept and column 9 the slope of the weighted fit, both
                ' solved from the same determinant.
                dt_vel.Rows(i)(8) = (((dt_vel.Rows(i)(4)) * (dt_vel.Rows(i)(5))) - ((dt_vel.Rows(i)(3)) * (dt_vel.Rows(i)(6)))) / (dt_vel.Rows(i)(7))
                dt_vel.Rows(i)(9) = ((dt_vel.Rows(i)(2) * dt_vel.Rows(i)(6)) - ((dt_vel.Rows(i)(3)) * (dt_vel.Rows(i)(5)))) / (dt_vel.Rows(i)(7))
                ' Column 10 is the fitted speed at this row's own time, rounded to 2 decimals;
                ' every later velocity figure and the velocity chart read this column. If the five
                ' speeds already lie on a line, the fit returns the row's own speed.
                dt_vel.Rows(i)(10) = Math.Round((((dt_vel.Rows(i)(9)) * (dt_vel.Rows(i)(0))) + dt_vel.Rows(i)(8)), 2)


            Next

            ' The two rows at each edge of the window have no full five-row neighbourhood. The
            ' edge rows are set to 0, and the rows next to them are set to the average of 0 and
            ' the fitted value two rows inward.
            dt_vel.Rows(start_alt + 0)(10) = 0
            dt_vel.Rows(start_alt + 1)(10) = ((dt_vel.Rows(start_alt + 0)(10)) + (dt_vel.Rows(start_alt + 2)(10))) / 2
            dt_vel.Rows(end_alt - 0)(10) = 0
            dt_vel.Rows(end_alt - 1)(10) = ((dt_vel.Rows(end_alt - 0)(10)) + (dt_vel.Rows(end_alt - 2)(10))) / 2

            ' The velocity chart uses the acceleration bounds, which the steps above set equal to
            ' the altitude bounds, so its point indices line up with the other charts.
            start_vel = start_acc
            end_vel = end_acc

            ' Peak ascent speed is searched from the window start up to 20 rows before apogee, so
            ' the slowdown near apogee is left out. Values are rounded to whole m/sec before being
            ' kept.
            For i = start_alt To (start_alt + max_altitude_position - 20)

                If Double.Parse(dt_vel.Rows(i)(10)) >= max_velocity_asc Then
                    max_velocity_asc = Math.Round(Double.Parse(dt_vel.Rows(i)(10)), 0)
                End If
            Next

            Label_Vmas.Text = "Vmas=" & (max_velocity_asc.ToString) & " m/sec"

            ' Peak descent speed is searched from 20 rows after apogee to the end. This range
            ' reads the column 10 speed, which holds no sign, so it is the fastest fall.
            For i = (start_alt + max_altitude_position + 20) To end_alt

                If Double.Parse(dt_vel.Rows(i)(10)) >= max_velocity_des Then
                    max_velocity_des = Math.Round(Double.Parse(dt_vel.Rows(i)(10)), 0)
                End If
            Next

            Label_Vmde.Text = "Vmde=" & (max_velocity_des.ToString) & " m/sec"

            ' Overall peak speed with >=, so ties go to the latest row. It also records the
            ' altitude at that row, its shifted time and its offset from start_alt, which is used
            ' as the point index for the S_MAX marker.
            For i = start_alt To end_alt
                If Double.Parse(dt_vel.Rows(i)(10)) >= max_velocity Then

                    max_velocity = Math.Round(Double.Parse(dt_vel.Rows(i)(10)), 0)
                    max_velocity_altitude = Math.Round(Double.Parse(dt_alt.Rows(i)(1)), 0)
                    time_stamp = Math.Round((Double.Parse(dt_vel.Rows(i)(0)) - (start_vel * 0.025)), 2)
                    max_velocity_position = i - start_alt
                End If
            Next
            Label_ALvma.Text = "ALvma=" & (max_velocity_altitude.ToString) & " m"
            Label_Tvmax.Text = "Tvmax=" & (time_stamp.ToString) & " sec"

            ' Plots the fitted speeds with the same Y-limit rule as the other charts.
            For i = start_vel To end_vel


                If Double.Parse(dt_vel.Rows(i)(10)) >= vel_max Then

                    vel_max = Double.Parse(dt_vel.Rows(i)(10))
                End If

                If Double.Parse(dt_vel.Rows(i)(10)) <= vel_min Then

                    vel_min = Double.Parse(dt_vel.Rows(i)(10))
                End If

                If TextBox_Ymin.Text <> "" Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                Else
                    Chart_VEL.ChartAreas("VEL").AxisY.Minimum = vel_min - 2
                End If

                If TextBox_Ymax.Text <> "" Then
                    Chart_VEL.ChartAreas("VEL").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                Else
                    Chart_VEL.ChartAreas("VEL").AxisY.Maximum = vel_max + 2
                End If

                ' Times are shifted by start_vel × 0.025 here, the same shift the other charts
                ' apply.
                time_stamp = (Math.Round((Double.Parse(dt_vel.Rows(i)(0)) - (start_vel * 0.025)), 3))
                Chart_VEL.Series("VEL").Points.AddXY(time_stamp.ToString, {Double.Parse(dt_vel.Rows(i)(10))})
                Chart_VEL.Series("VEL").ToolTip = "#AXISLABEL sec : #VALY m/sec"
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        '===========================================================
        '	"PRESSURE DIAGRAM"
        '==========================================================

        Try

            ' Pressure uses its own copy of the window bounds, which the steps above set equal to
            ' the altitude bounds, so dt_pre must have at least end_pre + 1 rows.
            For i = start_pre To end_pre

                If Double.Parse(dt_pre.Rows(i)(1)) >= pre_max Then

                    pre_max = Double.Parse(dt_pre.Rows(i)(1))
                End If

                If Double.Parse(dt_pre.Rows(i)(1)) <= pre_min Then

                    pre_min = Double.Parse(dt_pre.Rows(i)(1))
                End If

                If TextBox_Ymin.Text <> "" Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                Else
                    Chart_PRE.ChartAreas("PRE").AxisY.Minimum = pre_min - 2
                End If

                If TextBox_Ymax.Text <> "" Then
                    Chart_PRE.ChartAreas("PRE").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                Else
                    Chart_PRE.ChartAreas("PRE").AxisY.Maximum = pre_max + 2
                End If

                ' Same X labelling as the other charts, shifted by start_pre × 0.025.
                time_stamp = (Math.Round((Double.Parse(dt_pre.Rows(i)(0)) - (start_pre * 0.025)), 3))
                Chart_PRE.Series("PRE").Points.AddXY(time_stamp.ToString, {Double.Parse(dt_pre.Rows(i)(1))})
                Chart_PRE.Series("PRE").ToolTip = "#AXISLABEL sec : #VALY KPa"
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        '===========================================================
        '	"ACCELERATION DIAGRAM"
        '==========================================================
        Try

            ' Looks for the end of the thrust peak. For each i it compares the 3-sample average of
            ' acceleration at rows i to i+2 with the one at rows i+1 to i+3. The first i where the
            ' later average is above 2 and lower than the earlier one sets temp_acc_position = i +
            ' 3. For example, readings 1, 5, 9, 8, 7 give a1 = 7.33 and a2 = 8 at i = 1, then a1 =
            ' 8 and a2 = 6.67 at i = 2, so the result is 5. Without a match the position becomes
            ' end_acc − 3.
            For i = start_acc To (end_acc - 3)


                x1 = Double.Parse(dt_acc.Rows(i + 0)(1))
                x2 = Double.Parse(dt_acc.Rows(i + 1)(1))
                x3 = Double.Parse(dt_acc.Rows(i + 2)(1))

                a1 = (x1 + x2 + x3) / 3

                x1 = Double.Parse(dt_acc.Rows(i + 1)(1))
                x2 = Double.Parse(dt_acc.Rows(i + 2)(1))
                x3 = Double.Parse(dt_acc.Rows(i + 3)(1))

                a2 = (x1 + x2 + x3) / 3

                If (a2 > 2) And (a2 < a1) Then
                    temp_acc_position = i + 3
                    Exit For
                Else
                    temp_acc_position = end_acc - 3
                End If


            Next


            ' Peak acceleration is searched only up to the point found above, and ties go to the
            ' later row. The row index and its shifted time are kept for the labels.
            For i = start_acc To temp_acc_position


                If Double.Parse(dt_acc.Rows(i)(1)) >= max_g Then
                    max_g = Double.Parse(dt_acc.Rows(i)(1))

                    max_acc_position = i

                    time_stamp = Math.Round((Double.Parse(dt_acc.Rows(i)(0)) - (start_acc * 0.025)), 2)
                End If
            Next


            Label_Gmax.Text = "Gmax=" & (max_g.ToString) & " g"
            Label_Tgmax.Text = "Tgmax=" & (time_stamp.ToString) & " sec"

            ' Reads the altitude at the peak-acceleration row from dt_alt, which depends on dt_acc
            ' and dt_alt being row-aligned.
            Label_ALgma.Text = "ALgma=" & (Math.Round(Double.Parse(dt_alt.Rows(max_acc_position)(1)), 0)).ToString & " m"


            ' Burnout is the first row at or after the peak where acceleration drops to 1 or
            ' below, and its time is kept for the Tbo label. Without such a row it becomes end_acc
            ' − 3.
            For i = max_acc_position To end_acc

                If Double.Parse(dt_acc.Rows(i)(1)) <= 1 Then
                    burnout_position = i

                    time_stamp = Math.Round((Double.Parse(dt_acc.Rows(i)(0)) - (start_acc * 0.025)), 2)

                    Exit For
                Else
                    burnout_position = (end_acc - 3)

                End If
            Next

            ' If the peak row lies past end_acc, the loop above never runs and burnout is still 0,
            ' so it is set to end_acc − 3.
            If burnout_position = 0 Then
                burnout_position = end_acc - 3
            End If

            ' Average acceleration over the powered phase, rows start_acc to burnout inclusive.
            ' For example, readings 4, 6, 8 give 18 / 3 = 6.
            a1 = 0
            For i = start_acc To (burnout_position)
                a1 = a1 + Double.Parse(dt_acc.Rows(i)(1))
            Next
            a2 = Math.Round(a1 / (burnout_position - start_acc + 1), 2)


            Label_Gavg.Text = "Gavg=" & (a2.ToString) & " g"

            Label_ALbo.Text = "ALbo=" & Math.Round(Double.Parse(dt_alt.Rows(burnout_position)(1)), 0).ToString & " m"
            ' Speed at burnout comes from the fitted column 10 of dt_vel. Rows outside the fitted
            ' range hold no fitted value there.
            Label_Vbo.Text = "Vbo=" & Math.Round(Double.Parse(dt_vel.Rows(burnout_position)(10)), 0).ToString & " m/sec"


            Label_Tbo.Text = "Tbo=" & (time_stamp.ToString) & " sec"

            ' From here both positions are offsets from start_acc, which makes them point indices
            ' in every chart, since all series start at the same row. The marker blocks below
            ' depend on this conversion.
            max_acc_position = max_acc_position - start_acc
            burnout_position = burnout_position - start_acc


            ' Plots acceleration over the full window with the same Y-limit rule as the other
            ' charts.
            For i = start_acc To end_acc


                If Double.Parse(dt_acc.Rows(i)(1)) >= acc_max Then

                    acc_max = Double.Parse(dt_acc.Rows(i)(1))
                End If

                If Double.Parse(dt_acc.Rows(i)(1)) <= acc_min Then

                    acc_min = Double.Parse(dt_acc.Rows(i)(1))
                End If

                If TextBox_Ymin.Text <> "" Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                Else
                    Chart_ACC.ChartAreas("ACC").AxisY.Minimum = acc_min - 2
                End If

                If TextBox_Ymax.Text <> "" Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                Else
                    Chart_ACC.ChartAreas("ACC").AxisY.Maximum = acc_max + 2
                End If

                time_stamp = (Math.Round((Double.Parse(dt_acc.Rows(i)(0)) - (start_acc * 0.025)), 3))
                Chart_ACC.Series("ACC").Points.AddXY(time_stamp.ToString, {Double.Parse(dt_acc.Rows(i)(1))})
                Chart_ACC.Series("ACC").ToolTip = "#AXISLABEL sec : #VALY g"

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The marker blocks style the point at each event offset with a thick red border, a red
        ' colour and a red text label on each chart that has it. Each block is wrapped separately,
        ' so an offset past the end of a series stops only that block. An offset of 0 is treated
        ' as absent, so an event on the window's first point gets no marker.
        Try
            If Not (burnout_position = 0) Then
                ' Burnout offset is relative to start_acc and is used on all four charts.
                Chart_ALT.Series("ALT").Points(burnout_position).BorderWidth = 7
                Chart_ALT.Series("ALT").Points(burnout_position).Color = Drawing.Color.Red
                Chart_ALT.Series("ALT").Points(burnout_position).Label = "BO"
                Chart_ALT.Series("ALT").Points(burnout_position).LabelForeColor = Drawing.Color.Red

                Chart_PRE.Series("PRE").Points(burnout_position).BorderWidth = 7
                Chart_PRE.Series("PRE").Points(burnout_position).Color = Drawing.Color.Red
                Chart_PRE.Series("PRE").Points(burnout_position).Label = "BO"
                Chart_PRE.Series("PRE").Points(burnout_position).LabelForeColor = Drawing.Color.Red

                Chart_ACC.Series("ACC").Points(burnout_position).BorderWidth = 7
                Chart_ACC.Series("ACC").Points(burnout_position).Color = Drawing.Color.Red
                Chart_ACC.Series("ACC").Points(burnout_position).Label = "BO"
                Chart_ACC.Series("ACC").Points(burnout_position).LabelForeColor = Drawing.Color.Red

                Chart_VEL.Series("VEL").Points(burnout_position).BorderWidth = 7
                Chart_VEL.Series("VEL").Points(burnout_position).Color = Drawing.Color.Red
                Chart_VEL.Series("VEL").Points(burnout_position).Label = "BO"
                Chart_VEL.Series("VEL").Points(burnout_position).LabelForeColor = Drawing.Color.Red
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Try
            ' Peak-acceleration marker labelled A_MAX, using the offset from start_acc.
            If Not (max_acc_position = 0) Then
                Chart_ALT.Series("ALT").Points(max_acc_position).BorderWidth = 7
                Chart_ALT.Series("ALT").Points(max_acc_position).Color = Drawing.Color.Red
                Chart_ALT.Series("ALT").Points(max_acc_position).Label = "A_MAX"
                Chart_ALT.Series("ALT").Points(max_acc_position).LabelForeColor = Drawing.Color.Red

                Chart_PRE.Series("PRE").Points(max_acc_position).BorderWidth = 7
                Chart_PRE.Series("PRE").Points(max_acc_position).Color = Drawing.Color.Red
                Chart_PRE.Series("PRE").Points(max_acc_position).Label = "A_MAX"
                Chart_PRE.Series("PRE").Points(max_acc_position).LabelForeColor = Drawing.Color.Red

                Chart_ACC.Series("ACC").Points(max_acc_position).BorderWidth = 7
                Chart_ACC.Series("ACC").Points(max_acc_position).Color = Drawing.Color.Red
                Chart_ACC.Series("ACC").Points(max_acc_position).Label = "A_MAX"
                Chart_ACC.Series("ACC").Points(max_acc_position).LabelForeColor = Drawing.Color.Red

                Chart_VEL.Series("VEL").Points(max_acc_position).BorderWidth = 7
                Chart_VEL.Series("VEL").Points(max_acc_position).Color = Drawing.Color.Red
                Chart_VEL.Series("VEL").Points(max_acc_position).Label = "A_MAX"
                Chart_VEL.Series("VEL").Points(max_acc_position).LabelForeColor = Drawing.Color.Red
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Try
            ' Peak-speed marker labelled S_MAX, using the offset from start_alt recorded in the
            ' velocity section.
            If Not (max_velocity_position = 0) Then
                Chart_ALT.Series("ALT").Points(max_velocity_position).BorderWidth = 7
                Chart_ALT.Series("ALT").Points(max_velocity_position).Color = Drawing.Color.Red
                Chart_ALT.Series("ALT").Points(max_velocity_position).Label = "S_MAX"
                Chart_ALT.Series("ALT").Points(max_velocity_position).LabelForeColor = Drawing.Color.Red

                Chart_PRE.Series("PRE").Points(max_velocity_position).BorderWidth = 7
                Chart_PRE.Series("PRE").Points(max_velocity_position).Color = Drawing.Color.Red
                Chart_PRE.Series("PRE").Points(max_velocity_position).Label = "S_MAX"
                Chart_PRE.Series("PRE").Points(max_velocity_position).LabelForeColor = Drawing.Color.Red

                Chart_ACC.Series("ACC").Points(max_velocity_position).BorderWidth = 7
                Chart_ACC.Series("ACC").Points(max_velocity_position).Color = Drawing.Color.Red
                Chart_ACC.Series("ACC").Points(max_velocity_position).Label = "S_MAX"
                Chart_ACC.Series("ACC").Points(max_velocity_position).LabelForeColor = Drawing.Color.Red

                Chart_VEL.Series("VEL").Points(max_velocity_position).BorderWidth = 7
                Chart_VEL.Series("VEL").Points(max_velocity_position).Color = Drawing.Color.Red
                Chart_VEL.Series("VEL").Points(max_velocity_position).Label = "S_MAX"
                Chart_VEL.Series("VEL").Points(max_velocity_position).LabelForeColor = Drawing.Color.Red

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Try
            ' Apogee marker labelled APOGEE, using the offset from start_alt.
            If Not (max_altitude_position = 0) Then

                Chart_ALT.Series("ALT").Points(max_altitude_position).BorderWidth = 7
                Chart_ALT.Series("ALT").Points(max_altitude_position).Color = Drawing.Color.Red
                Chart_ALT.Series("ALT").Points(max_altitude_position).Label = "APOGEE"
                Chart_ALT.Series("ALT").Points(max_altitude_position).LabelForeColor = Drawing.Color.Red

                Chart_PRE.Series("PRE").Points(max_altitude_position).BorderWidth = 7
                Chart_PRE.Series("PRE").Points(max_altitude_position).Color = Drawing.Color.Red
                Chart_PRE.Series("PRE").Points(max_altitude_position).Label = "APOGEE"
                Chart_PRE.Series("PRE").Points(max_altitude_position).LabelForeColor = Drawing.Color.Red

                Chart_ACC.Series("ACC").Points(max_altitude_position).BorderWidth = 7
                Chart_ACC.Series("ACC").Points(max_altitude_position).Color = Drawing.Color.Red
                Chart_ACC.Series("ACC").Points(max_altitude_position).Label = "APOGEE"
                Chart_ACC.Series("ACC").Points(max_altitude_position).LabelForeColor = Drawing.Color.Red

                Chart_VEL.Series("VEL").Points(max_altitude_position).BorderWidth = 7
                Chart_VEL.Series("VEL").Points(max_altitude_position).Color = Drawing.Color.Red
                Chart_VEL.Series("VEL").Points(max_altitude_position).Label = "APOGEE"
                Chart_VEL.Series("VEL").Points(max_altitude_position).LabelForeColor = Drawing.Color.Red
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Try
            ' FIRE1 marks ffo, which the altitude loop turned into a point index; the same index
            ' is applied to the other charts.
            If Not (ffo = 0) Then
                Chart_ALT.Series("ALT").Points(ffo).BorderWidth = 7
                Chart_ALT.Series("ALT").Points(ffo).Color = Drawing.Color.Red
                Chart_ALT.Series("ALT").Points(ffo).Label = "FIRE1"
                Chart_ALT.Series("ALT").Points(ffo).LabelForeColor = Drawing.Color.Red

                Chart_PRE.Series("PRE").Points(ffo).BorderWidth = 7
                Chart_PRE.Series("PRE").Points(ffo).Color = Drawing.Color.Red
                Chart_PRE.Series("PRE").Points(ffo).Label = "FIRE1"
                Chart_PRE.Series("PRE").Points(ffo).LabelForeColor = Drawing.Color.Red

                Chart_ACC.Series("ACC").Points(ffo).BorderWidth = 7
                Chart_ACC.Series("ACC").Points(ffo).Color = Drawing.Color.Red
                Chart_ACC.Series("ACC").Points(ffo).Label = "FIRE1"
                Chart_ACC.Series("ACC").Points(ffo).LabelForeColor = Drawing.Color.Red

                Chart_VEL.Series("VEL").Points(ffo).BorderWidth = 7
                Chart_VEL.Series("VEL").Points(ffo).Color = Drawing.Color.Red
                Chart_VEL.Series("VEL").Points(ffo).Label = "FIRE1"
                Chart_VEL.Series("VEL").Points(ffo).LabelForeColor = Drawing.Color.Red
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            ' FIRE2 marks fso, using the point index set in the altitude loop.
            If Not (fso = 0) Then
                Chart_ALT.Series("ALT").Points(fso).BorderWidth = 7
                Chart_ALT.Series("ALT").Points(fso).Color = Drawing.Color.Red
                Chart_ALT.Series("ALT").Points(fso).Label = "FIRE2"
                Chart_ALT.Series("ALT").Points(fso).LabelForeColor = Drawing.Color.Red

                Chart_ACC.Series("ACC").Points(fso).BorderWidth = 7
                Chart_ACC.Series("ACC").Points(fso).Color = Drawing.Color.Red
                Chart_ACC.Series("ACC").Points(fso).Label = "FIRE2"
                Chart_ACC.Series("ACC").Points(fso).LabelForeColor = Drawing.Color.Red

                Chart_PRE.Series("PRE").Points(fso).BorderWidth = 7
                Chart_PRE.Series("PRE").Points(fso).Color = Drawing.Color.Red
                Chart_PRE.Series("PRE").Points(fso).Label = "FIRE2"
                Chart_PRE.Series("PRE").Points(fso).LabelForeColor = Drawing.Color.Red

                Chart_VEL.Series("VEL").Points(fso).BorderWidth = 7
                Chart_VEL.Series("VEL").Points(fso).Color = Drawing.Color.Red
                Chart_VEL.Series("VEL").Points(fso).Label = "FIRE2"
                Chart_VEL.Series("VEL").Points(fso).LabelForeColor = Drawing.Color.Red
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            ' FIRE3 marks fto, using the point index set in the altitude loop.
            If Not (fto = 0) Then
                Chart_ALT.Series("ALT").Points(fto).BorderWidth = 7
                Chart_ALT.Series("ALT").Points(fto).Color = Drawing.Color.Red
                Chart_ALT.Series("ALT").Points(fto).Label = "FIRE3"
                Chart_ALT.Series("ALT").Points(fto).LabelForeColor = Drawing.Color.Red

                Chart_ACC.Series("ACC").Points(fto).BorderWidth = 7
                Chart_ACC.Series("ACC").Points(fto).Color = Drawing.Color.Red
                Chart_ACC.Series("ACC").Points(fto).Label = "FIRE3"
                Chart_ACC.Series("ACC").Points(fto).LabelForeColor = Drawing.Color.Red

                Chart_PRE.Series("PRE").Points(fto).BorderWidth = 7
                Chart_PRE.Series("PRE").Points(fto).Color = Drawing.Color.Red
                Chart_PRE.Series("PRE").Points(fto).Label = "FIRE3"
                Chart_PRE.Series("PRE").Points(fto).LabelForeColor = Drawing.Color.Red

                Chart_VEL.Series("VEL").Points(fto).BorderWidth = 7
                Chart_VEL.Series("VEL").Points(fto).Color = Drawing.Color.Red
                Chart_VEL.Series("VEL").Points(fto).Label = "FIRE3"
                Chart_VEL.Series("VEL").Points(fto).LabelForeColor = Drawing.Color.Red
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            ' FIRE4 marks fro, using the point index set in the altitude loop.
            If Not (fro = 0) Then
                Chart_ALT.Series("ALT").Points(fro).BorderWidth = 7
                Chart_ALT.Series("ALT").Points(fro).Color = Drawing.Color.Red
                Chart_ALT.Series("ALT").Points(fro).Label = "FIRE4"
                Chart_ALT.Series("ALT").Points(fro).LabelForeColor = Drawing.Color.Red

                Chart_ACC.Series("ACC").Points(fro).BorderWidth = 7
                Chart_ACC.Series("ACC").Points(fro).Color = Drawing.Color.Red
                Chart_ACC.Series("ACC").Points(fro).Label = "FIRE4"
                Chart_ACC.Series("ACC").Points(fro).LabelForeColor = Drawing.Color.Red

                Chart_PRE.Series("PRE").Points(fro).BorderWidth = 7
                Chart_PRE.Series("PRE").Points(fro).Color = Drawing.Color.Red
                Chart_PRE.Series("PRE").Points(fro).Label = "FIRE4"
                Chart_PRE.Series("PRE").Points(fro).LabelForeColor = Drawing.Color.Red

                Chart_VEL.Series("VEL").Points(fro).BorderWidth = 7
                Chart_VEL.Series("VEL").Points(fro).Color = Drawing.Color.Red
                Chart_VEL.Series("VEL").Points(fro).Label = "FIRE4"
                Chart_VEL.Series("VEL").Points(fro).LabelForeColor = Drawing.Color.Red
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
