' Brings items, reservations, school-book orders and customer data into the till's current
' receipt. Search terms become positions in objPositionen, while the header row
' objBelegeDaten.Rows(0) holds the customer address, search name and remark. After adding
' positions, the methods reset the current row with AktuelleZeileNachOben, copy the selected row's
' keys with AktKeysSetzen and refresh totals with AnzeigeBelegSummeAktualisieren, though not every
' path runs all three. SuchBegriff is shared input and state: the reservation methods read it and
' then empty it. KundenRabatt and TELNOREN_KundeAktiv must be set before positions are added or
' repriced, because the search and TELNOREN_PreisSetzen read them.
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF
Imports BelleTra.Adressen.Allgemein
Imports System.Windows
Imports Quatero.Basis.Datentypen


Partial Public Class clsUiKasseMain

    ''' <summary>
    ''' True only when the position list, its rows wrapper and at least one row exist; callers use
    ''' it to guard steps that read the selected or first row.
    ''' </summary>
    Public Function PositionenVorhanden() As Boolean
        Return objPositionen IsNot Nothing AndAlso objPositionen.Rows IsNot Nothing AndAlso objPositionen.Rows.Rows.Count > 0 AndAlso objPositionen.Rows.Rows IsNot Nothing

    End Function
    ''' <summary>
    ''' Adds an item by its identifier. BeimAnlegen stays True for the whole insertion and goes back
    ''' to False before the totals are refreshed. The customer discount and address number are
    ''' copied into objPositionen first, so the search already sees them. Unlike the HKZ/BestellNr
    ''' overload, this one always refreshes the totals.
    ''' </summary>
    Public Sub ArtikelDatenSuchen(ArtikelIdent As Object)
        BeimAnlegen = True
        objPositionen.KundenRabatt = KundenRabatt
        objPositionen.AdrNummer = objBelegeDaten.Rows(0).AdrNummer
        objPositionen.ArtikelDatenSuchen(ArtikelIdent)
        AktuelleZeileNachOben()
        If PositionenVorhanden() Then AktKeysSetzen()
        BeimAnlegen = False
        objPositionen.AnzeigeBelegSummeAktualisieren()


    End Sub
    ''' <summary>
    ''' Without an order number, it runs the full item search, which can also find reservations.
    ''' With an order number, it searches directly by HKZ and BestellNr. KeineSucheNachReservierung
    ''' lets a caller skip the reservation follow-up.
    ''' </summary>
    Public Sub ArtikelDatenSuchen(ByVal HKZ As String, ByVal BestellNr As String, Optional KeineSucheNachReservierung As Boolean = False)
        BeimAnlegen = True
        Dim ArtikelHandling As clsArtikelHandling_DORDEREL = Nothing
        objPositionen.KundenRabatt = KundenRabatt
        If UtilString.IsStringLeer(BestellNr) Then

            objPositionen.AdrNummer = objBelegeDaten.Rows(0).AdrNummer
            objPositionen.ArtikelDatenSuchen(ArtikelHandling, KeineSucheNachReservierung, MitTextSuche)
            ' Reservations are only followed up when the setting for working without pickup slips
            ' is on, the caller did not opt out, and the search returned at least one reservation.
            If VorgabenVerwalten.globalVorgaben().ArbeitenOhneAbholschein AndAlso Not KeineSucheNachReservierung AndAlso ArtikelHandling.objColGefundeneReservierungen IsNot Nothing AndAlso ArtikelHandling.objColGefundeneReservierungen.Count > 0 Then
                ' Exactly one reservation and no stock: the first reservation's number is turned
                ' into an R-prefixed search term and inserted directly.
                If ArtikelHandling.ArtikelKommtVonOrt = ArtikelSatz_DORDEREL.eArtikelKommtVonOrt.NurEinReservierungsArtikel Then
                    If ArtikelHandling.objColGefundeneReservierungen IsNot Nothing AndAlso ArtikelHandling.objColGefundeneReservierungen.Count > 0 Then
                        SuchBegriff = "R" & ArtikelHandling.objColGefundeneReservierungen(0).ReservierungsNummer
                        KundenReservierungEinfügen()
                    End If
                ElseIf ArtikelHandling.ArtikelKommtVonOrt = ArtikelSatz_DORDEREL.eArtikelKommtVonOrt.LagerUndReserVierungsArtikel Or ArtikelHandling.ArtikelKommtVonOrt = ArtikelSatz_DORDEREL.eArtikelKommtVonOrt.NurMehrereReservierungsArtikel Then
                    objReservierungsAuswahl_OhneAbholschein = Nothing
                    objReservierungsAuswahl_OhneAbholschein = New clsUIReservierungAnzeigeOhneAbholschein(Me, ArtikelHandling.objColGefundeneReservierungen)
                    Seitenleiste_AlleAnzeigenAusblenden()
                    PositionenEnabled = False
                    FunktionsButtonsEnabled = False
                    Reservierungen_OhneAbholschein_GefundenVisibility = Visibility.Visible

                    EvrovanWpfMsgBox.Show("Kasse", "ArtikelOrtAuswahl", "Bitte wählen Sie, wie der Artikel verbucht werden soll", "Mehrere Lagerorte gefunden", "OK")
                    objReservierungsAuswahl_OhneAbholschein.FoucusAufGrid()

                End If
            End If
        Else
            objPositionen.ArtikelDatenSuchen(HKZ, BestellNr)
        End If


        ' Totals and keys are only updated here when a row exists, because AktKeysSetzen reads the
        ' selected row.
        AktuelleZeileNachOben()
        If PositionenVorhanden() Then
            AktKeysSetzen()
            objPositionen.AnzeigeBelegSummeAktualisieren()

        End If
        BeimAnlegen = False
    End Sub

#Region "BelegKopf"

    ''' <summary>
    ''' Empties the search field and, when a position is selected, remembers its order number, HKZ
    ''' and item identifier as the current keys. It then checks for a zero price.
    ''' </summary>
    Private Sub AktKeysSetzen()
        SuchBegriff = ""
        If objPositionen.PositionSelektiert Then
            AktBestellnr = objPositionen.SelektierteZeile.BestellNr
            AktHKZ = objPositionen.SelektierteZeile.HKZ
            AktArtikelIdent = objPositionen.SelektierteZeile.ArtikelIdent
            PreisAufNullPrüfen()
        End If
    End Sub
    ''' <summary>
    ''' Writes a customer into the receipt header, or clears it. With MitFrage, the cashier's "No"
    ''' is treated like an empty address number. In both branches the header row is saved and the
    ''' till title is refreshed from the new search name.
    ''' </summary>
    Public Sub KundenInfosInBeleg(AdressNummer As Integer, AdressGruppe As Integer, Optional KundenrabattSetzen As Boolean = True, Optional ReservierungenChecken As Boolean = True, Optional MitFrage As Boolean = False)
        Dim blnExec As Boolean = True
        If MitFrage Then
            blnExec = EvrovanWpfMsgBox.ShowSimple("Dieser Gutschein enthält Kundeninformationen",
                                           "Adressse vorhanden", "JA - Mit Adresse", "NEIN - Keine Adresse") = MessageBoxResult.Yes
        End If

        ' An address is only taken over when the number is not empty and the cashier agreed, or
        ' was not asked; otherwise the header falls back to no customer.
        If Not Quatero.Basis.Datentypen.UtilInt.NumLeer(AdressNummer) And blnExec Then

            objBelegeDaten.Rows(0).AdrNummer = AdressNummer
            objBelegeDaten.Rows(0).AdrGruppe = AdressGruppe
            'Suchname
            objBelegeDaten.Rows(0).Kundensuchname = Quatero.Basis.Datentypen.UtilString.NZ(Vorgabewerte.SqlConnector.DLookUp("Suchname", "Adressen", "Nummer=" & objBelegeDaten.Rows(0).AdrNummer & " AND Gruppe=" & CInt(objBelegeDaten.Rows(0).AdrGruppe)))
            If ReservierungenChecken Then CheckObKundenreservierungDa(1)
            If KundenrabattSetzen Then
                'Rabatt aus Kundenadresse setzen
                KundenRabattSuchenUndSetzen()
            End If

        Else
            ' Clearing resets number, group and name to 0/empty, and puts the pickup-compartment
            ' button back to its default.
            objBelegeDaten.Rows(0).AdrNummer = 0
            objBelegeDaten.Rows(0).AdrGruppe = 0
            objBelegeDaten.Rows(0).Kundensuchname = ""

            btnAbholfachInKasseDefaultSetzen()

        End If


        objBelegeDaten.Rows(0).Speichern()
        AktuelleKundenName = objBelegeDaten.Rows(0).Kundensuchname
        KassenTitelSetzen("", False)

    End Sub
    ''' <summary>
    ''' A selected row whose sale price is empty or zero makes the till show the discount entry for
    ''' a new amount, so the cashier can set a price.
    ''' </summary>
    Private Sub PreisAufNullPrüfen()
        If objPositionen.PositionSelektiert AndAlso UtilDouble.NumLeer(objPositionen.SelektierteZeile.VK) Then
            Nachlass_NeuerBetragAnzeigen()

        End If
    End Sub
