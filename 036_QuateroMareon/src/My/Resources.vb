Namespace My.Resources

    ''' <summary>
    ''' The button images of MareonMain: each a plain symbol drawn in code (a letter on a coloured
    ''' square), as the image files are in no folder.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property Auftrageingang As Bitmap
            Get
                Return Symbol("A", Color.SteelBlue)
            End Get
        End Property

        Friend ReadOnly Property RechnungSenden As Bitmap
            Get
                Return Symbol("R", Color.SeaGreen)
            End Get
        End Property

        Friend ReadOnly Property Festpreis As Bitmap
            Get
                Return Symbol("€", Color.DarkOrange)
            End Get
        End Property

        Friend ReadOnly Property Link As Bitmap
            Get
                Return Symbol("@", Color.SlateGray)
            End Get
        End Property

        Private Function Symbol(ByVal Zeichen As String, ByVal Farbe As Color) As Bitmap
            Dim b As New Bitmap(32, 32)
            Using g As Graphics = Graphics.FromImage(b), f As New Font(FontFamily.GenericSansSerif, 16, FontStyle.Bold), br As New SolidBrush(Farbe)
                g.FillRectangle(br, 2, 2, 28, 28)
                g.DrawString(Zeichen, f, Brushes.White, New RectangleF(0, 0, 32, 32), New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
            End Using
            Return b
        End Function

    End Module

End Namespace
