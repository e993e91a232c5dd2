''' <summary>The purchase discount tiers of the article (Artikel_EKStaffelrabatte).</summary>
Public Class ArtikelDetailsEKStaffelrabatte
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM Artikel_EKStaffelrabatte WHERE Artikelident={0}", True)
    End Sub

End Class
