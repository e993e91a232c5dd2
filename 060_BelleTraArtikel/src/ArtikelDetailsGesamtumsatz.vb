''' <summary>The sales figures of the article (Artikel_UmsatzZahlen).</summary>
Public Class ArtikelDetailsGesamtumsatz
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM Artikel_UmsatzZahlen WHERE ArtikelIdent={0}", False)
    End Sub

End Class
