' Every property calls Bild on each read, so each read returns a newly made bitmap that belongs to
' the caller. Bild asks the base's image store for the menu image under a lookup name. Some lookup
' names differ from the property names. When the store has no image, Bild returns a blank 16x16
' bitmap instead of Nothing, so callers never receive Nothing.
Namespace My.Resources

    ''' <summary>
    ''' The images the debtors' windows take from the resources: the base's menu image of the same
    ''' name where it has one, otherwise an empty 16x16 image.
    ''' </summary>
    Friend Module Resources

        ''' <summary>
        ''' New Bitmap(img) draws a separate copy, so changing or disposing the result does not
        ''' touch the base's image.
        ''' </summary>
        Private Function Bild(ByVal Name As String) As Bitmap
            Dim img As Image = Quatero.Basis.App.Bilder.GetMenueImage(Name)
            If img Is Nothing Then Return New Bitmap(16, 16)
            Return New Bitmap(img)
        End Function

        Friend ReadOnly Property CheckBox As Bitmap
            Get
                Return Bild("CheckBox")
            End Get
        End Property
        Friend ReadOnly Property DebiUebersicht As Bitmap
            Get
                Return Bild("DebiUebersicht")
            End Get
        End Property
        Friend ReadOnly Property Dokumente As Bitmap
            Get
                Return Bild("Dokumente")
            End Get
        End Property
        Friend ReadOnly Property EnvelopeHS As Bitmap
            Get
                Return Bild("EnvelopeHS")
            End Get
        End Property
        Friend ReadOnly Property FiBuExport As Bitmap
            Get
                Return Bild("FiBuExport")
            End Get
        End Property
        Friend ReadOnly Property Glocke As Bitmap
            Get
                Return Bild("Glocke")
            End Get
        End Property
        Friend ReadOnly Property Gutschrift As Bitmap
            Get
                Return Bild("Gutschrift")
            End Get
        End Property
        ''' <summary>
        ''' The lookup name drops the "Mn" suffix, as SicherheitMn and StapelMn do too.
        ''' </summary>
        Friend ReadOnly Property ListenDruckenMn As Bitmap
            Get
                Return Bild("ListenDrucken")
            End Get
        End Property
        Friend ReadOnly Property Refresh As Bitmap
            Get
                Return Bild("Refresh")
            End Get
        End Property
        ''' <summary>
        ''' The image is looked up as "Schloss", not under the property's name.
        ''' </summary>
        Friend ReadOnly Property Schloß_28 As Bitmap
            Get
                Return Bild("Schloss")
            End Get
        End Property
        Friend ReadOnly Property SicherheitMn As Bitmap
            Get
                Return Bild("Sicherheit")
            End Get
        End Property
        Friend ReadOnly Property SmallForm As Bitmap
            Get
                Return Bild("SmallForm")
            End Get
        End Property
        Friend ReadOnly Property Speichern As Bitmap
            Get
                Return Bild("Speichern")
            End Get
        End Property
        Friend ReadOnly Property StapelMn As Bitmap
            Get
                Return Bild("Stapel")
            End Get
        End Property

    End Module

End Namespace
