Namespace My.Resources

    ''' <summary>
    ''' This assembly's resources: the article image of the article tree, drawn as a coloured tile
    ''' with a letter.
    ''' </summary>
    Friend Module Resources

        Friend ReadOnly Property Lieferanten_32 As Image
            Get
                Dim bmp As New Bitmap(32, 32)
                Using g As Graphics = Graphics.FromImage(bmp), f As New Font(FontFamily.GenericSansSerif, 16, FontStyle.Bold, GraphicsUnit.Pixel)
                    g.FillRectangle(Brushes.DarkOrange, 1, 1, 30, 30)
                    g.DrawString("A", f, Brushes.White, New RectangleF(0, 0, 32, 32), New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
                End Using
                Return bmp
            End Get
        End Property

    End Module

End Namespace
