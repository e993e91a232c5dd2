''' <summary>The suppliers of the article with their purchase terms (Artikel Einkauf).</summary>
Public Class ArtikelDetailsLieferant
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM [Artikel Einkauf] WHERE Artikelident={0}", True)
    End Sub

End Class
