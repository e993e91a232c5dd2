' Turns the rows stored in ArtikelUGS for the current program into priced position entities and
' places them in collections supplied by the caller. It also reads article records through
' ArtikelUGS_Verarbeiten into entities. UGS_Lesen queries the table once. For each row it picks a
' pricing path from MakroSetMerker and AusZwischenAblage, adds labour cost from minutes, and
' copies flags and texts. It then sends the entity to PosCol or, in a Mareon order, to
' MareonNichtZugelassenPosCol. Pricing depends on shared order state in Regieauftrag and
' evrovanRegieauftrag and on defaults from clsVorgaben. Option Compare Text makes the = and <>
' string comparisons here case-insensitive, so codes such as "zu" or "l" match their upper-case
' forms.
Option Compare Text

Imports System.Text.RegularExpressions
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.App
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Daten.Datenhandling_Tools
Imports Quatero.ProjektRegieauftrag.Basis

Partial Public Class clsKleinteilElementeCollection
    Inherits System.Collections.ObjectModel.ObservableCollection(Of clsKleinteilElementeEntity)

    ''' <summary>
    ''' Reads every ArtikelUGS row for Globals.ProgID and adds one entity per row to PosCol or
    ''' MareonNichtZugelassenPosCol. Both are ByRef, so a Nothing argument is replaced by a new
    ''' Collection that the caller gets back. With On Error GoTo L1 and Resume Next at L1, a failing
    ''' statement does not stop the loop; execution carries on with the statement after it.
    ''' </summary>
    Public Sub UGS_Lesen(PreisGruppe As String, Kupferpreis As Double, ByRef PosCol As Collection,
                         ByRef MareonNichtZugelassenPosCol As Collection,
                         Optional MonteuerNummer As Integer = 0, Optional AusZwischenAblage As Boolean = False,
                         Optional Lager As Integer = 0, Optional StueckImmerBesetzen As Boolean = False,
                         Optional SortierenNach As String = "Sortierung", Optional WarenkorbID As Integer = 0)
        Dim Baum As String = ""
        Dim LangText As String
        Dim ZusatzText As String
        Dim LangTextZeilen As String
        Dim Brutto As Double
        Dim VK1 As Double
        Dim VK2 As Double
        Dim EK As Double
        Dim Multi As Double
        Dim Zuschlag As Double
        Dim Paket As String = ""
        Dim Kupfergrenze As Double
        Dim Kennung(99, 5) As Integer
        Dim IstUGS As Boolean
        Dim IstVomWarenkorb As Boolean

        Dim ArtikelPreis As Preise

        Dim Rs As DataTable

        Dim Ersatzkennziffer As String

        Dim ArtikelUGSCol As New Collection

        Dim Stückzahl As Double

        Dim LohnMinuten As Double
        Dim Lohnkosten As Double
        Dim LohnKostenProStunde As Double

        Dim KD_Rab As Double

        Dim KopieDrucken As Boolean

        Dim Lohnkosten_Anteil As Double

        Dim AusSonderangebot As Boolean

        Dim PrüfeVKPreise As Boolean

        Dim ZuschlagGruppe As String

        IstVomWarenkorb = WarenkorbID <> 0

        '================================

        On Error GoTo L1

        Dim objArtikel_Globale As New Artikel_GlobalVar
        Dim objVorgaben As New clsVorgaben

        'In ii_Kleinteil und Reparatur wird mit klsKleinteilElementCollection gearbeitet daher kann es passieren
        'Das PosCol aus vorherigen Auftrag schon gefühlt ist
        'Vorsicht wird die Kleinteilstabelle übergeben wird mit dieser weiter gearbeitet und nicht mit PosCol
        If PosCol Is Nothing Then PosCol = New Collection
        ' Entries already in either collection are kept, and this call's rows are added after
        ' them.
        If MareonNichtZugelassenPosCol Is Nothing Then MareonNichtZugelassenPosCol = New Collection

        PrüfeVKPreise = False
        ' A nonzero VK factor switches to address-based calculation. UGS_Kalkulation_Adressen then
        ' runs once, before the loop, for the order's first address, and the per-row Preise lookup
        ' and Regie_BruttoPreisCheck below are skipped.
        If objArtikel_Globale.Artikel_VKFaktor_Warengruppen <> 0 Then
            'Vorgangskalkulation mit Adressbewertung
            PrüfeVKPreise = True
            evrovanRegieauftrag.UGS_Kalkulation_Adressen(Regieauftrag.Adresse1.Nummer, Regieauftrag.Adresse1.AdrGruppe)
        End If

        ' SortierenNach is joined into ORDER BY, so a non-empty value may only use word
        ' characters, spaces, commas, dots and square brackets. For example, "Sortierung, ID"
        ' passes, while "ID;X" falls back to Sortierung. The ProgID has its quotes doubled so it
        ' cannot close the string literal.
        If Not String.IsNullOrEmpty(SortierenNach) AndAlso Not Regex.IsMatch(SortierenNach, "^[\w\s,\.\[\]]+$") Then SortierenNach = "Sortierung"
        Rs = SqlConnect.OpenDataset("SELECT * FROM ArtikelUGS WHERE PROGID='" & Replace(Globals.ProgID, "'", "''") & "' ORDER By " & SortierenNach).Tables(0)

        IstUGS = False

        If Rs.Rows.Count > 0 Then
            ' KD_Rab is the fallback discount used further down when a row has no discount of its
            ' own.
            KD_Rab = 0
        End If

        Dim dblEPreis As Double
        Dim IstListenVk As Double
        Dim sngKZuschlagProzentsatz As Double
        Dim strZuschlagGruppe As String
        Dim drUGS As DataRow

        'Sonderangebote immer mit altem Preis arbeiten,auch wenn der Preis nicht mehr stimmt

        AusSonderangebot = True
        Dim AngebotsPreis As Double = 0
        Dim Poszähler As Integer = 0
        Dim RegieRundung As Boolean

        ' RegieRundung decides whether a VK2 computed from EK times the order multiplier is passed
        ' through VKPreiseRunden.
        RegieRundung = objVorgaben.Artikel_RegieRunden
        Dim ArtikelEntity As clsKleinteilElementeEntity

        For Each drUGS In Rs.Rows

            ArtikelEntity = CreatePosition(False)

            ' Kept as a fallback surcharge group for rows whose own zuschlagGruppe is blank.
            strZuschlagGruppe = UtilString.NZ(drUGS("Rab_ZuschlagGruppeKleinteile"), "")

            ' Standard pricing runs only for rows that are not from the clipboard and whose
            ' MakroSetMerker is "A" or null. Clipboard rows and the markers "=", "L" and any other
            ' value take the Else branch, which works from the stored prices.
            If (Not AusZwischenAblage And UtilString.NZ(drUGS("MakroSetMerker"), "A") = "A") Then
                'Standartfestzuschlag oder nur Einkaufspreise vorhanden
                'Standartpreisermittlung

                dblEPreis = UtilDouble.NZ(drUGS("EK"), 0)
                ' dblEPreis, set just above, is assigned only in this branch. The Else branch uses
                ' it as the EK fallback, so there it holds the EK of the last row that went
                ' through here. The price variables are then reset so nothing from a previous row
                ' leaks into this branch.
                IstListenVk = 0
                VK1 = 0
                EK = 0
                sngKZuschlagProzentsatz = 0
                IstListenVk = 0
                VK2 = 0
                VK1 = 0
                Zuschlag = 0
                Multi = 0

                If Not PrüfeVKPreise Then
                    'bei Verkaufspreise eingecheckten eine reine Preisfindung durchführen nach Preis anzeigen
                    ArtikelPreis = New Preise
                    ' Ident, HKZ and BestellNr identify the article for the price lookup run by
                    ' ArtikelPreis().
                    ArtikelPreis.Ident = drUGS("Nummer")
                    ArtikelPreis.Hkz = drUGS("HKZ")
                    ArtikelPreis.BestellNr = drUGS("BestellNr")
                    'auch an Pos Zusammenstellen weitergeben
                    ArtikelPreis.ZuschlagsMultiAuchFuerListe = objVorgaben.Artikel_ZuschlagsMultiAuchFuerListe
                    ArtikelPreis.ArtikelPreis()
                Else
                    ' With address-based calculation the stored EK and list price are used
                    ' directly. sngKZuschlagProzentsatz is their ratio, e.g. ListenVk 30 over EK
                    ' 20 gives 1.5, and it stays 0 when EK is 0, which avoids a division by zero.
                    EK = UtilDouble.NZ(drUGS("EK"), 0)
                    IstListenVk = UtilDouble.NZ(drUGS("ListenVk"), 0)
                    Brutto = IstListenVk
                    VK1 = IstListenVk
                    If UtilDouble.NZ(drUGS("EK")) <> 0 Then
                        sngKZuschlagProzentsatz = IstListenVk / drUGS("EK")
                    End If
                End If

                ' Basket rows keep the stored ListenVk and EK unchanged, whichever pricing path
                ' ran above, and get no automatic multiplier.
                If drUGS("VomWarenkorb") <> 0 Then
                    IstListenVk = (drUGS("ListenVk"))
                    VK1 = (drUGS("ListenVk"))
                    EK = (drUGS("EK"))
                    'keine automatische Rundung
                    Multi = 0
                End If

                ' Brutto is captured before Regie_BruttoPreisCheck, so it keeps the unchecked list
                ' price while IstListenVk receives the checked one.
                Brutto = IstListenVk
                'wird sonst zweimal aufgerufen
                If Not PrüfeVKPreise Then
                    IstListenVk = evrovanRegieauftrag.Regie_BruttoPreisCheck(objVorgaben, drUGS("Nummer"), Regieauftrag.AuftragNr, UtilInt.NZ(drUGS("KZ"), 0), IstListenVk, EK, PreisGruppe)
                End If
                If AngebotsPreis <> 0 Then
                    IstListenVk = AngebotsPreis
                    VK1 = AngebotsPreis
                    Brutto = AngebotsPreis
                End If

            Else
                ''''''MAkroSetMerker gesetzt ist '=' oder 'L'
                If drUGS("MakroSetMerker") = "=" Then
                    'beim Zusammenstellen ermittelten Preise übernehmen aber Zuschlag prüfen
                    EK = UtilDouble.NZ(drUGS("EK"), 0)
                    sngKZuschlagProzentsatz = 0 'kein Kupferfaktor,kein Zuschlag
                    Brutto = drUGS("ListenVk")
                    ' An "=" row keeps the stored list price as Brutto and raises the selling list
                    ' price by the order multiplier, rounded to 2 decimals (e.g. 12.50 × 1.3 =
                    ' 16.25). VK2 and Multi come straight from the row.
                    IstListenVk = UtilDouble.SetNachkomma(UtilDouble.NZ(drUGS("ListenVk"), 0) * evrovanRegieauftrag.Get_ZuschlagMulti_Vorgang(Baum, objVorgaben.Regie_MultiVorgabe), 2)
                    VK1 = UtilDouble.NZ(drUGS("ZuschlagVkKleinteile"), 0)
                    Multi = UtilDouble.NZ(drUGS("VKMultiKleinteile"), 0)
                ElseIf drUGS("MakroSetMerker") = "L" Then
                    'beim Zusammenstellen ermittelten Preise übernehmen
                    EK = UtilDouble.NZ(drUGS("EK"), 0)
                    sngKZuschlagProzentsatz = 0 'kein Kupferfaktor,kein Zuschlag
                    Brutto = UtilDouble.NZ(drUGS("ListenVk"), 0)
                    ' IstListenVk is first set from the row, so it still holds the stored price if
                    ' the check call below fails and is skipped. Unlike "=", an "L" row goes
                    ' through Regie_BruttoPreisCheck and gets no multiplier.
                    IstListenVk = UtilDouble.NZ(drUGS("ListenVk"), 0)

                    'Lohnpreisliste  ,ist Liste  OK
                    IstListenVk = UtilDouble.NZ(evrovanRegieauftrag.Regie_BruttoPreisCheck(objVorgaben, drUGS("Nummer"), Regieauftrag.AuftragNr, UtilInt.NZ(drUGS("KZ"), 0), drUGS("ListenVk"), EK, PreisGruppe), 0)  'OK

                    VK1 = UtilDouble.NZ(drUGS("ZuschlagVkKleinteile"), 0)
                    Multi = UtilDouble.NZ(drUGS("VKMultiKleinteile"), 0)
                Else
                    'EK setzen,kein Zuschlag
                    EK = UtilDouble.NZ(drUGS("EK"), 0)
                    sngKZuschlagProzentsatz = 0 'kein Kupferfaktor,kein Zuschlag
                    Brutto = UtilDouble.NZ(drUGS("ListenVk"), 0)
                    IstListenVk = UtilDouble.NZ(drUGS("ListenVk"), 0)

                    ' A row without EK falls back to dblEPreis.
                    If UtilDouble.NumLeer(EK) Then EK = dblEPreis

                    ' KZ 60 gets multipliers of 1 and a VK2 equal to EK. Unless the row comes from
                    ' the clipboard, its EK is then replaced by an hourly labour rate below.
                    If drUGS("KZ") = 60 Then
                        Kupfergrenze = 1
                        Multi = 1
                        VK1 = EK
                    End If

                    ' With a nonzero EK, Multi is the list price over EK, e.g. EK 10 and ListenVk
                    ' 25 give 2.5. Without a list price, the list price becomes EK and Multi
                    ' becomes 1. Kupfergrenze is VK2 over EK; an empty VK2 is first computed from
                    ' EK and the order multiplier.
                    If drUGS("KZ") <> 60 Or AusZwischenAblage Then
                        If Not UtilDouble.NumLeer(UtilDouble.NZ(EK, 0)) Then
                            If Not UtilDouble.NumLeer(IstListenVk) Then
                                Multi = IstListenVk / EK
                            Else
                                IstListenVk = EK
                                Multi = 1
                            End If

                            If Not UtilDouble.NumLeer(VK1) Then
                                Kupfergrenze = VK1 / EK
                            Else
                                VK1 = UtilDouble.SetNachkomma(EK * evrovanRegieauftrag.Get_ZuschlagMulti_Vorgang(Baum, objVorgaben.Regie_MultiVorgabe), 2)
                                If RegieRundung Then VK1 = VKPreiseRunden(VK1, "JA")
                                Kupfergrenze = VK1 / EK
                            End If
                        End If
                    Else
                        ' The fitter's hourly cost is looked up in Adressen with Gruppe 4. When no
                        ' fitter is given or the value is empty, the REGIE_LohnEK default applies.
                        If MonteuerNummer > 0 Then
                            LohnKostenProStunde = UtilDouble.NZ(SqlConnect.DLookUp("LohnkostenProStunde", "Adressen", "Nummer=" & MonteuerNummer & " AND Gruppe=" & 4), 0)
                        End If
                        If UtilDouble.NumLeer(LohnKostenProStunde) Then LohnKostenProStunde = objVorgaben.REGIE_LohnEK
                        ' EK becomes the hourly rate, and both multipliers become the list price
                        ' over it, e.g. a rate of 40 and ListenVk 60 give 1.5.
                        If Not UtilDouble.NumLeer(LohnKostenProStunde) Then
                            'analog zu oben
                            EK = LohnKostenProStunde
                            Multi = IstListenVk / EK
                            Kupfergrenze = IstListenVk / EK
                            VK1 = IstListenVk
                        End If
                    End If
                    ' Any path that left Multi at 0 falls back to the order multiplier. VK2 is
                    ' then recomputed as EK × Multi only when it is empty or equal to EK, e.g. EK
                    ' 8 with multiplier 1.25 gives 10.00.
                    If UtilDouble.NZ(Multi, 0) = 0 Then
                        Multi = evrovanRegieauftrag.Get_ZuschlagMulti_Vorgang(Baum, objVorgaben.Regie_MultiVorgabe)
                        If VK1 = EK OrElse UtilDouble.NumLeer(VK1) Then
                            VK1 = UtilDouble.SetNachkomma(EK * Multi, 2)
                            Kupfergrenze = Multi
                        End If
                    End If
                End If

            End If

            'Ende erster Teil

            LangText = UtilString.NZ(drUGS("Text1"), "")
            Stückzahl = UtilDouble.NZ(drUGS("Menge"), 0)
            ' With StueckImmerBesetzen, a quantity of 0 becomes 1; other quantities are kept.
            If StueckImmerBesetzen And Stückzahl = 0 Then
                Stückzahl = 1
            End If


            ' Only ZU, TB and TP are taken from the row's Kennziffer; every other code is derived
            ' from KZ by KennzifferSetzen.
            If UtilString.NZ(drUGS("Kennziffer")) <> "ZU" AndAlso UtilString.NZ(drUGS("Kennziffer")) <> "TB" AndAlso UtilString.NZ(drUGS("Kennziffer")) <> "TP" Then
                ArtikelEntity.Kennziffer = evrovanRegieauftrag.KennzifferSetzen(drUGS("KZ"))
            Else
                ArtikelEntity.Kennziffer = drUGS("Kennziffer")
            End If
            ' Only LZ, SV and SU change the row, each getting a fixed text. LZ is a blank line
            ' with quantity 1; SV (page break) and SU (sum line) get quantity 0.
            Select Case ArtikelEntity.Kennziffer
                Case "TB"
                Case "TP"
                Case "TR"
                Case "LP"
                Case "AP"
                Case "LZ"
                    LangText = "Leerzeile wird eingefügt"
                    Stückzahl = 1
                Case "SV"
                    LangText = "Seitenvorschub"
                    Stückzahl = 0
                Case "SU"
                    LangText = "Summe bilden mit Endzusammenstellung"
                    Stückzahl = 0
                Case "ZU"
                Case Else
                    Ersatzkennziffer = "AP"
            End Select

            'Hier ZU
            ZusatzText = ""

            ' VKz is a bit set: 4 marks a package start, 1 a package end, 8 an optional position,
            ' 16 an alternative and 64 printing of the long text.
            If (drUGS("VKz") And 4) = 4 Then
                ArtikelEntity.IsPaketAnfang = True
            End If

            If (drUGS("VKz") And 8) = 8 Then
                ArtikelEntity.Eventual = True
            End If

            If (drUGS("VKz") And 16) = 16 Then
                ArtikelEntity.Alternativ = True
            End If

            If (drUGS("VKz") And 1) = 1 Then
                ArtikelEntity.IsPaketEnde = True
            End If

            If (drUGS("VKz") And 64) = 64 Then
                ArtikelEntity.Langtext_Drucken = True
            End If

            KopieDrucken = drUGS("LangTextImmerDrucken")
            LangTextZeilen = UtilString.NZ(drUGS("Lang1"), "") & UtilString.NZ(drUGS("Lang2"), "") & UtilString.NZ(drUGS("Lang3"), "") & UtilString.NZ(drUGS("Lang4"), "") & UtilString.NZ(drUGS("Lang5"), "")
            If LangTextZeilen.Trim = "" Then LangTextZeilen = UtilString.NZ(drUGS("Langtext"))

            ' AP positions are flagged for commission unless KZ is 50. Val turns a missing or
            ' non-numeric KZ into 0.
            If ArtikelEntity.Kennziffer = "AP" And (Val(UtilString.NZ(drUGS("KZ"), "0")) <> 50) Then
                ArtikelEntity.Provision = True
            End If

            ArtikelEntity.ArtikelIdent = drUGS("Nummer")
            ' An empty Lager in the row falls back to the Lager argument.
            If UtilInt.NumLeer(drUGS("Lager")) Then
                ArtikelEntity.Lagernummer = Lager
            Else
                ArtikelEntity.Lagernummer = drUGS("Lager")
            End If

            Lohnkosten_Anteil = UtilDouble.NZ(drUGS("Para35Anteil"), 0)

            ' The row's own labour minutes take precedence; the general LohnMinuten value is used
            ' only when they are 0.
            LohnMinuten = UtilDouble.NZ(drUGS("LohnMinutenEigen"), 0)
            If LohnMinuten = 0 Then LohnMinuten = UtilDouble.NZ(drUGS("LohnMinuten"), 0)

            ' Labour cost is added to Brutto, the list price and VK2 only when both the minutes
            ' and the per-minute rate are nonzero, e.g. 15 minutes at 0.80 adds 12.00.
            If Not UtilDouble.NumLeer(LohnMinuten) And Not UtilDouble.NumLeer(objVorgaben.Regie_LohnProMinute) Then
                Lohnkosten = LohnMinuten * objVorgaben.Regie_LohnProMinute
                Brutto = UtilDouble.NZ(Brutto, 0) + Lohnkosten
                IstListenVk = UtilDouble.NZ(IstListenVk, 0) + Lohnkosten
                VK1 = UtilDouble.NZ(VK1, 0) + Lohnkosten

                '21.12.09 hinzugefügt sonst bei VKMulti fahsch
                If Not UtilDouble.NumLeer(EK) Then
                    ' Both multipliers are recomputed so they include the labour cost, e.g. a list
                    ' price of 28 + 12 = 40 over EK 20 gives Multi 2.
                    Multi = UtilDouble.NZ(IstListenVk) / EK
                    Kupfergrenze = UtilDouble.NZ(VK1) / EK
                End If

                ' When the row carries no Para35 share, the share becomes labour cost over the
                ' price the order calculates with. That is the list price for KalkulationArt "L"
                ' and VK2 otherwise, e.g. 12 / 40 = 0.3.
                If UtilDouble.NumLeer(Lohnkosten_Anteil) Then
                    If Regieauftrag.KalkulationArt = "L" Then
                        If Not UtilDouble.NumLeer(IstListenVk) Then
                            Lohnkosten_Anteil = Lohnkosten / IstListenVk
                        End If
                    Else
                        If Not UtilDouble.NumLeer(VK1) Then
                            Lohnkosten_Anteil = Lohnkosten / VK1
                        End If
                    End If
                End If
            End If

            ArtikelEntity.KennungString = drUGS("VKz_String")
            ArtikelEntity.Kennung = drUGS("VKz")
            ArtikelEntity.HKZ = drUGS("HKZ")
            ArtikelEntity.BestellNummer = drUGS("Bestellnr")
            ArtikelEntity.ArtikelNummer = drUGS("ArtikelNummer")
            ArtikelEntity.AlternativeArtikelNr = drUGS("AlternativeArtikelNr")
            ArtikelEntity.MengenEinheit = drUGS("MengenEinheit")
            ArtikelEntity.Text1 = LangText
            ArtikelEntity.Text2 = drUGS("Text2")
            ArtikelEntity.Text3 = drUGS("Text3")
            ArtikelEntity.Langtext = ZusatzText
            ArtikelEntity.MATCHCODE = drUGS("Matchcode")
            ArtikelEntity.EK = EK
            ArtikelEntity.Brutto = Brutto
            ' Vk1 receives the list price and Vk2 the surcharge price held in VK1; MultiZuschlag
            ' further down receives Kupfergrenze.
            ArtikelEntity.Vk1 = IstListenVk
            ArtikelEntity.Vk2 = VK1
            ArtikelEntity.Multi = Multi

            ZuschlagGruppe = UtilString.NZ(drUGS("zuschlagGruppe"))
            ' The row's own zuschlagGruppe wins. Rab_ZuschlagGruppeKleinteile is used only when
            ' that is blank and its numeric value is nonzero.
            If ZuschlagGruppe.Trim = "" And CDbl(strZuschlagGruppe) <> 0 Then
                ZuschlagGruppe = strZuschlagGruppe
            End If
            ArtikelEntity.ZuschlGr = ZuschlagGruppe

            ArtikelEntity.Para35AnteilProzent = Lohnkosten_Anteil
            ' A nonzero row discount wins. Otherwise the discount is 0 or KD_Rab, depending on the
            ' Regie_KundenRabatt default.
            If Not UtilDouble.NumLeer(drUGS("Rabatt")) Then
                ArtikelEntity.Rabatt = drUGS("Rabatt")
            Else
                If objVorgaben.Regie_KundenRabatt = 0 Then
                    ArtikelEntity.Rabatt = 0
                Else
                    ArtikelEntity.Rabatt = KD_Rab
                End If
            End If

            ArtikelEntity.Stueck = Stückzahl
            ArtikelEntity.Lohnminuten = LohnMinuten
            ArtikelEntity.MultiZuschlag = Kupfergrenze
            ArtikelEntity.Langtext_Drucken = KopieDrucken
            ArtikelEntity.Paket = Paket


            'Positionen in schon beøegonnenem Angebot
            If Regieauftrag.RegieDaten.Mareon_Auftrag Then
                'Bereits im Auftrag vorhende Positionen nicht aufnehmen
                'neue Mareon Artikel berücksichtigen
                If Not Regieauftrag.MareonArtikelZugelassen(drUGS("HKZ"), drUGS("Bestellnr"), objVorgaben.Artikel_Mareon_HKZ) Then
                    ' In a Mareon order, an article not admitted for its HKZ and order number goes
                    ' to the separate collection. Outside Mareon orders, every row goes to PosCol.
                    MareonNichtZugelassenPosCol.Add(ArtikelEntity)
                Else
                    PosCol.Add(ArtikelEntity)
                End If
            Else
                PosCol.Add(ArtikelEntity)
            End If

            ' The heating label and file links are loaded after the entity has been placed in its
            ' collection.
            ArtikelEntity.LoadHeatingLabelFromArtikel()
            ArtikelEntity.LoadDateilinksFromArtikel()

        Next

        ' Exit Sub keeps normal completion from running into the L1 handler.
        Exit Sub
