Imports Quatero.Basis.Datenbank

''' <summary>
''' Article detail forms implement this and carry the shown Artikel with its SqlConnectResult.
''' </summary>
Public Interface IArtikelDetailForm

    Sub ShowArtikel(ByVal nArtikel As Artikel)
    Property Artikel As Artikel
    Property SqlRe As SqlConnectResult

    Sub SetDataChangesToMain()
    Sub RefreshAfterCancel()

End Interface
