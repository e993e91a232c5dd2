''' <summary>The further EANs of the article with their packaging units (Artikel_EAN).</summary>
Public Class ArtikelDetailsEAN
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM Artikel_EAN WHERE Artikelident={0}", True)
    End Sub

End Class
