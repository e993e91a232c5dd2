' Lists a customer's small orders in the shared detail form. They are read through KISConnect with
' the chosen kind and the article-search flag, and the Betrag column is formatted as an amount.
Imports Quatero.Adressen.Allgemein
Imports Quatero.KundenInfoSystem.Allgemein

''' <summary>
''' The customer's small orders, all of them or those of one kind.
''' </summary>
Public Class KISDetailVorgänge
    Inherits KISDetailListe

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        MyBase.New(MainForm, KISBaum)
        KisHeaderLabel1.Image = My.Resources.Resources.Regie
    End Sub

    Public Sub ShowVorgänge(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean, Optional ByVal Art As Integer = -1)
        If Adr Is Nothing Then Exit Sub
        Dim Überschrift As String = "Regievorgänge"
        ' The default -1 keeps the general title; for example, Art 4 titles the list Gutschriften.
        If Art <> -1 Then Überschrift = New KISRegieauftrag.RegieArt(Art).GetBezeichnung
        ListeAnzeigen(Überschrift, KISConnect.GetRegieaufträgeListe(Adr, Art, MitArtikelSucheFilter), "Betrag")
    End Sub

End Class
