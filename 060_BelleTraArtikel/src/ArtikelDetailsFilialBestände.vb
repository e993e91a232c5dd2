''' <summary>The stock of the article in the branches (Artikel_FilialBestände by ISBN).</summary>
Public Class ArtikelDetailsFilialBestände
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT f.Bezeichnung, b.Bestand, b.Reserviert, b.Bestellt FROM Artikel_FilialBestände AS b INNER JOIN Artikel_Filialen AS f ON b.FilialNr = f.FilialNr WHERE b.ISBN = (SELECT ISBN FROM Artikel WHERE Artikelident={0})", False)
    End Sub

End Class
