''' <summary>The customer reservations of the article (Artikel_KundenReservierung_Details).</summary>
Public Class ArtikelDetailsReservierungen
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        ' {0} takes the Artikelident; False makes the grid read-only, with no adding or deleting.
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM Artikel_KundenReservierung_Details WHERE Artikelident={0}", False)
    End Sub

End Class
