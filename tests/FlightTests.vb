Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms.DataVisualization.Charting

Public Class FlightTests
    Inherits FormTest

    Private Shared ReadOnly Results() As String = {"Xsp", "Xep", "ALmax", "Tasc", "Tdes", "Vasc", "Vdes", "Vmas", "Vmde", "ALvma", "Tvmax",
                                                   "ALffo", "Tffo", "ALfso", "Tfso", "Gmax", "Tgmax", "ALgma", "Gavg", "Tbo", "ALbo", "Vbo"}
    Private Shared ReadOnly Charts() As String = {"ALT", "PRE", "ACC", "VEL"}

    ''' <summary>
    ''' A short flight, 40 records a second: on the pad to record 9, up 5 m a record to the apogee of
    ''' 100 m at record 29, down 5 m a record to 0 m at record 49. The motor peaks at 12.5 g at record
    ''' 13 and burns out at record 17; fire1 is set at record 31 (90 m) and fire2 at 43 (30 m).
    ''' </summary>
    Private Shared Function Flight(Optional landing As Integer = 0) As String()
        Dim burn() As Double = {3, 6, 9, 12.5, 6, 3, 2.5, 0.5}
        Return Enumerable.Range(0, 60).Select(
            Function(n)
                Dim altitude As Integer = If(n < 10, 0, If(n >= 49, landing, If(n <= 29, 5 * (n - 9), 100 - 5 * (n - 29))))
                Dim g As Double = If(n >= 10 AndAlso n <= 17, burn(n - 10), If(n >= 18 AndAlso n <= 28, -0.5, 1))
                Return String.Format(CultureInfo.InvariantCulture, "{0};{1:0.000};{2:0.00};{3:0.000};{4:0.00};{5};{6}",
                                     n, n * 0.025, altitude, 101.325 - altitude * 0.012, g, If(n = 31, 1, 0), If(n = 43, 1, 0))
            End Function).ToArray()
    End Function

    ''' <summary>Writes a flight file as SAVE FILE lays it out: apostrophe lines around the records.</summary>
    Private Function FlightFile(records() As String) As String
        Dim file As String = Path.Combine(Folder, "flight.txt")
        IO.File.WriteAllLines(file, {"'***", "'BREO M/N", "'*** OUTPUT DATA"}.Concat(records).Concat({"'*** END OF DATA"}))
        Return file
    End Function

    Private Sub Open(file As String)
        Answer(DialogResult.OK, file)
        Click("RadioButton_OPEN")
    End Sub

    Private Function Points(chart As String) As DataPointCollection
        Return Find(Of Chart)("Chart_" & chart).Series(chart).Points
    End Function

    Private Function Result(name As String) As String
        Return Find(Of Label)("Label_" & name).Text
    End Function

    <Fact>
    Public Sub OpensAFlightFile()
        Start()
        Open(FlightFile(Flight()))
        Assert.Equal(Flight().Select(Function(r) "'R: D;" & r), LogLines())

        Answer(DialogResult.Cancel)
        Click("RadioButton_OPEN")
        Assert.Equal("DATA IN LOG BOX WILL BE LOST", Shown.Last())
        Assert.Equal(Flight().Length, LogLines().Length)
        Assert.True(Find(Of RadioButton)("RadioButton1").Checked)

        Open(FlightFile({"0;0.000;0.00", "1;0.025;0.00"}))
        Assert.StartsWith("CAN NOT OPEN THE FILE.", Shown.Last())
    End Sub

    <Fact>
    Public Sub SavesTheDownloadedFlight()
        Start(Memory(Flight()))
        Answer(DialogResult.OK)
        Click("RadioButton_DOWNLOAD_MEMORY")
        Dim saved As String = Path.Combine(Folder, "saved.txt")
        Answer(DialogResult.OK, saved, DialogResult.OK)
        Click("RadioButton_SAVE")

        Dim lines() As String = File.ReadAllLines(saved)
        Assert.Contains("'BREO M/N", lines)
        Assert.Equal(Flight(), lines.Where(Function(l) Not l.StartsWith("'")))
        Open(saved)
        Assert.Equal(Flight().Select(Function(r) "'R: D;" & r), LogLines())
    End Sub

    <Fact>
    Public Sub PlotsTheFlight()
        Start()
        ' Before a flight is opened there is nothing to plot.
        Click("Button_PLOT")
        Assert.Equal("Xsp=", Result("Xsp"))
        Open(FlightFile(Flight()))
        Click("Button_PLOT")

        Assert.Equal({"Xsp=9", "Xep=49", "ALmax=100 m", "Tasc=0.5 sec", "Tdes=0.5 sec", "Vasc=200 m/sec", "ALffo=90 m", "Tffo=0.55 sec",
                      "ALfso=30 m", "Tfso=0.85 sec", "Gmax=12.5 g", "Tgmax=0.1 sec", "ALgma=20 m", "Gavg=4.83 g", "Tbo=0.2 sec", "ALbo=40 m"},
                     {"Xsp", "Xep", "ALmax", "Tasc", "Tdes", "Vasc", "ALffo", "Tffo", "ALfso", "Tfso", "Gmax", "Tgmax", "ALgma", "Gavg", "Tbo", "ALbo"}.Select(AddressOf Result))
        For Each chart In Charts
            Assert.Equal(41, Points(chart).Count)
            ' Points count from launch: peak g at 4, burnout at 8, apogee at 20, fire1 at 22, fire2 at 34.
            Assert.Equal({"A_MAX", "BO", "APOGEE", "FIRE1", "FIRE2"}, {4, 8, 20, 22, 34}.Select(Function(k) Points(chart)(k).Label))
            Assert.Single(Points(chart), Function(p) p.Label = "S_MAX")
        Next
        Assert.Equal(100, Points("ALT")(20).YValue)

        Find(Of TextBox)("TextBox_Xmin").Text = "5"
        Find(Of TextBox)("TextBox_Xmax").Text = "45"
        Click("Button_PLOT")
        Assert.Equal({"Xsp=5", "Xep=45", "ALmax=100 m"}, {"Xsp", "Xep", "ALmax"}.Select(AddressOf Result))
        Assert.Equal(41, Points("ALT").Count)
        ' The speeds of a second plot with another range are those of a first plot with that range.
        Dim speeds() As Double = Points("VEL").Select(Function(p) p.YValue).ToArray()
        Open(FlightFile(Flight()))
        Click("Button_PLOT")
        Assert.Equal(speeds, Points("VEL").Select(Function(p) p.YValue))
    End Sub

    <Fact>
    Public Sub FindsTheLandingWhereTheAltitudeStopsAboveZero()
        Start()
        Open(FlightFile(Flight(landing:=2)))
        Click("Button_PLOT")

        Assert.Equal({"Xsp=9", "Xep=49"}, {"Xsp", "Xep"}.Select(AddressOf Result))
        Assert.Equal(41, Points("ALT").Count)
    End Sub

    <Fact>
    Public Sub LimitsTheYAxes()
        Start()
        Open(FlightFile(Flight()))
        Click("Button_PLOT")
        Dim axes = Charts.Select(Function(c) Find(Of Chart)("Chart_" & c).ChartAreas(c).AxisY).ToArray()

        Find(Of TextBox)("TextBox_Ymin").Text = "5"
        Find(Of TextBox)("TextBox_Ymax").Text = "50"
        Assert.All(axes, Sub(a) Assert.Equal({5.0, 50.0}, {a.Minimum, a.Maximum}))

        Find(Of TextBox)("TextBox_Ymax").Text = ""
        Find(Of TextBox)("TextBox_Ymin").Text = ""
        Dim fitTheData As Action = Sub()
                                       For k = 0 To Charts.Length - 1
                                           Dim values = Points(Charts(k)).Select(Function(p) p.YValue)
                                           Assert.Equal({values.Min() - 2, values.Max() + 2}, {axes(k).Minimum, axes(k).Maximum})
                                       Next
                                   End Sub
        fitTheData()

        ' Part of a number, as while it is typed, leaves the axes alone, and PLOT takes it, or a
        ' time in Xmin, as no limit.
        Find(Of TextBox)("TextBox_Ymin").Text = "-"
        Find(Of TextBox)("TextBox_Ymax").Text = "."
        fitTheData()
        Find(Of TextBox)("TextBox_Xmin").Text = "0.5"
        Click("Button_PLOT")
        Assert.Equal("Xsp=9", Result("Xsp"))
        fitTheData()
    End Sub

    <Fact>
    Public Sub ClearsTheLogChartsAndResults()
        Start()
        Open(FlightFile(Flight()))
        Click("Button_PLOT")
        Answer(DialogResult.OK)
        Click("Button_CLEAR")

        Assert.Equal("CLEAR LOG?", Shown.Last())
        Assert.Empty(LogLines())
        Assert.All(Charts, Sub(c) Assert.Empty(Points(c)))
        Assert.Equal(Results.Select(Function(r) r & "="), Results.Select(AddressOf Result))
    End Sub

    <Fact>
    Public Sub SavesAScreenshotInTheCurrentFolder()
        Start()
        ' Mono opens each new window further down the screen and cannot copy what lies beyond
        ' it, so the window is moved back on screen first.
        Form.Location = Point.Empty
        Click("Button_Image")

        Dim shot As String = Directory.GetFiles(Folder, "BREO_M_*.jpg").Single()
        Using image As Image = Image.FromFile(shot)
            Assert.Equal(Form.Size, image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub LogsEveryLineToTempLog()
        File.WriteAllBytes("temp.log", New Byte(3 * 1024 * 1024 - 1) {})
        Answer(DialogResult.OK)
        Start(Memory(Flight().Take(3).ToArray()))
        Assert.Equal({"LOG FILE IS 3MB, CLEAR LOG FILE?"}, Shown)
        Assert.Single(File.ReadAllLines("temp.log"))

        Answer(DialogResult.OK)
        Click("RadioButton_DOWNLOAD_MEMORY")
        Assert.Equal(LogLines(), File.ReadAllLines("temp.log").Skip(1))
    End Sub

End Class
