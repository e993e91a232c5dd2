''' <summary>The additional texts of the article row.</summary>
Public Class ArtikelDetailsZusatztext
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "Preisinfo", "Bemerkung")
    End Sub

End Class
