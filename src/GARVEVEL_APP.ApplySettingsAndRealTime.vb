Imports System.Threading

Imports System.Windows.Forms.DataVisualization.Charting

Imports System.Drawing

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    Private Sub Button_APLLY_SETTINGS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_APLLY_SETTINGS.Click

        ' BT OUTPUT 1 ADDRESS 1  FIRE MODE BYTE [0]
        If (ComboBox_OUT1.SelectedIndex >= 0) Then
            ' Each index maps to the same byte value. An index above 6 matches no branch and
            ' leaves PRIMARY_BYTE0 as it was from an earlier apply.
            If ComboBox_OUT1.SelectedIndex = 0 Then
                PRIMARY_BYTE0 = 0
                If ComboBox_ONTIME_OUT1.SelectedIndex >= 0 Then
                Else
                    ' An empty on-time selection is set to the first entry so the box shows a
                    ' value. With mode 0 the on-time byte is not taken from it below.
                    ComboBox_ONTIME_OUT1.SelectedIndex = 0
                End If

            ElseIf ComboBox_OUT1.SelectedIndex = 1 Then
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
            ' With OkOnly the box can only return Ok, so each failed selection check exits. All
            ' checks run before the first write, so a missing selection or value sends nothing.
            If MsgBox("SELECT OUTPUT1 FIRE MODE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        'secondary do not enter when select index 0 for primary because it's disabled
        ' BT OUTPUT 1 ADDRESS 2  FIRE MODE BYTE [3]
        If (ComboBox_OUT1.SelectedIndex > 0) Then
            ' With fire mode 0 this block is skipped, so PRIMARY_BYTE3 keeps its previous value,
            ' and that value is still written with code 23 below.
            If (ComboBox_ONTIME_OUT1.SelectedIndex >= 0) Then

                'equivalent of on time for primary 1 =0 which means 5,120 uS
                'and given that the preasure sampling for HVT sensor (reading and filtering) need 2.5m Second so it's not recomannded to read bellow that value or we read the same values  !
                If (ComboBox_ONTIME_OUT1.SelectedIndex = 0) Then
                    PRIMARY_BYTE3 = 0

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 1) Then
                    PRIMARY_BYTE3 = 1

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 2) Then
                    PRIMARY_BYTE3 = 2

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 3) Then
                    PRIMARY_BYTE3 = 3

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 4) Then
                    PRIMARY_BYTE3 = 4

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 5) Then
                    PRIMARY_BYTE3 = 5

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 6) Then
                    PRIMARY_BYTE3 = 6

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 7) Then
                    PRIMARY_BYTE3 = 7

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 8) Then
                    PRIMARY_BYTE3 = 8

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 9) Then
                    PRIMARY_BYTE3 = 9

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 10) Then
                    PRIMARY_BYTE3 = 10

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 11) Then
                    PRIMARY_BYTE3 = 11

                ElseIf (ComboBox_ONTIME_OUT1.SelectedIndex = 12) Then
                    PRIMARY_BYTE3 = 12

                Else
                End If
            Else
                If MsgBox("SELECT OUTPUT1 ON TIME", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        End If

        ' BT OUTPUT 1 PULSE WIDTH in uS, sent as two bytes: an enabled box must hold a whole number
        ' from 0 to 65535.
        If (TextBox_OUT1.Enabled = True) And Not UShort.TryParse(TextBox_OUT1.Text, Nothing) Then
            MsgBox("ENTER OUTPUT1 FIRE MODE VALUE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE")
            Exit Sub
        End If

        ' BT OUTPUT 2 ADDRESS 1  FIRE MODE BYTE [0]
        If (ComboBox_OUT2.SelectedIndex >= 0) Then
            If ComboBox_OUT2.SelectedIndex = 0 Then
                SECONDARY_BYTE0 = 0
                If ComboBox_ONTIME_OUT2.SelectedIndex >= 0 Then
                Else
                    ComboBox_ONTIME_OUT2.SelectedIndex = 0
                End If

            ElseIf ComboBox_OUT2.SelectedIndex = 1 Then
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
            If MsgBox("SELECT OUTPUT2 FIRE MODE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If


        ' With fire mode 0 this block is skipped, so SECONDARY_BYTE3 keeps its previous value, and
        ' that value is still written with code 27 below.
        If (ComboBox_OUT2.SelectedIndex > 0) Then

            If (ComboBox_ONTIME_OUT2.SelectedIndex >= 0) Then
                If (ComboBox_ONTIME_OUT2.SelectedIndex = 0) Then
                    SECONDARY_BYTE3 = 0


                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 1) Then
                    SECONDARY_BYTE3 = 1

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 2) Then
                    SECONDARY_BYTE3 = 2

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 3) Then
                    SECONDARY_BYTE3 = 3

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 4) Then
                    SECONDARY_BYTE3 = 4

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 5) Then
                    SECONDARY_BYTE3 = 5

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 6) Then
                    SECONDARY_BYTE3 = 6

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 7) Then
                    SECONDARY_BYTE3 = 7

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 8) Then
                    SECONDARY_BYTE3 = 8

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 9) Then
                    SECONDARY_BYTE3 = 9

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 10) Then
                    SECONDARY_BYTE3 = 10


                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 11) Then
                    SECONDARY_BYTE3 = 11

                ElseIf (ComboBox_ONTIME_OUT2.SelectedIndex = 12) Then
                    SECONDARY_BYTE3 = 12

                Else

                End If
            Else
                If MsgBox("SELECT OUTPUT2 ON TIME", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        End If

        ' BT OUTPUT 2 PULSE WIDTH, as for output 1.
        If (TextBox_OUT2.Enabled = True) And Not UShort.TryParse(TextBox_OUT2.Text, Nothing) Then
            MsgBox("ENTER OUTPUT2 FIRE MODE VALUE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE")
            Exit Sub
        End If

        ' BT OUTPUT 2 BACKUP MODE BEFORE APOGEE
        If (Me.ComboBox_BACKUP_BEFORE.SelectedIndex >= 0) Then
            If (Me.ComboBox_BACKUP_BEFORE.SelectedIndex = 0) Then
                SECONDARY_BYTE4 = 0
            ElseIf (Me.ComboBox_BACKUP_BEFORE.SelectedIndex = 1) Then
                SECONDARY_BYTE4 = 1
            Else
            End If
        Else
            'BACKUP BEFORE Option was not selected
            If MsgBox("SELECT OUTPUT2 BACKUP MODE BEFORE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        ' BT OUTPUT 2 BACKUP MODE AFTER APOGEE
        If (Me.ComboBox_BACKUP_AFTER.SelectedIndex >= 0) Then
            If (Me.ComboBox_BACKUP_AFTER.SelectedIndex = 0) Then
                SECONDARY_BYTE5 = 0
            ElseIf (Me.ComboBox_BACKUP_AFTER.SelectedIndex = 1) Then
                SECONDARY_BYTE5 = 1
            Else
            End If
        Else
            'BACKUP AFTER Option was not selected
            If MsgBox("SELECT OUTPUT2 BACKUP MODE AFTER", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        '----------------------------------------------------------------

        'BT OUTPUT 1 ADDRESS 1  FIRE MODE BYTE [0]
        BufferOut(0) = &H0
        ' Each setting goes out as two writes with BufferOut(0) kept at zero: first a code (20 to
        ' 29) naming the slot, then the value byte. The pairs must stay adjacent and in this
        ' order, since the value write carries no code of its own.
        BufferOut(1) = &H14 '20
        TextBox_INPUT.AppendText("'S: 20" & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        ' Every write is followed by a 7 ms pause on the UI thread. A full apply with both
        ' pulse-width boxes enabled makes 20 writes, so it takes at least 140 ms, during which the
        ' form does not repaint.
        Thread.Sleep(7)

        BufferOut(0) = &H0
        BufferOut(1) = PRIMARY_BYTE0
        TextBox_INPUT.AppendText("'S: " & PRIMARY_BYTE0.ToString & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        'BT OUTPUT 1 ADDRESS 2 BYTE [1] AND [2]
        If (TextBox_OUT1.Enabled = True) Then
            ' An empty box was refused before the first write, so the Else below is not reached.
            If TextBox_OUT1.Text <> "" Then
                'units in uS
                temp_uint = CType(TextBox_OUT1.Text, UInteger)
                ' BitConverter gives the four bytes of temp_uint in machine order, little-endian
                ' on x86 Windows, and only the low two are sent. For example, 5120 is 0x1400, so
                ' byte 1 gets 0 and byte 2 gets 20. 70000 would arrive as 4464, since bits above
                ' 16 are dropped, which is why such values, and text that is no whole number from
                ' 0 to 65535, were refused before the first write.
                bytes = BitConverter.GetBytes(temp_uint)
                PRIMARY_BYTE1 = bytes(0)
                PRIMARY_BYTE2 = bytes(1)
                'byte [ 5]
                BufferOut(0) = &H0
                BufferOut(1) = &H15 '21
                TextBox_INPUT.AppendText("'S: 21" & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Thread.Sleep(7)

                BufferOut(0) = &H0
                BufferOut(1) = PRIMARY_BYTE1
                TextBox_INPUT.AppendText("'S: " & PRIMARY_BYTE1.ToString & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Thread.Sleep(7)

                'byte [ 6]
                BufferOut(0) = &H0
                BufferOut(1) = &H16 '22
                TextBox_INPUT.AppendText("'S: 22" & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Thread.Sleep(7)

                BufferOut(0) = &H0
                BufferOut(1) = PRIMARY_BYTE2
                TextBox_INPUT.AppendText("'S: " & PRIMARY_BYTE2.ToString & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Thread.Sleep(7)

            Else
                If MsgBox("ENTER OUTPUT1 FIRE MODE VALUE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Else
        End If

        'BT OUTPUT 1 ADDRESS 3  ON TIME BYTE [3]
        BufferOut(0) = &H0
        BufferOut(1) = &H17 '23
        TextBox_INPUT.AppendText("'S: 23" & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        BufferOut(0) = &H0
        BufferOut(1) = PRIMARY_BYTE3
        TextBox_INPUT.AppendText("'S: " & PRIMARY_BYTE3.ToString & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        'BT OUTPUT 2 ADDRESS 1  FIRE MODE BYTE [0]
        BufferOut(0) = &H0
        BufferOut(1) = &H18 '24
        TextBox_INPUT.AppendText("'S: 24" & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        BufferOut(0) = &H0
        BufferOut(1) = SECONDARY_BYTE0
        TextBox_INPUT.AppendText("'S: " & SECONDARY_BYTE0.ToString & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        'BT OUTPUT 2 ADDRESS 2 BYTE [1] AND [2]
        If (TextBox_OUT2.Enabled = True) Then
            ' An empty box was refused before the first write, so the Else below is not reached.
            If TextBox_OUT2.Text <> "" Then
                'units in uS
                temp_uint = CType(TextBox_OUT2.Text, UInteger)
                bytes = BitConverter.GetBytes(temp_uint)
                SECONDARY_BYTE1 = bytes(0)
                SECONDARY_BYTE2 = bytes(1)

                'byte [ 9]
                BufferOut(0) = &H0
                BufferOut(1) = &H19 '25
                TextBox_INPUT.AppendText("'S: 25" & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Thread.Sleep(7)

                BufferOut(0) = &H0
                BufferOut(1) = SECONDARY_BYTE1
                TextBox_INPUT.AppendText("'S: " & SECONDARY_BYTE1.ToString & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Thread.Sleep(7)

                'byte [ 10]
                BufferOut(0) = &H0
                BufferOut(1) = &H1A '26
                TextBox_INPUT.AppendText("'S: 26" & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Thread.Sleep(7)

                BufferOut(0) = &H0
                BufferOut(1) = SECONDARY_BYTE2
                TextBox_INPUT.AppendText("'S: " & SECONDARY_BYTE2.ToString & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Thread.Sleep(7)

            Else
                If MsgBox("ENTER OUTPUT2 FIRE MODE VALUE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Else

        End If

        'BT OUTPUT 2 ADDRESS 3  ON TIME BYTE [3]
        BufferOut(0) = &H0
        BufferOut(1) = &H1B '27
        TextBox_INPUT.AppendText("'S: 27" & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)


        BufferOut(0) = &H0
        BufferOut(1) = SECONDARY_BYTE3
        TextBox_INPUT.AppendText("'S: " & SECONDARY_BYTE3.ToString & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        'BT OUTPUT 2 BACKUP MODE BEFORE APOGEE BYTE [4]
        BufferOut(0) = &H0
        BufferOut(1) = &H1C '28
        TextBox_INPUT.AppendText("'S: 28" & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        BufferOut(0) = &H0
        BufferOut(1) = SECONDARY_BYTE4
        TextBox_INPUT.AppendText("'S: " & SECONDARY_BYTE4.ToString & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        'BT OUTPUT 2 BACKUP MODE AFTER APOGEE BYTE [5]
        BufferOut(0) = &H0
        BufferOut(1) = &H1D '29
        TextBox_INPUT.AppendText("'S: 29" & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        BufferOut(0) = &H0
        BufferOut(1) = SECONDARY_BYTE5
        TextBox_INPUT.AppendText("'S: " & SECONDARY_BYTE5.ToString & vbNewLine)
        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
        Thread.Sleep(7)

        read_bt = False


    End Sub


    Private Sub RadioButton_REAL_TIME_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_REAL_TIME.CheckedChanged

        If RadioButton_REAL_TIME.Checked = True Then
            Button_RUN.Enabled = True


        Else
            Button_RUN.Enabled = False

            TextBox_LIVE_ACC.Text = "000.00"
            TextBox_LIVE_PRE.Text = "000.00"
            TextBox_LIVE_ALT.Text = "000.00"
            CheckBox_ALT_LIVE.Text = "ALTITUDE (m)"
            ' Setting the text back to "RUN" also ends a running poll loop at its next check,
            ' because the loop only continues while the text reads "STOP".
            Button_RUN.Text = "RUN"


        End If

    End Sub

    Private Sub Button_RUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RUN.Click
        ' Only a RUN click resets the extremes; a STOP click, which comes in through
        ' Application.DoEvents while the poll loop below is still running, leaves them matching the
        ' Min and Max labels. The sentinels sit far outside normal readings, so the first sample
        ' replaces both min and max. A reading beyond ±1,000,000 would never update them.
        If Button_RUN.Text = "RUN" Then
            acc_min = 1000000
            alt_min = 1000000
            pre_min = 1000000
            acc_max = -1000000
            alt_max = -1000000
            pre_max = -1000000
        End If

        ' The connection state is read from this button's colour; only green counts as connected.
        If Button_BREO_M.BackColor = Color.Green Then
            'go to the next step only if connected to the usb port
            If Button_RUN.Text = "RUN" Then
                Button_RUN.Text = "STOP"
                read_bt = True
                DataReceived = False

                dt_acc.Clear()
                Chart_ACC.ChartAreas("ACC").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
                Chart_ACC.ChartAreas("ACC").AxisX.MajorGrid.Enabled = True

                Chart_ACC.ChartAreas("ACC").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
                Chart_ACC.ChartAreas("ACC").AxisY.MajorGrid.Enabled = True
                Chart_ACC.ChartAreas("ACC").AxisY.LabelStyle.Enabled = True

                'active les horizontal lines sur le chart ACC
                Chart_ACC.ChartAreas("ACC").CursorX.IsUserEnabled = True

                'Activation du scroll et du zoom du  chart ACC
                Chart_ACC.ChartAreas("ACC").CursorX.IsUserSelectionEnabled = True
                Chart_ACC.ChartAreas("ACC").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
                Chart_ACC.ChartAreas("ACC").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All


                dt_pre.Clear()
                Chart_PRE.ChartAreas("PRE").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
                Chart_PRE.ChartAreas("PRE").AxisX.MajorGrid.Enabled = True

                Chart_PRE.ChartAreas("PRE").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
                Chart_PRE.ChartAreas("PRE").AxisY.MajorGrid.Enabled = True
                Chart_PRE.ChartAreas("PRE").AxisY.LabelStyle.Enabled = True

                'active les horizontal lines sur le chart PRE
                Chart_PRE.ChartAreas("PRE").CursorX.IsUserEnabled = True

                'Activation du scroll et du zoom du  chart PRE
                Chart_PRE.ChartAreas("PRE").CursorX.IsUserSelectionEnabled = True
                Chart_PRE.ChartAreas("PRE").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
                Chart_PRE.ChartAreas("PRE").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All


                dt_alt.Clear()
                Chart_ALT.ChartAreas("ALT").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
                Chart_ALT.ChartAreas("ALT").AxisX.MajorGrid.Enabled = True

                Chart_ALT.ChartAreas("ALT").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
                Chart_ALT.ChartAreas("ALT").AxisY.MajorGrid.Enabled = True
                Chart_ALT.ChartAreas("ALT").AxisY.LabelStyle.Enabled = True

                'active les horizontal lines sur le chart ALT
                Chart_ALT.ChartAreas("ALT").CursorX.IsUserEnabled = True

                'Activation du scroll et du zoom du  chart ALT
                Chart_ALT.ChartAreas("ALT").CursorX.IsUserSelectionEnabled = True
                Chart_ALT.ChartAreas("ALT").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
                Chart_ALT.ChartAreas("ALT").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

                dt_vel.Clear()
                dt_vel_acc.Clear()

                'get first altitude
                BufferOut(0) = &H0
                BufferOut(1) = &H85 '133
                TextBox_INPUT.AppendText("'S: 133" & vbNewLine)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                ' DataReceived and line are filled outside this method. With no reply within
                ' ReplyTimeout the run stops here.
                If Not ReplyReceived() Then Exit Sub

                ' The reply to code 133 is shown as Pb. A reply that Double.Parse cannot read
                ' throws here, after the button already reads STOP.
                CheckBox_ALT_LIVE.Text = "ALTITUDE (m) Pb=" & Double.Parse(line).ToString

                DataReceived = False

                Thread.Sleep(100)

                ' The loop ends only when Button_RUN.Text stops reading "STOP". That happens from
                ' a nested STOP click or from the radio button handler, both reached through the
                ' DoEvents calls inside this loop.
                While Button_RUN.Text = "STOP"

                    If CheckBox_ACC_LIVE.Checked = True Then
                        BufferOut(0) = &H0
                        BufferOut(1) = &H82 '130
                        TextBox_INPUT.AppendText("'S: 130" & vbNewLine)
                        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                        'While there are no data received, nothing happens
                        If Not ReplyReceived() Then Exit Sub

                        TextBox_LIVE_ACC.Text = line
                        ' The flag must be cleared right after line is copied and before the next
                        ' command. Left True, the next wait would pass at once and reuse this
                        ' reply.
                        DataReceived = False
                        'X scale and max and min label/text box display
                        If (Double.Parse(line) >= acc_max) Then
                            acc_max = Double.Parse(line)
                            Label_ACC_MAX.Text = "Max=" & line
                        End If
                        If (Double.Parse(line) <= acc_min) Then
                            acc_min = Double.Parse(line)
                            Label_ACC_MIN.Text = "Min=" & line
                        End If

                        Label_ACC_CUR.Text = "Cur=" & line

                        ' Padding the axis by 1 on each side keeps its range nonzero when all
                        ' readings are equal. For example, a steady 101.3 gives an axis from 100.3
                        ' to 102.3.
                        Chart_ACC.ChartAreas("ACC").AxisY.Minimum = acc_min - 1
                        Chart_ACC.ChartAreas("ACC").AxisY.Maximum = acc_max + 1
                        ' The X value is the time of day as a text label, so samples taken within
                        ' the same second share one label.
                        dt_acc.Rows.Add(DateTime.Now.ToString("HH:mm:ss"), line)
                        Chart_ACC.Series("ACC").Points.AddXY(dt_acc.Rows(dt_acc.Rows.Count - 1)(0), dt_acc.Rows(dt_acc.Rows.Count - 1)(1))
                        Chart_ACC.Series("ACC").ToolTip = "#AXISLABEL : #VALY"

                    End If
                    If CheckBox_PRE_LIVE.Checked = True Then
                        BufferOut(0) = &H0
                        BufferOut(1) = &H83 '131
                        TextBox_INPUT.AppendText("'S: 131" & vbNewLine)
                        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                        'While there are no data received, nothing happens
                        If Not ReplyReceived() Then Exit Sub

                        TextBox_LIVE_PRE.Text = line
                        DataReceived = False
                        'X scale and max and min label/text box display
                        If (Double.Parse(line) >= pre_max) Then
                            pre_max = Double.Parse(line)
                            Label_PRE_MAX.Text = "Max=" & line
                        End If
                        If (Double.Parse(line) <= pre_min) Then
                            pre_min = Double.Parse(line)
                            Label_PRE_MIN.Text = "Min=" & line
                        End If

                        Label_PRE_CUR.Text = "Cur=" & line

                        Chart_PRE.ChartAreas("PRE").AxisY.Minimum = pre_min - 1
                        Chart_PRE.ChartAreas("PRE").AxisY.Maximum = pre_max + 1
                        dt_pre.Rows.Add(DateTime.Now.ToString("HH:mm:ss"), line)
                        Chart_PRE.Series("PRE").Points.AddXY(dt_pre.Rows(dt_pre.Rows.Count - 1)(0), dt_pre.Rows(dt_pre.Rows.Count - 1)(1))
                        Chart_PRE.Series("PRE").ToolTip = "#AXISLABEL : #VALY"

                    End If
                    If CheckBox_ALT_LIVE.Checked = True Then
                        BufferOut(0) = &H0
                        BufferOut(1) = &H84 '132
                        TextBox_INPUT.AppendText("'S: 132" & vbNewLine)
                        HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                        'While there are no data received, nothing happens
                        If Not ReplyReceived() Then Exit Sub

                        TextBox_LIVE_ALT.Text = line
                        DataReceived = False
                        'X scale and max and min label/text box display
                        If (Double.Parse(line) >= alt_max) Then
                            alt_max = Double.Parse(line)
                            Label_ALT_MAX.Text = "Max=" & line
                        End If
                        If (Double.Parse(line) <= alt_min) Then
                            alt_min = Double.Parse(line)
                            Label_ALT_MIN.Text = "Min=" & line
                        End If

                        Label_ALT_CUR.Text = "Cur=" & line

                        Chart_ALT.ChartAreas("ALT").AxisY.Minimum = alt_min - 1
                        Chart_ALT.ChartAreas("ALT").AxisY.Maximum = alt_max + 1
                        dt_alt.Rows.Add(DateTime.Now.ToString("HH:mm:ss"), line)
                        Chart_ALT.Series("ALT").Points.AddXY(dt_alt.Rows(dt_alt.Rows.Count - 1)(0), dt_alt.Rows(dt_alt.Rows.Count - 1)(1))
                        Chart_ALT.Series("ALT").ToolTip = "#AXISLABEL : #VALY"
                    End If

                    Dim w As Double = 0
                    ' The wait runs 500 passes of at least 1 ms for each second of the interval
                    ' text. For example, 2 gives 1000 passes. The text is read again on every pass,
                    ' so lowering it mid-wait ends the wait sooner, and text that holds no number,
                    ' such as an empty box while it is edited, counts as 0.
                    While (w < 500 * Val(TextBox_LIVE_INTERVAL.Text))
                        Thread.Sleep(1)
                        Application.DoEvents()
                        w += 1
                    End While

                End While

                DataReceived = False
                read_bt = False


            Else

                'only if the RUN button was hit then it's STOPED and the button text is replaced by "RUN"

                Button_RUN.Text = "RUN"

            End If

        Else
            If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If


    End Sub

End Class
