''' <summary>The subscriptions and continuations of the article (Buchabos).</summary>
Public Class ArtikelDetailsAboFortsetzung
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "SELECT * FROM Buchabos WHERE ArtikelIdent={0}", False)
    End Sub

End Class
