Imports System.Drawing
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Each test starts the form with the device attached to a memory file of Flight, or with none,
''' clicks through it, and checks the values logged as sent, the boxes shown and the controls'
''' states.
''' </summary>
Public Class DeviceTests
    Inherits FormTest

    ''' <summary>
    ''' Records in the n;time;altitude;pressure;acceleration;fire1;fire2 layout, 0.025 s apart; only
    ''' record 7 has fire1 set.
    ''' </summary>
    Private ReadOnly Flight() As String = {
        "0;0.000;0.00;101.325;1.00;0;0",
        "1;0.025;0.00;101.324;1.02;0;0",
        "2;0.050;1.50;101.307;6.40;0;0",
        "3;0.075;4.20;101.275;7.10;0;0",
        "4;0.100;8.80;101.220;5.30;0;0",
        "5;0.125;14.10;101.157;-0.20;0;0",
        "6;0.150;18.90;101.099;-0.30;0;0",
        "7;0.175;22.40;101.058;-0.25;1;0",
        "8;0.200;25.00;101.027;-0.10;0;0"}

    ''' <summary>
    ''' Values the log box shows after an 'S: prefix, in order and with the prefix cut off; the
    ''' tests count the form's requests by these.
    ''' </summary>
    Private Function Sent() As String()
        Return LogLines().Where(Function(l) l.StartsWith("'S: ")).Select(Function(l) l.Substring(4)).ToArray()
    End Function

    ''' <summary>The device stops answering: its driver raises no more reads.</summary>
    Private Shared Sub Silence()
        HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(&H1781, &H7EE), False)
    End Sub

    <Fact>
    Public Sub AppliesTheSettingsAndReadsThemBack()
        Start(Memory(Flight))
        Click("RadioButton_SETTINGS")
        Assert.True(Find(Of ComboBox)("ComboBox_OUT1").Enabled)

        ' With no OUT1 mode chosen, apply only warns.
        Click("Button_APLLY_SETTINGS")
        Assert.Equal({"SELECT OUTPUT1 FIRE MODE"}, Shown)
        Assert.Empty(Sent())

        Find(Of ComboBox)("ComboBox_OUT1").SelectedIndex = 2
        Assert.True(Find(Of TextBox)("TextBox_OUT1").Enabled)
        Find(Of ComboBox)("ComboBox_ONTIME_OUT1").SelectedIndex = 4
        Find(Of ComboBox)("ComboBox_OUT2").SelectedIndex = 3
        Assert.False(Find(Of TextBox)("TextBox_OUT2").Enabled)
        Find(Of ComboBox)("ComboBox_ONTIME_OUT2").SelectedIndex = 6
        Find(Of ComboBox)("ComboBox_BACKUP_BEFORE").SelectedIndex = 1
        Find(Of ComboBox)("ComboBox_BACKUP_AFTER").SelectedIndex = 0
        ' A pulse width that two bytes cannot hold sends nothing.
        Find(Of TextBox)("TextBox_OUT1").Text = "70000"
        Click("Button_APLLY_SETTINGS")
        Assert.Equal("ENTER OUTPUT1 FIRE MODE VALUE", Shown.Last())
        Assert.Empty(Sent())

        Find(Of TextBox)("TextBox_OUT1").Text = "1000"
        Click("Button_APLLY_SETTINGS")
        ' Each setting goes as a number followed by its value: 20, 23, 24, 27, 28 and 29 carry the
        ' combo indices, and the pulse width 1000 = 3 × 256 + 232 is split low byte first into 21
        ' = 232 and 22 = 3. No 25 or 26 pair appears, and OUT2's text box is disabled for this
        ' mode.
        Assert.Equal({"20", "2", "21", "232", "22", "3", "23", "4", "24", "3", "27", "6", "28", "1", "29", "0"}, Sent())

        For Each name In {"ComboBox_OUT1", "ComboBox_ONTIME_OUT1", "ComboBox_OUT2", "ComboBox_ONTIME_OUT2", "ComboBox_BACKUP_BEFORE", "ComboBox_BACKUP_AFTER"}
            ' Moves every selection to index 5, wrapped into range by Mod for a box with fewer
            ' items, and empties the pulse width, so the read below must put back the applied
            ' values.
            Find(Of ComboBox)(name).SelectedIndex = 5 Mod Find(Of ComboBox)(name).Items.Count
        Next
        Find(Of TextBox)("TextBox_OUT1").Text = ""
        ' A second click while the read awaits its replies changes nothing.
        Once(Function() Sent().Contains("30") AndAlso Not Sent().Contains("39"), Sub() Click("Button_READ_SETTINGS"))
        Click("Button_READ_SETTINGS")
        ' Skip(16) passes over the sixteen values of the apply; the read asks 30 to 39 once each,
        ' and the second click adds none.
        Assert.Equal({"30", "31", "32", "33", "34", "35", "36", "37", "38", "39"}, Sent().Skip(16))
        Assert.Equal({2, 4, 3, 6, 1, 0}, {"ComboBox_OUT1", "ComboBox_ONTIME_OUT1", "ComboBox_OUT2", "ComboBox_ONTIME_OUT2", "ComboBox_BACKUP_BEFORE", "ComboBox_BACKUP_AFTER"}.Select(Function(n) Find(Of ComboBox)(n).SelectedIndex))
        Assert.Equal("1000", Find(Of TextBox)("TextBox_OUT1").Text)

        ' With no reply the read stops at its first request and warns.
        Silence()
        Click("Button_READ_SETTINGS")
        ' Shown keeps every box since Start, so the two earlier warnings come first.
        Assert.Equal({"SELECT OUTPUT1 FIRE MODE", "ENTER OUTPUT1 FIRE MODE VALUE", "USB NOT CONNECTED"}, Shown)
        ' Skip(26) passes the 16 applied and 10 read values, leaving only request 30.
        Assert.Equal({"30"}, Sent().Skip(26))
    End Sub

    <Fact>
    Public Sub CalibratesTheAccelerometer()
        Start(Memory(Flight))
        Click("RadioButton_SETTINGS")
        Dim boxes = {"TextBox_ACC_CAL_0", "TextBox_ACC_CAL_90", "TextBox_ACC_CAL_180", "TextBox_ACC_CAL_270"}.Select(Function(n) Find(Of TextBox)(n)).ToArray()
        ' One empty box is enough to block the apply.
        boxes(0).Text = "1000" : boxes(1).Text = "2100" : boxes(2).Text = "255" : boxes(3).Text = ""
        Click("Button_APPLY_ACC")
        Assert.Equal({"ENTER ACCELEROMETER CALIBRATION VALUES"}, Shown)
        Assert.Empty(Sent())
        ' Cleared so that the Assert.Empty(Shown) further down sees only what follows.
        Shown.Clear()

        boxes(3).Text = "65535"
        Click("Button_APPLY_ACC")
        ' Box k goes as 60 + 2k with its low byte and 61 + 2k with its high byte: 2100 = 8 × 256 +
        ' 52 gives 62 = 52 and 63 = 8, and 65535 gives 255 twice.
        Assert.Equal({"60", "232", "61", "3", "62", "52", "63", "8", "64", "255", "65", "0", "66", "255", "67", "255"}, Sent())

        For Each box In boxes
            box.Text = ""
        Next
        ' The boxes are emptied first, so the read must fill all four from the device.
        Click("Button_READ_ACC")
        Assert.Equal({"1000", "2100", "255", "65535"}, boxes.Select(Function(b) b.Text))

        boxes(1).Text = ""
        Dim live As CheckBox = Find(Of CheckBox)("CheckBox_ACC_CAL_90")
        ' READ and APPLY while the box is monitored neither send nor stall the monitor loop.
        Once(Function() Sent().Contains("121"), Sub()
                                                    Click("Button_READ_ACC")
                                                    Click("Button_APPLY_ACC")
                                                End Sub)
        Once(Function() Sent().Count(Function(s) s = "121") = 2, Sub() Toggle(live))
        ' Checking the box starts the monitor. Both queued actions fire from the timer while it
        ' runs, and the second unchecks the box after the second 121 request.
        Toggle(live)
        Assert.Equal("2100", boxes(1).Text)
        Assert.Equal(2, Sent().Count(Function(s) s = "121"))
        ' Among 60 and 124, only the earlier apply's 60 and the earlier read's 124 appear, so the
        ' READ and APPLY clicks during monitoring sent nothing.
        Assert.Equal({"60", "124"}, Sent().Where(Function(s) s = "124" Or s = "60"))
        Assert.Empty(Shown)

        Silence()
        Click("Button_READ_ACC")
        Assert.Equal({"USB NOT CONNECTED"}, Shown)
        ' The silenced read stops after its first request, 124.
        Assert.Equal("124", Sent().Last())
    End Sub

    <Fact>
    Public Sub ShowsTheLiveSensorsUntilStopped()
        Start(Memory(Flight))
        Click("RadioButton_REAL_TIME")
        ' Toggle checks each live box as a user click would.
        For Each name In {"CheckBox_ACC_LIVE", "CheckBox_PRE_LIVE", "CheckBox_ALT_LIVE"}
            Toggle(Find(Of CheckBox)(name))
        Next
        Find(Of TextBox)("TextBox_LIVE_INTERVAL").Text = "0.5"
        Dim altitude As Series = Find(Of Chart)("Chart_ALT").Series("ALT")
        ' RUN starts the loop, and a second RUN, queued for when the altitude chart holds three
        ' points, stops it.
        Once(Function() altitude.Points.Count = 3, Sub() Click("Button_RUN"))
        Click("Button_RUN")

        Assert.Equal("RUN", Find(Of Button)("Button_RUN").Text)
        Assert.Equal("ALTITUDE (m) Pb=101.325", Find(Of CheckBox)("CheckBox_ALT_LIVE").Text)
        ' One 133 comes first, then 130, 131 and 132 on each of three passes.
        Assert.Equal({"133", "130", "131", "132", "130", "131", "132", "130", "131", "132"}, Sent())
        ' The sensors replay the flight one record a request: the third pass reads records 6, 7 and 8.
        Assert.Equal({"-0.30", "101.058", "25.00"}, {"TextBox_LIVE_ACC", "TextBox_LIVE_PRE", "TextBox_LIVE_ALT"}.Select(Function(n) Find(Of TextBox)(n).Text))
        ' Min and Max cover only the values read. Acceleration saw records 0, 3 and 6 (1.00, 7.10,
        ' -0.30), pressure saw 1, 4 and 7, and altitude saw 2, 5 and 8 (1.50, 14.10, 25.00).
        Assert.Equal({"Min=-0.30", "Cur=-0.30", "Max=7.10"}, {"Label_ACC_MIN", "Label_ACC_CUR", "Label_ACC_MAX"}.Select(Function(n) Find(Of Label)(n).Text))
        Assert.Equal({"Min=101.058", "Cur=101.058", "Max=101.324"}, {"Label_PRE_MIN", "Label_PRE_CUR", "Label_PRE_MAX"}.Select(Function(n) Find(Of Label)(n).Text))
        Assert.Equal({"Min=1.50", "Cur=25.00", "Max=25.00"}, {"Label_ALT_MIN", "Label_ALT_CUR", "Label_ALT_MAX"}.Select(Function(n) Find(Of Label)(n).Text))
        Assert.Equal({1.5, 14.1, 25.0}, altitude.Points.Select(Function(p) p.YValue))
        Assert.Equal(3, Find(Of Chart)("Chart_ACC").Series("ACC").Points.Count)
        Assert.Equal(3, Find(Of Chart)("Chart_PRE").Series("PRE").Points.Count)

        ' A fractional interval still ends each wait, and a reply lost while running ends the
        ' run with a warning.
        Find(Of TextBox)("TextBox_LIVE_INTERVAL").Text = "0.001"
        ' Silencing once the chart holds five points leaves a request unanswered mid-run.
        Once(Function() altitude.Points.Count >= 5, AddressOf Silence)
        Click("Button_RUN")
        Assert.Equal({"USB NOT CONNECTED"}, Shown)
        Assert.Equal("RUN", Find(Of Button)("Button_RUN").Text)
    End Sub

    <Fact>
    Public Sub FormatsTheMemory()
        Dim file As String = Memory(Flight)
        Start(file)
        Answer(DialogResult.OK)
        Click("RadioButton_FORMAT_MEMORY")
        ' Confirming shows the question and then a Form_MSG, which the timer closes with its OK
        ' button.
        Assert.Equal({"FORMAT MEMORY - ARE YOU SURE", "Form_MSG"}, Shown)
        Assert.Equal({"16"}, Sent())

        Answer(DialogResult.OK)
        Click("RadioButton_DOWNLOAD_MEMORY")
        ' After the format, the download logs only three replies and leaves the memory file empty.
        Assert.Equal({"'R: 16", "'R: 17", "'R: 255"}, LogLines().Where(Function(l) l.StartsWith("'R: ")))
        Assert.Equal("", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub CancelledDownloadOrFormatSendsNothing()
        Dim file As String = Memory(Flight)
        Start(file)
        Answer(DialogResult.Cancel, DialogResult.Cancel)
        Click("RadioButton_DOWNLOAD_MEMORY")
        Click("RadioButton_FORMAT_MEMORY")

        ' Both questions are shown and cancelled: nothing is logged, the selection returns to
        ' RadioButton1, and the memory file keeps every record.
        Assert.Equal({"DOWNLOAD MEMORY", "FORMAT MEMORY - ARE YOU SURE"}, Shown)
        Assert.Empty(LogLines())
        Assert.True(Find(Of RadioButton)("RadioButton1").Checked)
        Assert.Equal(Flight, IO.File.ReadAllLines(file))
    End Sub

    <Fact>
    Public Sub WithoutTheDeviceSendsNothing()
        Start()
        Assert.Equal("BREO M/N USB NOT CONNECTED", Find(Of Button)("Button_BREO_M").Text)

        Click("RadioButton_SETTINGS")
        Click("Button_READ_SETTINGS")
        Click("RadioButton_REAL_TIME")
        Click("Button_RUN")
        Click("RadioButton_DOWNLOAD_MEMORY")
        Click("RadioButton_FORMAT_MEMORY")
        Assert.Equal(Enumerable.Repeat("USB NOT CONNECTED", 4), Shown)
        Assert.Empty(LogLines())
    End Sub

    <Fact>
    Public Sub UnplugTurnsTheStatusBack()
        Start(Memory(Flight))
        Form.OnUnplugged(HIDDLLInterface.hidGetHandle(&H1781, &H7EE))
        ' Pump lets the form handle the unplug before the status is read.
        Pump(100)

        Dim status As Button = Find(Of Button)("Button_BREO_M")
        Assert.Equal("BREO M/N USB NOT CONNECTED", status.Text)
        Assert.Equal(Color.Brown, status.BackColor)
    End Sub

End Class
