''' <summary>The keywords of the article (Artikel_Schlagworte).</summary>
Public Class ArtikelDetailsSchlagworte
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        ' True allows editing, adding and deleting; new rows default to this Artikelident.
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM Artikel_Schlagworte WHERE Artikelident={0}", True)
    End Sub

End Class
