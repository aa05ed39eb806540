' Stand-in for Microsoft.VisualBasic.PowerPacks, which is not to be had here. It holds only what
' cntrl_UND.Designer.vb and cntrl_ODER.Designer.vb use; ShapeContainer paints the ovals.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Only Opaque is declared here, while the library also has Transparent, its default; a new
    ''' shape's BackStyle is 0 and is painted unfilled, as the library paints Transparent.
    ''' </summary>
    Public Enum BackStyle
        Opaque = 1
    End Enum

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BackStyle As BackStyle
        Public Property BorderColor As Color
        Public Property FillColor As Color
        Public Property FillGradientColor As Color
        Public Property Location As Point
        Public Property Size As Size
    End Class

    Public Class OvalShape
        Inherits Shape
    End Class

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        ' The ovals scale with the block, as its panel does when the form's font differs.
        Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each Oval As Shape In Shapes
                Oval.Location = New Point(CInt(Oval.Location.X * factor.Width), CInt(Oval.Location.Y * factor.Height))
                Oval.Size = New Size(CInt(Oval.Size.Width * factor.Width), CInt(Oval.Size.Height * factor.Height))
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each Oval As OvalShape In Shapes.OfType(Of OvalShape)()
                Dim Bounds As New Rectangle(Oval.Location, Oval.Size)
                If Oval.BackStyle = BackStyle.Opaque Then
                    Using Brush As New SolidBrush(Oval.BackColor)
                        e.Graphics.FillEllipse(Brush, Bounds)
                    End Using
                End If
                Using Pen As New Pen(Oval.BorderColor)
                    e.Graphics.DrawEllipse(Pen, Bounds)
                End Using
            Next
        End Sub
    End Class
End Namespace
