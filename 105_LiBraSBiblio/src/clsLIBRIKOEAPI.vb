''' <summary>
''' Könemann as sub-distributor of Bratavan: the same catalogue service, with its own access data.
''' </summary>
Public Class clsLIBRIKOEAPI
    Inherits clsBratavanApi

    ''' <summary>
    ''' The first hit for the ISBN as an article, or Nothing when the catalogue has none.
    ''' </summary>
    Public Function getArtikelViaResult(ByVal ISBN As String, ByVal LetztImportierteEintragen As Boolean, ByVal MitBild As Boolean) As clsBaseLiBraSArtikel
        objCurArtikel = Nothing
        If OpenDatabase() AndAlso StartISBNSearch(ISBN) Then
            objCurArtikel = New clsBaseLiBraSArtikel With {.LibrasLieferantNr = LieferantNr}
            GefundeneDatenÜbernehmen(MitBild)
        End If
        Return objCurArtikel
    End Function
End Class
