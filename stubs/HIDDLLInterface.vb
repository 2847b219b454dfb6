' Stand-in for the USB HID layer (mcHID.dll) and the BREO M/N altimeter, which cannot be had
' here. It plays the driver and one device, vendor &H1781 and product &H7EE. The device is
' attached when the environment variable BREO_MN_MEMORY names an existing file: that file is its
' flight memory, one record a line, n;time;altitude;pressure;acceleration;fire1;fire2. The driver's
' notifications reach the form through its BeginInvoke, as OnPlugged, OnChanged and OnRead.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

Namespace Global

    Public Module HIDDLLInterface

        Private Const DeviceHandle As Integer = 1
        Private Const VendorID As Integer = &H1781
        Private Const ProductID As Integer = &H7EE

        Private Host As Control
        ''' <summary>The memory file named at connection, and whether it existed then.</summary>
        Private MemoryFile As String
        Private Attached As Boolean
        Private ReadNotify As Boolean
        ''' <summary>The flight memory, and the flight that the sensors replay from the start.</summary>
        Private Memory As New List(Of String)
        Private Sensors As New List(Of String)
        Private Settings(9) As Byte
        Private Calibration(7) As Byte
        ''' <summary>The command whose data byte comes next, or -1.</summary>
        Private Pending As Integer = -1
        Private Reply As String
        Private NextRecord As Integer
        Private LiveRecord As Integer

        Public Function ConnectToHID(ByVal pHostWin As Control) As Boolean
            Host = pHostWin
            MemoryFile = Environment.GetEnvironmentVariable("BREO_MN_MEMORY")
            Attached = MemoryFile <> "" AndAlso File.Exists(MemoryFile)
            If Attached Then
                Memory = New List(Of String)(Array.FindAll(File.ReadAllLines(MemoryFile), Function(l) l.Trim() <> "" AndAlso Not l.StartsWith("'")))
                Sensors = New List(Of String)(Memory)
                LiveRecord = 0
                Notify(Sub(f) f.OnPlugged(DeviceHandle))
                Notify(Sub(f) f.OnChanged())
            End If
            Return True
        End Function

        Public Function DisconnectFromHID() As Boolean
            Host = Nothing
            ReadNotify = False
            Return True
        End Function

        Private Sub Notify(handler As Action(Of Object))
            Dim form As Object = Host
            If form IsNot Nothing Then Host.BeginInvoke(New MethodInvoker(Sub() handler(form)))
        End Sub

        Public Function hidGetHandle(ByVal pVendorID As Integer, ByVal pProductID As Integer) As Integer
            Return If(Attached AndAlso pVendorID = VendorID AndAlso pProductID = ProductID, DeviceHandle, 0)
        End Function

        Public Function hidGetVendorID(ByVal pHandle As Integer) As Integer
            Return If(pHandle = DeviceHandle, VendorID, 0)
        End Function

        Public Function hidGetProductID(ByVal pHandle As Integer) As Integer
            Return If(pHandle = DeviceHandle, ProductID, 0)
        End Function

        Public Sub hidSetReadNotify(ByVal pHandle As Integer, ByVal pValue As Boolean)
            If pHandle = DeviceHandle Then ReadNotify = pValue
        End Sub

        ''' <summary>Fills the caller's 65-byte report: byte 0 is 0, then the reply's ASCII text, the rest zero.</summary>
        Public Function hidRead(ByVal pHandle As Integer, ByRef pData As Byte) As Boolean
            If pHandle <> DeviceHandle OrElse Reply Is Nothing Then Return False
            Dim text() As Byte = System.Text.Encoding.ASCII.GetBytes(Reply)
            For k As Integer = 0 To 64
                Unsafe.Add(pData, k) = If(k >= 1 AndAlso k <= text.Length, text(k - 1), CByte(0))
            Next
            Return True
        End Function

        ''' <summary>Takes the form's report by its element 0; byte 1 is a command or the data byte of the command before it.</summary>
        Public Function hidWriteEx(ByVal pVendorID As Integer, ByVal pProductID As Integer, ByRef pData As Byte) As Boolean
            If hidGetHandle(pVendorID, pProductID) = 0 Then Return False
            Dim value As Byte = Unsafe.Add(pData, 1)
            Reply = Nothing
            If Pending >= 60 Then
                Calibration(Pending - 60) = value
                Pending = -1
            ElseIf Pending >= 20 Then
                Settings(Pending - 20) = value
                Pending = -1
            ElseIf (value >= 20 AndAlso value <= 29) OrElse (value >= 60 AndAlso value <= 67) Then
                Pending = value
            ElseIf value >= 30 AndAlso value <= 39 Then
                Reply = Settings(value - 30).ToString()
            ElseIf value >= 120 AndAlso value <= 127 Then
                ' 124 to 127 read the stored calibration; 120 to 123 the raw reading, which is the same.
                Dim k As Integer = (value - 120) Mod 4
                Reply = (Calibration(2 * k) + 256 * Calibration(2 * k + 1)).ToString()
            ElseIf value = 133 Then
                Reply = SensorField(0, 3)
            ElseIf value >= 130 AndAlso value <= 132 Then
                ' Acceleration, pressure and altitude of the live record, which then steps on.
                Reply = SensorField(LiveRecord, 4 - (value - 130))
                LiveRecord = If(LiveRecord + 1 < Sensors.Count, LiveRecord + 1, 0)
            ElseIf value = 16 Then
                Memory.Clear()
                File.WriteAllText(MemoryFile, "")
                Reply = "16"
            ElseIf value = 17 Then
                NextRecord = 0
                Reply = "17"
            ElseIf value = 18 Then
                Reply = If(NextRecord < Memory.Count, "D;" & Memory(NextRecord), "255")
                NextRecord += 1
            ElseIf value = 1 Then
                Reply = "1"
            End If
            If Reply IsNot Nothing AndAlso ReadNotify Then Notify(Sub(f) f.OnRead(DeviceHandle))
            Return True
        End Function

        Private Function SensorField(record As Integer, field As Integer) As String
            If record >= Sensors.Count Then Return "0"
            Return Sensors(record).Split(";"c)(field).Trim()
        End Function

    End Module

End Namespace
