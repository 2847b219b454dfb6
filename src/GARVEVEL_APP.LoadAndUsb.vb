' Sets up the main form and its USB HID link. On load it allows only one running instance through
' a named mutex, fixes the thread culture, and connects to HID. It then adds the data table
' columns, seeds the min/max trackers, disables the settings and calibration controls, and appends
' a start timestamp to temp.log. The plug callbacks update a status button for the matching device
' only. Each successful read is shifted from BufferIn into TempBuffer before PortDataReceived
' handles it, and closing the form disconnects HID and releases the mutex.
Imports HIDDLLInterface
Imports System.IO
Imports System.Security.AccessControl
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports System.Globalization
Imports System.Threading.Thread
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'This sub is called as the form loads
    Private Sub GARVEVEL_APP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Check if already an instance is running
        'in your start up sub. Either your_main_form_load or sub_main.
        objMutex = New System.Threading.Mutex(False, "MyApplicationName")

        ' WaitOne with a zero timeout returns at once; False means another process already owns
        ' the named mutex, so this copy drops its handle and ends the whole process.
        If objMutex.WaitOne(0, False) = False Then
            objMutex.Close()
            objMutex = Nothing
            MessageBox.Show("Another instance is already running!")
            End
        End If

        Dim re As Exception
        ' With en-US, numbers formatted and parsed on this thread use a period as the decimal
        ' separator, whatever the system settings.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        ConnectToHID(Me)

        read_bt = False
        DataReceived = True

        Button_RUN.Enabled = False

        dt_acc.Columns.Add("CH0")
        dt_acc.Columns.Add("CH1")

        dt_pre.Columns.Add("CH0")
        dt_pre.Columns.Add("CH1")

        dt_alt.Columns.Add("CH0")
        dt_alt.Columns.Add("CH1")
        dt_alt.Columns.Add("CH2")
        dt_alt.Columns.Add("CH3")


        dt_vel.Columns.Add("x")
        dt_vel.Columns.Add("y")
        dt_vel.Columns.Add("Sw")
        dt_vel.Columns.Add("Swx")
        dt_vel.Columns.Add("Swx2")
        dt_vel.Columns.Add("Swy")
        dt_vel.Columns.Add("Swxy")
        dt_vel.Columns.Add("D")
        dt_vel.Columns.Add("b")
        dt_vel.Columns.Add("m")
        dt_vel.Columns.Add("y1")

        dt_vel_acc.Columns.Add("a")
        dt_vel_acc.Columns.Add("ag")
        dt_vel_acc.Columns.Add("V")


        ' Minimums start at 10^6 and maximums at -10^6 (Double results of ^), so the first sample
        ' that lies inside that range replaces both.
        acc_min = 10 ^ 6
        alt_min = 10 ^ 6
        pre_min = 10 ^ 6
        vel_min = 10 ^ 6
        vel_acc_min = 10 ^ 6

        acc_max = -10 ^ 6
        alt_max = -10 ^ 6
        pre_max = -10 ^ 6
        vel_max = -10 ^ 6
        vel_acc_max = -10 ^ 6


        'FILES IN ORDER
        RadioButton_SETTINGS.Checked = False
        RadioButton_REAL_TIME.Checked = False
        RadioButton_OPEN.Checked = False
        RadioButton_DOWNLOAD_MEMORY.Checked = False
        RadioButton_FORMAT_MEMORY.Checked = False
        RadioButton_SAVE.Checked = False
        RadioButton1.Checked = True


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

        RadioButton1.Checked = True
        TextBox_Progress.Visible = False

        Try
            ' The True argument opens in append mode, so each launch adds one apostrophe-prefixed
            ' date line; if that fails, only a message is shown and loading still finishes.
            sw = My.Computer.FileSystem.OpenTextFileWriter(Directory.GetCurrentDirectory & "\" & "temp.log", True)
            sw.WriteLine("'" & Format(Now(), "General Date"))
            sw.Close()
        Catch re
            MsgBox("THE temp.log FILE CAN NOT BE OPENED." & vbNewLine & re.Message, MsgBoxStyle.OkOnly, "TEMP.LOG")
        End Try

    End Sub

    Private Sub GARVEVEL_APP_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        DisconnectFromHID()
        'Kepp this near to your closing or exit function.
        objMutex.Close()
        objMutex = Nothing


    End Sub

    Public Sub OnPlugged(ByVal pHandle1 As Integer)

        BufferIn(0) = 0
        ' Other HID devices are ignored; And evaluates both ID lookups even when the vendor does
        ' not match.
        If ((hidGetVendorID(pHandle1) = VendorID1) And (hidGetProductID(pHandle1) = ProductID1)) Then

            Button_BREO_M.BackColor = Color.Green
            Button_BREO_M.Text = "BREO M/N USB CONNECTED"

        End If

    End Sub

    Public Sub OnUnplugged(ByVal pHandle1 As Integer)

        If ((hidGetVendorID(pHandle1) = VendorID1) And (hidGetProductID(pHandle1) = ProductID1)) Then
            ' Read notification is turned off for the device before the button shows it as
            ' disconnected.
            hidSetReadNotify(hidGetHandle(VendorID1, ProductID1), False)
            Button_BREO_M.BackColor = Color.Brown
            Button_BREO_M.Text = "BREO M/N USB NOT CONNECTED"
            Button_RUN.Text = "RUN"
        End If


    End Sub

    Public Sub OnChanged()
        ' With no parameter here, this assigns the form-level handle that later reads can use,
        ' then re-enables read notification.
        pHandle1 = hidGetHandle(VendorID1, ProductID1)
        hidSetReadNotify(hidGetHandle(VendorID1, ProductID1), True)
    End Sub

    Public Sub OnRead(ByVal pHandle1 As Integer)
        ' Only a read that succeeded is passed on, so a failed one never repeats the previous
        ' TempBuffer as new data.
        If hidRead(pHandle1, BufferIn(0)) Then
            ' PassBuffer must run first, so that PortDataReceived sees this read's payload in
            ' TempBuffer.
            PassBuffer()
            PortDataReceived()
        End If
    End Sub


    Public Sub PassBuffer()


        ' ReDim without Preserve clears TempBuffer on every call. It has BufferIn's size but takes
        ' bytes from index 1 on, so byte 0 is dropped and the last element stays zero. For
        ' example, BufferIn(0 To 64) gives TempBuffer(0 To 63) = BufferIn(1 To 64) and
        ' TempBuffer(64) = 0.
        ReDim TempBuffer(0 To UBound(BufferIn))
        For i = 1 To UBound(BufferIn)
            TempBuffer(i - 1) = BufferIn(i)
        Next

    End Sub


End Class
