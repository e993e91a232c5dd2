''' <summary>
''' One position of a bundle article (a row of Artikel_Bundle) as ArtikelBase.BundleDaten reads it:
''' the head article, the position's EAN, VAT kind, price, quantity and kind of service.
''' </summary>
Public Class ArtikelBundleDaten
    Public Property KopfArtikelident As Long
    Public Property InternalIdent As Long
    Public Property IsHauptPos As Boolean
    Public Property EAN As String
    Public Property MWST As ArtikelBase.TypMwstArt
    Public Property VK As Double
    Public Property Anzahl As Double
    Public Property Bezeichnung As String
    Public Property Zollwarennummer As String
    Public Property Leistungsart As ArtikelBase.BundleLeistungsArt
End Class