#End Region

#Region "Suche"
    ''' <summary>
    ''' Imports a school-book order named by SuchBegriff. Each order line with a reservation
    ''' quantity (dcRes) becomes one position, or several for a bundle. The method then adds credit
    ''' and deposit offsets and marks the order as picked up. Nothing happens if no position list
    ''' exists or the order table is empty.
    ''' </summary>
    Private Sub SchulbuchVorgangEinfügen()
        Dim Reservierungsdaten As ArtikelSatz_DORDEREL
        Dim dcRes As Double
        Dim StrDatum As String
        If objPositionen Is Nothing Then Exit Sub
        Dim KundenschonEingegeben As Boolean = False
        Dim objReservierungen As Reservierungen = New Reservierungen(SuchBegriff)

        Dim dtabSchulBuch As DataTable = objReservierungen.GetSchulBuch_DT()
        Dim BetragAnzahlung As Double = 0.0
        If dtabSchulBuch IsNot Nothing AndAlso dtabSchulBuch.Rows.Count > 0 Then

            For Each dbv As DataRow In dtabSchulBuch.Rows
                If objReservierungen.Schulbuch_ReservierungDa(CInt(dbv("Lfdnr")), dcRes) Then

                    Reservierungsdaten = New ArtikelSatz_DORDEREL
                    Reservierungsdaten.ArtikelID = CLng(dbv("Artikelident"))
                    ' An identifier of 0 or less means the item is only in the archive, so only
                    ' the data from the order line is used.
                    If Reservierungsdaten.ArtikelID > 0 Then
                        'Bei einem Bundle alle Bundleartikel mit der gleichen BundleNr anhängen
                        Dim objArtikel As BelleTra.Artikel.Allgemein.ArtikelBase
                        objArtikel = New BelleTra.Artikel.Allgemein.ArtikelBase(Reservierungsdaten.ArtikelID, BelleTra.Artikel.Allgemein.EingrenzungSuche.ArtikelIdent)
                        objArtikel.Nachlesen()
                        Reservierungsdaten.ArtikelNummer = objArtikel.Artikelnummer
                        ' Only bundles with more than one part are split; one position is added
                        ' per part, all sharing one bundle key.
                        If objArtikel.BundleAktiv AndAlso objArtikel.BundleDaten.Count > 1 Then

                            ' The bundle key is the item identifier plus the current time, e.g.
                            ' identifier 4711 at 14:05:09 gives "471114:05:09". Rows from the same
                            ' pass share it.
                            Dim BundleNr As String = dbv("Artikelident").ToString & Format(Now, "HH:mm:ss")
                            For lngI = 0 To objArtikel.BundleDaten.Count - 1
                                Dim ReservierungsdatenBundle As New ArtikelSatz_DORDEREL
                                ' The first part keeps the order line's own identifier and text.
                                ' Later parts take the bundle part's identifier and count, are
                                ' flagged as already booked in stock and get the text "Anteil
                                ' Digital".
                                If lngI = 0 Then
                                    Reservierungsdaten.ArtikelID = CLng(dbv("Artikelident"))
                                    Reservierungsdaten.Matchcode = dbv("Matchcode")
                                Else
                                    Reservierungsdaten.ArtikelID = objArtikel.BundleDaten.Item(lngI).InternalIdent
                                    Reservierungsdaten.AnzahlBundleArtikel = objArtikel.BundleDaten.Item(lngI).Anzahl
                                    Reservierungsdaten.LagerBereitsGebucht = True
                                    Reservierungsdaten.Matchcode = "Anteil Digital"
                                End If
                                Reservierungsdaten.BundleArtikel = BundleNr
                                Reservierungsdaten.Menge = dcRes
                                Reservierungsdaten.ISBN = dbv("ISBN")
                                Reservierungsdaten.MwstKz = objArtikel.BundleDaten(lngI).MWST
                                Reservierungsdaten.Vk1 = objArtikel.BundleDaten(lngI).VK
                                StrDatum = "R" & dbv("KopfNummer") & Format(dbv("LfdNr"), "000")
                                objPositionen.NeuerVorgang_SchulbuchArtikel(Reservierungsdaten, StrDatum)

                            Next lngI

                        Else
                            Reservierungsdaten.ISBN = dbv("ISBN")
                            Reservierungsdaten.Menge = dcRes
                            Reservierungsdaten.MwstKz = dbv("Mwst")
                            Reservierungsdaten.Matchcode = dbv("Matchcode")
                            Reservierungsdaten.Vk1 = dbv("Preis")
                            StrDatum = "R" & dbv("KopfNummer") & Format(dbv("LfdNr"), "000")
                            objPositionen.NeuerVorgang_SchulbuchArtikel(Reservierungsdaten, StrDatum)
                        End If
                    Else
                        'Artikel ist im Archiv
                        Reservierungsdaten.ISBN = dbv("ISBN")
                        Reservierungsdaten.Menge = dcRes
                        Reservierungsdaten.MwstKz = dbv("Mwst")
                        Reservierungsdaten.Matchcode = dbv("Matchcode")
                        Reservierungsdaten.Vk1 = dbv("Preis")
                        StrDatum = "R" & dbv("KopfNummer") & Format(dbv("LfdNr"), "000")
                        objPositionen.NeuerVorgang_SchulbuchArtikel(Reservierungsdaten, StrDatum)


                    End If


                    KundenschonEingegeben = True
                    ' Each imported line adds price times quantity, rounded to two decimals, to
                    ' the total that is passed on to the deposit calculation, e.g. 12.50 × 3 =
                    ' 37.50.
                    BetragAnzahlung += UtilDouble.SetNachkomma(Reservierungsdaten.Vk1 * dcRes, 2)
                End If
            Next
            If KundenschonEingegeben Then
                ' The customer comes from the first order row, and only when the receipt has no
                ' address yet and the setting for storing reservation names is on.
                If Not BelegHatSchonAdresse() And VorgabenVerwalten.globalVorgaben().ResNameSpeichern Then
                    If Not BelegHatSchonAdresse() Then KundenInfosInBeleg(UtilInt.NZ(dtabSchulBuch.Rows(0)("KundenNummer")), UtilInt.NZ(dtabSchulBuch.Rows(0)("Gruppe")))
                End If


                objReservierungen.AnzahlungBetragErmitteln(BetragAnzahlung)
                If Not UtilDouble.NumLeer(objReservierungen.LehrmittelBetrag) Then

                    'Verrechnungsposition einfügen Lehrmittelgutschein-----------
                    Dim ReservierungLM As New ArtikelSatz_DORDEREL
                    ' The teaching-material credit is added as a negative price, so it lowers the
                    ' receipt total.
                    ReservierungLM.Vk1 = objReservierungen.LehrmittelBetrag * -1
                    ReservierungLM.MwstKz = objReservierungen.LehrmittelMwst
                    ReservierungLM.Matchcode = objReservierungen.Lehrmitteltext
                    objPositionen.NeuerVorgang_LehrmittelGutscheinVerrechnen(ReservierungLM, objReservierungen.ReservierungsNummer & "001")
                End If
                If Not UtilDouble.NumLeer(objReservierungen.AnzahlungBetrag) Then
                    'Verrechnungsposition einfügen Anzahlung------------
                    Dim ReservierungAnzahlung As New ArtikelSatz_DORDEREL
                    ReservierungAnzahlung.Vk1 = objReservierungen.AnzahlungBetrag
                    ReservierungAnzahlung.MwstKz = objReservierungen.AnzahlungMwst
                    ReservierungAnzahlung.Matchcode = objReservierungen.AnzahlungText
                    ReservierungAnzahlung.ArtikelNummer = "R" & objReservierungen.AnzahlungVorgang & "001"
                    objPositionen.NeuerVorgang_AnzahlungVerrechnen(ReservierungAnzahlung, SuchBegriff)

                End If

                ''Schulbuchvorgang als Abgeholt verbuchen
                objReservierungen.SchulBuchVorgangAufAbgeholt()
            Else
                ' Shown when the order had rows but none of them had a reservation quantity.
                EvrovanWpfMsgBox.Show("clsUIKasseMain", "Keine Positionen gefunden", "Im Schulbuchvorgang wurden keine gelieferten Positionen gefunden.", "Keine Positionen", "OK")
            End If

        End If


    End Sub


    ''' <summary>
    ''' Inserts the reservation named by SuchBegriff. A reservation that is already on the receipt,
    ''' or one with an uncashed deposit on it, is rejected with a message, and the search field is
    ''' emptied. OhneSchonDaMeldung only suppresses the duplicate message.
    ''' </summary>
    Public Sub KundenReservierungEinfügen(Optional OhneSchonDaMeldung As Boolean = False)
        Dim objReservierungen As Reservierungen

        Dim KundenschonEingegeben As Boolean = False
        ' Plain numbers are normalised to the reservation form, e.g. "12345" becomes "R012345".
        ' Input already starting with r or R is kept as it is.
        If Left(SuchBegriff.ToUpper, 1) <> "R" Then SuchBegriff = "R0" & SuchBegriff

        Dim AnzahlungVorgangID As String = SuchBegriff
        If objPositionen.Rows.IS_ReservierungInBelegVorhanden(AnzahlungVorgangID) Then
            If Not OhneSchonDaMeldung Then
                EvrovanWpfMsgBox.Show("Kasse", "ReservierungDoppel", "Achtung!! Der Abholschein wurde schon eingescannt", "Abholschein bereits vorhanden", "Abbrechen")
            End If
            SuchBegriff = ""
            DoSuchbegriffFocusSetzen(False)
            Return
        ElseIf objPositionen.Rows.IsNochNichtKassierteAnzahlungInBelegVorhanden(AnzahlungVorgangID) Then
            EvrovanWpfMsgBox.ShowSimple("Achtung!! In diesem Beleg ist eine Anzahlung für den gleichen Reservierungsvorgang vorhanden", "Noch nicht kassierte Anzahlung in Beleg", "Bitte Vorgang erst abschließen")
            SuchBegriff = ""
            DoSuchbegriffFocusSetzen(False)
            Return
        End If

        objReservierungen = New Reservierungen(SuchBegriff)


        ' The search fills the receipt rows from the reservation and reports whether anything was
        ' found. Customer data and discount are only taken over when the receipt has no address
        ' yet.
        If objReservierungen.ReserviertenArtikelSuchen(objBelegeDaten, objPositionen.Rows, KundenRabatt) Then
            If Not BelegHatSchonAdresse() Then
                If VorgabenVerwalten.globalVorgaben().ResNameSpeichern Then KundenInfosInBeleg(objReservierungen.AdrNummer, 1)
                ''KundenRabatt übernehmen
                Dim dblDBRabatt As Double = UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("Rabatt", "Adressen", "Nummer=" & objReservierungen.AdrNummer & " AND Gruppe=" & 1), 0)
                If dblDBRabatt > 0 Then
                    KundenRabatt = dblDBRabatt * 100 '8.19.2014 KundenRabatt wird jetzt in Prozent angegeben

                End If
            End If
            ' After the reservation lines are added, the TELNOREN price is applied to all rows again.
            If TELNOREN_KundeAktiv Then TELNOREN_PreisSetzen(False)
            ' Till and receipt number are handed over before the deposit calculation is called.
            objReservierungen.KassenNr = KassenNr
            objReservierungen.BelegNr = BelegNr


            objReservierungen.AnzahlungBetragErmitteln(0)
            If Not UtilDouble.NumLeer(objReservierungen.AnzahlungBetrag) Then
                'Verrechnungsposition einfügen Anzahlung------------
                Dim ReservierungAnzahlung As New ArtikelSatz_DORDEREL
                ReservierungAnzahlung.Vk1 = objReservierungen.AnzahlungBetrag
                ReservierungAnzahlung.MwstKz = objReservierungen.AnzahlungMwst
                ReservierungAnzahlung.Matchcode = objReservierungen.AnzahlungText
                ' The offset is referenced as "R" + reservation number + "001", and SuchBegriff is
                ' passed along as the reservation key.
                ReservierungAnzahlung.ArtikelNummer = "R" & objReservierungen.ReservierungsNummer & "001"
                objPositionen.NeuerVorgang_AnzahlungVerrechnen(ReservierungAnzahlung, SuchBegriff)

            End If

            'Summen ausrechnen
            objPositionen.AnzeigeBelegSummeAktualisieren()
            SuchBegriff = ""
            DoSuchbegriffFocusSetzen(False)
        Else
            ' On a miss, SuchBegriff is kept so the message can name it and the cashier can
            ' correct it.
            EvrovanWpfMsgBox.Show("KasseMain", "ReservierungAufrufen", "Der reservierte Artikel konnte nicht gefunden werden", SuchBegriff & " nicht gefunden", "OK")


        End If
        AktuelleZeileNachOben()


    End Sub

    ''' <summary>
    ''' Setting 1 first means that assigning 0 always changes the value, even when the current row
    ''' was already 0.
    ''' </summary>
    Private Sub AktuelleZeileNachOben()
        AktuelleZeile = 1
        AktuelleZeile = 0
    End Sub
    ''' <summary>
    ''' Returns True when SuchBegriff is a TELNOREN customer card. The card number is stored as the
    ''' receipt remark, the receipt is marked as a TELNOREN customer, and the cashier may reprice
    ''' positions already on the receipt. Returns False when it is not such a card.
    ''' </summary>
    Private Function TELNOREN_KundenKartePruefen() As Boolean
        If DiverseFunktionen.Is_Telnoren_KundenKarte(SuchBegriff) Then
            TELNOREN_KundeAktiv = True
            objBelegeDaten.Rows(0).Bemerkung = SuchBegriff
            objBelegeDaten.Rows(0).Speichern()

            KassenTitelSetzen("", False)


            If PositionenVorhanden() Then
                If EvrovanWpfMsgBox.Show("KAsse", "TELNORENNachträglich", "Bei vorhandenen Artikeln Rabatt gewähren", "Rabatt auf Positionen", "Rabatt gewähren", "Abbrechen") = MessageBoxResult.Yes Then
                    TELNOREN_PreisSetzen(False)
                End If
            End If
            Return True

        End If
        Return False

    End Function
    ''' <summary>
    ''' Treats SuchBegriff as a customer card when its first character matches the configured card
    ''' prefix. The address found is written into the receipt header, then shown for checking unless
    ''' that is switched off. The card's discount is taken over, and the header is saved. Returns
    ''' False without side effects for other input.
    ''' </summary>
    Private Function KundenKartePruefen() As Boolean
        Dim Rückgabe As Boolean = True
        If SuchBegriff.Substring(0, 1) = VorgabenVerwalten.globalVorgaben().KundenKartenNummerPrefix Then
            'Karte

            DiverseFunktionen.AdresseSuchenÜberKartenNummer(SuchBegriff, objBelegeDaten.Rows(0).AdrNummer, objBelegeDaten.Rows(0).AdrGruppe, objBelegeDaten.Rows(0).Kundensuchname, AktuelleKundenName)
            Dim blnWeiter As Boolean = True

            If Not VorgabenVerwalten.globalVorgaben().AdressePrüfenNichtAnzeigen Then
                Dim objAdressDatenPrüfen As New AdressDatenPrüfen(objBelegeDaten.Rows(0).AdrNummer, CInt(objBelegeDaten.Rows(0).AdrGruppe))
                objAdressDatenPrüfen.ShowDialog()
            End If
            If objBelegeDaten.Rows(0).AdrNummer > 0 Then
                'Rabatt aus Kunden-Record
                Dim objAdresse As New Adresse(objBelegeDaten.Rows(0).AdrNummer, CType(objBelegeDaten.Rows(0).AdrGruppe, AdrGruppe), EingrenzungSuche.Keine)
                objAdresse.Nachlesen()
                ' As with reservations, the address discount is a fraction that becomes a
                ' percentage, e.g. 0.1 gives 10. A discount of zero leaves KundenRabatt unchanged.
                If objAdresse.Rabatt > 0 Then

                    KundenRabatt = objAdresse.Rabatt * 100
                End If
                objAdresse = Nothing

            End If

            objBelegeDaten.Rows(0).Speichern()
            KassenTitelSetzen("", False)


        Else
            Rückgabe = False
        End If
        Return Rückgabe
    End Function
    ''' <summary>
    ''' Splits SuchBegriff into customer number, group and delivery-note number, and hands them to
    ''' PositionAusLieferscheinInRechnung.
    ''' </summary>
    Private Sub ExecHoleLieferscheinPOs(st As String)
        Dim intKunde As Integer = 0
        Dim strGruppe As String = ""
        Dim intLSNr As Integer = 0
        DiverseFunktionen.ParseLieferscheinDaten(SuchBegriff, intKunde, strGruppe, intLSNr)
        PositionAusLieferscheinInRechnung(intKunde, strGruppe, intLSNr)

    End Sub

    ''' <summary>
    ''' Reads a "quantity*code" prefix from SuchBegriff. The star is searched from the second
    ''' character, and only positions 2 or 3 count, so the quantity has one or two digits. Example:
    ''' "3*4006381333931" gives a quantity of 3 and a search term of "4006381333931". A star at
    ''' position 4 or later, or a quantity of 0, leaves the input unchanged and MengeAusEingabe at
    ''' 0.
    ''' </summary>
    Public Sub MengenKennzeichenAuswerten()
        MengeAusEingabe = 0

        Dim lngPos As Long
        Dim dblMenge As Double = 0

        lngPos = UtilInt.NZ(InStr(2, UtilString.NZ(SuchBegriff, ""), "*"), 0)
        If lngPos > 0 And lngPos < 4 Then
            'Eingabe Menge*Ean
            dblMenge = Left(SuchBegriff, lngPos - 1)
            If UtilInt.NZ(dblMenge, 0) > 0 Then
                ' At most 50 characters after the star are kept as the new search term.
                SuchBegriff = Mid(SuchBegriff, lngPos + 1, 50)
                MengeAusEingabe = dblMenge
            End If
        End If
    End Sub


#End Region


#Region "KartenBehandlung"
    ''' <summary>
    ''' Recalculates the price from Vk2 less the configured percentage, rounded to cents, e.g. 20.00
    ''' at 10 % gives 18.00. With a quantity of 2, the total becomes 36.00. The row is saved
    ''' afterwards.
    ''' </summary>
    Private Sub TELNOREN_PreisSetzen_InZeile(r As clsDaten_Vorgänge_Row)
        ' Only rows whose ISBN carries the TELNOREN prefix are changed, and only when a TELNOREN discount is
        ' configured.
        If DiverseFunktionen.Is_Telnoren_Präfix(r.ISBN) AndAlso Not UtilDouble.NumLeer(VorgabenVerwalten.globalVorgaben().telnoren_KundenRabatt) Then
            r.VK = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ((r.Vk2 * (1 - VorgabenVerwalten.globalVorgaben().telnoren_KundenRabatt / 100)), 0), 2)
            r.Rabatt = VorgabenVerwalten.globalVorgaben().telnoren_KundenRabatt
            ' Unless switched off, the display text shows the original price: the first 25
            ' characters of the text, then the first 25 characters of ", org. Preis: 20.00 €".
            If Not VorgabenVerwalten.globalVorgaben().NeuerPreisOhneOrgPreisAngabe Then
                If r.Vk2 <> 0 Then
                    'Rückwirkend org.Preis von Telnoren anzeigen
                    r.EingabeMatchCode = UtilString.Left(r.MatchCode, 25) & UtilString.Left(", org. Preis: " & Format(r.Vk2, "#.00") & " €", 25)

                End If

            End If
            r.Gesamt = UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(r.VK, 0) * UtilDouble.NZ(r.EingabeMenge, 0), 2)
            r.Speichern()

        End If
    End Sub
    ''' <summary>
    ''' Does nothing unless the receipt is marked as a TELNOREN customer. NurAktuelleZeile reprices
    ''' only the row at index 0; otherwise every row is passed on, and rows without the prefix stay
    ''' unchanged.
    ''' </summary>
    Public Sub TELNOREN_PreisSetzen(NurAktuelleZeile As Boolean)
        If TELNOREN_KundeAktiv Then
            If NurAktuelleZeile Then

                Dim r As clsDaten_Vorgänge_Row = objPositionen.Rows.Rows.Item(0)
                TELNOREN_PreisSetzen_InZeile(r)
            Else
                For Each r As clsDaten_Vorgänge_Row In objPositionen.Rows.Rows
                    TELNOREN_PreisSetzen_InZeile(r)
                Next


            End If

        End If
    End Sub

#End Region


End Class
