' Each getter calls Punkt, so every read draws a new bitmap instead of returning a cached one, and
' nothing here keeps or disposes it. The three lights differ only in fill colour.
Namespace My.Resources

    ''' <summary>
    ''' This assembly's resources: the rating lights of BonitätPictureBox, drawn as 16x16 dots.
    ''' </summary>
    Friend Module Resources

        Private Function Punkt(Farbe As Color) As Image
            Dim bmp As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bmp), b As New SolidBrush(Farbe)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                ' The 10-pixel circle starts at 3,3, which leaves a 3-pixel margin on every side
                ' of the square: 3 + 10 + 3 = 16.
                g.FillEllipse(b, 3, 3, 10, 10)
            End Using
            Return bmp
        End Function

        Friend ReadOnly Property dot_green As Image
            Get
                Return Punkt(Color.LimeGreen)
            End Get
        End Property

        Friend ReadOnly Property dot_yellow As Image
            Get
                Return Punkt(Color.Gold)
            End Get
        End Property

        Friend ReadOnly Property dot_red As Image
            Get
                Return Punkt(Color.Red)
            End Get
        End Property

    End Module

End Namespace
