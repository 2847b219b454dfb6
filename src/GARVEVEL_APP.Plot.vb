' Turns three row-aligned flight tables (altitude, acceleration and pressure) into four charts and
' a panel of result labels each time the plot button is pressed. The handler first picks launch
' and landing rows from the altitude column, or takes them from the range boxes. It then derives a
' speed series from altitude differences, refines it with a weighted line fit and blends it with
' integrated acceleration. It scans each series for peaks, burnout and the rows flagged in
' altitude columns 2 and 3, writing labels as it goes. Start, end and event positions are shared
' state such as start_alt, end_alt, ffo and burnout_position, and the markers placed last treat
' them as point indexes, so every series must be filled from the same start row.
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes every chart and result label from dt_alt, dt_acc and dt_pre. The code takes rows
    ''' of all three as 0.025 s apart and sharing one index. It reads rows 0 to 5 unconditionally,
    ''' so with fewer than six rows, as before any flight file is opened, it plots nothing.
    ''' </summary>
    Private Sub Button_PLOT_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PLOT.Click

        If dt_alt.Rows.Count < 6 Then Exit Sub

        ' Series are emptied before anything is added, and points are only ever appended below, so
        ' point k of each chart is row start + k of the table it was drawn from; the markers at
        ' the end rely on that.
        Chart_ACC.Series("ACC").Points.Clear()
        Chart_PRE.Series("PRE").Points.Clear()
        Chart_ALT.Series("ALT").Points.Clear()
        Chart_VEL.Series("VEL").Points.Clear()
        Chart_VEL.Series("VEL_ACC").Points.Clear()


        'initialize charts
        Chart_ACC.ChartAreas("ACC").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
        Chart_ACC.ChartAreas("ACC").AxisX.MajorGrid.Enabled = True
        Chart_ACC.ChartAreas("ACC").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
        Chart_ACC.ChartAreas("ACC").AxisY.MajorGrid.Enabled = True
        Chart_ACC.ChartAreas("ACC").AxisY.LabelStyle.Enabled = True
        Chart_ACC.ChartAreas("ACC").CursorX.IsUserEnabled = True
        Chart_ACC.ChartAreas("ACC").CursorX.IsUserSelectionEnabled = True
        Chart_ACC.ChartAreas("ACC").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
        Chart_ACC.ChartAreas("ACC").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

        Chart_PRE.ChartAreas("PRE").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
        Chart_PRE.ChartAreas("PRE").AxisX.MajorGrid.Enabled = True
        Chart_PRE.ChartAreas("PRE").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
        Chart_PRE.ChartAreas("PRE").AxisY.MajorGrid.Enabled = True
        Chart_PRE.ChartAreas("PRE").AxisY.LabelStyle.Enabled = True
        Chart_PRE.ChartAreas("PRE").CursorX.IsUserEnabled = True
        Chart_PRE.ChartAreas("PRE").CursorX.IsUserSelectionEnabled = True
        Chart_PRE.ChartAreas("PRE").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
        Chart_PRE.ChartAreas("PRE").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

        Chart_ALT.ChartAreas("ALT").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
        Chart_ALT.ChartAreas("ALT").AxisX.MajorGrid.Enabled = True
        Chart_ALT.ChartAreas("ALT").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
        Chart_ALT.ChartAreas("ALT").AxisY.MajorGrid.Enabled = True
        Chart_ALT.ChartAreas("ALT").AxisY.LabelStyle.Enabled = True
        Chart_ALT.ChartAreas("ALT").CursorX.IsUserEnabled = True
        Chart_ALT.ChartAreas("ALT").CursorX.IsUserSelectionEnabled = True
        Chart_ALT.ChartAreas("ALT").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
        Chart_ALT.ChartAreas("ALT").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

        Chart_VEL.ChartAreas("VEL").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
        Chart_VEL.ChartAreas("VEL").AxisX.MajorGrid.Enabled = True
        Chart_VEL.ChartAreas("VEL").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
        Chart_VEL.ChartAreas("VEL").AxisY.MajorGrid.Enabled = True
        Chart_VEL.ChartAreas("VEL").AxisY.LabelStyle.Enabled = True
        Chart_VEL.ChartAreas("VEL").CursorX.IsUserEnabled = True
        Chart_VEL.ChartAreas("VEL").CursorX.IsUserSelectionEnabled = True
        Chart_VEL.ChartAreas("VEL").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
        Chart_VEL.ChartAreas("VEL").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

        ' Launch is the first row i from which five successive altitude steps all strictly rise,
        ' covering rows i to i + 5. Example: altitudes 0, 0, 0.2, 0.5, 0.9, 1.4, 2.0 fail at i =
        ' 0, where row 1 equals row 0, and give start 1. The bound Count - 6 keeps i + 5 inside
        ' the table. With no such run the start fields keep the values they held before this call.
        For i = 0 To dt_alt.Rows.Count - 6
            If (Double.Parse(dt_alt.Rows(i + 5)(1)) > Double.Parse(dt_alt.Rows(i + 4)(1))) Then
                If (Double.Parse(dt_alt.Rows(i + 4)(1)) > Double.Parse(dt_alt.Rows(i + 3)(1))) Then
                    If (Double.Parse(dt_alt.Rows(i + 3)(1)) > Double.Parse(dt_alt.Rows(i + 2)(1))) Then
                        If (Double.Parse(dt_alt.Rows(i + 2)(1)) > Double.Parse(dt_alt.Rows(i + 1)(1))) Then
                            If (Double.Parse(dt_alt.Rows(i + 1)(1)) > Double.Parse(dt_alt.Rows(i + 0)(1))) Then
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

        ' Landing is the first row past the start whose altitude is 0 or below. The end fields are
        ' assigned on every pass, so if no row qualifies they finish at the last row, Count - 1,
        ' which the block below takes as no landing found.
        For i = 0 To dt_alt.Rows.Count - 1
            If (Double.Parse(dt_alt.Rows(i)(1)) <= 0 And i > start_alt) Then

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


        ' Fallback landing test: the first run of six equal altitudes, rows i to i + 5, that
        ' begins after the start and sits at 5 or lower. Example: a reading that stays at 3.2 for
        ' rows 900 to 905 ends the range at 900. A flat run above 5 is passed over, and with no
        ' match the end stays at the last row.
        If (end_alt = dt_alt.Rows.Count - 1) Then
            For i = 0 To dt_alt.Rows.Count - 6
                If (Double.Parse(dt_alt.Rows(i + 0)(1)) = Double.Parse(dt_alt.Rows(i + 1)(1))) Then
                    If (Double.Parse(dt_alt.Rows(i + 1)(1)) = Double.Parse(dt_alt.Rows(i + 2)(1))) Then
                        If (Double.Parse(dt_alt.Rows(i + 2)(1)) = Double.Parse(dt_alt.Rows(i + 3)(1))) Then
                            If (Double.Parse(dt_alt.Rows(i + 3)(1)) = Double.Parse(dt_alt.Rows(i + 4)(1))) Then
                                If (Double.Parse(dt_alt.Rows(i + 4)(1)) = Double.Parse(dt_alt.Rows(i + 5)(1))) Then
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


        ' A manual range overrides the detected one and applies to all three series alike. Text
        ' that is no whole row index, such as a time, keeps the detected one.
        If Int32.TryParse(TextBox_Xmin.Text, Nothing) Then
            start_acc = Int32.Parse(TextBox_Xmin.Text)
            start_alt = Int32.Parse(TextBox_Xmin.Text)
            start_pre = Int32.Parse(TextBox_Xmin.Text)
        End If
        If Int32.TryParse(TextBox_Xmax.Text, Nothing) Then
            end_acc = Int32.Parse(TextBox_Xmax.Text)
            end_alt = Int32.Parse(TextBox_Xmax.Text)
            end_pre = Int32.Parse(TextBox_Xmax.Text)
        End If

        'config start
        acc_min = 1000000
        ' Minimums start at 1000000 and maximums at -1000000 or -100000, so any reading within
        ' those bounds replaces them on the first pass. ffo, fso and every position reset to 0,
        ' which the marker code at the end reads as no event.
        alt_min = 1000000
        pre_min = 1000000
        vel_min = 1000000
        vel_acc_min = 1000000
        acc_max = -1000000
        alt_max = -1000000
        pre_max = -1000000
        vel_max = -1000000
        vel_acc_max = -1000000
        ffo = 0
        fso = 0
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

        ' Xsp and Xep show row indexes, after any manual override, not times.
        Label_Xsp.Text = "Xsp=" + start_alt.ToString()
        Label_Xep.Text = "Xep=" + end_alt.ToString()

        'alt
        For i = start_alt To end_alt
            ' The first row in range whose column 2 is exactly 1 sets ffo and the ALffo and Tffo
            ' labels. Its time is shifted by start_alt * 0.025, not by the start row's own time
            ' value; e.g. start row 40 and a time of 3.75 give Tffo = 2.75. With no flagged row
            ' ffo stays 0 and both labels keep their earlier text.
            If Double.Parse(dt_alt.Rows(i)(2)) = 1 Then
                Label_ALffo.Text = "ALffo=" + Math.Round(Double.Parse(dt_alt.Rows(i)(1)), 0).ToString + " m"
                Label_Tffo.Text = "Tffo=" + Math.Round((Double.Parse(dt_alt.Rows(i)(0)) - (start_alt * 0.025)), 2).ToString + " sec"
                ffo = i
                Exit For
            End If
        Next
        For i = start_alt To end_alt
            ' Same search on column 3, for fso and the ALfso and Tfso labels.
            If Double.Parse(dt_alt.Rows(i)(3)) = 1 Then
                Label_ALfso.Text = "ALfso=" + Math.Round(Double.Parse(dt_alt.Rows(i)(1)), 0).ToString + " m"
                Label_Tfso.Text = "Tfso=" + Math.Round((Double.Parse(dt_alt.Rows(i)(0)) - (start_alt * 0.025)), 2).ToString + " sec"
                fso = i
                Exit For
            End If
        Next
        For i = start_alt To end_alt
            ' The >= keeps the last row of a tied peak. The position is stored as an offset from
            ' the start row, which makes it the ALT point index of apogee as well as the row
            ' offset used in the four labels below.
            If (Double.Parse(dt_alt.Rows(i)(1)) >= max_altitude) Then
                max_altitude = Double.Parse(dt_alt.Rows(i)(1))
                max_altitude_position = i - start_alt
            End If
        Next
        Label_ALmax.Text = "ALmax=" + Math.Round(max_altitude, 0).ToString + " m"
        ' Ascent and descent times come from the time column at the start, apogee and end rows.
        ' Vasc and Vdes divide the peak altitude by those spans; e.g. 1200 m reached 12 s after
        ' start gives Vasc = 100. A span of 0 gives an infinite or NaN result from Double division
        ' rather than an exception.
        Label_Tasc.Text = "Tasc=" + Math.Round((Double.Parse(dt_alt.Rows(max_altitude_position + start_alt)(0)) - (Double.Parse(dt_alt.Rows(start_alt)(0)))), 2).ToString + " sec"
        Label_Tdes.Text = "Tdes=" + Math.Round((Double.Parse(dt_alt.Rows(end_alt)(0)) - (Double.Parse(dt_alt.Rows(max_altitude_position + start_alt)(0)))), 2).ToString + " sec"
        Label_Vasc.Text = "Vasc=" + Math.Round(max_altitude / (Double.Parse(dt_alt.Rows(max_altitude_position + start_alt)(0)) - (Double.Parse(dt_alt.Rows(start_alt)(0)))), 0).ToString + " m/sec"
        Label_Vdes.Text = "Vdes=" + Math.Round(max_altitude / (Double.Parse(dt_alt.Rows(end_alt)(0)) - (Double.Parse(dt_alt.Rows(max_altitude_position + start_alt)(0)))), 0).ToString + " m/sec"


        For i = start_alt To end_alt
            If Double.Parse(dt_alt.Rows(i)(1)) >= alt_max Then
                alt_max = Double.Parse(dt_alt.Rows(i)(1))

            End If

            If Double.Parse(dt_alt.Rows(i)(1)) <= alt_min Then
                alt_min = Double.Parse(dt_alt.Rows(i)(1))

            End If
            ' Axis limits are reassigned on every pass, and only the last pass, with the full min
            ' and max, counts. They get 2 units of padding on each side unless the user gave
            ' limits that parse, and the same Ymin and Ymax boxes drive all four charts.
            If Double.TryParse(TextBox_Ymin.Text, Nothing) Then
                Chart_ALT.ChartAreas("ALT").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
            Else
                Chart_ALT.ChartAreas("ALT").AxisY.Minimum = alt_min - 2
            End If
            If Double.TryParse(TextBox_Ymax.Text, Nothing) Then
                Chart_ALT.ChartAreas("ALT").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
            Else
                Chart_ALT.ChartAreas("ALT").AxisY.Maximum = alt_max + 2
            End If
            ' The X value is passed as a string, so the chart labels each point with it and spaces
            ' points by order rather than by value; #AXISLABEL in the tooltip shows that string.
            time_stamp = Math.Round(Double.Parse(dt_alt.Rows(i)(0)) - (start_alt * 0.025), 3)
            Chart_ALT.Series("ALT").Points.AddXY(time_stamp.ToString, Double.Parse(dt_alt.Rows(i)(1)))
            Chart_ALT.Series("ALT").ToolTip = "#AXISLABEL sec : #VALY m"

            ' From here ffo and fso change meaning from table row to ALT point index, which the
            ' markers at the end apply to all four charts. A flagged row equal to start_alt
            ' becomes point 0 and so gets no marker.
            If (i = ffo) Then
                ffo = Chart_ALT.Series("ALT").Points.Count - 1
            End If

            If (i = fso) Then
                fso = Chart_ALT.Series("ALT").Points.Count - 1
            End If

        Next

        'vel
        dt_vel.Rows.Add(dt_alt.Rows(0)(0), 0) 'starting values
        x1 = Double.Parse(dt_alt.Rows(0)(1))
        x2 = Double.Parse(dt_alt.Rows(1)(1))
        x3 = Double.Parse(dt_alt.Rows(2)(1))
        a1 = (x1 + x2 + x3) / 3

        x1 = Double.Parse(dt_alt.Rows(1)(1))
        x2 = Double.Parse(dt_alt.Rows(2)(1))
        x3 = Double.Parse(dt_alt.Rows(3)(1))
        a2 = (x1 + x2 + x3) / 3

        dt_vel.Rows.Add(dt_alt.Rows(1)(0), Math.Abs((a2 - a1) / 0.025)) ' starting values

        x1 = Double.Parse(dt_alt.Rows(0)(1))
        x2 = Double.Parse(dt_alt.Rows(1)(1))
        x3 = Double.Parse(dt_alt.Rows(2)(1))
        x4 = Double.Parse(dt_alt.Rows(3)(1))
        x5 = Double.Parse(dt_alt.Rows(4)(1))
        a1 = (x1 + x2 + x3 + x4 + x5) / 5

        x1 = Double.Parse(dt_alt.Rows(1)(1))
        x2 = Double.Parse(dt_alt.Rows(2)(1))
        x3 = Double.Parse(dt_alt.Rows(3)(1))
        x4 = Double.Parse(dt_alt.Rows(4)(1))
        x5 = Double.Parse(dt_alt.Rows(5)(1))
        a2 = (x1 + x2 + x3 + x4 + x5) / 5

        dt_vel.Rows.Add(dt_alt.Rows(2)(0), Math.Abs((a2 - a1) / 0.025)) 'starting values

        ' a2 - a1 reduces to (row i + 3 - row i - 2) / 5, so each interior speed is the altitude
        ' change over five steps divided by 5 * 0.025 = 0.125 s. Example: a rise of 12.5 m across
        ' those rows gives 100. Math.Abs makes descent speeds positive too, so column 1 is never
        ' negative.
        For i = 3 To dt_alt.Rows.Count - 4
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

            dt_vel.Rows.Add(dt_alt.Rows(i)(0), Math.Abs((a2 - a1) / 0.025))
        Next
        ' The ending rows mirror the starting ones, using the last five and then the last three
        ' samples.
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

        dt_vel.Rows.Add(dt_alt.Rows(dt_alt.Rows.Count - 3)(0), Math.Abs((a2 - a1) / 0.025)) 'ending

        x1 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 4)(1))
        x2 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 3)(1))
        x3 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 2)(1))
        a1 = (x1 + x2 + x3) / 3

        x1 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 3)(1))
        x2 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 2)(1))
        x3 = Double.Parse(dt_alt.Rows(dt_alt.Rows.Count - 1)(1))
        a2 = (x1 + x2 + x3) / 3

        dt_vel.Rows.Add(dt_alt.Rows(dt_alt.Rows.Count - 2)(0), Math.Abs((a2 - a1) / 0.025)) 'ending
        dt_vel.Rows.Add(dt_alt.Rows(dt_alt.Rows.Count - 1)(0), 0) 'ending

        'eqns
        For i = start_alt + 2 To end_alt - 2

            dt_vel.Rows(i)(2) = 3.48285322359396
            dt_vel.Rows(i)(3) = (0.34847330183407 * dt_vel.Rows(i - 2)(0)) + (0.892953309962912 * dt_vel.Rows(i - 1)(0)) + (1 * dt_vel.Rows(i - 0)(0)) + (0.892953309962912 * dt_vel.Rows(i + 1)(0)) + (0.34847330183407 * dt_vel.Rows(i + 2)(0))

            dt_vel.Rows(i)(4) = (0.34847330183407 * dt_vel.Rows(i - 2)(0) ^ 2) + (0.892953309962912 * dt_vel.Rows(i - 1)(0) ^ 2) + (1 * dt_vel.Rows(i - 0)(0) ^ 2) + (0.892953309962912 * dt_vel.Rows(i + 1)(0) ^ 2) + (0.34847330183407 * dt_vel.Rows(i + 2)(0) ^ 2)

            dt_vel.Rows(i)(5) = (0.34847330183407 * dt_vel.Rows(i - 2)(1)) + (0.892953309962912 * dt_vel.Rows(i - 1)(1)) + (1 * dt_vel.Rows(i - 0)(1)) + (0.892953309962912 * dt_vel.Rows(i + 1)(1)) + (0.34847330183407 * dt_vel.Rows(i + 2)(1))

            dt_vel.Rows(i)(6) = (0.34847330183407 * dt_vel.Rows(i - 2)(0) * dt_vel.Rows(i - 2)(1)) + (0.892953309962912 * dt_vel.Rows(i - 1)(0) * dt_vel.Rows(i - 1)(1)) + (1 * dt_vel.Rows(i - 0)(0) * dt_vel.Rows(i - 0)(1)) + (0.892953309962912 * dt_vel.Rows(i + 1)(0) * dt_vel.Rows(i + 1)(1)) + (0.34847330183407 * dt_vel.Rows(i + 2)(0) * dt_vel.Rows(i + 2)(1))

            dt_vel.Rows(i)(7) = (dt_vel.Rows(i)(2) * dt_vel.Rows(i)(4)) - (dt_vel.Rows(i)(3) ^ 2)

            dt_vel.Rows(i)(8) = ((dt_vel.Rows(i)(4) * dt_vel.Rows(i)(5)) - (dt_vel.Rows(i)(3) * dt_vel.Rows(i)(6))) / dt_vel.Rows(i)(7)

            dt_vel.Rows(i)(9) = ((dt_vel.Rows(i)(2) * dt_vel.Rows(i)(6)) - (dt_vel.Rows(i)(3) * dt_vel.Rows(i)(5))) / dt_vel.Rows(i)(7)

            dt_vel.Rows(i)(10) = Math.Round((dt_vel.Rows(i)(9) * dt_vel.Rows(i)(0)) + dt_vel.Rows(i)(8), 2)

        Next
        ' Launch and landing speeds are pinned to 0, and their neighbours get the midpoint,
        ' because the fit loop skips two rows at each end. Each end is pinned before its neighbour
        ' reads it, so row start + 1 becomes half of row start + 2.
        dt_vel.Rows(start_alt + 0)(10) = 0
        dt_vel.Rows(start_alt + 1)(10) = (dt_vel.Rows(start_alt + 0)(10) + dt_vel.Rows(start_alt + 2)(10)) / 2
        dt_vel.Rows(end_alt - 0)(10) = 0
        dt_vel.Rows(end_alt - 1)(10) = (dt_vel.Rows(end_alt - 0)(10) + dt_vel.Rows(end_alt - 2)(10)) / 2

        'vel_acc
        start_vel = start_acc
        end_vel = end_acc
        vel_acc = 0
        ' Emptied first, so rows from an earlier plot's range do not lead the integration.
        dt_vel_acc.Clear()
        ' One row per acceleration reading from start_acc to end_acc, so row 0 here is the launch
        ' row and row j matches table row start_acc + j.
        For i = start_acc To end_acc
            dt_vel_acc.Rows.Add(Double.Parse(dt_acc.Rows(i)(1)))
        Next
        ' Column 1 of each row is the mean of it and the next reading minus 1; e.g. readings 3.0
        ' and 5.0 give 3.0. The last row has no next reading and gets none.
        For i = 0 To dt_vel_acc.Rows.Count - 2
            dt_vel_acc.Rows(i)(1) = ((Double.Parse(dt_vel_acc.Rows(i)(0)) + Double.Parse(dt_vel_acc.Rows(i + 1)(0))) / 2) - 1
        Next

        dt_vel_acc.Rows(0)(2) = 0
        ' Column 2 is a running total from 0 at row 0: each row adds column 1 times 0.025 times
        ' 9.8 to the absolute value of the previous total, so 3.0 adds 0.735. A row still goes
        ' negative when its step outweighs the total before it, and the next row restarts from
        ' that value's magnitude.
        For i = 1 To dt_vel_acc.Rows.Count - 2
            dt_vel_acc.Rows(i)(2) = Math.Abs(Double.Parse(dt_vel_acc.Rows(i - 1)(2))) + (Double.Parse(dt_vel_acc.Rows(i)(1)) * 0.025 * 9.8)
        Next
        ' j walks dt_vel_acc from 0 while i walks dt_vel from start_alt, so both read the same
        ' moment. Until the first negative total the fitted speed counts 10% and the integrated
        ' one 90%; from that row on each counts half, and the switch never reverts. Example:
        ' fitted 80 and integrated 100 give 98 before the switch and 90 after. Rows end - 2 to end
        ' are left as set above.
        j = 0
        zero_velocity = 0
        For i = start_alt To end_alt - 3
            If (Double.Parse(dt_vel_acc.Rows(j)(2)) < 0 And zero_velocity = 0) Then

                zero_velocity = 1

            End If
            If (zero_velocity = 0) Then

                dt_vel.Rows(i)(10) = Math.Round(((Double.Parse(dt_vel.Rows(i)(10)) * 0.1) + (Double.Parse(dt_vel_acc.Rows(j)(2)) * 0.9)), 2)

            Else

                dt_vel.Rows(i)(10) = Math.Round(((Double.Parse(dt_vel.Rows(i)(10)) * 0.5) + (Double.Parse(dt_vel_acc.Rows(j)(2)) * 0.5)), 2)

            End If
            j = j + 1
        Next

        'vel
        For i = start_alt To start_alt + max_altitude_position - 20
            If Double.Parse(dt_vel.Rows(i)(10)) >= max_velocity_asc Then
                max_velocity_asc = Math.Round(Double.Parse(dt_vel.Rows(i)(10)), 0)


            End If
        Next
        Label_Vmas.Text = "Vmas=" + max_velocity_asc.ToString + " m/sec"

        ' Descent peak from 20 rows after apogee on, so rows within 19 of apogee count toward
        ' neither peak. If apogee is within 20 rows of the end, Vmde shows -100000.
        For i = start_alt + max_altitude_position + 20 To end_alt
            If Double.Parse(dt_vel.Rows(i)(10)) >= max_velocity_des Then
                max_velocity_des = Math.Round(Double.Parse(dt_vel.Rows(i)(10)), 0)

            End If
        Next
        Label_Vmde.Text = "Vmde=" + max_velocity_des.ToString + " m/sec"

        ' The >= keeps the last row of a tie, and the altitude and time at that row feed ALvma and
        ' Tvmax. max_velocity_position is an offset from the start row, hence a point index for
        ' the S_MAX marker.
        For i = start_alt To end_alt
            If Double.Parse(dt_vel.Rows(i)(10)) >= max_velocity Then
                max_velocity = Math.Round(Double.Parse(dt_vel.Rows(i)(10)), 0)
                max_velocity_altitude = Math.Round(Double.Parse(dt_alt.Rows(i)(1)), 0)
                time_stamp = Math.Round(Double.Parse(dt_vel.Rows(i)(0)) - (start_vel * 0.025), 2)
                max_velocity_position = i - start_alt

            End If
        Next
        Label_ALvma.Text = "ALvma=" + max_velocity_altitude.ToString + " m"
        ' time_stamp is scratch reused by every loop, so each label must be written before the
        ' next loop overwrites it.
        Label_Tvmax.Text = "Tvmax=" + time_stamp.ToString + " sec"

        ' Same per-pass limit scheme as the altitude chart, applied to column 10, so VEL point k
        ' is dt_vel row start_vel + k.
        For i = start_vel To end_vel
            If Double.Parse(dt_vel.Rows(i)(10)) >= vel_max Then
                vel_max = Double.Parse(dt_vel.Rows(i)(10))

            End If

            If Double.Parse(dt_vel.Rows(i)(10)) <= vel_min Then
                vel_min = Double.Parse(dt_vel.Rows(i)(10))

            End If
            If Double.TryParse(TextBox_Ymin.Text, Nothing) Then
                Chart_VEL.ChartAreas("VEL").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
            Else
                Chart_VEL.ChartAreas("VEL").AxisY.Minimum = vel_min - 2
            End If
            If Double.TryParse(TextBox_Ymax.Text, Nothing) Then
                Chart_VEL.ChartAreas("VEL").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
            Else
                Chart_VEL.ChartAreas("VEL").AxisY.Maximum = vel_max + 2
            End If
            time_stamp = Math.Round(Double.Parse(dt_vel.Rows(i)(0)) - (start_vel * 0.025), 3)
            Chart_VEL.Series("VEL").Points.AddXY(time_stamp.ToString, Double.Parse(dt_vel.Rows(i)(10)))
            Chart_VEL.Series("VEL").ToolTip = "#AXISLABEL sec : #VALY m/sec"


        Next

        'pre
        For i = start_pre To end_pre
            If Double.Parse(dt_pre.Rows(i)(1)) >= pre_max Then
                pre_max = Double.Parse(dt_pre.Rows(i)(1))

            End If

            If Double.Parse(dt_pre.Rows(i)(1)) <= pre_min Then
                pre_min = Double.Parse(dt_pre.Rows(i)(1))

            End If
            If Double.TryParse(TextBox_Ymin.Text, Nothing) Then
                Chart_PRE.ChartAreas("PRE").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
            Else
                Chart_PRE.ChartAreas("PRE").AxisY.Minimum = pre_min - 2
            End If
            If Double.TryParse(TextBox_Ymax.Text, Nothing) Then
                Chart_PRE.ChartAreas("PRE").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
            Else
                Chart_PRE.ChartAreas("PRE").AxisY.Maximum = pre_max + 2
            End If
            time_stamp = Math.Round(Double.Parse(dt_pre.Rows(i)(0)) - (start_pre * 0.025), 3)
            Chart_PRE.Series("PRE").Points.AddXY(time_stamp.ToString, Double.Parse(dt_pre.Rows(i)(1)))
            Chart_PRE.Series("PRE").ToolTip = "#AXISLABEL sec : #VALY KPa"

        Next


        ' The acceleration analysis runs inside Try, so a cell that fails to parse or a row past
        ' the table's end shows the message and skips the rest of the block, while the markers
        ' below still run.
        Try
            'acc  this method uses delta
            For i = start_acc To end_acc - 3

                x1 = Double.Parse(dt_acc.Rows(i + 0)(1))
                x2 = Double.Parse(dt_acc.Rows(i + 1)(1))
                x3 = Double.Parse(dt_acc.Rows(i + 2)(1))
                a1 = (x1 + x2 + x3) / 3

                x1 = Double.Parse(dt_acc.Rows(i + 1)(1))
                x2 = Double.Parse(dt_acc.Rows(i + 2)(1))
                x3 = Double.Parse(dt_acc.Rows(i + 3)(1))
                a2 = (x1 + x2 + x3) / 3

                If (a2 < 0 And a2 < a1) Then
                    temp_acc_position = i + 3
                    Exit For
                Else

                    temp_acc_position = end_acc - 3

                End If

            Next

            ' Peak g is taken only between launch and that cut; >= keeps the last tied row. ALgma
            ' reads dt_alt at the same row index, relying on the tables sharing rows.
            For i = start_acc To temp_acc_position
                If Double.Parse(dt_acc.Rows(i)(1)) >= max_g Then
                    max_g = Double.Parse(dt_acc.Rows(i)(1))
                    max_acc_position = i
                    time_stamp = Math.Round(Double.Parse(dt_acc.Rows(i)(0)) - (start_acc * 0.025), 2)

                End If
            Next
            Label_Gmax.Text = "Gmax=" + max_g.ToString + " g"
            Label_Tgmax.Text = "Tgmax=" + time_stamp.ToString + " sec"
            Label_ALgma.Text = "ALgma=" + Math.Round(Double.Parse(dt_alt.Rows(max_acc_position)(1)), 0).ToString + " m"

            ' Burnout is the first row from the peak on whose acceleration is 1 or below, and Tbo
            ' uses its time. Otherwise each pass sets end_acc - 3, and a result still 0 after the
            ' loop is replaced by that too.
            For i = max_acc_position To end_acc
                If Double.Parse(dt_acc.Rows(i)(1)) <= 1 Then
                    burnout_position = i
                    time_stamp = Math.Round(Double.Parse(dt_acc.Rows(i)(0)) - (start_acc * 0.025), 2)
                    Exit For
                Else

                    burnout_position = end_acc - 3

                End If

            Next
            If (burnout_position = 0) Then
                burnout_position = end_acc - 3
            End If
            a1 = 0
            ' a1 sums acceleration from launch through burnout; e.g. start 100, burnout 139 and a
            ' sum of 320 give Gavg = 320 / 40 = 8.
            For i = start_acc To burnout_position
                a1 = a1 + Double.Parse(dt_acc.Rows(i)(1))

            Next
            ' The sum covers launch through burnout inclusive, so it holds one more sample than
            ' their difference.
            a2 = Math.Round(a1 / (burnout_position - start_acc + 1), 2)
            Label_Gavg.Text = "Gavg=" + a2.ToString + " g"
            ' ALbo and Vbo read dt_alt and dt_vel at the burnout table row, which is why the
            ' offset conversion below comes after them.
            Label_ALbo.Text = "ALbo=" + Math.Round(Double.Parse(dt_alt.Rows(burnout_position)(1)), 0).ToString + " m"
            Label_Vbo.Text = "Vbo=" + Math.Round(Double.Parse(dt_vel.Rows(burnout_position)(10)), 0).ToString + " m/sec"
            Label_Tbo.Text = "Tbo=" + time_stamp.ToString + " sec"

            ' From here both are point indexes: e.g. burnout row 139 with launch row 100 becomes
            ' point 39 in every chart.
            max_acc_position = max_acc_position - start_acc
            burnout_position = burnout_position - start_acc

            ' Acceleration chart, same per-pass limit scheme; ACC point k is dt_acc row start_acc
            ' + k.
            For i = start_acc To end_acc
                If Double.Parse(dt_acc.Rows(i)(1)) >= acc_max Then
                    acc_max = Double.Parse(dt_acc.Rows(i)(1))

                End If

                If Double.Parse(dt_acc.Rows(i)(1)) <= acc_min Then
                    acc_min = Double.Parse(dt_acc.Rows(i)(1))

                End If
                If Double.TryParse(TextBox_Ymin.Text, Nothing) Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)
                Else
                    Chart_ACC.ChartAreas("ACC").AxisY.Minimum = acc_min - 2
                End If
                If Double.TryParse(TextBox_Ymax.Text, Nothing) Then
                    Chart_ACC.ChartAreas("ACC").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)
                Else
                    Chart_ACC.ChartAreas("ACC").AxisY.Maximum = acc_max + 2
                End If
                time_stamp = Math.Round(Double.Parse(dt_acc.Rows(i)(0)) - (start_acc * 0.025), 3)
                Chart_ACC.Series("ACC").Points.AddXY(time_stamp.ToString, Double.Parse(dt_acc.Rows(i)(1)))
                Chart_ACC.Series("ACC").ToolTip = "#AXISLABEL sec : #VALY g"

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
            ' These two may still be table rows, not point indexes, so they mark nothing.
            max_acc_position = 0
            burnout_position = 0
        End Try

        ' Each marker styles one point index in all four charts, relying on all series starting at
        ' the same row; every index must be below each series' point count. Index 0 means none, so
        ' an event at the launch row is not marked. Later markers overwrite the label of earlier
        ' ones on a shared point; e.g. if burnout and apogee share point 39, APOGEE shows.
        If (burnout_position <> 0) Then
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
        ' A_MAX goes at the offset of peak g, styled like every other marker, with only the label
        ' text differing.
        If (max_acc_position <> 0) Then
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
        ' max_velocity_position is reset to 0 at the top of each press, so a peak from an earlier
        ' plot is never marked.
        If (max_velocity_position <> 0) Then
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
        ' APOGEE goes at max_altitude_position, which is 0, and so unmarked, when the peak is at
        ' the start row.
        If (max_altitude_position <> 0) Then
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

        ' ffo and fso are ALT point indexes by now. Distinct flagged points get FIRE1 and FIRE2
        ' separately; when both flags fall on one point, these two blocks are skipped and the
        ' combined label below marks it.
        If ((ffo <> 0) And (ffo <> fso)) Then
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
        If ((fso <> 0) And (ffo <> fso)) Then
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

        ' A combined marker is needed because separate FIRE1 and FIRE2 labels on one point would
        ' leave only the later one visible.
        If ((ffo = fso) And (ffo <> 0)) Then
            Chart_ALT.Series("ALT").Points(ffo).BorderWidth = 7
            Chart_ALT.Series("ALT").Points(ffo).Color = Drawing.Color.Red
            Chart_ALT.Series("ALT").Points(ffo).Label = "FIRE1 & FIRE2"
            Chart_ALT.Series("ALT").Points(ffo).LabelForeColor = Drawing.Color.Red

            Chart_PRE.Series("PRE").Points(ffo).BorderWidth = 7
            Chart_PRE.Series("PRE").Points(ffo).Color = Drawing.Color.Red
            Chart_PRE.Series("PRE").Points(ffo).Label = "FIRE1 & FIRE2"
            Chart_PRE.Series("PRE").Points(ffo).LabelForeColor = Drawing.Color.Red

            Chart_ACC.Series("ACC").Points(ffo).BorderWidth = 7
            Chart_ACC.Series("ACC").Points(ffo).Color = Drawing.Color.Red
            Chart_ACC.Series("ACC").Points(ffo).Label = "FIRE1 & FIRE2"
            Chart_ACC.Series("ACC").Points(ffo).LabelForeColor = Drawing.Color.Red

            Chart_VEL.Series("VEL").Points(ffo).BorderWidth = 7
            Chart_VEL.Series("VEL").Points(ffo).Color = Drawing.Color.Red
            Chart_VEL.Series("VEL").Points(ffo).Label = "FIRE1 & FIRE2"
            Chart_VEL.Series("VEL").Points(ffo).LabelForeColor = Drawing.Color.Red
        End If

    End Sub

End Class
