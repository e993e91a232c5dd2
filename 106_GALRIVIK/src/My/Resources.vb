' The program's pictures (buttons, menus, logos). The image files are not among the project's files:
' each picture is drawn here as a small plain bitmap with the first letter of its name.
Namespace My.Resources

    ''' <summary>
    ''' Each property below builds a new bitmap on every read; nothing is cached. Two reads of one
    ''' property give two distinct objects, and the caller holds the one it got.
    ''' </summary>
    Friend Module Resources

        ''' <summary>
        ''' Draws on a 16 by 16 bitmap in the default 32-bit ARGB format, whose pixels start
        ''' transparent, so everything outside the letter stays see-through.
        ''' </summary>
        Private Function Bild(ByVal name As String) As System.Drawing.Bitmap
            Dim bmp As New System.Drawing.Bitmap(16, 16)
            ' The Graphics is disposed once drawing ends; the bitmap itself is returned
            ' undisposed.
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                ' Leading underscores are dropped before the letter is taken, so _stop gives S,
                ' not an underscore. A name that is empty or made only of underscores would make
                ' Substring throw; every name passed below has another character. The letter is
                ' drawn in dark grey at (1,1).
                g.DrawString(name.TrimStart("_"c).Substring(0, 1).ToUpper, System.Drawing.SystemFonts.DefaultFont, System.Drawing.Brushes.DimGray, 1, 1)
            End Using
            Return bmp
        End Function

        ''' <summary>
        ''' Gives A. ArtikelDetails, amazon and ausblenden draw the same letter, so these four
        ''' pictures look identical.
        ''' </summary>
        Friend ReadOnly Property AbeBooks As System.Drawing.Bitmap
            Get
                Return Bild("AbeBooks")
            End Get
        End Property
        Friend ReadOnly Property ArtikelDetails As System.Drawing.Bitmap
            Get
                Return Bild("ArtikelDetails")
            End Get
        End Property
        ''' <summary>
        ''' Gives B, as do Buch, bestellen, book, booklooker, bratavan and buchfreund, so none of
        ''' these seven can be told apart.
        ''' </summary>
        Friend ReadOnly Property Bestellbuch As System.Drawing.Bitmap
            Get
                Return Bild("Bestellbuch")
            End Get
        End Property
        Friend ReadOnly Property Buch As System.Drawing.Bitmap
            Get
                Return Bild("Buch")
            End Get
        End Property
        ''' <summary>
        ''' Both logo properties draw the same 16 by 16 G. The size is fixed in Bild and does not
        ''' depend on the name.
        ''' </summary>
        Friend ReadOnly Property GALRIVIK_LOGO As System.Drawing.Bitmap
            Get
                Return Bild("GALRIVIK_LOGO")
            End Get
        End Property
        Friend ReadOnly Property GALRIVIK_LOGO_SMALL As System.Drawing.Bitmap
            Get
                Return Bild("GALRIVIK_LOGO_SMALL")
            End Get
        End Property
        ''' <summary>
        ''' Gives K, the same as KOE, Kunden, keyboard and koenemann.
        ''' </summary>
        Friend ReadOnly Property KNV As System.Drawing.Bitmap
            Get
                Return Bild("KNV")
            End Get
        End Property
        Friend ReadOnly Property KOE As System.Drawing.Bitmap
            Get
                Return Bild("KOE")
            End Get
        End Property
        Friend ReadOnly Property Kunden As System.Drawing.Bitmap
            Get
                Return Bild("Kunden")
            End Get
        End Property
        ''' <summary>
        ''' Gives L, shared with Loeschen, link, loading and logo.
        ''' </summary>
        Friend ReadOnly Property LiBraS As System.Drawing.Bitmap
            Get
                Return Bild("LiBraS")
            End Get
        End Property
        Friend ReadOnly Property Loeschen As System.Drawing.Bitmap
            Get
                Return Bild("Loeschen")
            End Get
        End Property
        ''' <summary>
        ''' Q is drawn by this property alone, so it is the only picture here with a letter of its
        ''' own among the Q names.
        ''' </summary>
        Friend ReadOnly Property Question As System.Drawing.Bitmap
            Get
                Return Bild("Question")
            End Get
        End Property
        ''' <summary>
        ''' Gives S. Settings, SlideShow, the six star pictures, _stop, sort_down, sort_up and
        ''' support draw the same letter.
        ''' </summary>
        Friend ReadOnly Property Search As System.Drawing.Bitmap
            Get
                Return Bild("Search")
            End Get
        End Property
        Friend ReadOnly Property Settings As System.Drawing.Bitmap
            Get
                Return Bild("Settings")
            End Get
        End Property
        Friend ReadOnly Property SlideShow As System.Drawing.Bitmap
            Get
                Return Bild("SlideShow")
            End Get
        End Property
        ''' <summary>
        ''' The six star ratings from 0 to 5 all draw S, so the picture shows no rating.
        ''' </summary>
        Friend ReadOnly Property Stern0von5 As System.Drawing.Bitmap
            Get
                Return Bild("Stern0von5")
            End Get
        End Property
        Friend ReadOnly Property Stern1von5 As System.Drawing.Bitmap
            Get
                Return Bild("Stern1von5")
            End Get
        End Property
        Friend ReadOnly Property Stern2von5 As System.Drawing.Bitmap
            Get
                Return Bild("Stern2von5")
            End Get
        End Property
        Friend ReadOnly Property Stern3von5 As System.Drawing.Bitmap
            Get
                Return Bild("Stern3von5")
            End Get
        End Property
        Friend ReadOnly Property Stern4von5 As System.Drawing.Bitmap
            Get
                Return Bild("Stern4von5")
            End Get
        End Property
        Friend ReadOnly Property Stern5von5 As System.Drawing.Bitmap
            Get
                Return Bild("Stern5von5")
            End Get
        End Property
        Friend ReadOnly Property _stop As System.Drawing.Bitmap
            Get
                Return Bild("_stop")
            End Get
        End Property
        ''' <summary>
        ''' A lower-case name still gives an upper-case letter because of ToUpper: amazon draws A.
        ''' </summary>
        Friend ReadOnly Property amazon As System.Drawing.Bitmap
            Get
                Return Bild("amazon")
            End Get
        End Property
        Friend ReadOnly Property ausblenden As System.Drawing.Bitmap
            Get
                Return Bild("ausblenden")
            End Get
        End Property
        Friend ReadOnly Property bestellen As System.Drawing.Bitmap
            Get
                Return Bild("bestellen")
            End Get
        End Property
        Friend ReadOnly Property book As System.Drawing.Bitmap
            Get
                Return Bild("book")
            End Get
        End Property
        Friend ReadOnly Property booklooker As System.Drawing.Bitmap
            Get
                Return Bild("booklooker")
            End Get
        End Property
        Friend ReadOnly Property bratavan As System.Drawing.Bitmap
            Get
                Return Bild("bratavan")
            End Get
        End Property
        Friend ReadOnly Property buchfreund As System.Drawing.Bitmap
            Get
                Return Bild("buchfreund")
            End Get
        End Property
        ''' <summary>
        ''' Gives C, the same as close and connect.
        ''' </summary>
        Friend ReadOnly Property check As System.Drawing.Bitmap
            Get
                Return Bild("check")
            End Get
        End Property
        Friend ReadOnly Property close As System.Drawing.Bitmap
            Get
                Return Bild("close")
            End Get
        End Property
        Friend ReadOnly Property connect As System.Drawing.Bitmap
            Get
                Return Bild("connect")
            End Get
        End Property
        ''' <summary>
        ''' Gives D, shared only with dot_grey.
        ''' </summary>
        Friend ReadOnly Property database As System.Drawing.Bitmap
            Get
                Return Bild("database")
            End Get
        End Property
        Friend ReadOnly Property dot_grey As System.Drawing.Bitmap
            Get
                Return Bild("dot_grey")
            End Get
        End Property
        ''' <summary>
        ''' Gives E, as do ec, edelweiss, edit, einblenden and email1: six identical pictures.
        ''' </summary>
        Friend ReadOnly Property ebook As System.Drawing.Bitmap
            Get
                Return Bild("ebook")
            End Get
        End Property
        Friend ReadOnly Property ec As System.Drawing.Bitmap
            Get
                Return Bild("ec")
            End Get
        End Property
        Friend ReadOnly Property edelweiss As System.Drawing.Bitmap
            Get
                Return Bild("edelweiss")
            End Get
        End Property
        Friend ReadOnly Property edit As System.Drawing.Bitmap
            Get
                Return Bild("edit")
            End Get
        End Property
        Friend ReadOnly Property einblenden As System.Drawing.Bitmap
            Get
                Return Bild("einblenden")
            End Get
        End Property
        Friend ReadOnly Property email1 As System.Drawing.Bitmap
            Get
                Return Bild("email1")
            End Get
        End Property
        ''' <summary>
        ''' Gives F, shared with finden.
        ''' </summary>
        Friend ReadOnly Property facebook As System.Drawing.Bitmap
            Get
                Return Bild("facebook")
            End Get
        End Property
        Friend ReadOnly Property finden As System.Drawing.Bitmap
            Get
                Return Bild("finden")
            End Get
        End Property
        ''' <summary>
        ''' H is drawn by this property alone.
        ''' </summary>
        Friend ReadOnly Property hilfestellung As System.Drawing.Bitmap
            Get
                Return Bild("hilfestellung")
            End Get
        End Property
        ''' <summary>
        ''' Gives I, shared with info.
        ''' </summary>
        Friend ReadOnly Property import As System.Drawing.Bitmap
            Get
                Return Bild("import")
            End Get
        End Property
        Friend ReadOnly Property info As System.Drawing.Bitmap
            Get
                Return Bild("info")
            End Get
        End Property
        Friend ReadOnly Property keyboard As System.Drawing.Bitmap
            Get
                Return Bild("keyboard")
            End Get
        End Property
        Friend ReadOnly Property koenemann As System.Drawing.Bitmap
            Get
                Return Bild("koenemann")
            End Get
        End Property
        Friend ReadOnly Property link As System.Drawing.Bitmap
            Get
                Return Bild("link")
            End Get
        End Property
        Friend ReadOnly Property loading As System.Drawing.Bitmap
            Get
                Return Bild("loading")
            End Get
        End Property
        Friend ReadOnly Property logo As System.Drawing.Bitmap
            Get
                Return Bild("logo")
            End Get
        End Property
        ''' <summary>
        ''' Gives M, the same as menu and minus.
        ''' </summary>
        Friend ReadOnly Property maximize As System.Drawing.Bitmap
            Get
                Return Bild("maximize")
            End Get
        End Property
        Friend ReadOnly Property menu As System.Drawing.Bitmap
            Get
                Return Bild("menu")
            End Get
        End Property
        Friend ReadOnly Property minus As System.Drawing.Bitmap
            Get
                Return Bild("minus")
            End Get
        End Property
        ''' <summary>
        ''' N is drawn by this property alone; the mixed case of the name plays no part.
        ''' </summary>
        Friend ReadOnly Property neuesDokument As System.Drawing.Bitmap
            Get
                Return Bild("neuesDokument")
            End Get
        End Property
        ''' <summary>
        ''' Gives P, shared with pfeilrunter, plus and print.
        ''' </summary>
        Friend ReadOnly Property parking As System.Drawing.Bitmap
            Get
                Return Bild("parking")
            End Get
        End Property
        Friend ReadOnly Property pfeilrunter As System.Drawing.Bitmap
            Get
                Return Bild("pfeilrunter")
            End Get
        End Property
        Friend ReadOnly Property plus As System.Drawing.Bitmap
            Get
                Return Bild("plus")
            End Get
        End Property
        Friend ReadOnly Property print As System.Drawing.Bitmap
            Get
                Return Bild("print")
            End Get
        End Property
        ''' <summary>
        ''' Gives R, shared with register.
        ''' </summary>
        Friend ReadOnly Property refresh As System.Drawing.Bitmap
            Get
                Return Bild("refresh")
            End Get
        End Property
        Friend ReadOnly Property register As System.Drawing.Bitmap
            Get
                Return Bild("register")
            End Get
        End Property
        ''' <summary>
        ''' The part after the underscore is ignored: sort_down and sort_up both give S, like the
        ''' other S pictures.
        ''' </summary>
        Friend ReadOnly Property sort_down As System.Drawing.Bitmap
            Get
                Return Bild("sort_down")
            End Get
        End Property
        Friend ReadOnly Property sort_up As System.Drawing.Bitmap
            Get
                Return Bild("sort_up")
            End Get
        End Property
        Friend ReadOnly Property support As System.Drawing.Bitmap
            Get
                Return Bild("support")
            End Get
        End Property
        ''' <summary>
        ''' Gives T, shared with trash.
        ''' </summary>
        Friend ReadOnly Property teamviewer As System.Drawing.Bitmap
            Get
                Return Bild("teamviewer")
            End Get
        End Property
        Friend ReadOnly Property trash As System.Drawing.Bitmap
            Get
                Return Bild("trash")
            End Get
        End Property
        ''' <summary>
        ''' Gives U, shared with user.
        ''' </summary>
        Friend ReadOnly Property umbreit As System.Drawing.Bitmap
            Get
                Return Bild("umbreit")
            End Get
        End Property
        Friend ReadOnly Property user As System.Drawing.Bitmap
            Get
                Return Bild("user")
            End Get
        End Property
        ''' <summary>
        ''' V is drawn by this property alone.
        ''' </summary>
        Friend ReadOnly Property vlb As System.Drawing.Bitmap
            Get
                Return Bild("vlb")
            End Get
        End Property
        ''' <summary>
        ''' Gives W, as do wait_font, wareneingang, window and world.
        ''' </summary>
        Friend ReadOnly Property wait As System.Drawing.Bitmap
            Get
                Return Bild("wait")
            End Get
        End Property
        Friend ReadOnly Property wait_font As System.Drawing.Bitmap
            Get
                Return Bild("wait_font")
            End Get
        End Property
        Friend ReadOnly Property wareneingang As System.Drawing.Bitmap
            Get
                Return Bild("wareneingang")
            End Get
        End Property
        Friend ReadOnly Property window As System.Drawing.Bitmap
            Get
                Return Bild("window")
            End Get
        End Property
        Friend ReadOnly Property world As System.Drawing.Bitmap
            Get
                Return Bild("world")
            End Get
        End Property

    End Module

End Namespace
