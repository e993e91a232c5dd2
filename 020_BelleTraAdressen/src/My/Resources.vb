Namespace My.Resources

    ''' <summary>
    ''' This assembly's resources: the window icons of the address and staff batch windows and the
    ''' supplier image of the address tree, drawn as a coloured tile with a letter.
    ''' </summary>
    Friend Module Resources

        Private Function Kachel(Farbe As Color, Buchstabe As String, Groesse As Integer) As Bitmap
            Dim bmp As New Bitmap(Groesse, Groesse)
            Using g As Graphics = Graphics.FromImage(bmp), b As New SolidBrush(Farbe), f As New Font(FontFamily.GenericSansSerif, Groesse \ 2, FontStyle.Bold, GraphicsUnit.Pixel)
                g.FillRectangle(b, 1, 1, Groesse - 2, Groesse - 2)
                g.DrawString(Buchstabe, f, Brushes.White, New RectangleF(0, 0, Groesse, Groesse), New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
            End Using
            Return bmp
        End Function

        Friend ReadOnly Property EvrovanAdressen As Icon
            Get
                Return Icon.FromHandle(Kachel(Color.SteelBlue, "A", 32).GetHicon())
            End Get
        End Property

        Friend ReadOnly Property EvrovanPersonal As Icon
            Get
                Return Icon.FromHandle(Kachel(Color.SeaGreen, "P", 32).GetHicon())
            End Get
        End Property

        Friend ReadOnly Property Lieferanten_32 As Image
            Get
                Return Kachel(Color.DarkOrange, "L", 32)
            End Get
        End Property

    End Module

End Namespace
