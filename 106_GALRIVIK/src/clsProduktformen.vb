''' <summary>
''' Holds a fixed lookup from two-character product form codes to display labels, filled once in the
''' constructor and handed out whole through a read-only property. Each instance builds its own
''' dictionary, and the property returns that same object rather than a copy, so entries a caller
''' adds or removes are seen by every later reader of this instance.
''' </summary>
Public Class clsProduktformen

#Region " Eigenschaften "

    ''' <summary>
    ''' Keys use the default case-sensitive comparer, so the code "Al" is found only with exactly
    ''' that casing, not as "AL".
    ''' </summary>
    Private dicProduktformen_VLB As Dictionary(Of String, String)

#End Region

#Region " Konstruktor "

    Public Sub New()
        dicProduktformen_VLB = New Dictionary(Of String, String)
        ' Add throws an ArgumentException on a repeated key, so every code in this list must be
        ' unique or construction fails.
        dicProduktformen_VLB.Add("00", "Hardware")
        dicProduktformen_VLB.Add("AA", "Kassette")
        dicProduktformen_VLB.Add("AC", "Audio-CD")
        dicProduktformen_VLB.Add("Al", "DVD-Audio")
        dicProduktformen_VLB.Add("BB", "Kunststoff/Gebunden/Halbleinen/Leinen")
        dicProduktformen_VLB.Add("BC", "Kartoniert/Broschiert")
        dicProduktformen_VLB.Add("BD", "Blätter/Kunststoff/Leinen/Ordner/Pergament")
        dicProduktformen_VLB.Add("BF", "Geheftet")
        dicProduktformen_VLB.Add("BG", "Halbleder/Leder")
        dicProduktformen_VLB.Add("BH", "Pappe")
        dicProduktformen_VLB.Add("CA", "(Land-)Karte")
        dicProduktformen_VLB.Add("CE", "Globus")
        dicProduktformen_VLB.Add("DA", "Download/MP3/Software")
        dicProduktformen_VLB.Add("DB", "CD-ROM")
        dicProduktformen_VLB.Add("DF", "Diskette")
        dicProduktformen_VLB.Add("DG", "E-Book")
        dicProduktformen_VLB.Add("DI", "DVD-ROM")
        dicProduktformen_VLB.Add("PC", "Kalender")
        dicProduktformen_VLB.Add("PD", "Box")
        dicProduktformen_VLB.Add("PK", "Poster")
        dicProduktformen_VLB.Add("PM", "Mappe")
        dicProduktformen_VLB.Add("VA", "Videokasette")
        dicProduktformen_VLB.Add("VI", "DVD-Video")
        dicProduktformen_VLB.Add("VN", "HD-DVD")
        dicProduktformen_VLB.Add("VO", "BluRay")
        dicProduktformen_VLB.Add("VP", "UMD für Sony")
        dicProduktformen_VLB.Add("WW", "Kassette (Medienmix z. B. Audio und Buch)")
        dicProduktformen_VLB.Add("WX", "Kassette (Package, Bundle, Verpackungseinheit)")
        dicProduktformen_VLB.Add("XL", "Shrink-wrapped pack")
        dicProduktformen_VLB.Add("ZA", "General merchandise General merchandise unspecified.")
        dicProduktformen_VLB.Add("ZB", "Doll")
        dicProduktformen_VLB.Add("ZC", "Soft toy Soft or plush toy")
        dicProduktformen_VLB.Add("ZD", "Toy")
        dicProduktformen_VLB.Add("ZE", "Game Board game, or other game (except computer game)")
        dicProduktformen_VLB.Add("ZF", "Textilien")
        dicProduktformen_VLB.Add("ZZ", "Nonbook")
    End Sub

#End Region

#Region " Dictionary "

    ''' <summary>
    ''' Indexing with a code that is not in the table throws a KeyNotFoundException, so callers
    ''' handling unknown codes need TryGetValue or ContainsKey.
    ''' </summary>
    Public ReadOnly Property VLB() As Dictionary(Of String, String)
        Get
            Return dicProduktformen_VLB
        End Get
    End Property

#End Region

End Class
