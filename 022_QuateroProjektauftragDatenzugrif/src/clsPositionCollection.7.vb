' Walks the order's positions for ordering by handing them to a caller-supplied callback, and
' serves the positions as a GOBD data source. PositionenDurchlaufenZumBestellen follows the
' positions' own links (NextPosition, NextHierarchiestufe, NextPositionFürKalk) rather than the
' collection index. It stops the whole walk as soon as the callback returns False. The GOBD
' members choose a source name, an export field list and primary key columns from the order
' status. MoveFirst sets the shared current record objAktGOBDPosition.
Option Compare Text
Imports Quatero.Projektauftrag.clsGlobalProjektauftrag
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Projektauftrag.Basis.evrovanProjektauftrag
Imports sykBase = Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Projektauftrag.Datenzugriff.Global_Konstanten
Imports Quatero.RegieAuftrag.Datenzugriff
Imports Quatero.Projektauftrag.Basis
Imports evrovanGOBD = Quatero.GOBD.Interfaces

Partial Public Class clsPositionCollection
    Inherits clsBaseAuftragPositionCollection
    Implements evrovanGOBD.IGOBDDatenquelle
#Region "member"
    '=== 12.01.2017 ===
#End Region
#Region "Positionen durchlaufen"
    '=== 06.06.2011 =================================
    Public Sub PositionenDurchlaufenZumBestellen(ByVal DelVerarbeitung As DelVerarbeitePosition)
        'Purpose: Relevante Positionen durchlaufen
        '--------------------------------------------
        Dim itmAuftragPosition As clsAuftragPosition
        ' An empty collection means the callback is never called.
        If Me.Count > 0 Then
            ' Only the first item is taken by index; after that the loop follows each position's
            ' link properties and ends when a link returns Nothing.
            itmAuftragPosition = CType(Me.Items(0), clsAuftragPosition)
            Do While Not itmAuftragPosition Is Nothing
                ' Hierarchy levels themselves are never handed to the callback. An alternative or
                ' eventual level that is also ignored jumps straight to NextHierarchiestufe, while
                ' every other level steps into its contents via NextPosition.
                If itmAuftragPosition.IsHierarchiestufe Then
                    If itmAuftragPosition.Alternativ Or itmAuftragPosition.Eventual Then
                        If itmAuftragPosition.Ignorieren Then
                            itmAuftragPosition = itmAuftragPosition.NextHierarchiestufe
                        Else
                            'Hier interessiert die Hierarchiestufe nicht, weil bei "Bestellen" alternative Positionen immer raus fliegen müssen
                            itmAuftragPosition = CType(itmAuftragPosition.NextPosition, clsAuftragPosition)
                        End If
                    Else
                        'normal vorgehen, weil die Paketposition durchgehen muss
                        itmAuftragPosition = CType(itmAuftragPosition.NextPosition, clsAuftragPosition)
                    End If
                ElseIf itmAuftragPosition.IsPaketAnfang Then
                    ' Package headers are never handed to the callback. Each of the three branches
                    ' below advances through NextPositionFürKalk, so the alternative, eventual and
                    ' ignore flags do not change the route taken here.
                    If itmAuftragPosition.Alternativ Or itmAuftragPosition.Eventual Then
                        If itmAuftragPosition.Ignorieren Then
                            'Paket bleibt drinne (mit hell-orange), was zu erwarten ist
                            itmAuftragPosition = CType(itmAuftragPosition.NextPositionFürKalk, clsAuftragPosition)
                        Else
                            'Paket raus, also alles was drunter und drin ist geht weg
                            itmAuftragPosition = CType(itmAuftragPosition.NextPositionFürKalk, clsAuftragPosition)
                        End If
                    Else
                        'nichts passiert
                        itmAuftragPosition = CType(itmAuftragPosition.NextPositionFürKalk, clsAuftragPosition)
                    End If
                ElseIf itmAuftragPosition.MengeAusmultipliziert > 0 _
                        AndAlso itmAuftragPosition.Zeilentyp <> sykBase.evrovanProjektauftrag.AuftragPositionsarten.Zwischentext _
                        AndAlso itmAuftragPosition.Zeilentyp <> sykBase.evrovanProjektauftrag.AuftragPositionsarten.Anhang _
                        AndAlso itmAuftragPosition.IsPositionMitPreis _
                        AndAlso Not itmAuftragPosition.Alternativ _
                        AndAlso Not itmAuftragPosition.Eventual _
                        AndAlso Not itmAuftragPosition.Ignorieren Then
                    ' Priced positions with a multiplied quantity above zero that are not
                    ' intermediate text or attachment lines, and are not alternative, eventual or
                    ' ignored, go to the callback together with all their Unterpositionen.
                    ' Example: a priced line with MengeAusmultipliziert 3 and two sub-positions
                    ' produces three callback calls, as long as each returns True.
                    If DelVerarbeitung(itmAuftragPosition) Then
                        'Unterpositionen
                        For Each itmUnterpos As clsUnterposition In itmAuftragPosition.Unterpositionen.Items
                            ' A False from any sub-position ends the whole walk, so the remaining
                            ' sub-positions and all later positions are skipped.
                            If Not DelVerarbeitung(itmUnterpos) Then Exit Sub
                        Next
                        ' The walk advances only after the main position and every one of its
                        ' sub-positions were accepted.
                        itmAuftragPosition = CType(itmAuftragPosition.NextPosition, clsAuftragPosition)
                    Else
                        ' A False for the main position skips its sub-positions and ends the walk.
                        Exit Sub
                    End If
                ElseIf Not DelVerarbeitung(itmAuftragPosition) Then
                    ' Every position not caught above still reaches the callback, but without its
                    ' sub-positions; this covers text lines, zero quantity and alternative or
                    ' eventual items. A False ends the walk here too.
                    Exit Sub
                Else
                    ' Reached only when the callback returned True for such a position.
                    itmAuftragPosition = CType(itmAuftragPosition.NextPosition, clsAuftragPosition)
                End If
            Loop
        End If

    End Sub
