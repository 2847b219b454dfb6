' Reads ten stored setting bytes from the USB HID device and shows them in the output controls of
' the form. The click handler sends one-byte requests with command codes 0x1E to 0x27 in a fixed
' order. It waits through ReplyReceived for each reply and stores it in a class field before any
' control is touched. Primary bytes 0 to 3 then set ComboBox_OUT1, TextBox_OUT1 and
' ComboBox_ONTIME_OUT1, secondary bytes 0 to 3 set the matching controls of the second output, and
' secondary bytes 4 and 5 set the two backup combo boxes. The read_bt and DataReceived fields are
' shared with the reply wait and keep requests and replies paired one to one.
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    Private Sub Button_READ_SETTINGS_Click(sender As Object, e As EventArgs) Handles Button_READ_SETTINGS.Click
        ' A second click that comes in through a wait's DoEvents while this read still awaits
        ' replies is ignored, so the nested read cannot take this one's replies.
        If read_bt = True Then Exit Sub
        ' The read goes ahead only while Button_BREO_M is green; any other colour takes the Else
        ' branch and no request is sent.
        If Button_BREO_M.BackColor = Color.Green Then
            ' Set before the first request so the re-entry guard above holds for the whole
            ' exchange; it is cleared at the end, after all ten replies have been read and shown.
            read_bt = True
            ' Clears any reply flag left from earlier traffic, so the first wait cannot pass on a
            ' stale reply.
            DataReceived = False

            BufferOut(0) = 0
            ' Byte 0 stays zero and byte 1 carries the command code; the ten requests use 0x1E to
            ' 0x27 in turn, and each log line shows the same code in decimal, here 0x1E as 30.
            BufferOut(1) = &H1E
            TextBox_INPUT.AppendText("'S: 30" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            ' Goes on once DataReceived turns True; with no reply within ReplyTimeout the read
            ' stops here.
            If Not ReplyReceived() Then Exit Sub
            ' The reply is taken from line; CByte raises an OverflowException for a value outside
            ' 0 to 255, which ends the handler before any control is updated.
            PRIMARY_BYTE0 = CByte(line)
            ' Reset right after the reply is stored, so the next wait needs a fresh reply and
            ' cannot pass on this one.
            DataReceived = False
            ' Blocks the UI thread for 7 ms between one reply and the next request; each request
            ' below repeats this send, wait, store, reset and pause pattern.
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H1F
            TextBox_INPUT.AppendText("'S: 31" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            PRIMARY_BYTE1 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H20
            TextBox_INPUT.AppendText("'S: 32" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            PRIMARY_BYTE2 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H21
            TextBox_INPUT.AppendText("'S: 33" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            PRIMARY_BYTE3 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H22
            TextBox_INPUT.AppendText("'S: 34" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            SECONDARY_BYTE0 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H23
            TextBox_INPUT.AppendText("'S: 35" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            SECONDARY_BYTE1 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H24
            TextBox_INPUT.AppendText("'S: 36" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            SECONDARY_BYTE2 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H25
            TextBox_INPUT.AppendText("'S: 37" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            SECONDARY_BYTE3 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H26
            TextBox_INPUT.AppendText("'S: 38" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            SECONDARY_BYTE4 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            BufferOut(0) = 0
            BufferOut(1) = &H27
            TextBox_INPUT.AppendText("'S: 39" & vbNewLine)
            HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            If Not ReplyReceived() Then Exit Sub
            ' Tenth and last reply; only after it is stored do the controls change, so a read that
            ' stops early leaves every control as it was.
            SECONDARY_BYTE5 = CByte(line)
            DataReceived = False
            Threading.Thread.Sleep(7)

            'SETUP BYTE STATE AND PERIOD FOR 1 ST AND2 ND OUTPUT
            If PRIMARY_BYTE0 = &H0 Then
                ' Each byte value equals the index it selects, 0 to 6 here, and any other value
                ' leaves the current selection unchanged. Setting SelectedIndex raises the combo
                ' box's SelectedIndexChanged event, so its handlers run during this read.
                ComboBox_OUT1.SelectedIndex = 0
            ElseIf PRIMARY_BYTE0 = &H1 Then
                ComboBox_OUT1.SelectedIndex = 1
            ElseIf PRIMARY_BYTE0 = &H2 Then
                ComboBox_OUT1.SelectedIndex = 2
            ElseIf PRIMARY_BYTE0 = &H3 Then
                ComboBox_OUT1.SelectedIndex = 3
            ElseIf PRIMARY_BYTE0 = &H4 Then
                ComboBox_OUT1.SelectedIndex = 4
            ElseIf PRIMARY_BYTE0 = &H5 Then
                ComboBox_OUT1.SelectedIndex = 5
            ElseIf PRIMARY_BYTE0 = &H6 Then
                ComboBox_OUT1.SelectedIndex = 6
            End If
            ' Tested after ComboBox_OUT1 has been set, so it sees whatever enabled state that
            ' selection leaves; a disabled box keeps its old text.
            If TextBox_OUT1.Enabled = True Then
                ' Bytes 1 and 2 form a 16-bit value through BitConverter, which follows the
                ' machine's byte order. On a little-endian PC byte 1 is the low byte, so 0xE8 and
                ' 0x03 give 0x03E8, shown as 1000.
                TextBox_OUT1.Text = CStr(BitConverter.ToUInt16(New Byte() {PRIMARY_BYTE1, PRIMARY_BYTE2}, 0))
            End If
            ' The index runs from 0 to 12 and matches the byte value; 0x0A selects index 10, and a
            ' value above 0x0C changes nothing.
            If PRIMARY_BYTE3 = &H0 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 0
            ElseIf PRIMARY_BYTE3 = &H1 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 1
            ElseIf PRIMARY_BYTE3 = &H2 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 2
            ElseIf PRIMARY_BYTE3 = &H3 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 3
            ElseIf PRIMARY_BYTE3 = &H4 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 4
            ElseIf PRIMARY_BYTE3 = &H5 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 5
            ElseIf PRIMARY_BYTE3 = &H6 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 6
            ElseIf PRIMARY_BYTE3 = &H7 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 7
            ElseIf PRIMARY_BYTE3 = &H8 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 8
            ElseIf PRIMARY_BYTE3 = &H9 Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 9
            ElseIf PRIMARY_BYTE3 = &HA Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 10
            ElseIf PRIMARY_BYTE3 = &HB Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 11
            ElseIf PRIMARY_BYTE3 = &HC Then
                ComboBox_ONTIME_OUT1.SelectedIndex = 12
            End If

            ' The second output uses the same layout from the secondary bytes: byte 0 picks index
            ' 0 to 6, bytes 1 and 2 give the 16-bit value, and byte 3 picks index 0 to 12.
            If SECONDARY_BYTE0 = &H0 Then
                ComboBox_OUT2.SelectedIndex = 0
            ElseIf SECONDARY_BYTE0 = &H1 Then
                ComboBox_OUT2.SelectedIndex = 1
            ElseIf SECONDARY_BYTE0 = &H2 Then
                ComboBox_OUT2.SelectedIndex = 2
            ElseIf SECONDARY_BYTE0 = &H3 Then
                ComboBox_OUT2.SelectedIndex = 3
            ElseIf SECONDARY_BYTE0 = &H4 Then
                ComboBox_OUT2.SelectedIndex = 4
            ElseIf SECONDARY_BYTE0 = &H5 Then
                ComboBox_OUT2.SelectedIndex = 5
            ElseIf SECONDARY_BYTE0 = &H6 Then
                ComboBox_OUT2.SelectedIndex = 6
            End If
            If TextBox_OUT2.Enabled = True Then
                ' Same conversion as for the first output, with secondary byte 1 as the low byte
                ' on a little-endian machine.
                TextBox_OUT2.Text = CStr(BitConverter.ToUInt16(New Byte() {SECONDARY_BYTE1, SECONDARY_BYTE2}, 0))
            End If
            If SECONDARY_BYTE3 = &H0 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 0
            ElseIf SECONDARY_BYTE3 = &H1 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 1
            ElseIf SECONDARY_BYTE3 = &H2 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 2
            ElseIf SECONDARY_BYTE3 = &H3 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 3
            ElseIf SECONDARY_BYTE3 = &H4 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 4
            ElseIf SECONDARY_BYTE3 = &H5 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 5
            ElseIf SECONDARY_BYTE3 = &H6 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 6
            ElseIf SECONDARY_BYTE3 = &H7 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 7
            ElseIf SECONDARY_BYTE3 = &H8 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 8
            ElseIf SECONDARY_BYTE3 = &H9 Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 9
            ElseIf SECONDARY_BYTE3 = &HA Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 10
            ElseIf SECONDARY_BYTE3 = &HB Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 11
            ElseIf SECONDARY_BYTE3 = &HC Then
                ComboBox_ONTIME_OUT2.SelectedIndex = 12
            End If

            ' Bytes 4 and 5 are two-way choices: 0 selects index 0, 1 selects index 1, and any
            ' other value keeps the current selection.
            If SECONDARY_BYTE4 = &H0 Then
                ComboBox_BACKUP_BEFORE.SelectedIndex = 0
            ElseIf SECONDARY_BYTE4 = &H1 Then
                ComboBox_BACKUP_BEFORE.SelectedIndex = 1
            End If

            If SECONDARY_BYTE5 = &H0 Then
                ComboBox_BACKUP_AFTER.SelectedIndex = 0
            ElseIf SECONDARY_BYTE5 = &H1 Then
                ComboBox_BACKUP_AFTER.SelectedIndex = 1
            End If

            ' Reached only when all ten replies came in and every control was set without an
            ' error, which lets the next click start a new read.
            read_bt = False
        Else
            ' With no connection shown, a message box appears instead of any request; when it
            ' returns Ok, CheckBox_ACC_CAL_0 is unchecked.
            If MsgBox("USB NOT CONNECTED", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                CheckBox_ACC_CAL_0.Checked = False
            Else

            End If
        End If
    End Sub

End Class
