' Supplies this assembly's images as tiles drawn at run time instead of stored bitmaps. Every
' property calls Kachel with a colour, a letter and optionally a size, so each access returns a
' new bitmap.
Namespace My.Resources

    ''' <summary>
    ''' This assembly's images (buttons of the bug list): each drawn as a coloured tile with a
    ''' letter.
    ''' </summary>
    Friend Module Resources

        ''' <summary>
        ''' Fills a square inset by one pixel, leaving a one-pixel transparent edge, and centres the
        ''' letter in white at half the size: a size of 32 gives a 30×30 tile with a 16-pixel
        ''' letter, a size of 16 an 8-pixel letter.
        ''' </summary>
        Private Function Kachel(Farbe As Color, Buchstabe As String, Optional Groesse As Integer = 32) As Bitmap
            Dim bmp As New Bitmap(Groesse, Groesse)
            Using g As Graphics = Graphics.FromImage(bmp), b As New SolidBrush(Farbe), f As New Font(FontFamily.GenericSansSerif, Groesse \ 2, FontStyle.Bold, GraphicsUnit.Pixel)
                g.FillRectangle(b, 1, 1, Groesse - 2, Groesse - 2)
                g.DrawString(Buchstabe, f, Brushes.White, New RectangleF(0, 0, Groesse, Groesse), New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
            End Using
            Return bmp
        End Function

        ''' <summary>
        ''' Neither these tiles nor the bitmaps are cached; each caller gets its own bitmap.
        ''' </summary>
        Friend ReadOnly Property symbol218_32x32 As Bitmap
            Get
                Return Kachel(Color.SteelBlue, "M")
            End Get
        End Property
        Friend ReadOnly Property symbol156_32x32 As Bitmap
            Get
                Return Kachel(Color.SteelBlue, "A")
            End Get
        End Property
        Friend ReadOnly Property OK As Bitmap
            Get
                Return Kachel(Color.SeaGreen, "✓")
            End Get
        End Property
        Friend ReadOnly Property symbol44_32x32 As Bitmap
            Get
                Return Kachel(Color.Goldenrod, "N")
            End Get
        End Property
        Friend ReadOnly Property Drucken_32 As Bitmap
            Get
                Return Kachel(Color.DimGray, "D")
            End Get
        End Property
        Friend ReadOnly Property Vorschau As Bitmap
            Get
                ' One of the 16-pixel tiles.
                Return Kachel(Color.DimGray, "V", 16)
            End Get
        End Property
        Friend ReadOnly Property Drucker As Bitmap
            Get
                Return Kachel(Color.DimGray, "D", 16)
            End Get
        End Property
        Friend ReadOnly Property ListenDrucken_32 As Bitmap
            Get
                Return Kachel(Color.DimGray, "L")
            End Get
        End Property
        Friend ReadOnly Property Logeintrag32 As Bitmap
            Get
                Return Kachel(Color.Goldenrod, "L")
            End Get
        End Property
        Friend ReadOnly Property SuchenBtn As Bitmap
            Get
                Return Kachel(Color.SteelBlue, "S")
            End Get
        End Property

    End Module

End Namespace
