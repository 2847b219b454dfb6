' Holds the state of a Windows Forms window for a device identified by the VendorID1 and
' ProductID1 constants, along with fields named for altitude, pressure, acceleration and velocity
' data. Raw exchanges use fixed 65-element in and out byte arrays, and text lines can be split on
' semicolons into the CH strings. Sample positions and maxima, such as max_altitude and
' max_altitude_position, sit in form-level fields. Five DataTables with matching min and max pairs
' hold data for plotting. Every field is an instance member shared by all methods of the class, so
' a value left by one step is still there for the next.
Imports System.Threading
Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Windows.Forms.DataVisualization.Charting


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'module level declarations
    Const VendorID1 As Integer = &H1781
    Const ProductID1 As Integer = &H7EE

    ''' <summary>
    ''' Zero until something assigns it, like every numeric field here, so zero can mean no device
    ''' has been opened yet.
    ''' </summary>
    Private pHandle1 As Integer
    ''' <summary>
    ''' Nothing until it is created, so any wait on it must come after creation, and a Mutex must be
    ''' released on the same thread that acquired it.
    ''' </summary>
    Private objMutex As Mutex
    Private Const BufferInSize As Integer = 64
    Private Const BufferOutSize As Integer = 64
    ''' <summary>
    ''' VB array bounds are upper indices, so BufferIn and BufferOut hold 65 bytes each (indices 0
    ''' to 64). That is one more than BufferInSize and BufferOutSize, so any code that sizes a
    ''' transfer must choose deliberately between the constant and the array Length.
    ''' </summary>
    Private BufferIn(BufferInSize) As Byte
    Private BufferOut(BufferOutSize) As Byte
    ''' <summary>
    ''' Sized like BufferIn, so a whole received block of 65 elements can be copied into it with
    ''' Array.Copy without overflowing.
    ''' </summary>
    Dim TempBuffer(BufferInSize) As Byte

    Private i As Integer  'these variables are used in for...next loops

    Private j As Integer

    Private d As Double

    Private line As String
    ''' <summary>
    ''' Both flags start False when the form is created and stay as last set until code changes
    ''' them.
    ''' </summary>
    Dim read_bt As Boolean
    Private DataReceived As Boolean
    ''' <summary>
    ''' How long ReplyReceived waits for a reply, in ms, before the device counts as not answering.
    ''' </summary>
    Private Const ReplyTimeout As Integer = 2000

    Private mask As Byte

    ''' <summary>
    ''' Declared without bounds, so it is Nothing until an array is assigned, and indexing it before
    ''' that throws a NullReferenceException.
    ''' </summary>
    Private bytes() As Byte
    Dim SaveString As String 'used for SAVE command
    Dim temp_string_array() As String
    ''' <summary>
    ''' Both dialogs are created once with the form, so a FileName or InitialDirectory set for one
    ''' use is still there at the next ShowDialog call.
    ''' </summary>
    Dim saveFileDialog1 As SaveFileDialog = New SaveFileDialog()
    Dim OpenFileDialog1 As OpenFileDialog = New OpenFileDialog()
    Dim sw As StreamWriter
    Private infoReader As System.IO.FileInfo
    Dim megabytes As Double
    Dim temp_uint As UInteger

    ''' <summary>
    ''' String.Split(String(), StringSplitOptions) needs the separator as a string array, and with
    ''' it a line such as 1;2;3 splits into three parts.
    ''' </summary>
    Dim StringSeparators() As String = {";"}
    ''' <summary>
    ''' CH(7) has eight elements, indices 0 to 7, because VB bounds are upper indices as with
    ''' BufferIn.
    ''' </summary>
    Dim CH(7) As String
    Dim time_stamp As Double
    Dim lineCount As Integer

    Private lineCounter As Integer
    Private OpenString As String

    ''' <summary>
    ''' Start and end index pairs for each series; if an end is below its start, an upward For loop
    ''' between them runs zero times.
    ''' </summary>
    Dim start_acc As Integer
    Dim end_acc As Integer
    Dim start_alt As Integer
    Dim end_alt As Integer
    Dim start_pre As Integer
    Dim end_pre As Integer
    Dim start_vel As Integer
    Dim end_vel As Integer


    Dim ffo As Integer
    Dim fso As Integer
    Dim max_altitude As Double
    Dim max_altitude_position As Integer
    Dim max_velocity_asc As Double
    Dim max_velocity_des As Double
    Dim max_velocity As Double
    Dim max_velocity_altitude As Double
    Dim max_velocity_position As Integer
    Dim temp_acc_position As Integer
    Dim max_acc_position As Integer
    Dim max_g As Double
    Dim burnout_position As Integer

    Dim x1 As Double
    Dim x2 As Double
    Dim x3 As Double
    Dim x4 As Double
    Dim x5 As Double
    Dim a1 As Double
    Dim a2 As Double

    ''' <summary>
    ''' Readings for four orientations, held unsigned so they can never be negative.
    ''' </summary>
    Dim ACC_CAL_0 As UInteger
    Dim ACC_CAL_90 As UInteger
    Dim ACC_CAL_180 As UInteger
    Dim ACC_CAL_270 As UInteger

    ''' <summary>
    ''' The primary group has four bytes, the secondary group six, and each orientation group below
    ''' two, which is enough for one 16-bit value.
    ''' </summary>
    Dim PRIMARY_BYTE0 As Byte
    Dim PRIMARY_BYTE1 As Byte
    Dim PRIMARY_BYTE2 As Byte
    Dim PRIMARY_BYTE3 As Byte

    Dim SECONDARY_BYTE0 As Byte
    Dim SECONDARY_BYTE1 As Byte
    Dim SECONDARY_BYTE2 As Byte
    Dim SECONDARY_BYTE3 As Byte
    Dim SECONDARY_BYTE4 As Byte
    Dim SECONDARY_BYTE5 As Byte

    Dim DEGREE_0_BYTE0 As Byte
    Dim DEGREE_0_BYTE1 As Byte

    Dim DEGREE_90_BYTE0 As Byte
    Dim DEGREE_90_BYTE1 As Byte

    Dim DEGREE_180_BYTE0 As Byte
    Dim DEGREE_180_BYTE1 As Byte

    Dim DEGREE_270_BYTE0 As Byte
    Dim DEGREE_270_BYTE1 As Byte

    ''' <summary>
    ''' Each table is created empty with the form and has no columns until some are added, so rows
    ''' cannot be filled before the schema exists.
    ''' </summary>
    Dim dt_alt As New DataTable
    Dim dt_pre As New DataTable
    Dim dt_acc As New DataTable
    Dim dt_vel As New DataTable
    Dim dt_vel_acc As New DataTable

    ''' <summary>
    ''' Every bound starts at 0.0. That means a max compared upward from its initial value never
    ''' falls below zero, even when all samples are negative.
    ''' </summary>
    Dim acc_min As Double
    Dim acc_max As Double
    Dim pre_min As Double
    Dim pre_max As Double
    Dim alt_min As Double
    Dim alt_max As Double
    Dim vel_min As Double
    Dim vel_max As Double
    Dim vel_acc_min As Double
    Dim vel_acc_max As Double
    Dim vel_acc As Double

    Dim zero_velocity As Integer

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because until then every
    ''' WithEvents control below is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' Components are released only when disposing is True, meaning an explicit Dispose
            ' rather than finalization. components is Nothing when the designer added none, which
            ' the IsNot check allows for.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses.
    ''' Assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label_ACC_MAX As System.Windows.Forms.Label
    Friend WithEvents Label_ACC_CUR As System.Windows.Forms.Label
    Friend WithEvents Label_ACC_MIN As System.Windows.Forms.Label
    Friend WithEvents Button_Image As System.Windows.Forms.Button
    Friend WithEvents TextBox_OUT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_OUT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PowerPacks RectangleShape only draws when it sits inside a ShapeContainer on the form.
    ''' </summary>
    Friend WithEvents RectangleShape10 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button_APPLY_ACC As System.Windows.Forms.Button
    Friend WithEvents Button_READ_ACC As System.Windows.Forms.Button
    Friend WithEvents ComboBox_OUT1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_ONTIME_OUT1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_OUT2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_ONTIME_OUT2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_BACKUP_BEFORE As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_BACKUP_AFTER As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label_Gavg As System.Windows.Forms.Label
    Friend WithEvents Label_ALgma As System.Windows.Forms.Label
    Friend WithEvents Label_Tgmax As System.Windows.Forms.Label
    Friend WithEvents Label_Gmax As System.Windows.Forms.Label
    Friend WithEvents Label_Tfso As System.Windows.Forms.Label
    Friend WithEvents Label_Vmde As System.Windows.Forms.Label
    Friend WithEvents Label_Tffo As System.Windows.Forms.Label
    Friend WithEvents Label_Vdes As System.Windows.Forms.Label
    Friend WithEvents Label_ALfso As System.Windows.Forms.Label
    Friend WithEvents Label_ALffo As System.Windows.Forms.Label
    Friend WithEvents Label_Vmas As System.Windows.Forms.Label
    Friend WithEvents Label_Vasc As System.Windows.Forms.Label
    Friend WithEvents Label_Tdes As System.Windows.Forms.Label
    Friend WithEvents Label_Tasc As System.Windows.Forms.Label
    Friend WithEvents Label_ALvma As System.Windows.Forms.Label
    Friend WithEvents Label_ALmax As System.Windows.Forms.Label
    Friend WithEvents Label_Xep As System.Windows.Forms.Label
    Friend WithEvents Label_Xsp As System.Windows.Forms.Label
    Friend WithEvents Button_PLOT As System.Windows.Forms.Button
    Friend WithEvents TextBox_Ymax As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Ymin As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Xmax As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Xmin As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label_Tbo As System.Windows.Forms.Label
    Friend WithEvents Label_ALbo As System.Windows.Forms.Label
    Friend WithEvents Label_Vbo As System.Windows.Forms.Label
    Friend WithEvents Label_Tvmax As System.Windows.Forms.Label
    ''' <summary>
    ''' The DataTables above are the kind of tabular source a DataVisualization Chart can bind its
    ''' series to.
    ''' </summary>
    Friend WithEvents Chart_VEL As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox_Progress As System.Windows.Forms.TextBox
End Class
