''' <summary>The dimensions of the article row.</summary>
Public Class ArtikelDetailsAbmessungen
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "Gewicht", "Höhe", "breite", "Tiefe", "Groesse")
    End Sub

End Class
