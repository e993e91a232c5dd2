' Serves the planner's windows their images by name from the base's menu images. Each property
' hands its key to Bild, which asks App.Bilder for the menu image and copies it into a new Bitmap,
' or builds an empty one when the key is unknown. No property caches its result, so every read
' makes a fresh Bitmap. A key with no image shows up only as a blank icon, never as an error.
Namespace My.Resources

    ''' <summary>
    ''' The images the planner's windows take from the resources: the base's menu image of the same
    ''' name where it has one, otherwise an empty 16x16 image.
    ''' </summary>
    Friend Module Resources

        ''' <summary>
        ''' Every property goes through this one lookup. When GetMenueImage gives Nothing it returns
        ''' a 16x16 blank; otherwise it returns a new Bitmap drawn from that image. The caller
        ''' therefore owns the result and may dispose it without affecting the base's image.
        ''' </summary>
        Private Function Bild(ByVal Name As String) As Bitmap
            Dim img As Image = Quatero.Basis.App.Bilder.GetMenueImage(Name)
            If img Is Nothing Then Return New Bitmap(16, 16)
            Return New Bitmap(img)
        End Function

        ''' <summary>
        ''' The key sent to Bild is the quoted string, not the property name. A property may be
        ''' renamed freely, but the string must match the base's menu image key exactly; a mismatch
        ''' gives a blank 16x16 image with no message.
        ''' </summary>
        Friend ReadOnly Property Abgleich_24 As Bitmap
            Get
                Return Bild("Abgleich_24")
            End Get
        End Property
        Friend ReadOnly Property Bearbeiten As Bitmap
            Get
                Return Bild("Bearbeiten")
            End Get
        End Property
        Friend ReadOnly Property BtnDrucken As Bitmap
            Get
                Return Bild("BtnDrucken")
            End Get
        End Property
        Friend ReadOnly Property Exel As Bitmap
            Get
                Return Bild("Exel")
            End Get
        End Property
        Friend ReadOnly Property Google24 As Bitmap
            Get
                Return Bild("Google24")
            End Get
        End Property
        Friend ReadOnly Property Kalender As Bitmap
            Get
                Return Bild("Kalender")
            End Get
        End Property
        Friend ReadOnly Property ListenDruckenMn As Bitmap
            Get
                Return Bild("ListenDruckenMn")
            End Get
        End Property
        Friend ReadOnly Property MonteurKalender As Bitmap
            Get
                Return Bild("MonteurKalender")
            End Get
        End Property
        Friend ReadOnly Property OK As Bitmap
            Get
                Return Bild("OK")
            End Get
        End Property
        Friend ReadOnly Property OKs As Bitmap
            Get
                Return Bild("OKs")
            End Get
        End Property
        Friend ReadOnly Property PfeilNachOben As Bitmap
            Get
                Return Bild("PfeilNachOben")
            End Get
        End Property
        Friend ReadOnly Property PfeilNachUnten As Bitmap
            Get
                Return Bild("PfeilNachUnten")
            End Get
        End Property
        Friend ReadOnly Property Refresh As Bitmap
            Get
                Return Bild("Refresh")
            End Get
        End Property
        Friend ReadOnly Property Save As Bitmap
            Get
                Return Bild("Save")
            End Get
        End Property
        Friend ReadOnly Property SuchenBtn As Bitmap
            Get
                Return Bild("SuchenBtn")
            End Get
        End Property
        Friend ReadOnly Property SuchenMn As Bitmap
            Get
                Return Bild("SuchenMn")
            End Get
        End Property
        Friend ReadOnly Property TagesansichtMn As Bitmap
            Get
                Return Bild("TagesansichtMn")
            End Get
        End Property
        Friend ReadOnly Property TerminNeuMn As Bitmap
            Get
                Return Bild("TerminNeuMn")
            End Get
        End Property
        Friend ReadOnly Property Terminplaner_24 As Bitmap
            Get
                Return Bild("Terminplaner_24")
            End Get
        End Property
        Friend ReadOnly Property VerwaltungMn As Bitmap
            Get
                Return Bild("VerwaltungMn")
            End Get
        End Property
        Friend ReadOnly Property VorschauBtn As Bitmap
            Get
                Return Bild("VorschauBtn")
            End Get
        End Property
        Friend ReadOnly Property WochenansichtMn As Bitmap
            Get
                Return Bild("WochenansichtMn")
            End Get
        End Property
        Friend ReadOnly Property WochenansichtNeuMn As Bitmap
            Get
                Return Bild("WochenansichtNeuMn")
            End Get
        End Property
        Friend ReadOnly Property WochentagMn As Bitmap
            Get
                Return Bild("WochentagMn")
            End Get
        End Property
        ''' <summary>
        ''' The blank fallback is 16x16 whatever number the key ends in, so a missing Erinnerung_8
        ''' or Abgleich_24 comes back as a 16x16 blank.
        ''' </summary>
        Friend ReadOnly Property Erinnerung_8 As Bitmap
            Get
                Return Bild("Erinnerung_8")
            End Get
        End Property
        Friend ReadOnly Property GoogleRot8 As Bitmap
            Get
                Return Bild("GoogleRot8")
            End Get
        End Property
        Friend ReadOnly Property Outlook8 As Bitmap
            Get
                Return Bild("Outlook8")
            End Get
        End Property
        Friend ReadOnly Property PfeilLinksKlein As Bitmap
            Get
                Return Bild("PfeilLinksKlein")
            End Get
        End Property
        Friend ReadOnly Property PfeilNachUntenGrauRand As Bitmap
            Get
                Return Bild("PfeilNachUntenGrauRand")
            End Get
        End Property
        Friend ReadOnly Property PfeilRechtsKlein As Bitmap
            Get
                Return Bild("PfeilRechtsKlein")
            End Get
        End Property
        ''' <summary>
        ''' Like the others, each read makes a new Bitmap, so code that reads one of these
        ''' properties in a loop or on every paint creates one object per read.
        ''' </summary>
        Friend ReadOnly Property Serie_8 As Bitmap
            Get
                Return Bild("Serie_8")
            End Get
        End Property
    End Module

End Namespace