#End Region
#Region "GOBD"
    '============================================================================
    Public Function Name() As String Implements Quatero.GOBD.Interfaces.IGOBDDatenquelle.Name
        ' Chooses the source name from AuftragStatus. GOBD_ExportFields, by contrast, switches on
        ' AuftragStatusFürUnterpos, so the two can differ when those properties disagree.
        Select Case AuftragStatus
            Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot : Return ("Auftrag_Positionen_Angebot")
            Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung : Return ("Auftrag_Positionen")
            Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift : Return ("Auftrag_Positionen_Gutschrift")
            Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein : Return ("Auftrag_Positionen_Lieferschein")
            Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung : Return ("Auftrag_Positionen_Rechnungen")
            ' Any status not listed, for example StatusAuftragBestätigung, falls through to this
            ' case.
            Case Else : Return ("")
        End Select
    End Function
    ''' <summary>
    ''' The status-specific lists apply only when SonstKeyRelevant(AuftragStatus, True) holds or
    ''' AuftragStatusFürUnterpos is StatusAuftragBestätigung. If that gate passes but no case
    ''' matches, execution falls out of the Select to the default list at the end.
    ''' </summary>
    Public Function GOBD_ExportFields() As evrovanGOBD.clsGOBDExportField() Implements evrovanGOBD.IGOBDDatenquelle.GOBD_ExportFields
        If evrovanProjektauftrag.SonstKeyRelevant(Me.AuftragStatus, True) _
                OrElse Me.AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
            Select Case AuftragStatusFürUnterpos
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                    ' Adds NACHTRKZ and GOBD_AngebotNr and has no SonstKey column.
                    Return {New evrovanGOBD.clsGOBDExportField("AuftragNr"),
                            New evrovanGOBD.clsGOBDExportField("NACHTRKZ"),
                            New evrovanGOBD.clsGOBDExportField("GOBD_AngebotNr", "AngebotNr"),
                            New evrovanGOBD.clsGOBDExportField("LfdZaehler"),
                            New evrovanGOBD.clsGOBDExportField("LfdNummer"),
                            New evrovanGOBD.clsGOBDExportField("ZeilentypInteger", "Zeilentyp"),
                            New evrovanGOBD.clsGOBDExportField("HKZ"),
                            New evrovanGOBD.clsGOBDExportField("BestellNummer"),
                            New evrovanGOBD.clsGOBDExportField("OZFormatiert"),
                            New evrovanGOBD.clsGOBDExportField("AktAnzeigeMenge", "Menge"),
                            New evrovanGOBD.clsGOBDExportField("Einheit", "Mengeneinheit"),
                            New evrovanGOBD.clsGOBDExportField("Kurz1"),
                            New evrovanGOBD.clsGOBDExportField("Kurz2"),
                            New evrovanGOBD.clsGOBDExportField("Kurz3"),
                            New evrovanGOBD.clsGOBDExportField("GoBDDruckEP", "DruckEP"),
                            New evrovanGOBD.clsGOBDExportField("GoBDDruckGP", "DruckGP")}
                ' Delivery notes and credit notes share one list. The last field's third argument
                ' is built at run time: "SumGPLS" for StatusLieferschein and "SumGPGS" for
                ' StatusGutschrift.
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Return {New evrovanGOBD.clsGOBDExportField("AuftragNr"),
                            New evrovanGOBD.clsGOBDExportField("SonstKey"),
                            New evrovanGOBD.clsGOBDExportField("LfdZaehler"),
                            New evrovanGOBD.clsGOBDExportField("LfdNummer"),
                            New evrovanGOBD.clsGOBDExportField("ZeilentypInteger", "Zeilentyp"),
                            New evrovanGOBD.clsGOBDExportField("HKZ"),
                            New evrovanGOBD.clsGOBDExportField("BestellNummer"),
                            New evrovanGOBD.clsGOBDExportField("OZFormatiert"),
                            New evrovanGOBD.clsGOBDExportField("AktAnzeigeMenge", "Menge"),
                            New evrovanGOBD.clsGOBDExportField("Einheit", "Mengeneinheit"),
                            New evrovanGOBD.clsGOBDExportField("Kurz1"),
                            New evrovanGOBD.clsGOBDExportField("Kurz2"),
                            New evrovanGOBD.clsGOBDExportField("Kurz3"),
                            New evrovanGOBD.clsGOBDExportField("GoBDDruckEP", "DruckEP"),
                            New evrovanGOBD.clsGOBDExportField("GoBDDruckGP", "DruckGP", "SumGP" & If(AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, "LS", "GS"))}
                ' Same columns as the delivery note list, with a fixed third argument on the price
                ' field.
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                    Dim strDruckGesamtpreis As String = "SumGPAB"
                    Return {New evrovanGOBD.clsGOBDExportField("AuftragNr"),
                            New evrovanGOBD.clsGOBDExportField("SonstKey"),
                            New evrovanGOBD.clsGOBDExportField("LfdZaehler"),
                            New evrovanGOBD.clsGOBDExportField("LfdNummer"),
                            New evrovanGOBD.clsGOBDExportField("ZeilentypInteger", "Zeilentyp"),
                            New evrovanGOBD.clsGOBDExportField("HKZ"),
                            New evrovanGOBD.clsGOBDExportField("BestellNummer"),
                            New evrovanGOBD.clsGOBDExportField("OZFormatiert"),
                            New evrovanGOBD.clsGOBDExportField("AktAnzeigeMenge", "Menge"),
                            New evrovanGOBD.clsGOBDExportField("Einheit", "Mengeneinheit"),
                            New evrovanGOBD.clsGOBDExportField("Kurz1"),
                            New evrovanGOBD.clsGOBDExportField("Kurz2"),
                            New evrovanGOBD.clsGOBDExportField("Kurz3"),
                            New evrovanGOBD.clsGOBDExportField("GoBDDruckEP", "DruckEP"),
                            New evrovanGOBD.clsGOBDExportField("GoBDDruckGP", "DruckGP", strDruckGesamtpreis)}
                ' Adds GoBDRechnungNr in place of SonstKey and uses "SumGPSR" on the total price
                ' field.
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
                    Return {New evrovanGOBD.clsGOBDExportField("AuftragNr"),
                            New evrovanGOBD.clsGOBDExportField("GoBDRechnungNr", "RechnungNr"),
                            New evrovanGOBD.clsGOBDExportField("LfdZaehler"),
                            New evrovanGOBD.clsGOBDExportField("LfdNummer"),
                            New evrovanGOBD.clsGOBDExportField("ZeilentypInteger", "Zeilentyp"),
                            New evrovanGOBD.clsGOBDExportField("HKZ"),
                            New evrovanGOBD.clsGOBDExportField("BestellNummer"),
                            New evrovanGOBD.clsGOBDExportField("OZFormatiert"),
                            New evrovanGOBD.clsGOBDExportField("AktAnzeigeMenge", "Menge"),
                            New evrovanGOBD.clsGOBDExportField("Einheit", "Mengeneinheit"),
                            New evrovanGOBD.clsGOBDExportField("Kurz1"),
                            New evrovanGOBD.clsGOBDExportField("Kurz2"),
                            New evrovanGOBD.clsGOBDExportField("Kurz3"),
                            New evrovanGOBD.clsGOBDExportField("GoBDDruckEP", "DruckEP"),
                            New evrovanGOBD.clsGOBDExportField("GoBDDruckGP", "DruckGP", "SumGPSR")}
            End Select
        End If
        ' The default list, used when the gate fails or no case matched, has no SonstKey column
        ' and uses "SumGP".
        Return {New evrovanGOBD.clsGOBDExportField("AuftragNr"),
                New evrovanGOBD.clsGOBDExportField("LfdZaehler"),
                New evrovanGOBD.clsGOBDExportField("LfdNummer"),
                New evrovanGOBD.clsGOBDExportField("ZeilentypInteger", "Zeilentyp"),
                New evrovanGOBD.clsGOBDExportField("HKZ"),
                New evrovanGOBD.clsGOBDExportField("BestellNummer"),
                New evrovanGOBD.clsGOBDExportField("OZFormatiert"),
                New evrovanGOBD.clsGOBDExportField("AktAnzeigeMenge", "Menge"),
                New evrovanGOBD.clsGOBDExportField("Einheit", "Mengeneinheit"),
                New evrovanGOBD.clsGOBDExportField("Kurz1"),
                New evrovanGOBD.clsGOBDExportField("Kurz2"),
                New evrovanGOBD.clsGOBDExportField("Kurz3"),
                New evrovanGOBD.clsGOBDExportField("GoBDDruckEP", "DruckEP"),
                New evrovanGOBD.clsGOBDExportField("GoBDDruckGP", "DruckGP", "SumGP")}
    End Function
    '--------------------------------------------------------
    Public Function PrimaryKey() As String() Implements evrovanGOBD.IGOBDDatenquelle.PrimaryKey
        ' SonstKey is part of the key only for credit notes, delivery notes and partial invoices
        ' by AuftragStatus. Keep this in step with the export lists that contain SonstKey, which
        ' are chosen by AuftragStatusFürUnterpos instead.
        Select Case AuftragStatus
            Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift, evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung : Return {"AuftragNr", "SonstKey", "LfdZaehler"}
            Case Else : Return {"AuftragNr", "LfdZaehler"}
        End Select
    End Function
    '======================================================================================
    Public Function MoveFirst() As Boolean Implements evrovanGOBD.IGOBDDatenquelle.MoveFirst
        ' The first candidate is Items(1), not Items(0), so a collection holding a single item
        ' yields no current record.
        If Me.Items.Count > 1 Then
            ' objAktGOBDPosition holds the current record shared with the other navigation
            ' members.
            objAktGOBDPosition = Me.Items.Item(1)
            ' A candidate is skipped when its display quantity is 0, or when it is a flat-rate
            ' item and PauschalArtikelDrucken is off, or when it is alternative, eventual or
            ' ignored. In that case the result comes from MoveNext.
            If objAktGOBDPosition.AktAnzeigeMenge = 0 OrElse ((Not PauschalArtikelDrucken) AndAlso objAktGOBDPosition.Pauschal) OrElse objAktGOBDPosition.Alternativ Or objAktGOBDPosition.Eventual OrElse objAktGOBDPosition.Ignorieren Then
                Return MoveNext()
            Else
                ' Returns True when Items(1) is set and passes the filter.
                Return objAktGOBDPosition IsNot Nothing
            End If
        Else
            ' Clearing the current record makes the return value False, so callers see no row
            ' instead of a leftover one.
            objAktGOBDPosition = Nothing
            Return objAktGOBDPosition IsNot Nothing
        End If
    End Function
#End Region
End Class
