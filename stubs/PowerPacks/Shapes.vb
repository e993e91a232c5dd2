' STAND-IN: the Visual Basic Power Packs' shapes (not to be had here), with the members the forms
' set: a ShapeContainer is a transparent control that draws the lines it holds.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component
        Public Property Name As String
        Public Property Tag As Object
        ''' <summary>
        ''' Setting Parent here only stores the value. In the Power Packs, setting it also moves the
        ''' shape into that container's Shapes; here a shape joins a container only through
        ''' Shapes.Add or AddRange.
        ''' </summary>
        Public Property Parent As ShapeContainer
        Friend MustOverride Sub Zeichnen(ByVal g As System.Drawing.Graphics)
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer
        Public Property BorderColor As System.Drawing.Color = System.Drawing.SystemColors.WindowText
        Public Property BorderWidth As Integer = 1

        Friend Overrides Sub Zeichnen(ByVal g As System.Drawing.Graphics)
            Using p As New System.Drawing.Pen(BorderColor, BorderWidth)
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)
        Private ReadOnly m_Owner As ShapeContainer
        Friend Sub New(ByVal Owner As ShapeContainer)
            m_Owner = Owner
        End Sub
        Public Sub AddRange(ByVal Shapes As Shape())
            For Each s As Shape In Shapes
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = m_Owner
            m_Owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits System.Windows.Forms.UserControl
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, True)
            BackColor = System.Drawing.Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Zeichnen(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
