''' <summary>The season marks of the article (Artikel_Saisonkennzeichen).</summary>
Public Class ArtikelDetailsSaisonkennzeichen
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM Artikel_Saisonkennzeichen WHERE Artikelident={0}", True)
    End Sub

End Class
