' Shows one bidder's positions from a price comparison. The header gets the comparison icon and a
' title made of the comparison and bidder numbers, and EK and VK are formatted as amounts. A
' missing bidder changes nothing.
Imports Quatero.KundenInfoSystem.Allgemein

''' <summary>
''' The prices one bidder offered in a price comparison.
''' </summary>
Public Class KISDetailPreisspiegelBieter
    Inherits KISDetailListe

    Public Sub New(ByVal MainForm As IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        MyBase.New(MainForm, KISBaum)
        KisHeaderLabel1.Image = My.Resources.Resources.Preisspiegel_16
    End Sub

    Public Sub ShowBieter(ByVal Bieter As KISPreisspiegelVorgang.KISBieter)
        If Bieter Is Nothing Then Exit Sub
        ListeAnzeigen(String.Format("Preisspiegel {0}, Bieter {1}", Bieter.Vorgang.Nummer, Bieter.BieterNummer), Bieter.GetPositionen, "EK", "VK")
    End Sub

End Class
