''' <summary>The articles linked to the article (Artikel_Verknüpfung).</summary>
Public Class ArtikelDetailsVerknüpfungen
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM Artikel_Verknüpfung WHERE Artikelident={0}", True)
    End Sub

End Class
