''' <summary>
''' Holds one record's values as mutable auto-properties with no behavior of its own, so callers
''' fill and read them directly. Every property starts from a non-Nothing default, with strings as
''' empty text, numbers as zero and flags as False, so a new instance can be read without null
''' checks. A nested structure supplies two single-letter string constants.
''' </summary>
Public Class PositionsSatz
    ''' <summary>
    ''' Until assigned, this and the other String properties read as "" rather than Nothing.
    ''' </summary>
    Property KopfNummer As String = ""
    Property LaufendeNummer As Integer = 0
    Property PositionsNummer As String = ""
    Property MatchCode As String = ""
    Property HKZ As String = ""
    Property Bezeichnung As String = ""
    Property BestellNummer As String = ""
    Property Text1 As String = ""
    Property Text2 As String = ""
    Property Text3 As String = ""
    Property Langtext As String = ""
    ''' <summary>
    ''' Amounts and quantities start at 0.0, so an unset value enters arithmetic as zero.
    ''' </summary>
    Property Ek As Double = 0.0
    Property Vk1 As Double = 0.0
    Property Vk2 As Double = 0.0
    Property Multi As Double = 0.0
    Property Rabatt As Double = 0.0
    Property Stueck As Double = 0.0
    Property LohnMinuten As Double = 0.0
    Property Kennziffer As String = ""
    Property VonPos As Integer = 0
    Property BisPos As Integer = 0
    Property Paket As String = ""
    Property Kopieren As Boolean = False
    Property Gedruckt As Boolean = False
    Property Verarbeitet As Boolean = False
    Property Mwst As String = ""
    Property MengenEinheit As String = ""
    Property ArtikelIdent As Integer = 0
    Property MultiZuschlag As Double = 0.0
    Property Zähler As Integer = 0
    Property Langtext_Drucken As Boolean = False
    Property Lagernummer As Integer = 0
    Property AlternativeArtikelNr As String = ""
    Property ArtikelNummer As String = ""
    Property LagerGebucht As Boolean = False
    Property ZuschlGr As String = ""
    Property ID As Integer = 0
    Property PaketMenge As Double = 0.0
    Property ArtikelZuschlagUnterdrücken As Boolean = False
    Property Mareon_LeistungsSchlüssel As String = ""
    Property Kupferpreis As Double = 0
    Property Provision As Boolean = False
    Property KennungString As String = ""
    Property Kennung As Short = 0
    Property PaketPreis As Double = 0.0
    Property Para35Anteil As Double = 0.0
    Property Brutto As Double = 0.0

#Region "Kalkulationsarten für Artikel und Lohn"
    ''' <summary>
    ''' Holds only constants, so callers write PositionsSatz.KalkulatiosArten.Listenpreis without
    ''' creating an instance.
    ''' </summary>
    Structure KalkulatiosArten
        Public Const Listenpreis As String = ("L")
        Public Const Zuschlagspreis As String = ("Z")
    End Structure
#End Region
End Class
