' Handles the flight-data window's controls: two text boxes that set the lower and upper Y-axis
' limits on four charts, radio buttons that run memory exchanges with the device, a button that
' saves a screenshot, two combo boxes that enable their value boxes, and a radio button that
' writes the logged data to a text file. Each memory exchange writes a command code into
' BufferOut(1) and logs it to TextBox_INPUT with an S prefix. It then sends the buffer with
' HIDDLLInterface.hidWriteEx to the device chosen by VendorID1 and ProductID1, and waits in
' ReplyReceived for DataReceived and the reply text in line. read_bt is held True while an
' exchange runs. The save handler reads that same TextBox_INPUT log back, so the log format
' written here decides what reaches the file. Each radio handler selects RadioButton1 when the
' user cancels its confirmation.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Math
Imports System.Threading
Imports System.IO


Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

#Region "Variables"

    '****************************************************************************
    '****************************************************************************

#End Region

#Region "Miximums"

#End Region

#Region "AXIS LIMITS"

    ''' <summary>
    ''' Sets only AxisY.Minimum on the ALT, PRE, ACC and VEL charts; Maximum is set by the Ymax
    ''' handler, so each box moves just its own end of the axes. For each chart, which boxes are
    ''' empty picks one of four cases. With both boxes filled, the typed min is used only when the
    ''' typed max is above it. With only the min filled, it is used when the chart's stored maximum
    ''' is above it. Otherwise the minimum falls back to the stored minimum less 2.
    ''' </summary>
    Private Sub TextBox_Ymin_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox_Ymin.TextChanged

        ' A box that holds only part of a number, such as "-" or ".", leaves the axes alone until
        ' it parses.
        If (TextBox_Ymin.Text <> "" And Not Double.TryParse(TextBox_Ymin.Text, Nothing)) Or (TextBox_Ymax.Text <> "" And Not Double.TryParse(TextBox_Ymax.Text, Nothing)) Then Exit Sub

        'ALTITUDE 
        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then

            ' Typed limits must be ordered: Ymin 500 with Ymax 400 fails this test and leaves the
            ' current minimum in place, so no inverted axis is set.
            If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then

                Chart_ALT.ChartAreas("ALT").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)

            End If

        End If

        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then

            ' With no typed max, the stored data maximum stands in for it: alt_max 350 with Ymin
            ' 120 sets the minimum to 120, while Ymin 400 is ignored.
            If alt_max > Double.Parse(TextBox_Ymin.Text) Then

                Chart_ALT.ChartAreas("ALT").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)

            End If

        End If

        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then

            If Double.Parse(TextBox_Ymax.Text) > alt_min Then

                ' Clearing the min box brings back padding below the data: alt_min 100 gives a
                ' minimum of 98, provided the typed max is above 100.
                Chart_ALT.ChartAreas("ALT").AxisY.Minimum = alt_min - 2

            End If

        End If


        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then

            ' With both boxes empty, the fallback applies only when the stored range is non-empty,
            ' so alt_max equal to or below alt_min leaves the axis unchanged.
            If alt_max > alt_min Then

                Chart_ALT.ChartAreas("ALT").AxisY.Minimum = alt_min - 2

            End If

        End If
        '------------------------------------------------------------------------

        'PRESURE 
        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then

            ' Same four cases as the ALT block, with pre_min and pre_max as the stored range.
            If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then

                Chart_PRE.ChartAreas("PRE").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)

            End If

        End If

        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then

            If pre_max > Double.Parse(TextBox_Ymin.Text) Then

                Chart_PRE.ChartAreas("PRE").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)

            End If

        End If

        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then

            If Double.Parse(TextBox_Ymax.Text) > pre_min Then

                Chart_PRE.ChartAreas("PRE").AxisY.Minimum = pre_min - 2

            End If

        End If


        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then

            If pre_max > pre_min Then

                Chart_PRE.ChartAreas("PRE").AxisY.Minimum = pre_min - 2

            End If

        End If
        '------------------------------------------------------------------------

        'ACCELERATION
        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then

            ' Same four cases again, with acc_min and acc_max as the stored range.
            If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then

                Chart_ACC.ChartAreas("ACC").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)

            End If

        End If

        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then

            If acc_max > Double.Parse(TextBox_Ymin.Text) Then

                Chart_ACC.ChartAreas("ACC").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)

            End If

        End If

        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then

            If Double.Parse(TextBox_Ymax.Text) > acc_min Then

                Chart_ACC.ChartAreas("ACC").AxisY.Minimum = acc_min - 2

            End If

        End If


        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then

            If acc_max > acc_min Then

                Chart_ACC.ChartAreas("ACC").AxisY.Minimum = acc_min - 2

            End If

        End If
        '------------------------------------------------------------------------

        'VELOCITY
        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then

            ' Same four cases again, with vel_min and vel_max as the stored range.
            If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then

                Chart_VEL.ChartAreas("VEL").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)

            End If

        End If

        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then

            If vel_max > Double.Parse(TextBox_Ymin.Text) Then

                Chart_VEL.ChartAreas("VEL").AxisY.Minimum = Double.Parse(TextBox_Ymin.Text)

            End If

        End If

        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then

            If Double.Parse(TextBox_Ymax.Text) > vel_min Then

                Chart_VEL.ChartAreas("VEL").AxisY.Minimum = vel_min - 2

            End If

        End If


        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then

            If vel_max > vel_min Then

                Chart_VEL.ChartAreas("VEL").AxisY.Minimum = vel_min - 2

            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the Ymin handler for AxisY.Maximum and takes the charts in the order ALT, ACC, PRE,
    ''' VEL; the order has no effect, since each block writes only its own chart. Both boxes are
    ''' checked again here, because the value in either one decides which case applies.
    ''' </summary>
    Private Sub TextBox_Ymax_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox_Ymax.TextChanged

        ' A box that holds only part of a number, such as "-" or ".", leaves the axes alone until
        ' it parses.
        If (TextBox_Ymin.Text <> "" And Not Double.TryParse(TextBox_Ymin.Text, Nothing)) Or (TextBox_Ymax.Text <> "" And Not Double.TryParse(TextBox_Ymax.Text, Nothing)) Then Exit Sub

        'ALTITUDE 
        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then

            If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then

                Chart_ALT.ChartAreas("ALT").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)

            End If

        End If

        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then

            If Double.Parse(TextBox_Ymax.Text) > alt_min Then

                ' With only the max typed, it must exceed the stored minimum, so Ymax 90 with
                ' alt_min 100 is ignored.
                Chart_ALT.ChartAreas("ALT").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)

            End If

        End If

        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then

            If alt_max > Double.Parse(TextBox_Ymin.Text) Then

                ' When the max box is blank, the maximum falls back to the stored maximum plus 2:
                ' alt_max 350 gives 352, matching the minus 2 on the low side.
                Chart_ALT.ChartAreas("ALT").AxisY.Maximum = alt_max + 2

            End If

        End If


        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then

            If alt_max > alt_min Then

                Chart_ALT.ChartAreas("ALT").AxisY.Maximum = alt_max + 2

            End If

        End If
        '------------------------------------------------------------------------

        'ACCELERATION
        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then

            ' Same cases for the ACC chart, using acc_min and acc_max.
            If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then

                Chart_ACC.ChartAreas("ACC").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)

            End If

        End If

        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then

            If Double.Parse(TextBox_Ymax.Text) > acc_min Then

                Chart_ACC.ChartAreas("ACC").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)

            End If

        End If

        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then

            If acc_max > Double.Parse(TextBox_Ymin.Text) Then

                Chart_ACC.ChartAreas("ACC").AxisY.Maximum = acc_max + 2

            End If

        End If


        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then

            If acc_max > acc_min Then

                Chart_ACC.ChartAreas("ACC").AxisY.Maximum = acc_max + 2

            End If

        End If
        '------------------------------------------------------------------------

        'PRESURE 
        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then

            ' Same cases for the PRE chart, using pre_min and pre_max.
            If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then

                Chart_PRE.ChartAreas("PRE").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)

            End If

        End If

        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then

            If Double.Parse(TextBox_Ymax.Text) > pre_min Then

                Chart_PRE.ChartAreas("PRE").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)

            End If

        End If

        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then

            If pre_max > Double.Parse(TextBox_Ymin.Text) Then

                Chart_PRE.ChartAreas("PRE").AxisY.Maximum = pre_max + 2

            End If

        End If


        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then

            If pre_max > pre_min Then

                Chart_PRE.ChartAreas("PRE").AxisY.Maximum = pre_max + 2

            End If

        End If
        '------------------------------------------------------------------------

        'VELOCITY
        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text <> "" Then

            ' Same cases for the VEL chart, using vel_min and vel_max.
            If Double.Parse(TextBox_Ymax.Text) > Double.Parse(TextBox_Ymin.Text) Then

                Chart_VEL.ChartAreas("VEL").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)

            End If

        End If

        If TextBox_Ymax.Text <> "" And TextBox_Ymin.Text = "" Then

            If Double.Parse(TextBox_Ymax.Text) > vel_min Then

                Chart_VEL.ChartAreas("VEL").AxisY.Maximum = Double.Parse(TextBox_Ymax.Text)

            End If

        End If

        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text <> "" Then

            If vel_max > Double.Parse(TextBox_Ymin.Text) Then

                Chart_VEL.ChartAreas("VEL").AxisY.Maximum = vel_max + 2

            End If

        End If


        If TextBox_Ymax.Text = "" And TextBox_Ymin.Text = "" Then

            If vel_max > vel_min Then

                Chart_VEL.ChartAreas("VEL").AxisY.Maximum = vel_max + 2

            End If

        End If

    End Sub

