''' <summary>The bibliographic details of the article row.</summary>
Public Class ArtikelDetailsDetails
    Inherits ArtikelDetailsEinfach

    ''' <summary>
    ''' Every name lacks a leading "?", so each column gets a text box.
    ''' </summary>
    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "Autor", "Untertitel", "Verlag", "Reihe", "BandNr", "Auflage", "Einband", "ErschJahr", "Seiten")
    End Sub

    ''' <summary>
    ''' Feld reads a dictionary and throws if "Reihe" were removed above.
    ''' </summary>
    Public ReadOnly Property txtReihe As Control
        Get
            Return Feld("Reihe")
        End Get
    End Property

End Class
