' STAND-IN: the Visual Basic Power Packs' oval shape (not to be had here), with the members the forms
' set (and a line's Anchor): an ellipse filled in one colour, drawn by its ShapeContainer, which passes a click inside its
' bounds on to the shape's Click event.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Enum FillStyle
        Transparent = 0
        Solid = 1
    End Enum

    Public Class OvalShape
        Inherits Shape
        Public Property Location As System.Drawing.Point
        Public Property Size As System.Drawing.Size
        Public Property BorderColor As System.Drawing.Color = System.Drawing.SystemColors.WindowText
        Public Property FillColor As System.Drawing.Color = System.Drawing.Color.White
        Public Property FillGradientColor As System.Drawing.Color
        Public Property FillStyle As FillStyle = FillStyle.Transparent
        Public Event Click As System.EventHandler

        Friend Sub KlickMelden()
            RaiseEvent Click(Me, System.EventArgs.Empty)
        End Sub

        Friend Overrides Sub Zeichnen(ByVal g As System.Drawing.Graphics)
            Dim r As New System.Drawing.Rectangle(Location, Size)
            If FillStyle = FillStyle.Solid Then
                Using b As New System.Drawing.SolidBrush(FillColor)
                    g.FillEllipse(b, r)
                End Using
            End If
            Using p As New System.Drawing.Pen(BorderColor)
                g.DrawEllipse(p, r)
            End Using
        End Sub
    End Class

    Partial Public Class LineShape
        Public Property Anchor As System.Windows.Forms.AnchorStyles = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left
    End Class

    Partial Public Class ShapeContainer
        Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each s As Shape In Shapes
                Dim o As OvalShape = TryCast(s, OvalShape)
                If o IsNot Nothing AndAlso New System.Drawing.Rectangle(o.Location, o.Size).Contains(e.Location) Then o.KlickMelden()
            Next
        End Sub
    End Class

End Namespace
