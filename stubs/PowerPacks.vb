' Stand-in for Microsoft.VisualBasic.PowerPacks, which cannot be had here: only the shape
' members the program calls. The container paints each rectangle's border in its BorderColor.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property BorderColor As Color = Color.Black
        Public Property Location As Point
        Public Property Name As String
        Public Property Size As Size
    End Class

    Public Class RectangleShape
        Inherits Shape
    End Class

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                If TypeOf s Is RectangleShape Then
                    Using p As New Pen(s.BorderColor)
                        e.Graphics.DrawRectangle(p, New Rectangle(s.Location, s.Size))
                    End Using
                End If
            Next
        End Sub
    End Class

End Namespace
