' Supplies the images the forms request by resource name, each built through Bild from the base
' application's menu images. Every property read builds a new Bitmap, so nothing is cached and
' each caller receives its own object. Six menu keys each serve two properties; for example,
' Kalender_32 and Terminplaner_16 are built from the same key.
Namespace My.Resources

    ''' <summary>
    ''' The images the customer information forms take from the resources: the base's menu image
    ''' of the same subject (the keys the KIS tree uses), otherwise an empty 16x16 image.
    ''' </summary>
    Friend Module Resources

        ''' <summary>
        ''' A key missing from the menu images yields a blank 16x16 bitmap, so callers never receive
        ''' Nothing. Found images are copied at their own size, whatever size suffix the property
        ''' name carries.
        ''' </summary>
        Private Function Bild(ByVal Name As String) As Bitmap
            Dim img As Image = Quatero.Basis.App.Bilder.GetMenueImage(Name)
            If img Is Nothing Then Return New Bitmap(16, 16)
            Return New Bitmap(img)
        End Function

        ''' <summary>
        ''' KISDetailBestellung puts this image on its header; Maennle_MitKisten_32 is built from
        ''' the same key.
        ''' </summary>
        Friend ReadOnly Property Bestellwesen_16 As Bitmap
            Get
                Return Bild("Bestellwesen")
            End Get
        End Property
        Friend ReadOnly Property Brief As Bitmap
            Get
                Return Bild("Brief")
            End Get
        End Property
        Friend ReadOnly Property Brief_Dokument_32 As Bitmap
            Get
                Return Bild("Brief")
            End Get
        End Property
        Friend ReadOnly Property Debitor As Bitmap
            Get
                Return Bild("Debitor")
            End Get
        End Property
        ''' <summary>
        ''' Kalender_32 takes the Terminplaner menu image, the same key as Terminplaner_16.
        ''' </summary>
        Friend ReadOnly Property Kalender_32 As Bitmap
            Get
                Return Bild("Terminplaner")
            End Get
        End Property
        Friend ReadOnly Property KasseModul As Bitmap
            Get
                Return Bild("KasseModul")
            End Get
        End Property
        Friend ReadOnly Property Kassenbeleg_32 As Bitmap
            Get
                Return Bild("KasseModul")
            End Get
        End Property
        Friend ReadOnly Property Kreditor_16 As Bitmap
            Get
                Return Bild("Kreditor")
            End Get
        End Property
        Friend ReadOnly Property Maennle_MitEi_32 As Bitmap
            Get
                Return Bild("AdressenBlau")
            End Get
        End Property
        Friend ReadOnly Property Maennle_MitEuro_32 As Bitmap
            Get
                Return Bild("Debitor")
            End Get
        End Property
        Friend ReadOnly Property Maennle_MitGabel_oRand_32 As Bitmap
            Get
                Return Bild("AdressenBlau")
            End Get
        End Property
        Friend ReadOnly Property Maennle_MitKisten_32 As Bitmap
            Get
                Return Bild("Bestellwesen")
            End Get
        End Property
        ''' <summary>
        ''' KISDetailPreisspiegelBieter puts this image on its header.
        ''' </summary>
        Friend ReadOnly Property Preisspiegel_16 As Bitmap
            Get
                Return Bild("Preisspiegel")
            End Get
        End Property
        Friend ReadOnly Property Projekt_16 As Bitmap
            Get
                Return Bild("Projekt")
            End Get
        End Property
        ''' <summary>
        ''' KISDetailVorgänge puts this image on its header.
        ''' </summary>
        Friend ReadOnly Property Regie As Bitmap
            Get
                Return Bild("Regie")
            End Get
        End Property
        Friend ReadOnly Property Terminplaner_16 As Bitmap
            Get
                Return Bild("Terminplaner")
            End Get
        End Property

    End Module

End Namespace
