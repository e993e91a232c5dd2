''' <summary>The order numbers of the article at its suppliers (Artikel Einkauf).</summary>
Public Class ArtikelDetailsBestellNr
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT Artikelident, LieferantNr, BestellNr FROM [Artikel Einkauf] WHERE Artikelident={0}", True)
    End Sub

End Class