L1:
        Resume Next

    End Sub

    ''' <summary>
    ''' Reads article records through ArtikelUGS_Verarbeiten and fills one entity per record with
    ''' its sub-articles, images and raw materials. With ArtikelUGSID Nothing, all records are read
    ''' in ID order; otherwise only the listed IDs are read, and an empty list reads none.
    ''' </summary>
    Public Sub UGS_LesenNeu(ByRef MareonNichtZugelassenPosCol As Collection, Optional ArtikelUGS_LangtextVonArtikelLesen As Boolean = True,
                            Optional ArtikelUGSID As List(Of Integer) = Nothing)

        Dim ArtikelUGSLesen As New ArtikelUGS_Verarbeiten
        Dim ArtikelUGSEntity As clsKleinteilElementeEntity
        Dim ArtikelUGSCol As New Collection

        ArtikelUGSLesen.LangTextAusArtikelStammLesen = ArtikelUGS_LangtextVonArtikelLesen
        ArtikelUGSLesen.UnterArtikelLesen = True
        ArtikelUGSLesen.AufrufVonModul = 1
        ArtikelUGSLesen.opt_Sortierung = "ID"
        If ArtikelUGSID Is Nothing Then
            ArtikelUGSLesen.LeseArt = LeseArt.Erster 'Listenauszug bzw nur notwendige Datenfelder Lesen
            If ArtikelUGSLesen.Lesen("") Then
                ' The first record comes from the Erster read. From then on each Lesen uses
                ' Naechster, and the loop ends when Lesen returns False.
                Do
                    ArtikelUGSLesen.LeseArt = LeseArt.Naechster 'alle Datenfelder lesen
                    ArtikelUGSEntity = CreatePosition(False)
                    ArtikelUGSEntity.ReadFromArtikel(ArtikelUGSLesen, ArtikelUGSLesen.UnterArtikel.colUnterArtikel, ArtikelUGSLesen.DateiLinks.colArtikel_Bilder, ArtikelUGSLesen.Rohstoffe.colArtikel_Rohstoffe, True, True, True)
                    ArtikelUGSCol.Add(ArtikelUGSEntity)
                    ' The reader's image list is emptied after each entity is filled, before the
                    ' next Lesen.
                    ArtikelUGSLesen.DateiLinks.colArtikel_Bilder.Clear()
                Loop While ArtikelUGSLesen.Lesen("")
            End If
        Else
            ArtikelUGSLesen.LeseArt = LeseArt.ArtikelIdent
            For Each artID As Integer In ArtikelUGSID
                ArtikelUGSLesen.ID = artID
                ' An ID for which Lesen returns False is skipped without creating an entity.
                If ArtikelUGSLesen.Lesen("") Then
                    ArtikelUGSEntity = CreatePosition(False)
                    ArtikelUGSEntity.ReadFromArtikel(ArtikelUGSLesen, ArtikelUGSLesen.UnterArtikel.colUnterArtikel, ArtikelUGSLesen.DateiLinks.colArtikel_Bilder, ArtikelUGSLesen.Rohstoffe.colArtikel_Rohstoffe, True, True, True)
                    ArtikelUGSCol.Add(ArtikelUGSEntity)
                    ArtikelUGSLesen.DateiLinks.colArtikel_Bilder.Clear()
                End If
            Next
        End If

    End Sub

End Class
