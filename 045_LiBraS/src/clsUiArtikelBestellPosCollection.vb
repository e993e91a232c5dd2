' Overrides the factory so that positions loaded by the base collection come out as bindable
' clsUiArtikelBestellPos objects. Each one gets a clsUiArtikel built from the article row that
' matches its Artikelident.
Option Explicit On
Option Infer Off

Imports LiBraS.Artikel.Datenzugriff

Public Class clsUiArtikelBestellPosCollection
  Inherits clsArtikelBestellPosCollection

  Public Sub New(ByVal P As clsUiArtikelBestellVorgang)
    MyBase.New(P)
  End Sub

  Public Overrides Function CreateArtikelBestellPos(ByVal BestVorgang As clsArtikelBestellVorgang, ByVal R As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow) As clsArtikelBestellPos
    Dim objPos As New clsUiArtikelBestellPos(BestVorgang, R)
    objPos.Artikel = New clsUiArtikel(objDTArtikel.FindByArtikelident(R.Artikelident))
    Return objPos
  End Function

End Class
