' Stand-in for Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs line and shape controls),
' which is not on NuGet. Only what the form designers set: a ShapeContainer control that paints its
' LineShape and RectangleShape items over the parent's background. The designers set the shapes
' before the form is shown and nothing changes them later, so a shape does not repaint by itself.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        Public Property SelectionColor As Color = SystemColors.Highlight

        Friend MustOverride Sub Disegna(g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Disegna(g As Graphics)
            Using p As New Pen(BorderColor, Math.Max(1, BorderWidth))
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' A box. With BackStyle Opaque it is filled with BackColor; FillColor and FillGradientColor only
    ''' take effect through a FillStyle, which nothing sets, so they are only kept.
    ''' </summary>
    Public Class RectangleShape
        Inherits Shape

        Public Property Location As Point
        Public Property Size As New Size(75, 23)
        Public Property BackColor As Color = SystemColors.Control
        Public Property BackStyle As BackStyle = BackStyle.Transparent
        Public Property FillColor As Color = Color.Black
        Public Property FillGradientColor As Color = Color.Black

        Friend Overrides Sub Disegna(g As Graphics)
            Dim r As New Rectangle(Location, Size)
            If BackStyle = BackStyle.Opaque Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Using p As New Pen(BorderColor, Math.Max(1, BorderWidth))
                g.DrawRectangle(p, r)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)

        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub
    End Class

    ''' <summary>A see-through control, placed behind the parent's other controls, on which the shapes are drawn.</summary>
    Public Class ShapeContainer
        Inherits UserControl

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
        End Sub

        Public ReadOnly Property Shapes As New ShapeCollection

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Disegna(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
