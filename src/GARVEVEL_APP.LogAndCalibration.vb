' Handles the text log and the accelerometer calibration exchanges with a HID device for this
' form. Each request is a two-byte buffer sent through HIDDLLInterface.hidWriteEx and echoed into
' TextBox_INPUT with "'S: ". While read_bt is True, PortDataReceived takes the reply into line and
' sets DataReceived, and ReplyReceived polls that flag. Because the poll calls DoEvents, click and
' checkbox handlers can run nested inside a wait, and read_bt is the shared marker that an
' exchange is under way. Each completed line in TextBox_INPUT is appended to temp.log in the
' current directory, and the Shown handler offers to reset that file once it passes 2 MB.
Imports System.Threading
Imports System.IO.Ports
Imports System.IO

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the bytes in TempBuffer into line as ASCII, one character per byte, and echoes it with
    ''' an "'R: " prefix. A reply that arrives while read_bt is False is dropped, so it is neither
    ''' shown, logged nor flagged. The text and the line break go in as two appends, so
    ''' TextBox_INPUT_TextChanged writes the reply to temp.log once the break is in.
    ''' </summary>
    Public Sub PortDataReceived()
        If (read_bt = True) Then
            line = System.Text.Encoding.ASCII.GetString(TempBuffer)
            TextBox_INPUT.AppendText("'R: " & line)
            TextBox_INPUT.AppendText(vbNewLine)
            ' ReplyReceived waits until this turns True, and its caller then takes line as the
            ' reply to the request it sent.
            DataReceived = True
        End If
    End Sub

    ''' <summary>
    ''' Waits for PortDataReceived to flag the reply to the request just sent, pumping messages with
    ''' a 1 ms sleep a pass. With no reply within ReplyTimeout ms the exchange ends: read_bt is
    ''' cleared, a live run stops as on an unplug, the user is warned, and False tells the caller to
    ''' stop.
    ''' </summary>
    Private Function ReplyReceived() As Boolean
        ' Timing starts here, after the caller's write, so the ReplyTimeout limit covers only the
        ' wait for this one reply.
        Dim sent As Date = Now
        While DataReceived = False
            ' Subtracting two Date values gives a TimeSpan whose TotalMilliseconds is fractional,
            ' so a limit of 1000 ends the wait on the first pass after more than 1000 ms.
            If (Now - sent).TotalMilliseconds > ReplyTimeout Then
                ' Clearing read_bt makes PortDataReceived drop a reply that comes in late, so it
                ' cannot be taken as the answer to a later request.
                read_bt = False
                Button_RUN.Text = "RUN"
                MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE")
                Return False
            End If
            ' The sleep keeps the poll from spinning, and DoEvents lets clicks and checkbox
            ' changes run during the wait, which is how an uncheck reaches a monitor loop.
            Thread.Sleep(1)
            Application.DoEvents()
        End While
        Return True
    End Function

    Private Sub GARVEVEL_APP_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' temp.log is looked up in the process's current directory, not beside the executable, so
        ' starting the program from another folder points at another file.
        infoReader = My.Computer.FileSystem.GetFileInfo(Directory.GetCurrentDirectory + "\temp.log")
        ' Bytes divided by 1024^2 and rounded to two places. Example: 3,250,585 bytes gives 3.1,
        ' which is over the limit, while 2,100,000 bytes rounds to 2 and is kept.
        megabytes = Math.Round(infoReader.Length / 1024 ^ 2, 2)
        If megabytes > 2 Then
            ' Cancel keeps the log as it is. OK goes on to truncate it.
            If MsgBox("LOG FILE IS " & megabytes & "MB, CLEAR LOG FILE?", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                Try
                    ' With append set to False the file is truncated, and the only line written is
                    ' an apostrophe and the current date and time. That matches the apostrophe
                    ' prefix of the "'S: " and "'R: " lines.
                    sw = My.Computer.FileSystem.OpenTextFileWriter(Directory.GetCurrentDirectory + "\temp.log", False)
                    sw.WriteLine("'" & Format(Now, "General Date"))
                    sw.Close()
                Catch ex As Exception
                    ' A failure to open or write is reported with the exception text, and the form
                    ' still opens.
                    MsgBox("THE temp.log FILE CAN NOT BE OPENED." & vbNewLine & ex.Message, , "TEMP.LOG")
                End Try
            End If
        End If
    End Sub

    Private Sub TextBox_INPUT_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_INPUT.TextChanged
        Try
            ' Only a change that ends the text with a new line completes a line. The first part of
            ' a reply, and clearing TextBox_INPUT, leave temp.log alone.
            If TextBox_INPUT.Text.EndsWith(vbLf) Then
                ' Lines splits on line breaks, and text that ends in a break gives an empty last
                ' element, so UBound - 1 is the line just finished. Example: "'S: 124" & vbNewLine
                ' gives {"'S: 124", ""}, and index 0 is written.
                temp_string_array = TextBox_INPUT.Lines
                ' Blank lines are not copied, so an empty reply or a doubled break adds nothing to
                ' temp.log.
                If (temp_string_array(UBound(temp_string_array, 1) - 1) <> "") Then
                    ' The file is opened in append mode and closed again for each line, so each
                    ' line reaches the disk before the next one, at the cost of one open per line.
                    sw = My.Computer.FileSystem.OpenTextFileWriter(Directory.GetCurrentDirectory + "\temp.log", True)
                    sw.WriteLine(temp_string_array(UBound(temp_string_array, 1) - 1))
                    sw.Close()
                End If
            End If
        Catch ex As Exception
            ' The failure is reported for this line only, and the next completed line tries the
            ' file again.
            MsgBox("THE temp.log FILE CAN NOT BE OPENED.", , "TEMP.LOG")
        End Try
    End Sub

    ''' <summary>
    ''' Settings mode enables the settings and calibration controls and resets their values. Leaving
    ''' it disables them and unchecks the four monitor boxes.
    ''' </summary>
    Private Sub RadioButton_SETTINGS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_SETTINGS.CheckedChanged
        If RadioButton_SETTINGS.Checked = True Then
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
            ComboBox_BACKUP_BEFORE.Enabled = True
            ComboBox_BACKUP_AFTER.Enabled = True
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
            ' Assigning the number 0 to Text stores "0" through an implicit conversion. Because of
            ' that, Apply's whole-number check passes on these boxes until the user edits them.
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
            ComboBox_BACKUP_BEFORE.Enabled = False
            ComboBox_BACKUP_AFTER.Enabled = False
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

            ' Setting Checked to False raises CheckStateChanged only for a box that was checked.
            ' That handler's loop ends at its next pass, and its Else branch enables the two
            ' settings buttons and Apply again.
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
    ''' Reads the four stored calibration values into the matching boxes, one request and one reply
    ''' at a time.
    ''' </summary>
    Private Sub Button_READ_ACC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_READ_ACC.Click

        ' A click that comes in through a wait's DoEvents while replies are awaited, from this read
        ' or a monitor loop, is ignored, so requests never interleave.
        If read_bt = True Then Exit Sub
        ' A green Button_BREO_M is taken as a connected device, and any other colour gets the
        ' warning below.
        If Button_BREO_M.BackColor = Color.Green Then
            'CMD CODE
            read_bt = True
            '########################## ACC_CAL_0 ##########################
            DataReceived = False
            ' read_bt is already True, so PortDataReceived accepts the replies, and DataReceived
            ' was just cleared so an older flag is not taken for this reply. Byte 0 of each write
            ' is 0 and byte 1 is the command: 124, 125, 126 and 127 ask for the values at 0, 90,
            ' 180 and 270.
            BufferOut(0) = 0
            BufferOut(1) = 124
            TextBox_INPUT.AppendText("'S: " & "124" & vbNewLine)
            ' The request is echoed before it is sent, so the log shows it even when no reply
            ' comes.
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))

            ' The wait ends when DataReceived turns True; with no reply within ReplyTimeout the
            ' read stops here.
            If Not ReplyReceived() Then Exit Sub
            ' line holds the text PortDataReceived decoded for this reply, and it is shown as
            ' received, without parsing.
            TextBox_ACC_CAL_0.Text = line
            DataReceived = False
            ' A 7 ms pause separates each reply from the next request, as it separates every write
            ' in Apply.
            Thread.Sleep(7)
            '########################## ACC_CAL_90 ##########################
            BufferOut(0) = 0
            BufferOut(1) = 125
            TextBox_INPUT.AppendText("'S: " & "125" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            TextBox_ACC_CAL_90.Text = line
            DataReceived = False
            Thread.Sleep(7)
            '########################## ACC_CAL_180 ##########################
            BufferOut(0) = 0
            BufferOut(1) = 126
            TextBox_INPUT.AppendText("'S: " & "126" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            TextBox_ACC_CAL_180.Text = line
            DataReceived = False
            Thread.Sleep(7)
            '########################## ACC_CAL_270 ##########################
            BufferOut(0) = 0
            BufferOut(1) = 127
            TextBox_INPUT.AppendText("'S: " & "127" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            TextBox_ACC_CAL_270.Text = line
            DataReceived = False
            Thread.Sleep(7)
            '#################################################################

            read_bt = False

        Else
            ' A box with only an OK button returns Ok, so CheckBox_ACC_CAL_0 is unchecked whenever
            ' this warning is shown.
            If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                CheckBox_ACC_CAL_0.Checked = False
            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends the four values without waiting for replies. Each angle uses a command byte, the low
    ''' byte, a second command byte and the high byte. The commands are 60 and 61 for 0, 62 and 63
    ''' for 90, 64 and 65 for 180, and 66 and 67 for 270.
    ''' </summary>
    Private Sub Button_APPLY_ACC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_APPLY_ACC.Click

        If Button_BREO_M.BackColor = Color.Green Then
            'CMD CODE

            ' Each value is sent as two bytes, so all four boxes must hold a whole number from 0 to
            ' 65535 before the first write.
            If Not (UShort.TryParse(TextBox_ACC_CAL_0.Text, Nothing) And UShort.TryParse(TextBox_ACC_CAL_90.Text, Nothing) And UShort.TryParse(TextBox_ACC_CAL_180.Text, Nothing) And UShort.TryParse(TextBox_ACC_CAL_270.Text, Nothing)) Then
                MsgBox("ENTER ACCELEROMETER CALIBRATION VALUES", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE")
                Exit Sub
            End If
            '########################## ACC_CAL_0 ##########################
            ACC_CAL_0 = CUInt(TextBox_ACC_CAL_0.Text)
            bytes = BitConverter.GetBytes(ACC_CAL_0)
            BufferOut(0) = 0
            BufferOut(1) = 60
            TextBox_INPUT.AppendText("'S: " & "60" & vbNewLine)
            ' Nothing here calls ReplyReceived, so the writes go out on the 7 ms pauses alone,
            ' whether or not the device answers.
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            ' Only the low two bytes of the UInteger are sent, low byte first, because
            ' BitConverter on Windows is little-endian. Example: 1000 = &H3E8 sends 232, then 3 at
            ' the next data step. Values above 65535 would lose their upper bits, so 70000 =
            ' &H11170 would arrive as 4464; they were refused above.
            BufferOut(1) = bytes(0)
            TextBox_INPUT.AppendText("'S: " & bytes(0).ToString & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = 61
            TextBox_INPUT.AppendText("'S: " & "61" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = bytes(1)
            TextBox_INPUT.AppendText("'S: " & bytes(1).ToString & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)

            '########################## ACC_CAL_90 ##########################
            ACC_CAL_90 = CUInt(TextBox_ACC_CAL_90.Text)
            bytes = BitConverter.GetBytes(ACC_CAL_90)
            BufferOut(0) = 0
            BufferOut(1) = 62
            TextBox_INPUT.AppendText("'S: " & "62" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = bytes(0)
            TextBox_INPUT.AppendText("'S: " & bytes(0).ToString & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = 63
            TextBox_INPUT.AppendText("'S: " & "63" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = bytes(1)
            TextBox_INPUT.AppendText("'S: " & bytes(1).ToString & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)

            '########################## ACC_CAL_180 ##########################
            ACC_CAL_180 = CUInt(TextBox_ACC_CAL_180.Text)
            bytes = BitConverter.GetBytes(ACC_CAL_180)
            BufferOut(0) = 0
            BufferOut(1) = 64
            TextBox_INPUT.AppendText("'S: " & "64" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = bytes(0)
            TextBox_INPUT.AppendText("'S: " & bytes(0).ToString & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = 65
            TextBox_INPUT.AppendText("'S: " & "65" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = bytes(1)
            TextBox_INPUT.AppendText("'S: " & bytes(1).ToString & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)

            '########################## ACC_CAL_270 ##########################
            ACC_CAL_270 = CUInt(TextBox_ACC_CAL_270.Text)
            bytes = BitConverter.GetBytes(ACC_CAL_270)
            BufferOut(0) = 0
            BufferOut(1) = 66
            TextBox_INPUT.AppendText("'S: " & "66" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = bytes(0)
            TextBox_INPUT.AppendText("'S: " & bytes(0).ToString & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = 67
            TextBox_INPUT.AppendText("'S: " & "67" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            BufferOut(0) = 0
            BufferOut(1) = bytes(1)
            TextBox_INPUT.AppendText("'S: " & bytes(1).ToString & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(7)
            '#################################################################

            read_bt = False

        Else
            If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                CheckBox_ACC_CAL_0.Checked = False
            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' Checking the box starts a loop that asks for the live 0-degree value with command 120 and
    ''' shows each reply. Unchecking it ends the loop.
    ''' </summary>
    Private Sub CheckBox_ACC_CAL_0_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_ACC_CAL_0.CheckStateChanged
        If CheckBox_ACC_CAL_0.Checked = True Then
            If Button_BREO_M.BackColor = Color.Green Then
                '########################## ACC_CAL_0 ##########################
                TextBox_ACC_CAL_0.Enabled = True
                ' These unchecks raise the other boxes' handlers, which end their monitor loops
                ' and re-enable the two settings buttons and Apply. That is why the buttons are
                ' disabled only after this, in the lines below. Apply would clear read_bt and so
                ' stall this loop.
                CheckBox_ACC_CAL_90.Checked = False
                CheckBox_ACC_CAL_180.Checked = False
                CheckBox_ACC_CAL_270.Checked = False
                Button_READ_SETTINGS.Enabled = False
                Button_APLLY_SETTINGS.Enabled = False
                Button_APPLY_ACC.Enabled = False
                ' read_bt must be True before the first request, or PortDataReceived would drop
                ' the reply and ReplyReceived would time out.
                read_bt = True
                DataReceived = False
                ' The condition is read again after each pause, so an uncheck made during the
                ' pause ends the loop before the next request. One made during a reply wait takes
                ' effect after that reply.
                While CheckBox_ACC_CAL_0.Checked = True
                    BufferOut(0) = 0
                    BufferOut(1) = 120
                    TextBox_INPUT.AppendText("'S: " & "120" & vbNewLine)
                    HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    ' On a timeout the handler leaves at once. ReplyReceived has already cleared
                    ' read_bt, and this box stays checked.
                    If Not ReplyReceived() Then Exit Sub
                    TextBox_ACC_CAL_0.Text = line
                    DataReceived = False
                    ' 500 passes of a 1 ms sleep plus DoEvents make a pause of at least 500 ms
                    ' that still answers clicks.
                    For i = 0 To 499
                        Thread.Sleep(1)
                        Application.DoEvents()
                    Next
                End While
                ' DataReceived is cleared before read_bt, so no flag is left set for the last
                ' request's reply and the next exchange starts clean.
                DataReceived = False
                read_bt = False
            Else
                ' Without a connection the box is unchecked again, which runs the Else branch
                ' below and leaves the buttons enabled.
                If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                    CheckBox_ACC_CAL_0.Checked = False
                Else
                End If
            End If
        Else
            ' Runs on every uncheck, including the ones other handlers make, so the settings
            ' buttons and Apply come back once monitoring stops.
            TextBox_ACC_CAL_0.Enabled = False
            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            Button_APPLY_ACC.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the 0-degree handler for 90 degrees, using command 121.
    ''' </summary>
    Private Sub CheckBox_ACC_CAL_90_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_ACC_CAL_90.CheckStateChanged
        If CheckBox_ACC_CAL_90.Checked = True Then
            If Button_BREO_M.BackColor = Color.Green Then
                '########################## ACC_CAL_90 ##########################
                TextBox_ACC_CAL_90.Enabled = True
                CheckBox_ACC_CAL_0.Checked = False
                CheckBox_ACC_CAL_180.Checked = False
                CheckBox_ACC_CAL_270.Checked = False
                Button_READ_SETTINGS.Enabled = False
                Button_APLLY_SETTINGS.Enabled = False
                Button_APPLY_ACC.Enabled = False
                read_bt = True
                DataReceived = False
                ' If another box is checked during this loop's DoEvents, its handler runs nested
                ' here and unchecks this box. This loop resumes and exits only after that nested
                ' loop has ended.
                While CheckBox_ACC_CAL_90.Checked = True
                    BufferOut(0) = 0
                    BufferOut(1) = 121
                    TextBox_INPUT.AppendText("'S: " & "121" & vbNewLine)
                    HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    If Not ReplyReceived() Then Exit Sub
                    TextBox_ACC_CAL_90.Text = line
                    DataReceived = False
                    For i = 0 To 499
                        Thread.Sleep(1)
                        Application.DoEvents()
                    Next
                End While
                DataReceived = False
                read_bt = False
            Else
                If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                    CheckBox_ACC_CAL_90.Checked = False
                Else
                End If
            End If
        Else
            TextBox_ACC_CAL_90.Enabled = False
            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            Button_APPLY_ACC.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Monitors the 180-degree value with command 122, in the same way.
    ''' </summary>
    Private Sub CheckBox_ACC_CAL_180_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_ACC_CAL_180.CheckStateChanged
        If CheckBox_ACC_CAL_180.Checked = True Then
            If Button_BREO_M.BackColor = Color.Green Then
                '########################## ACC_CAL_180 ##########################
                TextBox_ACC_CAL_180.Enabled = True
                CheckBox_ACC_CAL_270.Checked = False
                CheckBox_ACC_CAL_0.Checked = False
                CheckBox_ACC_CAL_90.Checked = False
                Button_READ_SETTINGS.Enabled = False
                Button_APLLY_SETTINGS.Enabled = False
                Button_APPLY_ACC.Enabled = False
                read_bt = True
                DataReceived = False
                While CheckBox_ACC_CAL_180.Checked = True
                    BufferOut(0) = 0
                    BufferOut(1) = 122
                    TextBox_INPUT.AppendText("'S: " & "122" & vbNewLine)
                    HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    If Not ReplyReceived() Then Exit Sub
                    TextBox_ACC_CAL_180.Text = line
                    DataReceived = False
                    For i = 0 To 499
                        Thread.Sleep(1)
                        Application.DoEvents()
                    Next
                End While
                DataReceived = False
                read_bt = False
            Else
                If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                    CheckBox_ACC_CAL_180.Checked = False
                Else
                End If
            End If
        Else
            TextBox_ACC_CAL_180.Enabled = False
            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            Button_APPLY_ACC.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Monitors the 270-degree value with command 123, in the same way.
    ''' </summary>
    Private Sub CheckBox_ACC_CAL_270_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_ACC_CAL_270.CheckStateChanged
        If CheckBox_ACC_CAL_270.Checked = True Then
            If Button_BREO_M.BackColor = Color.Green Then
                '########################## ACC_CAL_270 ##########################
                TextBox_ACC_CAL_270.Enabled = True
                CheckBox_ACC_CAL_90.Checked = False
                CheckBox_ACC_CAL_180.Checked = False
                CheckBox_ACC_CAL_0.Checked = False
                Button_READ_SETTINGS.Enabled = False
                Button_APLLY_SETTINGS.Enabled = False
                Button_APPLY_ACC.Enabled = False
                read_bt = True
                DataReceived = False
                While CheckBox_ACC_CAL_270.Checked = True
                    BufferOut(0) = 0
                    BufferOut(1) = 123
                    TextBox_INPUT.AppendText("'S: " & "123" & vbNewLine)
                    HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    If Not ReplyReceived() Then Exit Sub
                    TextBox_ACC_CAL_270.Text = line
                    DataReceived = False
                    For i = 0 To 499
                        Thread.Sleep(1)
                        Application.DoEvents()
                    Next
                End While
                ' Reached only when the box was unchecked, because a timeout leaves through the
                ' Exit Sub above.
                DataReceived = False
                read_bt = False
            Else
                If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                    CheckBox_ACC_CAL_270.Checked = False
                Else
                End If
            End If
        Else
            TextBox_ACC_CAL_270.Enabled = False
            Button_READ_SETTINGS.Enabled = True
            Button_APLLY_SETTINGS.Enabled = True
            Button_APPLY_ACC.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' After a confirm, clears the on-screen log, the four charts' points, the result labels and
    ''' the axis range boxes. The content already in temp.log is not removed.
    ''' </summary>
    Private Sub Button_CLEAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CLEAR.Click

        If MsgBox("CLEAR LOG?", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then

            TextBox_INPUT.Clear()

            ' These series names must match the names defined on the four charts.
            Chart_ACC.Series("ACC").Points.Clear()
            Chart_PRE.Series("PRE").Points.Clear()
            Chart_ALT.Series("ALT").Points.Clear()
            Chart_VEL.Series("VEL").Points.Clear()

            ' Each label goes back to its bare name and equals sign, with no value.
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
            Label_Tffo.Text = "Tffo="
            Label_Tfso.Text = "Tfso="
            Label_Gmax.Text = "Gmax="
            Label_Tgmax.Text = "Tgmax="
            Label_ALgma.Text = "ALgma="
            Label_Gavg.Text = "Gavg="
            Label_Tbo.Text = "Tbo="
            Label_ALbo.Text = "ALbo="
            Label_Vbo.Text = "Vbo="
            Label_Tvmax.Text = "Tvmax="


            ' The range boxes are left empty, not set to 0.
            TextBox_Xmin.Text = ""
            TextBox_Xmax.Text = ""
            TextBox_Ymin.Text = ""
            TextBox_Ymax.Text = ""


        Else
            Exit Sub
        End If

    End Sub


End Class
