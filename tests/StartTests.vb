Imports System.Drawing

Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub StartsConnectedToTheDeviceAndLogsItsStart()
        Start(Memory("0;0.000;0.00;101.325;1.00;0;0"))

        Dim status As Button = Find(Of Button)("Button_BREO_M")
        Assert.Equal("BREO M/N USB CONNECTED", status.Text)
        Assert.Equal(Color.Green, status.BackColor)
        ' The start writes exactly one line to temp.log in the test's own folder: an apostrophe
        ' and then the start time, which en-US parsing must place within the last minute.
        Dim started As String = File.ReadAllLines("temp.log").Single()
        Assert.StartsWith("'", started)
        Assert.Empty(Shown)
        Assert.InRange(Date.Parse(started.Substring(1), Globalization.CultureInfo.GetCultureInfo("en-US")), Now.AddMinutes(-1), Now)
    End Sub

End Class
