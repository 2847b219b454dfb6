' Stand-in for System.Windows.Forms.DataVisualization.Charting: Mono's throws
' NotImplementedException from Chart.BeginInit and no served package provides it. A plain chart
' with only the members the program calls: it paints each series as a line through its points in
' order, Y scaled between AxisY Minimum and Maximum when they are set (else the points' own
' range), writes each point's Label in its LabelForeColor, and repaints when its points or axis
' limits change.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Linq

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Spline
    End Enum

    Public Enum IntervalAutoMode
        VariableCount
    End Enum

    Public Enum ScrollBarButtonStyles
        All
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)(Me)
        Public ReadOnly Property Series As New NamedCollection(Of Series)(Me)

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim plot As Rectangle = Rectangle.Inflate(ClientRectangle, -30, -20)
            e.Graphics.DrawRectangle(Pens.Gray, plot)
            For Each s As Series In Series
                If s.Points.Count = 0 Then Continue For
                Dim axis As Axis = ChartAreas(s.ChartArea).AxisY
                Dim low As Double = If(Double.IsNaN(axis.Minimum), s.Points.Min(Function(p) p.YValue), axis.Minimum)
                Dim high As Double = If(Double.IsNaN(axis.Maximum), s.Points.Max(Function(p) p.YValue), axis.Maximum)
                If high <= low Then high = low + 1
                Dim spots(s.Points.Count - 1) As PointF
                For k As Integer = 0 To spots.Length - 1
                    spots(k) = New PointF(plot.Left + k * plot.Width / Math.Max(1, spots.Length - 1),
                                          CSng(plot.Bottom - (s.Points(k).YValue - low) / (high - low) * plot.Height))
                Next
                ' Line colours are fixed by series position here, rather than taken from the
                ' chart's palette or a point's Color.
                Using pen As New Pen(If(Series.IndexOf(s) = 0, Color.SteelBlue, Color.DarkOrange), s.BorderWidth)
                    If spots.Length > 1 Then e.Graphics.DrawLines(pen, spots)
                End Using
                For k As Integer = 0 To spots.Length - 1
                    If s.Points(k).Label <> "" Then
                        Using brush As New SolidBrush(s.Points(k).LabelForeColor)
                            e.Graphics.DrawString(s.Points(k).Label, Font, brush, spots(k))
                        End Using
                    End If
                Next
            Next
        End Sub
    End Class

    ''' <summary>What the chart's areas and series share: a name to be found by, and the chart to repaint.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String
        Friend Chart As Chart

        Friend Sub Repaint()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)
        Private ReadOnly Owner As Chart

        Friend Sub New(owner As Chart)
            Me.Owner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                ' A name with no match gives Nothing here, where the library's indexer throws
                ' ArgumentException.
                Return Me.FirstOrDefault(Function(x) x.Name = name)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Chart = Owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property CursorX As New AxisCursor

        Public Sub New()
            AxisX = New Axis(Me)
            AxisY = New Axis(Me)
        End Sub
    End Class

    Public Class Axis
        Private ReadOnly Area As ChartArea
        Private Limits() As Double = {Double.NaN, Double.NaN}
        Public Property IntervalAutoMode As IntervalAutoMode
        ''' <summary>
        ''' Enabled is stored but never read here, so no grid lines or axis labels are drawn, unlike
        ''' the library's axis.
        ''' </summary>
        Public ReadOnly Property MajorGrid As New Switch
        Public ReadOnly Property LabelStyle As New Switch
        Public ReadOnly Property ScrollBar As New AxisScrollBar

        Friend Sub New(area As ChartArea)
            Me.Area = area
        End Sub

        Public Property Minimum As Double
            Get
                Return Limits(0)
            End Get
            Set(value As Double)
                Limits(0) = value
                Area.Repaint()
            End Set
        End Property

        Public Property Maximum As Double
            Get
                Return Limits(1)
            End Get
            Set(value As Double)
                Limits(1) = value
                Area.Repaint()
            End Set
        End Property
    End Class

    ''' <summary>An axis part that is only switched on or off: its grid, its labels.</summary>
    Public Class Switch
        Public Property Enabled As Boolean = True
    End Class

    Public Class AxisScrollBar
        Public Property ButtonStyle As ScrollBarButtonStyles
    End Class

    Public Class AxisCursor
        Public Property IsUserEnabled As Boolean
        Public Property IsUserSelectionEnabled As Boolean
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String
        ''' <summary>
        ''' Every chart type is drawn here as straight segments between points, where the library
        ''' draws Spline as a smoothed curve.
        ''' </summary>
        Public Property ChartType As SeriesChartType
        Public Property BorderWidth As Integer = 1
        ''' <summary>
        ''' Stored but never shown here; the library displays it when the pointer rests on the
        ''' series.
        ''' </summary>
        Public Property ToolTip As String
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)
        Private ReadOnly Owner As Series

        Friend Sub New(owner As Series)
            Me.Owner = owner
        End Sub

        Public Sub AddXY(xValue As Object, yValue As Object)
            Add(New DataPoint With {.XText = CStr(xValue), .YValue = CDbl(yValue)})
            Owner.Repaint()
        End Sub

        Public Shadows Sub Clear()
            MyBase.Clear()
            Owner.Repaint()
        End Sub
    End Class

    Public Class DataPoint
        Public Property XText As String
        Public Property YValue As Double
        Public Property BorderWidth As Integer = 1
        Public Property Color As Color
        Public Property Label As String = ""
        Public Property LabelForeColor As Color = Color.Black
    End Class

End Namespace