#End Region

#Region "REFORMAT MEMORY"

    ''' <summary>
    ''' Sends one command after a confirmation and then shows Form_MSG modally. The connection test,
    ''' Button_BREO_M being green, comes before the Checked test. When connected, an uncheck event
    ''' falls through the inner If. When not connected, only the checked event shows the message.
    ''' </summary>
    Private Sub RadioButton_FORMAT_MEMORY_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_FORMAT_MEMORY.CheckedChanged

        If Button_BREO_M.BackColor = Color.Green Then

            If RadioButton_FORMAT_MEMORY.Checked = True Then

                If MsgBox("FORMAT MEMORY - ARE YOU SURE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "ATTENTION") = MsgBoxResult.Cancel Then

                    ' Any later CheckedChanged from this radio with Checked False does nothing,
                    ' since every branch here requires Checked True.
                    RadioButton1.Checked = True

                    Exit Sub

                End If

                ' read_bt stays True for the whole exchange; a timeout exits below with it still
                ' set.
                read_bt = True

                ' Cleared before sending, so a flag left True by an earlier reply cannot end the
                ' wait at once.
                DataReceived = False

                BufferOut(0) = 0
                ' The command code goes in byte 1 while byte 0 stays 0; every command in this file
                ' uses the same layout.
                BufferOut(1) = 16

                ' Logged with the S prefix. The save handler strips that prefix, and the bare
                ' number left does not start with D, so sent commands never reach the saved file.
                TextBox_INPUT.AppendText("'S: 16" & vbCrLf)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                ' The wait ends when PortDataReceived sets DataReceived, or after ReplyTimeout with
                ' no reply. DoEvents keeps the form responsive, so handlers for other controls can
                ' run inside the wait.
                If Not ReplyReceived() Then Exit Sub

                ' Reset after the reply so the next exchange starts from a cleared flag.
                DataReceived = False

                read_bt = False

                ' ShowDialog blocks until Form_MSG closes, so the wait cursor shows only until the
                ' dialog appears.
                Cursor.Current = Cursors.WaitCursor
                Form_MSG.StartPosition = FormStartPosition.CenterParent
                Form_MSG.ShowDialog()
                Form_MSG.BringToFront()
                Cursor.Current = Cursors.Default

            End If

        ElseIf RadioButton_FORMAT_MEMORY.Checked = True Then

            ' Only an OK button is offered, so this test passes once the box is dismissed and
            ' RadioButton1 is selected.
            If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then

                RadioButton1.Checked = True

            Else

            End If

        End If

    End Sub

#End Region

#Region "PRINT SCREEN"

    Private Sub Button_IMG_Click(sender As Object, e As EventArgs) Handles Button_Image.Click

        ' The bitmap takes the form's outer Width and Height, so borders and title bar fit in the
        ' capture.
        Dim FileImg As New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim Gr As Graphics = Graphics.FromImage(FileImg)
        ' Copies pixels from the screen rather than drawing the form, so anything lying over the
        ' form's rectangle at that moment is captured too.
        Gr.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        ' Each name part comes from its own DateTime.Now call and is not zero-padded, so a
        ' single-digit month gives one digit; two clicks within the same second build the same
        ' name. The 32-bit ARGB image is written as JPEG into the working directory.
        FileImg.Save(System.IO.Directory.GetCurrentDirectory & System.IO.Path.DirectorySeparatorChar & "BREO_M_" & System.DateTime.Now.Year & "_" & System.DateTime.Now.Month & "_" & System.DateTime.Now.Day & "_" & System.DateTime.Now.Hour & "_" & System.DateTime.Now.Minute & "_" & System.DateTime.Now.Second & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        Gr.Dispose()
        FileImg.Dispose()
        ' Opens an Explorer window on the working directory so the new file can be found.
        Process.Start("explorer.exe", System.IO.Directory.GetCurrentDirectory)

    End Sub

#End Region

#Region "DOWNLOAD MEMORY"

    ''' <summary>
    ''' Sends command 17, then repeats command 18 once per reply until a reply starting with 255
    ''' arrives or 8176 replies have come, then sends command 1. Each step waits for exactly one
    ''' reply through ReplyReceived, and any timeout ends the sub at that point.
    ''' </summary>
    Private Sub RadioButton_DOWNLOAD_MEMORY_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_DOWNLOAD_MEMORY.CheckedChanged

        If RadioButton_DOWNLOAD_MEMORY.Checked = True Then

            If Button_BREO_M.BackColor = Color.Green Then

                If MsgBox("DOWNLOAD MEMORY", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "MESSAGE") = MsgBoxResult.Cancel Then

                    RadioButton1.Checked = True

                    Exit Sub

                End If

                read_bt = True

                DataReceived = False

                BufferOut(0) = 0
                BufferOut(1) = 17

                TextBox_INPUT.AppendText("'S: 17" & vbCrLf)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                If Not ReplyReceived() Then Exit Sub

                DataReceived = False

                ' Pauses 100 ms on the UI thread before the read loop; the form does not repaint
                ' during the pause.
                Thread.Sleep(100)

                ' d is shared with the class, so it is reset here to make each download count from
                ' zero.
                d = 0

                ' The loop uses <> rather than <, so it depends on d starting at 0 and rising by
                ' exactly 1 per pass; under that rule it runs at most 8176 times.
                While d <> 8176

                    BufferOut(0) = 0
                    BufferOut(1) = 18

                    TextBox_INPUT.AppendText("'S: 18" & vbCrLf)
                    HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                    If Not ReplyReceived() Then Exit Sub

                    DataReceived = False

                    d = d + 1

                    ' line holds the text of the reply that just ended the wait. Exit Sub here
                    ' ends the exchange and skips the closing command 1 exchange below.
                    If Microsoft.VisualBasic.Left(line, 3) = "255" Then

                        read_bt = False
                        Exit Sub

                    End If

                End While

                BufferOut(0) = 0
                BufferOut(1) = 1

                TextBox_INPUT.AppendText("'S: 1" & vbCrLf)
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                If Not ReplyReceived() Then Exit Sub

                DataReceived = False
                ' A second 100 ms pause follows the closing reply, and then both flags are cleared
                ' for the next exchange.
                Thread.Sleep(100)

                DataReceived = False

                read_bt = False

            Else


                If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then

                    RadioButton1.Checked = True

                Else

                End If

            End If

        Else

        End If

    End Sub

