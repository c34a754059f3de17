' Stand-in for Microsoft.VisualBasic.PowerPacks (not to be had here): only the shape container
' and rectangle shapes that the main window's designer code makes. The container lies behind the
' window's other controls and draws each rectangle's border in its BorderColor.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property Location As Point
        Public Property Name As String
        Public Property Size As Size
    End Class

    Public Class RectangleShape
        Inherits Shape
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Private ReadOnly owner As ShapeContainer

        Friend Sub New(ByVal owner As ShapeContainer)
            Me.owner = owner
        End Sub

        Public Sub AddRange(ByVal shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
            owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                Using pen As New Pen(s.BorderColor)
                    e.Graphics.DrawRectangle(pen, New Rectangle(s.Location, s.Size))
                End Using
            Next
        End Sub
    End Class

End Namespace
