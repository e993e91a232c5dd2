Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals

Partial Public Class evrovanProjektauftrag

    ''' <summary>
    ''' Fills a line of a project order (position or sub position, objDest) from an article:
    ''' supplier code, order and article number, match code and unit always; the short texts and
    ''' the long text with KurztextUebernehmen; the labour minutes with LohnUebernehmen (the outside
    ''' minutes when the order's minute choice is "Fremd", else the own ones); the purchase price and
    ''' the list price as unit price with MaterialUebernehmen. Sub articles, file links and raw
    ''' materials stay with the line's own readers.
    ''' </summary>
    Friend Shared Sub ReadFromArtikelObj(ByVal objSource As ArtikelSuchSatz, ByVal Unterartikel As Collection, ByVal Dateilinks As Collection,
                                         ByVal Rohstoffe As Collection, ByVal objDest As Object, ByVal Kopieroptionen As TypPositionKopieroptionen,
                                         ByVal VorhandeneUPosErhalten As Boolean, ByVal VorhandeneDateilinksErhalten As Boolean,
                                         ByVal VorhandeneUPosWerteErhalten As Boolean)
        Dim Pos As clsBaseAuftragPosition = DirectCast(objDest, clsBaseAuftragPosition)
        With objSource
            Pos.HKZ = .HKZ
            Pos.BestellNummer = .BestellNr
            Pos.ArtikelNummer = .ArtikelNummer
            Pos.MATCHCODE = .Matchcode
            Pos.Einheit = .MengenEinheit
            If (Kopieroptionen And TypPositionKopieroptionen.KurztextUebernehmen) <> 0 Then
                Pos.Kurz1 = .Text1
                Pos.Kurz2 = .Text2
                Pos.Kurz3 = .Text3
                Pos.Langtext = .Langtext
            End If
            If (Kopieroptionen And TypPositionKopieroptionen.LohnUebernehmen) <> 0 Then
                If Pos.Projektauftrag IsNot Nothing AndAlso Pos.Projektauftrag.AuftragDaten.VorgabeMinutenWahl = "Fremd" Then
                    Pos.LohnMinutenDirekt = .LohnMinuten
                Else
                    Pos.LohnMinutenDirekt = .LohnminutenEigen
                End If
            End If
            If (Kopieroptionen And TypPositionKopieroptionen.MaterialUebernehmen) <> 0 Then
                Pos.EK = .EK
                Pos.EPDirekt = CDbl(.ListenVk)
            End If
        End With
    End Sub
End Class