#End Region

#Region "OUTPUT OPTIONS"

    ''' <summary>
    ''' Enables TextBox_OUT1 for indexes 1, 2, 4 and 5 and disables it for 0, 3 and 6. Any other
    ''' index, including -1 when the selection is cleared, leaves the box as it was. The
    ''' ComboBox_OUT2 handler below applies the same table to TextBox_OUT2.
    ''' </summary>
    Private Sub ComboBox_OUT1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_OUT1.SelectedIndexChanged

        If ComboBox_OUT1.SelectedIndex = 0 Then

            TextBox_OUT1.Enabled = False

        End If

        If ComboBox_OUT1.SelectedIndex = 1 Then

            TextBox_OUT1.Enabled = True

        End If

        If ComboBox_OUT1.SelectedIndex = 2 Then

            TextBox_OUT1.Enabled = True

        End If

        If ComboBox_OUT1.SelectedIndex = 3 Then

            TextBox_OUT1.Enabled = False

        End If

        If ComboBox_OUT1.SelectedIndex = 4 Then

            TextBox_OUT1.Enabled = True

        End If

        If ComboBox_OUT1.SelectedIndex = 5 Then

            TextBox_OUT1.Enabled = True

        End If

        If ComboBox_OUT1.SelectedIndex = 6 Then

            TextBox_OUT1.Enabled = False

        End If

    End Sub

    '------------------------------------------------------------------------

    Private Sub ComboBox_OUT2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_OUT2.SelectedIndexChanged

        If ComboBox_OUT2.SelectedIndex = 0 Then

            TextBox_OUT2.Enabled = False

        End If

        If ComboBox_OUT2.SelectedIndex = 1 Then

            TextBox_OUT2.Enabled = True

        End If

        If ComboBox_OUT2.SelectedIndex = 2 Then

            TextBox_OUT2.Enabled = True

        End If

        If ComboBox_OUT2.SelectedIndex = 3 Then

            TextBox_OUT2.Enabled = False

        End If

        If ComboBox_OUT2.SelectedIndex = 4 Then

            TextBox_OUT2.Enabled = True

        End If

        If ComboBox_OUT2.SelectedIndex = 5 Then

            TextBox_OUT2.Enabled = True

        End If

        If ComboBox_OUT2.SelectedIndex = 6 Then

            TextBox_OUT2.Enabled = False

        End If

    End Sub


#End Region

#Region "SAVE FLIGHT DATA TO FILE"

    ''' <summary>
    ''' Builds the file text from a fixed header plus the D lines of the TextBox_INPUT log, asks for
    ''' a path and writes the file. Nothing here sends to the device, so no connection test is made.
    ''' </summary>
    Private Sub RadioButton_SAVE_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_SAVE.CheckedChanged

        If RadioButton_SAVE.Checked = True Then

            If MsgBox("SAVE FLIGHT DATA TO FILE", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "MESSAGE") = MsgBoxResult.Cancel Then

                RadioButton1.Checked = True

                Exit Sub

            End If

            ' Every header line begins with an apostrophe, and the header ends at the OUTPUT DATA
            ' banner; data rows follow it directly, and an END OF DATA banner closes the text.
            SaveString = "'*****************************************************************************" & vbCrLf & _
                        "'**************************** GARVEVEL APP v.1.00 ***************************" & vbCrLf & _
                        "'                                                                           **" & vbCrLf & _
                        "'    GARVEVEL APP - BREO M/N                                               **" & vbCrLf & _
                        "'    Copyright (C) <2014>  <JOHN DOE>" & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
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
                        "' JOHN DOE" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                        "' john.doe@mail.example " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " " & vbTab & "    **" & vbCrLf & _
                        "' www.rocketmaker.example " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                        "' www.blog.rocketmaker.example " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    **" & vbCrLf & _
                        "'*****************************************************************************" & vbCrLf & _
                        "'*****************************************************************************" & vbCrLf & _
                        "'" & vbCrLf & _
                        "'" & vbCrLf & _
                        "'*****************************************************************************" & vbCrLf & _
                        "'*********************************** DEVICE **********************************" & vbCrLf & _
                        "'BREO M/N" & vbCrLf & _
                        "'*****************************************************************************" & vbCrLf & _
                        "'*********************************** OUTPUT DATA *****************************" & vbCrLf

            ' An empty log gives an empty array with UBound -1, so neither loop below runs and the
            ' file holds only the banners.
            temp_string_array = TextBox_INPUT.Lines

            ' Stops one short of UBound. Log lines are appended with a trailing vbCrLf, so after
            ' such a line the last element is the empty text following the final break.
            For i = 0 To UBound(temp_string_array) - 1

                ' Removes the sent and received log prefixes, so each data line begins with its
                ' own first character.
                temp_string_array(i) = Replace(temp_string_array(i), "'S: ", "")
                temp_string_array(i) = Replace(temp_string_array(i), "'R: ", "")

            Next

            For i = 0 To UBound(temp_string_array) - 1

                ' Only lines starting with D are kept. Replace removes every D; in the line, not
                ' just the first: R-logged D;12;34 becomes 12;34 after the prefix strip, the D;
                ' removal and the trim.
                If Microsoft.VisualBasic.Left(temp_string_array(i), 1) = "D" Then

                    temp_string_array(i) = Replace(temp_string_array(i), "D" & ";", "")
                    temp_string_array(i) = Trim(temp_string_array(i))
                    SaveString = SaveString & temp_string_array(i) & vbCrLf

                End If

            Next

            ' The closing banner has no trailing vbCrLf, so the file ends without a line break.
            SaveString = SaveString & "'*********************************** END OF DATA *****************************" & vbCrLf & "'*****************************************************************************"

            saveFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory
            saveFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then

                ' False makes the write overwrite an existing file rather than append to it.
                My.Computer.FileSystem.WriteAllText(saveFileDialog1.FileName, SaveString, False)

            Else

                ' A cancelled dialog writes nothing, so no FILE SAVED message follows.
                RadioButton1.Checked = True

                Exit Sub

            End If

            ' With only an OK button, this test passes once the box is dismissed, so RadioButton1
            ' is selected after each save.
            If MsgBox("FILE SAVED", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then

                RadioButton1.Checked = True

            Else

            End If

        End If

    End Sub

#End Region


End Class
