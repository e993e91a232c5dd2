Imports Quatero.WebService.TelbeNia
Imports Quatero.WebService.TelbeNia.WarenkorbXML

''' <summary>
''' The small order made from a time report (SbAuftrag): a work order head like a Mareon order's,
''' whose report lines become article positions (SbRegieAuftragPosition).
''' </summary>
Public Class SbRegieAuftrag
    Inherits MareonRegieAuftrag

    Public Shadows Sub PositionenAnlegen(ByVal Bericht As WarenkorbXML.Warenkorb)
        Dim n As Integer = 0
        For Each p As WarenkorbPosition In Bericht.Position
            If p Is Nothing Then Continue For
            n += 1
            Dim pos As New SbRegieAuftragPosition With {.KopfNummer = Nummer, .LaufendeNummer = n, .PositionsNummer = n, .Zähler = n,
                .Text1 = p.Kurztext, .Langtext = p.Langtext, .Stueck = p.Menge, .MengenEinheit = p.MengenEinheitText,
                .ArtikelNummer = p.ArtikelNr, .BestellNummer = p.BestellNr}
            If p.NettoPreisSpecified Then pos.Vk1 = p.NettoPreis
            pos.Anlegen()
        Next
    End Sub
End Class
