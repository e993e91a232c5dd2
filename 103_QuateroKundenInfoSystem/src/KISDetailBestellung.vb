' Shows one purchase order's positions in the shared detail list: the constructor puts the order
' icon on the header, and ShowBestellung titles the list with the order's number, commission and
' formatted total and marks four price columns as amounts.
Imports Quatero.KundenInfoSystem.Allgemein

''' <summary>
''' One purchase order with its positions and total.
''' </summary>
Public Class KISDetailBestellung
    Inherits KISDetailListe

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        MyBase.New(MainForm, KISBaum)
        KisHeaderLabel1.Image = My.Resources.Resources.Bestellwesen_16
    End Sub

    Public Sub ShowBestellung(ByVal Bestellung As KISBestellung)
        If Bestellung Is Nothing Then Exit Sub
        Bestellung.Nachlesen()
        ListeAnzeigen(String.Format("Bestellung {0}, Kommission {1}, Gesamt {2}", Bestellung.Nummer, Bestellung.KommissionsNr, KISBaum.GetBetragFormatted(Bestellung.GetGesamtBetrag)),
                      Bestellung.GetPositionen, "Artikel_EK", "EK", "VK1", "VK2")
    End Sub

End Class
