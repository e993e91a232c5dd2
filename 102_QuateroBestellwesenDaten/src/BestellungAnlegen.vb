' Creates purchase orders from project positions, Regie small-part elements or warehouse stock
' levels in two stages. PositionenErmitteln clears the selection tables for the current ProgID. It
' then lets a Storeds collector turn the source into a Collection of row objects, booking stock
' withdrawals as it goes, and writes checked selection rows through the Besetzen methods. A
' VorgangAnlegen function then creates the header through Kopf and copies accepted rows into the
' order elements via PositionenAusZwischenDateiHolen, reversing the withdrawal of dropped rows.
' Callers set the public properties first; the lazily created data objects and ReferenzEK carry
' state between these calls.
Imports Quatero.Bestellwesen.Daten.VorgabenVerwalten
Imports Quatero.Basis.Forms.frmOfficeServerListe
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilDouble
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Datentypen.UtilBool
Imports Quatero.Docbox.Allgemein
Imports Quatero.Basis.WPF


Partial Public Class BestellungAnlegen

    ''' <summary>
    ''' Neue Bestellvorgangsnummer
    ''' </summary>
    Public Property BestellVorgangsNummer As String

    ''' <summary>
    ''' Tabelle aus der die Positionen entnommen werden sollen Auftrag_Positionen, Auftrag_Positionen_Rechnungen
    ''' </summary>
    Public Property PosAusTabelle As String

    ''' <summary>
    ''' Kommissionsnummer des Bestellauftrags
    ''' </summary>
    Public Property KommissionsNr As String
    ''' <summary>
    ''' Receives IncString of the current process number in PositionenAusZwischenDateiHolen when
    ''' comparison or auto mode moves on to a further HKZ. This happens just before
    ''' BestellVorgangsNummer is cleared, so the next Kopf call starts another header.
    ''' </summary>
    Public Property FreieVorgangsNummer As String
    ''' <summary>
    ''' Process type of this run. BestellDatenSchreiben negates quantities for
    ''' Bestellung_Mit_Preisvergleich, the Regie collector compares it with Bestellung_Automodus,
    ''' and the Storeds collectors pass it to Bestell_Menge_Errechnen as the header type that
    ''' earlier orders must match.
    ''' </summary>
    Public Property Art As Vorgabewerte.eVorgansArten
    ''' <summary>
    ''' When greater than zero, AdressDatenLesen copies this address into the L_ delivery fields.
    ''' Zero or a negative value makes the company's own data the delivery address.
    ''' </summary>
    Public Property LieferAnschrift_Nummer As Integer
    Public Property LieferAnschrift_Gruppe As Int16 = 1

    ''' <summary>
    ''' Together with NurEinHKZ this filters project and Regie rows: a row is kept only if its
    ''' ordering HKZ equals this value. An empty string switches the filter off even when NurEinHKZ
    ''' is set.
    ''' </summary>
    Public Property Lieferant_HKZ As String = ""
    ''' <summary>
    ''' Address number of the supplier. In comparison or auto mode it is overwritten for each HKZ
    ''' group from the Händler table. AdressDatenLesen leaves the header row untouched while it is
    ''' empty.
    ''' </summary>
    Public Property Lieferant_Nummer As Integer
    ''' <summary>
    ''' Address group of the supplier, default 1. It is replaced by the Gruppe value read from
    ''' Adressen whenever the supplier number is looked up per HKZ.
    ''' </summary>
    Public Property Lieferant_Gruppe As Byte = 1
    ''' <summary>
    ''' Regie number. RegieCollectionErstellen uses it as the KopfNummer filter, and
    ''' GetNeueVorgangsNummer can derive the process number from it.
    ''' </summary>
    Public Property RegieNummer As String
    ''' <summary>
    ''' Project number. It opens the clsProjektauftrag whose positions are ordered, prefixes the
    ''' BestellInfo used to find earlier orders, and can seed the process number.
    ''' </summary>
    Public Property ProjektNummer As String
    ''' <summary>
    ''' Selects both the collector that PositionenErmitteln runs and the number generator used by
    ''' GetNeueVorgangsNummer. ArtikelChecken also uses it to choose between the late-bound source
    ''' row and the Lager row.
    ''' </summary>
    Public Property DatenQuelle As Vorgabewerte.eDatenQuelle
    Public Property Anhängen As Boolean = False
    Public Property NeueBestellung As Boolean = True
    ''' <summary>
    ''' Ordering HKZ filter for stock orders only. LagerBestellung compares it with the article's
    ''' ordering HKZ when NurEinHKZ is set, while project and Regie orders use Lieferant_HKZ
    ''' instead.
    ''' </summary>
    Public Property BestellHKZ As String = ""
    Public Property NurEinHKZ As Boolean = False
    ''' <summary>
    ''' Default discount fraction. The project collectors start each row with it and the Regie and
    ''' Lager paths copy it. It is replaced by 1 - EK/VK wherever both prices are known.
    ''' </summary>
    Public Property Bestell_Rabatt As Double = 0
    ''' <summary>
    ''' Warehouse number added to the LagerKopf filter for AuffuellArt 1 and 2. If it differs from
    ''' the main warehouse, the main warehouse stock is subtracted from the quantities to order.
    ''' </summary>
    Public Property VonLager As Integer = 0
    ''' <summary>
    ''' Fill-up mode passed to the stored procedure. Values 1 and 2 build the same LagerKopf filter.
    ''' Value 3 switches the source to Artikel_UGS_Details and, with DatenQuelle Leer, makes
    ''' ArtikelChecken read prices.
    ''' </summary>
    Public Property AuffuellArt As Integer = 1
    ''' <summary>
    ''' Price comparison flag. Selection rows are then not pre-accepted, reference articles are
    ''' gathered into the price table, and positions are split into one header per HKZ.
    ''' </summary>
    Public Property VergleichsBestellung As Boolean = False
    ''' <summary>
    ''' When set, BestellDatenSchreiben resets LaufendeNummer of the elements table to 0 before each
    ''' Neu call.
    ''' </summary>
    Public Property NachtraeglichEinlesen As Boolean = False
    Public Property UGS_DatenVorhanden As Boolean = False
    Public Property VergleichsPreisAnfrage As Boolean = False
    ''' <summary>
    ''' Delivery note info. AuftragCollectionErstellen passes it to PositionenZuStatus when the
    ''' positions come from Auftrag_Positionen_Lieferscheine.
    ''' </summary>
    Public Property BestellInfoLS As String = ""
    ''' <summary>
    ''' Automatic mode. Like comparison it splits headers per HKZ and writes rows regardless of
    ''' their OK flag, but RevArtikelSuchen skips the reference article search for it.
    ''' </summary>
    Public Property AutoModus As Boolean = False
    ''' <summary>
    ''' Lower bound of an inclusive string range on Artikel.HauptWarenGruppe; NULL groups compare as
    ''' empty strings. An empty value adds no condition.
    ''' </summary>
    Public Property VonWarenGruppe As String = ""
    ''' <summary>
    ''' Upper bound of the same range. For example, "A" to "C" keeps groups "A", "B1" and "C" but
    ''' not "C1", because strings are compared and "C1" sorts after "C".
    ''' </summary>
    Public Property BisWarenGruppe As String = ""
    ''' <summary>
    ''' Lets alternative project positions be ordered. Without it, positions flagged Alternativ are
    ''' skipped by the project walk.
    ''' </summary>
    Public Property MitAlternativ As Boolean = False
    ''' <summary>
    ''' Enables the split of each quantity into a stock share and an ordered share. After writing
    ''' positions it also triggers the withdrawal protocol print.
    ''' </summary>
    Public Property MitLagerMengen As Boolean = False
    ''' <summary>
    ''' For AuffuellArt 1 and 2, restricts stock orders to LagerKopf rows whose Lagerfach Nr is
    ''' neither NULL nor empty.
    ''' </summary>
    Public Property NurWennLagerFach As Boolean = False
    Public Property LagerMengenBerücksichtigen As Boolean = False
    Public Property AuffuellenAufMenge As Vorgabewerte.eAuffüllenAuf
    ''' <summary>
    ''' EK of the last saved selection row. RevArtikelSuchen writes it into slot Ek_1 unless it can
    ''' refresh it from the article prices, so a value can carry over from the previous row.
    ''' </summary>
    Private Property ReferenzEK As Double = 0

    ''' <summary>
    ''' in dieser Datentabelle werden neben den Positionsdaten auch die Auswahlparameter für einen bestimmten Bestellvorgang gepeichert
    ''' </summary>
    Public Property objBestellElementeAuswahl As clsDaten_BestellElementeAuswahl
        Get
            ' Created on first read, so every method of the instance works on the same selection
            ' table. Setting it to Nothing only means the next read creates a fresh, empty one.
            If m_objBestellElementeAuswahl Is Nothing Then m_objBestellElementeAuswahl = New clsDaten_BestellElementeAuswahl()
            Return m_objBestellElementeAuswahl
        End Get
        Set(value As clsDaten_BestellElementeAuswahl)
            m_objBestellElementeAuswahl = value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for objBestellElementeAuswahl.
    ''' </summary>
    Private m_objBestellElementeAuswahl As clsDaten_BestellElementeAuswahl

    ''' <summary>
    ''' in dieser Datentabelle werden die Preise zum PReisverarbeitung für eine bestimmte Bestellvorgangsnummer zu Positionen gespeichert 
    ''' </summary>
    Public Property objBestellElementeAuswahlPreise As clsDaten_BestellElementeAuswahl_Preise
        Get
            ' The price table is only filled by RevArtikelSuchen, one row per selection Sort, and
            ' read back by BestellAusWahlTabelleAufbereiten through its numbered slots.
            If m_objBestellElementeAuswahlPreise Is Nothing Then m_objBestellElementeAuswahlPreise = New clsDaten_BestellElementeAuswahl_Preise()
            Return m_objBestellElementeAuswahlPreise
        End Get
        Set(value As clsDaten_BestellElementeAuswahl_Preise)
            m_objBestellElementeAuswahlPreise = value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for objBestellElementeAuswahlPreise.
    ''' </summary>
    Private m_objBestellElementeAuswahlPreise As clsDaten_BestellElementeAuswahl_Preise
    ''' <summary>
    ''' Final order positions. KopfNummer must be set to the process number before rows are read,
    ''' created or deleted.
    ''' </summary>
    Public Property objBestellElemente As clsDaten_BestellElemente
        Get
            ' Lazily created like the other data objects, so the header check and the position
            ' writer share one instance.
            If m_objBestellElemente Is Nothing Then m_objBestellElemente = New clsDaten_BestellElemente()
            Return m_objBestellElemente
        End Get
        Set(value As clsDaten_BestellElemente)
            m_objBestellElemente = value
        End Set
    End Property

    Private m_objBestellElemente As clsDaten_BestellElemente
    ''' <summary>
    ''' Order header. Kopf writes PosAusTabelle into its first row and saves it, so that row must
    ''' exist by then.
    ''' </summary>
    Public Property objBestellKopf As clsDaten_BestellKopf
        Get
            If m_objBestellKopf Is Nothing Then m_objBestellKopf = New clsDaten_BestellKopf()
            Return m_objBestellKopf
        End Get
        Set(value As clsDaten_BestellKopf)
            m_objBestellKopf = value
        End Set
    End Property

    Private m_objBestellKopf As clsDaten_BestellKopf
    Public Property objLager As Quatero.Lager.LagerKopf_Satz

    ''' <summary>
    ''' Doubles single quotes so a value can be placed inside a single-quoted SQL literal, e.g. a'b
    ''' becomes a''b. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        If Wert Is Nothing Then Return ""
        Return Wert.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Reads the elements already stored under the current number. If there are any, the user
    ''' chooses: overwriting deletes them all, any other answer keeps them and new positions are
    ''' added beside them.
    ''' </summary>
    Private Sub BestellPositionenSchonVorhandenChecken()
        objBestellElemente.KopfNummer = BestellVorgangsNummer
        objBestellElemente.Get_Bestellungen_Elemente()
        If objBestellElemente.Rows.Count > 0 Then
            If EvrovanWpfMsgBox.Show(Nothing, Nothing,
                                  "Sollen die Positionsdaten der Bestellung überschrieben werden", "Positionen vorhanden",
                                  "Überschreiben", "Nicht überschreiben") = System.Windows.MessageBoxResult.Yes Then
                ' The deletion runs with LaufendeNummer -1 and the KopfNummer set above; both must
                ' be in place before Löschen_AlleElemente.
                objBestellElemente.LaufendeNummer = -1
                objBestellElemente.Löschen_AlleElemente()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the header with the current number. CBool of the row count gives False for 0 rows and
    ''' True for any positive count.
    ''' </summary>
    Private Function BestellKopfSchonVorhandenCheck() As Boolean
        objBestellKopf.Nummer = BestellVorgangsNummer
        objBestellKopf.Nachlesen()
        Return CBool(objBestellKopf.Rows.Count)
    End Function

    ''' <summary>
    ''' Neue Vorgangsnummer Errechnen
    ''' </summary>
    Public Function GetNeueVorgangsNummer() As String
        ' The project and Regie generators are used only when the global BestellVorgang_Projekt
        ' switch is on and the matching number is filled. Every other case, and any unlisted
        ' DatenQuelle, falls back to the number ranges.
        Select Case DatenQuelle
            Case Vorgabewerte.eDatenQuelle.Lager
                Return objBestellKopf.Get_NeueVorgangsNummer_Lager()
            Case Vorgabewerte.eDatenQuelle.Leer
                Return objBestellKopf.Get_NeueVorgangsNummer_Nummernkreise()
            Case Vorgabewerte.eDatenQuelle.Projekt
                If Not globalVorgaben().BestellVorgang_Projekt OrElse IsStringLeer(ProjektNummer) Then Return objBestellKopf.Get_NeueVorgangsNummer_Nummernkreise()

                ' KommissionsNr is cleared and then handed to the project generator together with
                ' the project number.
                KommissionsNr = ""
                Return objBestellKopf.Get_NeueVorgangsNummer_Projekt(ProjektNummer, KommissionsNr)

            Case Vorgabewerte.eDatenQuelle.Regie
                If Not globalVorgaben().BestellVorgang_Projekt OrElse IsStringLeer(RegieNummer) Then Return objBestellKopf.Get_NeueVorgangsNummer_Nummernkreise()

                ' Same as the project branch, but with the Regie number; the same global
                ' BestellVorgang_Projekt switch gates it.
                KommissionsNr = ""
                Return objBestellKopf.Get_NeueVorgangsNummer_Regie(RegieNummer, KommissionsNr)

            Case Else
                Return objBestellKopf.Get_NeueVorgangsNummer_Nummernkreise()
        End Select
    End Function

    ''' <summary>
    ''' Lieferdatenanderen beim Wechsel des HKZ
    ''' </summary>
    Public Sub AdressDatenLesen(AnschriftArt As Vorgabewerte.eAnschriftArt, ByRef row As clsDaten_BestellKopf_Row)
        ' Fills either the supplier fields or the L_ delivery fields of the given header row,
        ' depending on AnschriftArt. Any other AnschriftArt leaves the row unchanged.
        Dim L_Nummer As Integer
        Dim L_Gruppe As Short
        If AnschriftArt = Vorgabewerte.eAnschriftArt.HändlerAnschrift Then
            ' With no supplier number the method returns at once, so the row keeps whatever
            ' supplier data it already had.
            If Basis.Datentypen.UtilDouble.NumLeer(Lieferant_Nummer) Then Exit Sub
            L_Nummer = Lieferant_Nummer
            L_Gruppe = Lieferant_Gruppe
            ' The address is loaded from the supplier number and group. Name, street, place, fax
            ' and search name are copied as they are.
            Dim AdrRow As New Quatero.Adressen.Allgemein.Adresse(L_Nummer, L_Gruppe)
            AdrRow.Nachlesen()
            row.KundenNummer = L_Nummer
            row.Gruppe = L_Gruppe
            row.Anrede = AdrRow.Anrede
            row.Name1 = AdrRow.Name1
            row.Name2 = AdrRow.Name2
            row.Name3 = AdrRow.Name3
            row.Strasse = AdrRow.Strasse
            row.PLZ = AdrRow.PLZ
            row.ort = AdrRow.Ort
            row.Land = AdrRow.Land
            row.Fax = AdrRow.Fax
            row.SuchName = AdrRow.SuchName
            Dim ZahlBedingung As String = ""
            ' Payment terms are taken only when the address names a text number and that text is
            ' non-empty. Otherwise ZahlNummer and ZahlBedingung keep their previous values.
            If Not IsStringLeer(AdrRow.ZahlTextNummer) Then
                ZahlBedingung = globalVorgaben().TexteLesen(AdrRow.ZahlTextNummer, Vorgabewerte.eTextArt.ZahlText)
                If Not IsStringLeer(ZahlBedingung) Then
                    row.ZahlNummer = AdrRow.ZahlTextNummer
                    row.ZahlBedingung = ZahlBedingung
                End If
            End If

            Dim SchlussText As String = ""
            ' Closing text follows the same rule as the payment text: number and text are set
            ' together or not at all.
            If Not IsStringLeer(AdrRow.SchlussTextNummer) Then
                SchlussText = globalVorgaben().TexteLesen(AdrRow.SchlussTextNummer, Vorgabewerte.eTextArt.SchlussText)
                If Not IsStringLeer(SchlussText) Then
                    row.SchlussNummer = AdrRow.SchlussTextNummer
                    row.SchlussText = SchlussText
                End If
            End If

            ' Each term starts from the global default and is replaced by a non-empty address
            ' value. E.g. global 30 days and address 14 gives 14, while an empty address value
            ' keeps 30.
            row.ZahlungZiel = globalVorgaben().ZahlungZiel
            If Not Basis.Datentypen.UtilDouble.NumLeer(AdrRow.Zahlungsfrist) Then
                row.ZahlungZiel = AdrRow.Zahlungsfrist
            End If
            row.SkontoZiel = globalVorgaben().SkontoZiel
            If Not Basis.Datentypen.UtilDouble.NumLeer(AdrRow.Skontofrist) Then
                row.SkontoZiel = AdrRow.Skontofrist
            End If
            row.Skonto = globalVorgaben().SkontoProzent
            If Not Basis.Datentypen.UtilDouble.NumLeer(AdrRow.Skonto) Then
                row.Skonto = AdrRow.Skonto
            End If

            ' The VAT setting is copied only when the address defines one; otherwise MWSTDruck
            ' keeps its previous value.
            If AdrRow.MwSt_IsDefiniert Then
                row.MWSTDruck = AdrRow.MwSt
            End If

        ElseIf (AnschriftArt = Vorgabewerte.eAnschriftArt.LieferAnschrift) Then
            ' A positive delivery number loads that address into the L_ fields, with the same
            ' field set as the supplier copy minus fax and search name.
            If LieferAnschrift_Nummer > 0 Then
                L_Nummer = LieferAnschrift_Nummer
                L_Gruppe = LieferAnschrift_Gruppe
                Dim AdrRow As New Quatero.Adressen.Allgemein.Adresse(L_Nummer, L_Gruppe)
                AdrRow.Nachlesen()
                row.L_KundenNummer = L_Nummer
                row.L_Gruppe = L_Gruppe
                row.L_Anrede = AdrRow.Anrede
                row.L_Name1 = AdrRow.Name1
                row.L_Name2 = AdrRow.Name2
                row.L_Name3 = AdrRow.Name3
                row.L_Strasse = AdrRow.Strasse
                row.L_PLZ = AdrRow.PLZ
                row.L_ort = AdrRow.Ort
                row.L_Land = AdrRow.Land
            Else

                ' Without a delivery address, the company's own data is used with number and group
                ' 0. Texts are cut to 40 characters and the postcode to 6, e.g. "123456789"
                ' becomes "123456".
                row.L_KundenNummer = 0
                row.L_Gruppe = 0
                row.L_Anrede = "Firma"
                row.L_Name1 = Left(Quatero.Basis.Firmendaten.Bezeichnung_1, 40)
                row.L_Name2 = Left(Quatero.Basis.Firmendaten.Bezeichnung_2, 40)
                row.L_Name3 = ""
                row.L_Strasse = Left(Quatero.Basis.Firmendaten.Straße, 40)
                row.L_PLZ = Left(Quatero.Basis.Firmendaten.PLZ, 6)
                row.L_ort = Left(Quatero.Basis.Firmendaten.Ort, 40)
                row.L_Land = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Den Kopfsatz speichern
    ''' </summary>
    Private Function Kopf() As Boolean
        ' With no number yet, KopfAnlegen must create the header; a False result is reported as an
        ' existing number and the number is cleared for a fresh start. With a number, the existing
        ' positions are checked instead. The header then gets PosAusTabelle and is saved; any
        ' exception yields a message and False.
        Try
            If IsStringLeer(BestellVorgangsNummer) Then
                If Not KopfAnlegen() Then
                    EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es exisitiert bereits eine Bestellung mit der Nummer: " + BestellVorgangsNummer + ". Bitte starten Sie den Vorgang neu",
                                       "Bestellung bereits vorhanden", "OK")
                    BestellVorgangsNummer = ""
                    Return False
                End If
            Else
                BestellPositionenSchonVorhandenChecken()
            End If
            ' Rows(0) must have been filled by KopfAnlegen or earlier reads; an empty header table
            ' ends up in the Catch branch.
            objBestellKopf.Rows(0).PosAusTabelle = PosAusTabelle
            objBestellKopf.Rows(0).Speichern()
            Return True
        Catch ex As System.Exception
            MsgBox("Fehler bei Anlegen der KopfDaten")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Datenelemente in die Elementetabelle schreiben
    ''' </summary>
    Private Sub BestellDatenSchreiben(ByVal r As clsDaten_BestellElementeAuswahl_Row)

        ' A row is written when it was accepted, or any row in comparison or auto mode, unless
        ' both the ordered quantity and the stock share are empty. E.g. ordered 0 with stock 3 is
        ' written as a stock-only line; 0 and 0 goes to the Else branch.
        If (r.OK Or VergleichsBestellung Or AutoModus) And Not (Basis.Datentypen.UtilDouble.NumLeer(r.Stueck_Bestellt) And Basis.Datentypen.UtilDouble.NumLeer(r.LagerMenge)) Then
            objBestellElemente.KopfNummer = BestellVorgangsNummer
            If NachtraeglichEinlesen Then objBestellElemente.LaufendeNummer = 0
            objBestellElemente.Neu()
            ' Position numbers shorter than six characters are padded with leading zeros, e.g.
            ' "12" becomes "000012". Longer ones are kept, and an empty one stays empty.
            If IsStringLeer(r.PositionsNummer) Then
                objBestellElemente.Rows(0).PositionsNummer = ""
            Else
                If Len(r.PositionsNummer) < 6 Then
                    objBestellElemente.Rows(0).PositionsNummer = Left("000000", 6 - Len(r.PositionsNummer)) + r.PositionsNummer
                Else
                    objBestellElemente.Rows(0).PositionsNummer = r.PositionsNummer
                End If
            End If
            objBestellElemente.Rows(0).PosAusProjekt = r.PosAusProjekt
            objBestellElemente.Rows(0).UPosLfdZaehler = Basis.Datentypen.UtilDouble.NZ(r.UPosLfdZaehler, 0)
            objBestellElemente.Rows(0).AlternativeArtikelNr = Basis.Datentypen.UtilString.NZ(r.AlternativeArtikelNr, "")
            objBestellElemente.Rows(0).ArtikelNummer = Basis.Datentypen.UtilString.NZ(r.ArtikelNummer, "")
            objBestellElemente.Rows(0).MatchCode = Basis.Datentypen.UtilString.NZ(r.MatchCode, "")
            ' Only the first discount is carried over; the second and third discounts and the
            ' price increase surcharge start at zero.
            objBestellElemente.Rows(0).Rabatt = r.Rabatt
            objBestellElemente.Rows(0).Rabatt_2 = 0
            objBestellElemente.Rows(0).Rabatt_3 = 0
            objBestellElemente.Rows(0).TeuerungsZuschlag = 0
            objBestellElemente.Rows(0).Stueck = r.Stueck

            objBestellElemente.Rows(0).Stueck_Bestellt = r.Stueck_Bestellt
            ' A line with nothing ordered is stored with Bestellen False, so stock-only lines stay
            ' in the order without being flagged for ordering.
            If Basis.Datentypen.UtilDouble.NumLeer(r.Stueck_Bestellt) Then
                objBestellElemente.Rows(0).Bestellen = False
            Else
                objBestellElemente.Rows(0).Bestellen = r.Bestellen
            End If
            ' A price comparison order stores negative quantities, e.g. Stueck 5 becomes -5. NZ
            ' turns a NULL quantity into 0 first.
            If Art = Vorgabewerte.eVorgansArten.Bestellung_Mit_Preisvergleich Then
                objBestellElemente.Rows(0).Stueck = Basis.Datentypen.UtilDouble.NZ(objBestellElemente.Rows(0).Stueck) * -1
                objBestellElemente.Rows(0).Stueck_Bestellt = Basis.Datentypen.UtilDouble.NZ(objBestellElemente.Rows(0).Stueck_Bestellt) * -1
            End If
            objBestellElemente.Rows(0).LagerMenge = r.LagerMenge
            objBestellElemente.Rows(0).ArtikelIdent = r.ArtikelIdent
            objBestellElemente.Rows(0).Mwst = r.Mwst
            objBestellElemente.Rows(0).Text1 = r.Text1
            objBestellElemente.Rows(0).Text2 = r.Text2
            objBestellElemente.Rows(0).Text3 = r.Text3
            objBestellElemente.Rows(0).Vk1 = r.Vk1
            objBestellElemente.Rows(0).Vk2 = r.Vk2
            Dim EK_Elemente As Double
            ' The master EK is looked up by HKZ and BestellNr; no matching article gives 0. It is
            ' kept as Artikel_Ek in every case.
            EK_Elemente = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("EK", "Artikel", "HKZ='" + SqlText(r.Hkz) + "' AND BestellNr='" + SqlText(r.BestellNummer) + "'"), 0)
            objBestellElemente.Rows(0).Artikel_Ek = EK_Elemente
            ' AndAlso binds tighter than OrElse, so outside comparison the row EK is used. In
            ' comparison the master EK is used unless the row asks for the project EK.
            If VergleichsBestellung AndAlso r.ProjektEKVerwenden OrElse Not VergleichsBestellung Then
                objBestellElemente.Rows(0).Ek = r.Ek
            Else
                objBestellElemente.Rows(0).Ek = EK_Elemente
            End If

            ' An empty EK falls back to the master article EK.
            If Basis.Datentypen.UtilDouble.NumLeer(objBestellElemente.Rows(0).Ek) Then objBestellElemente.Rows(0).Ek = Basis.Datentypen.UtilDouble.NZ(objBestellElemente.Rows(0).Artikel_Ek)

            ' A missing discount is derived from the prices: EK 60 and Vk1 100 give 1 - 60/100 =
            ' 0.4. Both must be non-empty, which also keeps Vk1 from being zero.
            If Basis.Datentypen.UtilDouble.NumLeer(objBestellElemente.Rows(0).Rabatt) Then
                If Not Basis.Datentypen.UtilDouble.NumLeer(objBestellElemente.Rows(0).Ek) And Not Basis.Datentypen.UtilDouble.NumLeer(objBestellElemente.Rows(0).Vk1) Then

                    objBestellElemente.Rows(0).Rabatt = 1 - objBestellElemente.Rows(0).Ek / objBestellElemente.Rows(0).Vk1

                End If
            End If
            objBestellElemente.Rows(0).Langtext = r.Langtext
            ' BestellNummer is only set when present; otherwise the value from Neu stays.
            If Not IsStringLeer(r.BestellNummer) Then objBestellElemente.Rows(0).BestellNummer = r.BestellNummer
            ' Rows without HKZ are stored under the placeholder "ohne".
            If Not IsStringLeer(r.Hkz) Then
                objBestellElemente.Rows(0).HKZ = r.Hkz
            Else
                objBestellElemente.Rows(0).HKZ = "ohne"
            End If
            objBestellElemente.Rows(0).MengenEinheit = Basis.Datentypen.UtilString.NZ(r.MengenEinheit, "")
            objBestellElemente.Rows(0).PreisPer = r.PreisPer
            objBestellElemente.Rows(0).Geliefert = False
            ' With a stock share and the global MitLagerMenge switch, a line with no quantity is
            ' marked Bestellt as already covered. The stock share is also written back to the
            ' selection row and saved.
            If Not Basis.Datentypen.UtilDouble.NumLeer(objBestellElemente.Rows(0).LagerMenge) And globalVorgaben().MitLagerMenge = True Then
                If Basis.Datentypen.UtilDouble.NZ(objBestellElemente.Rows(0).Stueck, 0) = 0 Then objBestellElemente.Rows(0).Bestellt = True
                r.LagerMenge = objBestellElemente.Rows(0).LagerMenge
                r.Speichern()
            End If

            ' Saves the new element row.
            objBestellElemente.Rows(0).Speichern()



        Else
            ' Dropped lines outside a comparison give their stock back. The earlier
            ' withdrawal (BuchArt.Abgang) is reversed by booking the negative quantity as
            ' an issue on the main warehouse. LagerMenge is then cleared and saved, so the row
            ' carries no stock share anymore. This also happens when BeiBestandGleichBuchen is off
            ' and nothing was booked.
            If VergleichsBestellung = False And r.OK = False Then
                ' Without a stock share, or with the global MitLagerMenge switch off, the dropped
                ' row is left unchanged.
                If Not Basis.Datentypen.UtilDouble.NumLeer(r.LagerMenge) And globalVorgaben().MitLagerMenge = True Then
                    If globalVorgaben().BeiBestandGleichBuchen Then
                        Dim Buchen As New Quatero.Lager.Buchen(True)
                        Buchen.BuchMenge = r.LagerMenge * -1
                        Buchen.VerkaufAddieren = True
                        Buchen.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Abgang 'Rückbuchungvom Verkauf
                        Buchen.HKZ = r.Hkz
                        Buchen.BestellNr = r.BestellNummer
                        Buchen.ArtikelID = r.ArtikelIdent
                        Buchen.Lager = Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager
                        ' The Kommission text marks the booking with "Bestellung n.b." and the
                        ' current process number. If no number exists yet, only the prefix is
                        ' stored.
                        Buchen.Kommission = "Bestellung n.b.: " & BestellVorgangsNummer
                        Buchen.AbgangsOrt = "Bestellung"
                        Buchen.Buchen(False)
                    End If
                    r.LagerMenge = 0
                    r.Speichern()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prints the withdrawal protocol for one print range. Nothing is printed when no withdrawal
    ''' rows are found. Any error is shown as full exception text and not passed on.
    ''' </summary>
    Public Sub LagerentnahmePortokoll(DruckBereich As String, Optional ByVal Vorlage As Integer = 1)
        Try
            Dim objAllgemeinenLLProvider As quatero.Druckengine.clsBaseLLDatenProvider = Nothing
            Dim DT As New DataTable
            Dim DTPos As DataTable

            ' A new local selection object is used here, so the class's shared selection table is
            ' not touched.
            Dim objBestellElementeAuswahl As New clsDaten_BestellElementeAuswahl()

            ' An empty result or Nothing ends the method quietly.
            DTPos = objBestellElementeAuswahl.Get_LagerEntnahme_DT(DruckBereich)
            If DTPos Is Nothing OrElse DTPos.Rows.Count = 0 Then Exit Sub

            Dim col As DataColumn
            ' The header table copies the column names and types of the positions table.
            For Each col In DTPos.Columns
                DT.Columns.Add(col.ColumnName, col.DataType)

            Next
            DT.Rows.Add()
            ' The header table holds one row copied from the first position row, giving the print
            ' a single head record beside all positions.
            For Each col In DT.Columns
                DT.Rows(0)(col.ColumnName) = DTPos.Rows(0)(col.ColumnName)
            Next
            If DT.Rows.Count > 0 Then
                ' With New on a multi-name Dim, each name gets its own DataSet instance.
                Dim objDs, objDsPositionen As New DataSet
                objDs.Tables.Add(DT)
                objDsPositionen.Tables.Add(DTPos)
                Dim objDruck As New quatero.Druckengine.clsDruckAllgemein(quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken, Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.AnwendungsPfad)
                ' The provider gets report number 903, the chosen template, the header dataset and
                ' the positions dataset, and is then added to the print job.
                objAllgemeinenLLProvider = New quatero.Druckengine.clsAllgemeinerLLDatenProvider(903, Vorlage, objDs, objDsPositionen, "Lagerentnahme")
                objDruck.AddDocument(objAllgemeinenLLProvider)
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Private entry point that forwards the range and the template number to the public print
    ''' method.
    ''' </summary>
    Private Sub LagerEntnahmeProtokollDrucken(DruckBereich As String, Optional ByVal VorlagenNr As Integer = 1)
        LagerentnahmePortokoll(DruckBereich, VorlagenNr)
    End Sub

    ''' <summary>
    ''' In diesem Schritt werden die zu bestellenden Positionen in Die Tabelle übertragen
    ''' Hier wird auch geprüft ob ein KopfDatensatz schon vorhanden ist oder ein neuer angelegt werden soll
    ''' </summary>
    Private Function PositionenAusZwischenDateiHolen() As Boolean
        ' Reads all selection rows and writes each one flagged Bestellen through
        ' BestellDatenSchreiben. Only in comparison or auto mode are headers created here, one per
        ' HKZ group; other modes need Kopf to have run already. Returns False when a header cannot
        ' be created, True otherwise.
        Dim HKZ As String = ""

        ' Rows are processed in the order Lesen returns them. A header group ends whenever HKZ
        ' differs from the previous row's, so one HKZ split by another would get two headers.
        objBestellElementeAuswahl.Lesen(clsDaten_BestellElementeAuswahl.eLeseArt.Alle)

        System.Diagnostics.Debug.Print("Start PositionenAusZwischenDateiHolen:" + Now.TimeOfDay.ToString)
        Dim warte As EvrovanWarteFenster = Nothing
        ' The wait window is skipped in test mode, so warte may stay Nothing.
        If globalVorgaben().Bestellwesen_TestModus = False Then
            warte = New EvrovanWarteFenster()
            warte.Start(EvrovanWarteFensterAnimationen.Status, "Artikel werden ermittelt ...")
        End If

        For Each Row As clsDaten_BestellElementeAuswahl_Row In objBestellElementeAuswahl.Rows
            ' Rows not flagged Bestellen never reach BestellDatenSchreiben, so its stock reversal
            ' branch does not run for them here.
            If Row.Bestellen = False Then
                Continue For
            End If
            If VergleichsBestellung OrElse AutoModus Then
                If HKZ <> Row.Hkz Then
                    ' The first group keeps the current number, which may still be empty. Each
                    ' later group stores IncString of it in FreieVorgangsNummer and clears it, so
                    ' Kopf creates a new header.
                    If Not IsStringLeer(HKZ) Then
                        FreieVorgangsNummer = IncString(BestellVorgangsNummer)
                        BestellVorgangsNummer = ""
                    End If

                    ' Supplier number looked up from Händler by HKZ; an unknown HKZ gives 0. The
                    ' group is then read from Adressen for that number.
                    Lieferant_Nummer = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("KundenNummer", "Händler", "Nummer='" + SqlText(Row.Hkz) + "'"), 0)
                    Lieferant_Gruppe = Vorgabewerte.SqlConnector.DLookUp("Gruppe", "Adressen", "Nummer=" & CStr((Lieferant_Nummer))) 'Gruppe nachlesen
                    ' A failed header stops the whole run with False; rows written for earlier
                    ' groups remain stored.
                    If Not Kopf() Then
                        Return False
                    End If
                    HKZ = Row.Hkz
                End If
            End If
            BestellDatenSchreiben(Row)
        Next

        If Not warte Is Nothing Then
            warte.Close()
            warte = Nothing
        End If
        System.Diagnostics.Debug.Print("Fertig PositionenAusZwischenDateiHolen:" + Now.TimeOfDay.ToString)
        ' After all rows, the withdrawal protocol is printed if stock shares exist. E.g. project
        ' "P1" and process "B7" give the range "Projekt: P1, Bestellvorgang:B7".
        If MitLagerMengen = True AndAlso objBestellElementeAuswahl.LagerMengenVorhanden() Then
            Dim DruckBereich As String = ""
            If DatenQuelle = Vorgabewerte.eDatenQuelle.Projekt Then
                DruckBereich = "Projekt: " & ProjektNummer & ", "
            Else
                If DatenQuelle = Vorgabewerte.eDatenQuelle.Regie Then
                    DruckBereich = "Regie: " & RegieNummer & ", "
                End If
            End If

            DruckBereich = DruckBereich + "Bestellvorgang:" + BestellVorgangsNummer
            LagerEntnahmeProtokollDrucken(DruckBereich)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Ermittelte Bestelltabelle in Auswahltabelle umschreiben bzw. aufbereiten
    ''' </summary>
    Private Function BestellAusWahlTabelleAufbereiten() As Boolean

        ' Prepares the selection for comparison and auto mode. First all rows lose their Bestellen
        ' flag. Then, for each price row, the numbered supplier slots are scanned and the first
        ' checked one fills the Auswahl_ fields with its article data. Rows with no checked slot
        ' get their stock withdrawal reversed. Any exception gives a message and False.
        Try
            Dim Ek As Double = 0
            Dim IDENT As Long = 0
            Dim VK1 As Double = 0
            Dim Rabatt As Double = 0
            Dim Langtext As String = ""

            Dim RowPreis As clsDaten_BestellElementeAuswahl_Preise_Verarbeiten_Row

            Dim Buchen As Quatero.Lager.Buchen

            ' All selection rows are loaded so their flags can be reset.
            objBestellElementeAuswahl.Lesen(clsDaten_BestellElementeAuswahl.eLeseArt.Alle)

            ' Every selection row starts this step with Bestellen False.
            objBestellElementeAuswahl.AllePositionenBestellenAufFalseSetzen()

            Dim dtPos As New clsDaten_BestellElementeAuswahl_Preise_Verarbeiten
            ' Als erstes Bestellflag löschen
            dtPos.Lesen(clsDaten_BestellElementeAuswahl_Preise_Verarbeiten.eLeseArt.Alle)

            Dim HKZFound As Boolean = False

            ' Each price row holds numbered slots HKZ_i, BestellNr_i, Ek_i and OK_i, filled
            ' earlier by RevArtikelSuchen.
            For Each RowPreis In dtPos.Rows
                HKZFound = False
                ' Slots run from 1 to AnzahlHändlerInAuswahl. E.g. with 3 suppliers, OK_1 False
                ' and OK_2 True, slot 2 is taken and the loop stops.
                For i As Integer = 1 To dtPos.AnzahlHändlerInAuswahl
                    Dim OK As Boolean = False
                    Dim HKZ_Auswahl As String = ""
                    Dim BestellNr_Auswahl As String = ""

                    ' Slot values are read by property name through reflection. A missing property
                    ' leaves OK False and the strings empty.
                    Dim row As Object = RowPreis
                    Dim rowType As Type = row.GetType

                    Dim propinfo As Reflection.PropertyInfo

                    Dim proponame As String = ""
                    proponame = "OK_" & i.ToString

                    propinfo = rowType.GetProperty(proponame)
                    If Not propinfo Is Nothing Then
                        OK = Basis.Datentypen.UtilBool.NZ(propinfo.GetValue(row, Nothing))
                    End If

                    If OK = True Then
                        HKZFound = True
                        proponame = "HKZ_" & i.ToString
                        propinfo = rowType.GetProperty(proponame)
                        If Not propinfo Is Nothing Then
                            HKZ_Auswahl = Basis.Datentypen.UtilString.NZ(propinfo.GetValue(row, Nothing))
                        End If

                        proponame = "BestellNr_" & i.ToString
                        propinfo = rowType.GetProperty(proponame)
                        If Not propinfo Is Nothing Then
                            ' Single quotes in the order number are replaced by a double quote
                            ' character before the article lookup.
                            BestellNr_Auswahl = Basis.Datentypen.UtilString.NZ(propinfo.GetValue(row, Nothing)).Replace("'", Chr(34))
                        End If

                        proponame = "Ek_" & i.ToString
                        propinfo = rowType.GetProperty(proponame)
                        If Not propinfo Is Nothing Then
                            ' Ek is declared outside both loops, so it only changes when an Ek_i
                            ' property exists and its slot is checked.
                            Ek = Basis.Datentypen.UtilDouble.NZ(propinfo.GetValue(row, Nothing))
                        End If

                        ' Article number looked up by HKZ and order number; no match gives 0. In
                        ' that case the slot is still counted as found, but the Auswahl_ fields
                        ' stay unchanged.
                        IDENT = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" + SqlText(HKZ_Auswahl) + "' AND BestellNr='" + SqlText(BestellNr_Auswahl) + "'"), 0)

                        VK1 = 0
                        Rabatt = 0
                        Langtext = ""
                        If Not Basis.Datentypen.UtilDouble.NumLeer(IDENT) Then
                            'Preise nachlesen

                            Dim ArtPreise = New Quatero.Artikel.Daten.Preise
                            ArtPreise.Ident = IDENT
                            ArtPreise.ArtikelPreis()

                            ' Unless the row asks for the project EK, the article's current EK
                            ' replaces the slot value.
                            If RowPreis.ProjektEKVerwenden = False Then Ek = ArtPreise.EK
                            If Not Basis.Datentypen.UtilDouble.NumLeer(ArtPreise.VK_Liste) Then VK1 = ArtPreise.VK_Liste
                            ' Discount is derived only when EK and list VK are both set, e.g. EK
                            ' 80 and VK 100 give 0.2.
                            If Not Basis.Datentypen.UtilDouble.NumLeer(Ek) And Not Basis.Datentypen.UtilDouble.NumLeer(VK1) Then Rabatt = Basis.Datentypen.UtilDouble.NZ(1 - Ek / VK1)
                            Dim TablemManager As New Quatero.Artikel.Daten.TabellenManagen
                            TablemManager.Ident = IDENT
                            TablemManager.Hkz = HKZ_Auswahl
                            TablemManager.BestellNr = BestellNr_Auswahl
                            ' The long text is read from the article texts, and single quotes in
                            ' it become double quotes.
                            Langtext = TablemManager.ArtikelText(Quatero.Artikel.Daten.Sätze.TextArt_Artikel.ArtikelText, False)
                            Langtext = Basis.Datentypen.UtilString.NZ(Langtext).Replace("'", Chr(34))
                            RowPreis.Auswahl_Bestellen = True
                            RowPreis.Auswahl_HKZ = HKZ_Auswahl
                            RowPreis.Auswahl_BestellNummer = BestellNr_Auswahl
                            RowPreis.Auswahl_EK = Ek
                            RowPreis.Auswahl_LangText = Langtext
                            RowPreis.Auswahl_Rabatt = Rabatt
                            RowPreis.Auswahl_Vk1 = VK1
                            ' Vk2 is copied from Vk1 without a VAT factor, unlike the Regie and
                            ' Lager paths.
                            RowPreis.Auswahl_Vk2 = RowPreis.Auswahl_Vk1
                        End If

                        ' Only the first checked slot counts; later checked slots are ignored.
                        Exit For
                    End If
                Next
                ' A row with no checked supplier is dropped. Its stock share is booked back as a
                ' negative Abgang on the main warehouse, but only when stock mode and
                ' BeiBestandGleichBuchen are on and a share exists.
                If HKZFound = False Then


                    If MitLagerMengen AndAlso globalVorgaben().BeiBestandGleichBuchen AndAlso Not Basis.Datentypen.UtilDouble.NumLeer(RowPreis.Auswahl_LagerMenge) Then
                        Buchen = New Quatero.Lager.Buchen(True)
                        Buchen.BuchMenge = RowPreis.Auswahl_LagerMenge * -1
                        Buchen.VerkaufAddieren = True
                        Buchen.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Abgang 'Rückbuchungvom Verkauf
                        Buchen.HKZ = RowPreis.Auswahl_HKZ
                        Buchen.BestellNr = RowPreis.Auswahl_BestellNummer
                        ' The article ID for the booking is looked up again from the row's own
                        ' Auswahl_HKZ and Auswahl_BestellNummer.
                        IDENT = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("Nummer", "Artikel", "HKZ='" + SqlText(RowPreis.Auswahl_HKZ) + "' AND BestellNr='" + SqlText(RowPreis.Auswahl_BestellNummer) + "'"), 0)
                        Buchen.ArtikelID = IDENT
                        Buchen.Lager = Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager
                        Buchen.Kommission = "Bestellung n.b.: " & BestellVorgangsNummer
                        Buchen.AbgangsOrt = "Bestellung"
                        Buchen.Buchen(False)
                    End If
                End If
            Next
            ' Bookings made before an exception are not undone by the Catch branch.
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Die Lagerentnahme zurückgebucht werden, falls im darauffolgenden Schritt der verarbeitung abgebrochen bzw. der Vorgang nicht benötigt wird
    ''' </summary>
    Public Sub LagerEntnahmeZurückBuchen()
        ' Hands the reversal of the withdrawals to the selection table object.
        Me.objBestellElementeAuswahl.Bestellung_Abbruch_LagerBuchungRückgängig()

    End Sub

    ''' <summary>
    ''' Hier wird mit den vorhandenen Daten eine Bestellung angelegt, wobei die Preisdaten für Den Vergleich verwendet werden.
    ''' </summary>
    Public Function VorgangAnlegen_MitPreisVergleich() As Boolean

        ' Prepares the selection and then writes the positions. Headers are created inside, per
        ' HKZ, only if the caller has set VergleichsBestellung or AutoModus.
        If Not BestellAusWahlTabelleAufbereiten() Then Return False
        Return PositionenAusZwischenDateiHolen()
    End Function

    ''' <summary>
    ''' Hier wird mit den vorhandenen Daten direkt eine Bestellung angelegt.
    ''' </summary>
    Public Function VorgangAnlegen_BestellungAutoModus() As Boolean
        ' Same sequence as the price comparison variant; which rows are written depends on
        ' AutoModus and the OK flags.
        If Not BestellAusWahlTabelleAufbereiten() Then Return False
        Return PositionenAusZwischenDateiHolen()
    End Function

    ''' <summary>
    ''' Hier wird ein Bestellvorgang ohne Preisvergleich angelegt
    ''' </summary>
    Public Function VorgangAnlegen_OhnePreisVergleich() As Boolean

        'Kopfdaten eingeben
        If Not Kopf() Then
            ' Stops before any position is written when the header cannot be created.
            Return False
        End If
        ' All accepted rows are written under the one header created above.
        Return PositionenAusZwischenDateiHolen()
    End Function

    ''' <summary>
    ''' Creates only the header, without any positions.
    ''' </summary>
    Public Function VorgangAnlegen_Leer() As Boolean
        Return Kopf()
    End Function

    Public Function PositionenErmitteln() As Boolean
        ' Rebuilds the selection for this ProgID. It deletes old selection and price rows, runs
        ' the collector chosen by DatenQuelle and optionally merges equal articles. Returns False
        ' when the collector found nothing or failed; DatenQuelle Leer returns True without rows.
        Dim warte As EvrovanWarteFenster = Nothing
        If globalVorgaben().Bestellwesen_TestModus = False Then
            warte = New EvrovanWarteFenster()
            warte.Start(EvrovanWarteFensterAnimationen.Status, "Artikel werden ermittelt ...")
        End If
        ' Assigning the function name sets the value returned by Exit Function.
        PositionenErmitteln = False

        ' Rows of the current ProgID and rows whose ProgID is NULL or empty are both removed,
        ' since isnull maps NULL to an empty string.
        Vorgabewerte.SqlConnector.RunSql("DELETE  FROM BestellElementeAuswahl WHERE ProgID='" & SqlText(globalVorgaben().ProgID) & "' OR isnull(ProgID,'')=''")
        Vorgabewerte.SqlConnector.RunSql("DELETE  FROM BestellElementeAuswahl_Preise WHERE ProgID='" & SqlText(globalVorgaben().ProgID) & "' OR isnull(ProgID,'')=''")

        'Abhängig vom DatenQuelle-Typ die Bestellungelemente einsammeln.
        Dim BResult As Boolean = False
        ' A DatenQuelle value not listed leaves BResult False, so the function returns False.
        Select Case DatenQuelle
            Case Vorgabewerte.eDatenQuelle.Lager
                BResult = LagerBestellung()

            Case Vorgabewerte.eDatenQuelle.Regie
                BResult = RegieBestellung()

            Case Vorgabewerte.eDatenQuelle.Leer
                BResult = True

            Case Vorgabewerte.eDatenQuelle.Projekt
                BResult = AuftragBestellung()

        End Select
        ' The wait window is closed before the result is checked, so it also closes when the
        ' collector found nothing.
        If Not warte Is Nothing Then
            warte.Close()
            warte = Nothing
        End If
        If Not BResult Then
            Exit Function
        End If
        ' Equal articles are merged only with the global switch on; the wait window is again
        ' skipped in test mode.
        If globalVorgaben().BestellnummernZusammenfassen = True Then
            If globalVorgaben().Bestellwesen_TestModus = False Then
                warte = New EvrovanWarteFenster()
                warte.Start(EvrovanWarteFensterAnimationen.Status, "Artikel werden zusammengefasst ...")
                objBestellElementeAuswahl.ArtikelZusammenFassen()
                warte.Close()
                warte = Nothing
            Else
                objBestellElementeAuswahl.ArtikelZusammenFassen()
            End If
        End If

        Return BResult


    End Function

#Region "Auftragsbestellung"

    ''' <summary>
    ''' Chooses the position collection from PosAusTabelle: delivery note positions use
    ''' BestellInfoLS; Auftrag_Positionen and any other value use the order confirmation status.
    ''' Angebot is refused at once, and "ohne" shows a message and reaches the Nothing check. It
    ''' then lets the collector compute the quantities, or only the total when requested.
    ''' </summary>
    Private Function AuftragCollectionErstellen(ByRef objStored As BestellungAnlegen.Storeds, ByVal NurGesamtMengeErmitteln As Boolean, ByRef GesamtMengeAuftrag As Double) As Boolean
        Dim Result As Boolean = True
        Try
            System.Diagnostics.Debug.Print("Start AuftragCollectionErstellen:" + Now.TimeOfDay.ToString)
            Dim objPrjAuftrag As New Quatero.Projektauftrag.Datenzugriff.clsProjektauftrag(ProjektNummer)
            If PosAusTabelle = "Auftrag_Positionen_Lieferscheine" Then
                objStored.PosColAuftrag = objPrjAuftrag.PositionenZuStatus(Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, BestellInfoLS, True)
            ElseIf PosAusTabelle = "Auftrag_Positionen_Angebot" Then
                EvrovanWpfMsgBox.Show("Bestellwesen", "xx", "Für den Status Angebot sind keine Bestellungen möglich. Bitte wechseln Sie das Projekt in den Status Auftragsbestätigung oder Rechnung / Lieferschein", "Keine Bestellung möglich", "OK")
                Return False
            ElseIf PosAusTabelle = "Auftrag_Positionen" Then
                objStored.PosColAuftrag = objPrjAuftrag.PositionenZuStatus(Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", True)
            ElseIf PosAusTabelle = "ohne" Then
                EvrovanWpfMsgBox.Show("Bestellwesen", "xx", "Für den aktuellen Status ist keine Bestellung möglich. Bitte wechseln Sie das Projekt in den Status Auftragsbestätigung oder Rechnung / Lieferschein", "Keine Bestellung möglich", "OK")
            Else
                objStored.PosColAuftrag = objPrjAuftrag.PositionenZuStatus(Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", True)
            End If

            ' With no collection, the user is told there is nothing to order and the function ends
            ' with False.
            If objStored.PosColAuftrag Is Nothing Then
                EvrovanWpfMsgBox.Show(Nothing, Nothing,"Keine zu bestellenden Positionen im Auftrag vorhanden", "Nichts zu bestellen", "OK")
                Result = False
                Exit Function
            End If

            System.Diagnostics.Debug.Print("Stop AuftragCollectionErstellen:" + Now.TimeOfDay.ToString)

            System.Diagnostics.Debug.Print("Start doZuBestellendeMengenErmitteln_Auftrag:" + Now.TimeOfDay.ToString)

            ' The collector fills colBestellungen, or with NurGesamtMengeErmitteln only adds up
            ' the total.
            objStored.doZuBestellendeMengenErmitteln_Auftrag(GesamtMengeAuftrag, NurGesamtMengeErmitteln)

            System.Diagnostics.Debug.Print("Stop doZuBestellendeMengenErmitteln_Auftrag:" + Now.TimeOfDay.ToString)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Result = False
        End Try
        Return Result

    End Function

    ''' <summary>
    ''' Returns the total quantity of the project positions, or 0 on failure. The collector works
    ''' with a temporary instance built from global settings. ProjektNummer and PosAusTabelle are
    ''' still read from this instance.
    ''' </summary>
    Public Function Get_GesamtMengeAuftrag() As Double
        Dim GesamtMengeAuftrag As Double = 0

        Dim Stored As BestellungAnlegen.Storeds
        System.Diagnostics.Debug.Print("Start Get_GesamtMengeAuftrag:" + Now.TimeOfDay.ToString)
        ' Creating the temporary instance runs the constructor again, which resets the connection
        ' strings.
        Dim objBestellung As New BestellungAnlegen()
        objBestellung.MitAlternativ = globalVorgaben().MitAlternativEventual
        objBestellung.MitLagerMengen = globalVorgaben().MitLagerMenge
        objBestellung.Art = Vorgabewerte.eVorgansArten.Bestellung

        Stored = New BestellungAnlegen.Storeds(objBestellung)

        If (AuftragCollectionErstellen(Stored, True, GesamtMengeAuftrag)) Then
            Return GesamtMengeAuftrag
        Else
            Return 0
        End If


    End Function

    ''' <summary>
    ''' Collects the project positions, checks each article and writes one selection row per kept
    ''' row. Returns True as soon as at least one row was written; no rows or an exception give
    ''' False.
    ''' </summary>
    Public Function AuftragBestellung()
        Dim ResultInCollection As Boolean = False

        Dim Stored As New BestellungAnlegen.Storeds(Me)
        Try
            System.Diagnostics.Debug.Print("Start AuftragBestellung:" + Now.TimeOfDay.ToString)

            Dim NurGesamtMengeErmitteln As Boolean = False
            Dim GesamtMengeAuftrag As Double = 0

            If AuftragCollectionErstellen(Stored, NurGesamtMengeErmitteln, GesamtMengeAuftrag) Then

                Dim HKZ As String
                Dim BestellNr As String
                HKZ = ""
                BestellNr = ""

                ' An empty collection leaves the result False.
                If Stored.colBestellungen Is Nothing OrElse Stored.colBestellungen.Count = 0 Then

                Else
                    System.Diagnostics.Debug.Print("Vor Schleife")
                    For Each colRow As BestellungAnlegen.Auftrag_BestellungDatenRow In Stored.colBestellungen
                        Dim ArtikelInfos As New Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition
                        HKZ = colRow.HKZ
                        BestellNr = colRow.BestellNr
                        ' The ordering HKZ starts as the row HKZ; ArtikelChecken replaces it with
                        ' the article's own Bestellen_BeiHkz when that is set.
                        ArtikelInfos.Bestellen_BeiHkz = HKZ

                        ArtikelChecken(HKZ, BestellNr, Nothing, colRow, ArtikelInfos)

                        ' The HKZ filter applies only when Lieferant_HKZ is filled and NurEinHKZ
                        ' is set; otherwise every row is written.
                        If Not IsStringLeer(Lieferant_HKZ) And NurEinHKZ Then
                            If Lieferant_HKZ = ArtikelInfos.Bestellen_BeiHkz Then
                                AuftragDatenBesetzen(colRow, ArtikelInfos)
                                ResultInCollection = True
                            End If
                        Else
                            AuftragDatenBesetzen(colRow, ArtikelInfos)
                            ResultInCollection = True
                        End If
                    Next
                    System.Diagnostics.Debug.Print("Nach Schleife")
                End If
            End If
            System.Diagnostics.Debug.Print("Stop AuftragBestellung:" + Now.TimeOfDay.ToString)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            ResultInCollection = False
        End Try

        Return ResultInCollection

    End Function

    ''' <summary>
    ''' Writes one project row into the selection table under its Sort key. It takes quantities,
    ''' stock share, prices and texts from the collected row, and unit and price basis from the
    ''' article check. Outside comparison the row is pre-accepted. In comparison or auto mode the
    ''' price slots are prepared through RevArtikelSuchen.
    ''' </summary>
    Private Sub AuftragDatenBesetzen(AuftragDatenRow As BestellungAnlegen.Auftrag_BestellungDatenRow, ByVal ArtikelInfos As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition)
        ' Sort must be set before Neu so the new row gets this key.
        objBestellElementeAuswahl.Sort = AuftragDatenRow.Sort
        objBestellElementeAuswahl.Neu(False)
        objBestellElementeAuswahl.Rows(0).PositionsNummer = AuftragDatenRow.PositionsNummer
        objBestellElementeAuswahl.Rows(0).PosAusProjekt = AuftragDatenRow.PosAusProjekt
        objBestellElementeAuswahl.Rows(0).UPosLfdZaehler = AuftragDatenRow.UPosLfdZaehler
        objBestellElementeAuswahl.Rows(0).ArtikelIdent = ArtikelInfos.ArtikelID
        objBestellElementeAuswahl.Rows(0).ArtikelNummer = Basis.Datentypen.UtilString.NZ(ArtikelInfos.ArtikelNummer)
        objBestellElementeAuswahl.Rows(0).Bestellen = True
        objBestellElementeAuswahl.Rows(0).MatchCode = Basis.Datentypen.UtilString.NZ(ArtikelInfos.Matchcode, "")
        objBestellElementeAuswahl.Rows(0).LagerMenge = AuftragDatenRow.MengeAusLager
        objBestellElementeAuswahl.Rows(0).Stueck_Bestellt = Basis.Datentypen.UtilDouble.NZ(AuftragDatenRow.BestellMenge, 0)
        objBestellElementeAuswahl.Rows(0).Stueck = Basis.Datentypen.UtilDouble.NZ(AuftragDatenRow.BestellMenge, 0)
        objBestellElementeAuswahl.Rows(0).Rabatt = Basis.Datentypen.UtilDouble.NZ(AuftragDatenRow.Rabatt, 0)
        objBestellElementeAuswahl.Rows(0).Vk1 = Basis.Datentypen.UtilDouble.NZ(AuftragDatenRow.Vk1, 0)
        objBestellElementeAuswahl.Rows(0).Vk2 = Basis.Datentypen.UtilDouble.NZ(AuftragDatenRow.Vk2, 0)
        objBestellElementeAuswahl.Rows(0).Bestellen = True
        objBestellElementeAuswahl.Rows(0).Ek = Basis.Datentypen.UtilDouble.NZ(AuftragDatenRow.EK, 0)
        objBestellElementeAuswahl.Rows(0).Mwst = Basis.Datentypen.UtilString.NZ(AuftragDatenRow.Mwst, "")
        objBestellElementeAuswahl.Rows(0).Text1 = Basis.Datentypen.UtilString.NZ(AuftragDatenRow.Text1, "")
        objBestellElementeAuswahl.Rows(0).Text2 = Basis.Datentypen.UtilString.NZ(AuftragDatenRow.Text2, "")
        objBestellElementeAuswahl.Rows(0).Text3 = Basis.Datentypen.UtilString.NZ(AuftragDatenRow.Text3, "")
        ' The article long text is fetched only with the global MitLangText switch on, an empty
        ' row text, an article ID other than -1, and both HKZ and order number present. Otherwise
        ' the row text is kept.
        If globalVorgaben().MitLangText AndAlso IsStringLeer(AuftragDatenRow.Langtext) AndAlso Not ArtikelInfos.ArtikelID = -1 AndAlso Not IsStringLeer(AuftragDatenRow.HKZ) AndAlso Not IsStringLeer(AuftragDatenRow.BestellNr) Then
            ArtikelInfos.Langtext = ""


            Dim TabManager = New Quatero.Artikel.Daten.TabellenManagen
            ' The text lookup uses the article number found by HKZ and order number in the
            ' collector.
            TabManager.Ident = AuftragDatenRow.ArtikelIdent
            TabManager.Hkz = AuftragDatenRow.HKZ
            TabManager.BestellNr = AuftragDatenRow.BestellNr
            objBestellElementeAuswahl.Rows(0).Langtext = TabManager.ArtikelText(Quatero.Artikel.Daten.Sätze.TextArt_Artikel.ArtikelText, False)

        Else
            objBestellElementeAuswahl.Rows(0).Langtext = Basis.Datentypen.UtilString.NZ(AuftragDatenRow.Langtext, "")
        End If
        If Not IsStringLeer(AuftragDatenRow.BestellNr) Then objBestellElementeAuswahl.Rows(0).BestellNummer = AuftragDatenRow.BestellNr
        If Not IsStringLeer(ArtikelInfos.Bestellen_BeiHkz) Then objBestellElementeAuswahl.Rows(0).HKZ = ArtikelInfos.Bestellen_BeiHkz

        objBestellElementeAuswahl.Rows(0).MengenEinheit = ArtikelInfos.MengenEinheit
        objBestellElementeAuswahl.Rows(0).PreisPer = ArtikelInfos.PreisPer
        objBestellElementeAuswahl.Rows(0).Geliefert = False
        ' Outside comparison the row is pre-accepted, so BestellDatenSchreiben writes it without
        ' user selection.
        If VergleichsBestellung = False Then
            objBestellElementeAuswahl.Rows(0).Bestellen = True
            objBestellElementeAuswahl.Rows(0).OK = True
        End If
        objBestellElementeAuswahl.Rows(0).Speichern()
        ' ReferenzEK is taken from the saved row, because RevArtikelSuchen falls back to it for
        ' slot 1.
        ReferenzEK = Basis.Datentypen.UtilDouble.NZ(objBestellElementeAuswahl.Rows(0).Ek, 0)
        If VergleichsBestellung = True OrElse AutoModus Then
            RevArtikelSuchen(objBestellElementeAuswahl.rows(0).Sort, ArtikelInfos)
        End If

    End Sub
#End Region

#Region "Regiebestellung"
    ''' <summary>
    ''' Sets the KopfNummer filter to the Regie number and runs the Regie collector. The result
    ''' stays True unless an exception reaches this method; the collector shows and catches its own
    ''' errors.
    ''' </summary>
    Private Function RegieCollectionErstellen(ByRef objStored As BestellungAnlegen.Storeds, ByVal NurGesamtMengeErmitteln As Boolean, ByRef GesamtMengeAuftrag As Double) As Boolean

        Try
            RegieCollectionErstellen = True
            ' The Regie number is escaped and placed into the filter used after the WHERE of the
            ' collector's query.
            Dim WhereStr As String = "KopfNummer='" + SqlText(RegieNummer) + "' "
            objStored.WhereStr = WhereStr
            objStored.doZuBestellendeMengenErmitteln_Regie(NurGesamtMengeErmitteln, GesamtMengeAuftrag)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            RegieCollectionErstellen = False
        End Try

    End Function

    ''' <summary>
    ''' Returns the total Regie quantity, or 0 on failure. A temporary instance with global settings
    ''' is passed to the collector, while RegieNummer is read from this instance.
    ''' </summary>
    Public Function Get_GesamtMengeRegie() As Double
        Dim GesamtMengeAuftrag As Double = 0

        Dim Stored As BestellungAnlegen.Storeds
        Dim objBestellung As New BestellungAnlegen()
        objBestellung.MitAlternativ = globalVorgaben().MitAlternativEventual
        objBestellung.MitLagerMengen = globalVorgaben().MitLagerMenge
        objBestellung.Art = Vorgabewerte.eVorgansArten.Bestellung

        Stored = New BestellungAnlegen.Storeds(objBestellung)

        If (RegieCollectionErstellen(Stored, True, GesamtMengeAuftrag)) Then
            Return GesamtMengeAuftrag
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Collects the Regie elements, checks each article and writes the kept rows into the selection
    ''' table. Returns True once at least one row was written.
    ''' </summary>
    Public Function RegieBestellung() As Boolean
        RegieBestellung = False
        Dim Stored As New BestellungAnlegen.Storeds(Me)

        Try

            Dim NurGesamtMengeErmitteln As Boolean = False
            Dim GesamtMengeAuftrag As Double = 0

            If (RegieCollectionErstellen(Stored, NurGesamtMengeErmitteln, GesamtMengeAuftrag)) Then
                Dim HKZ, BestellNr As String
                HKZ = ""
                BestellNr = ""
                If Stored.colBestellungen Is Nothing OrElse Stored.colBestellungen.Count = 0 Then

                Else
                    For Each colRow As BestellungAnlegen.Regie_BestellungDatenRow In Stored.colBestellungen
                        Dim ArtikelInfos As New Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition

                        HKZ = colRow.HKZ
                        BestellNr = colRow.BestellNr
                        ArtikelInfos.Bestellen_BeiHkz = HKZ
                        ArtikelChecken(HKZ, BestellNr, Nothing, colRow, ArtikelInfos)
                        ' The HKZ filter works as in the project path: only with a filled
                        ' Lieferant_HKZ and NurEinHKZ set.
                        If Not IsStringLeer(Lieferant_HKZ) And NurEinHKZ Then
                            If Lieferant_HKZ = ArtikelInfos.Bestellen_BeiHkz Then
                                RegieDatenBesetzen(colRow, ArtikelInfos)

                                RegieBestellung = True

                            End If
                        Else
                            RegieDatenBesetzen(colRow, ArtikelInfos)

                            RegieBestellung = True
                        End If
                    Next
                End If
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            RegieBestellung = False
        End Try

    End Function

    ''' <summary>
    ''' Writes one Regie row into the selection table. An empty VAT key becomes "1". Rows with
    ''' Kennziffer "ZU" get EK 0 and Bestellen False; all others get prices and a derived discount.
    ''' Texts, unit and price basis follow as in the project path.
    ''' </summary>
    Private Sub RegieDatenBesetzen(ByVal RegieDatenRow As BestellungAnlegen.Regie_BestellungDatenRow, ByVal ArtikelInfos As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition)
        objBestellElementeAuswahl.Sort = RegieDatenRow.Sort
        objBestellElementeAuswahl.Neu(False)
        objBestellElementeAuswahl.Rows(0).PositionsNummer = RegieDatenRow.PositionsNummer
        objBestellElementeAuswahl.Rows(0).PosAusProjekt = RegieDatenRow.PosAusProjekt
        objBestellElementeAuswahl.Rows(0).ArtikelIdent = ArtikelInfos.ArtikelID
        objBestellElementeAuswahl.Rows(0).AlternativeArtikelNr = Basis.Datentypen.UtilString.NZ(RegieDatenRow.AlternativeArtikelNr, "")
        objBestellElementeAuswahl.Rows(0).ArtikelNummer = Basis.Datentypen.UtilString.NZ(RegieDatenRow.ArtikelNummer)
        objBestellElementeAuswahl.Rows(0).Bestellen = True
        objBestellElementeAuswahl.Rows(0).MatchCode = Basis.Datentypen.UtilString.NZ(RegieDatenRow.MatchCode, "")
        objBestellElementeAuswahl.Rows(0).LagerMenge = RegieDatenRow.MengeAusLager
        objBestellElementeAuswahl.Rows(0).Stueck_Bestellt = Basis.Datentypen.UtilDouble.NZ(RegieDatenRow.BestellMenge, 0)
        objBestellElementeAuswahl.Rows(0).Stueck = Basis.Datentypen.UtilDouble.NZ(RegieDatenRow.BestellMenge, 0)
        ' The discount starts from Bestell_Rabatt and is replaced below when EK and Vk1 are both
        ' known.
        objBestellElementeAuswahl.Rows(0).Rabatt = Basis.Datentypen.UtilDouble.NZ(Bestell_Rabatt, 0)
        objBestellElementeAuswahl.Rows(0).Mwst = Basis.Datentypen.UtilString.NZ(RegieDatenRow.Mwst, "")
        If IsStringLeer(objBestellElementeAuswahl.Rows(0).Mwst) Then
            objBestellElementeAuswahl.Rows(0).Mwst = "1"
        End If
        If RegieDatenRow.Kennziffer <> "ZU" Then
            ' A missing sale price falls back to the EK. E.g. Vk1 0 and EK 50 give Vk1 50, and
            ' then a discount of 1 - 50/50 = 0.
            objBestellElementeAuswahl.Rows(0).Vk1 = Basis.Datentypen.UtilDouble.NZ(RegieDatenRow.Vk1, 0)
            If Basis.Datentypen.UtilDouble.NumLeer(objBestellElementeAuswahl.Rows(0).Vk1) Then objBestellElementeAuswahl.Rows(0).Vk1 = Basis.Datentypen.UtilDouble.NZ(RegieDatenRow.EK, 0)
            ' Vk2 is Vk1 times the VAT factor of the row's own VAT key.
            objBestellElementeAuswahl.Rows(0).Vk2 = objBestellElementeAuswahl.Rows(0).Vk1 * globalVorgaben().GetMwstFaktor(objBestellElementeAuswahl.Rows(0).Mwst, True, False)
            objBestellElementeAuswahl.Rows(0).Bestellen = True
            objBestellElementeAuswahl.Rows(0).Ek = RegieDatenRow.EK
            If Not Basis.Datentypen.UtilDouble.NumLeer(RegieDatenRow.EK) And Not Basis.Datentypen.UtilDouble.NumLeer(objBestellElementeAuswahl.Rows(0).Vk1) Then objBestellElementeAuswahl.Rows(0).Rabatt = 1 - objBestellElementeAuswahl.Rows(0).Ek / objBestellElementeAuswahl.Rows(0).Vk1
        Else
            objBestellElementeAuswahl.Rows(0).Bestellen = False
            objBestellElementeAuswahl.Rows(0).Ek = 0

        End If
        objBestellElementeAuswahl.Rows(0).Text1 = Basis.Datentypen.UtilString.NZ(RegieDatenRow.Text1, "")
        objBestellElementeAuswahl.Rows(0).Text2 = Basis.Datentypen.UtilString.NZ(RegieDatenRow.Text2, "")
        objBestellElementeAuswahl.Rows(0).Text3 = Basis.Datentypen.UtilString.NZ(RegieDatenRow.Text3, "")
        ' Unlike the project path, the article text is fetched without checking the global
        ' MitLangText switch.
        If IsStringLeer(RegieDatenRow.Langtext) AndAlso Not ArtikelInfos.ArtikelID = -1 AndAlso Not IsStringLeer(RegieDatenRow.HKZ) AndAlso Not IsStringLeer(RegieDatenRow.BestellNr) Then
            ArtikelInfos.Langtext = ""


            Dim TabManager = New Quatero.Artikel.Daten.TabellenManagen
            TabManager.Ident = RegieDatenRow.ArtikelIdent
            TabManager.Hkz = RegieDatenRow.HKZ
            TabManager.BestellNr = RegieDatenRow.BestellNr
            objBestellElementeAuswahl.Rows(0).Langtext = TabManager.ArtikelText(Quatero.Artikel.Daten.Sätze.TextArt_Artikel.ArtikelText, False)

        Else
            objBestellElementeAuswahl.Rows(0).Langtext = RegieDatenRow.Langtext
        End If
        If Not IsStringLeer(RegieDatenRow.BestellNr) Then objBestellElementeAuswahl.Rows(0).BestellNummer = RegieDatenRow.BestellNr
        If Not IsStringLeer(ArtikelInfos.Bestellen_BeiHkz) Then objBestellElementeAuswahl.Rows(0).HKZ = ArtikelInfos.Bestellen_BeiHkz
        objBestellElementeAuswahl.Rows(0).MengenEinheit = ArtikelInfos.MengenEinheit
        objBestellElementeAuswahl.Rows(0).PreisPer = ArtikelInfos.PreisPer
        objBestellElementeAuswahl.Rows(0).Geliefert = False
        ' Outside comparison and auto mode every row, including ZU rows, is set to Bestellen and
        ' OK here.
        If VergleichsBestellung = False AndAlso AutoModus = False Then
            objBestellElementeAuswahl.Rows(0).Bestellen = True
            objBestellElementeAuswahl.Rows(0).OK = True
        End If
        objBestellElementeAuswahl.Rows(0).Speichern()
        ReferenzEK = Basis.Datentypen.UtilDouble.NZ(objBestellElementeAuswahl.Rows(0).Ek, 0)
        ' Only comparison prepares price slots here; auto mode does not.
        If VergleichsBestellung = True Then
            RevArtikelSuchen(objBestellElementeAuswahl.rows(0).Sort, ArtikelInfos)
        End If


    End Sub
#End Region
#Region "Lagerbestellung"
    ''' <summary>
    ''' Builds the warehouse filter from the product group range, fill-up mode and warehouse. It
    ''' runs the stored procedure collector, then checks each article and writes the kept rows into
    ''' the selection table. Returns True once at least one row was written.
    ''' </summary>
    Public Function LagerBestellung() As Boolean
        Dim WhereStr As String
        Dim HKZ, BestellNr As String
        Dim LastHKZ As String = ""
        Dim Stored As New BestellungAnlegen.Storeds(Me)

        LagerBestellung = False
        Try
            ' "1=1" lets every condition be appended with AND. E.g. "A" to "C", mode 1 and
            ' warehouse 2 give 1=1 AND group >= 'A' AND group <= 'C' AND LagerKopf.LagerNummer=2.
            WhereStr = "1=1"
            If Not IsStringLeer(VonWarenGruppe) Then WhereStr = WhereStr & " AND isnull(Artikel.HauptWarenGruppe,'') >= '" & SqlText(VonWarenGruppe) & "'"

            If Not IsStringLeer(BisWarenGruppe) Then WhereStr = WhereStr & " AND isnull(Artikel.HauptWarenGruppe,'') <= '" & SqlText(BisWarenGruppe) & "'"

            ' Modes 1 and 2 build the same warehouse filter. Mode 3 adds no warehouse condition,
            ' and any other value leaves PosAusTabelle unchanged.
            Select Case AuffuellArt
                Case 2
                    If NurWennLagerFach Then WhereStr = WhereStr & " AND isnull(Lagerkopf.[Lagerfach Nr],'')<>'' "
                    WhereStr = WhereStr & " AND LagerKopf.LagerNummer=" & VonLager
                    PosAusTabelle = "LagerKopf"
                Case 1
                    If NurWennLagerFach Then WhereStr = WhereStr & " AND isnull(Lagerkopf.[Lagerfach Nr],'')<>'' "
                    WhereStr = WhereStr & " AND LagerKopf.LagerNummer=" & VonLager
                    PosAusTabelle = "LagerKopf"
                Case 3
                    PosAusTabelle = "Artikel_UGS_Details"
            End Select

            Stored.WhereStr = WhereStr
            'Solle der Bestand des Hauptlagers abgezogen werden?
            If VonLager <> Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager Then
                ' When ordering for another warehouse, the collector covers what it can from the
                ' main warehouse stock first.
                Stored.LagerBestandDesHauptLagersAbziehen = True
            Else
                Stored.LagerBestandDesHauptLagersAbziehen = False
            End If

            ' Fills colBestellungen from the stored procedure; the collection is cleared first.
            Stored.doZuBestellendeLagerMengenErmitteln()

            HKZ = ""
            BestellNr = ""
            If Stored.colBestellungen Is Nothing OrElse Stored.colBestellungen.Count = 0 Then

            Else
                For Each colRow As BestellungAnlegen.Lager_BestellungDatenRow In Stored.colBestellungen
                    Dim ArtikelInfos As New Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition
                    HKZ = colRow.HKZ
                    BestellNr = colRow.BestellNr
                    ArtikelInfos.Bestellen_BeiHkz = HKZ
                    ArtikelChecken(HKZ, BestellNr, colRow, Nothing, ArtikelInfos)

                    ' Here the filter uses BestellHKZ, not Lieferant_HKZ.
                    If Not IsStringLeer(BestellHKZ) And NurEinHKZ Then
                        If BestellHKZ = ArtikelInfos.Bestellen_BeiHkz Then
                            LagerBesetzen(colRow, ArtikelInfos)
                            LagerBestellung = True
                        End If
                    Else
                        LagerBesetzen(colRow, ArtikelInfos)
                        LagerBestellung = True
                    End If
                Next
            End If

        Catch ex As System.Exception
            MsgBox(ex.ToString)
            LagerBestellung = False

        End Try

    End Function


    ''' <summary>
    ''' Writes one warehouse row into the selection table. Neu(True) is called without setting Sort
    ''' first. EK and list VK come from ArtikelInfos, which ArtikelChecken fills only for
    ''' DatenQuelle Lager, or Leer with mode 3; otherwise they are zero.
    ''' </summary>
    Private Sub LagerBesetzen(ByVal lagerdatenrow As BestellungAnlegen.Lager_BestellungDatenRow, ByVal ArtikelInfos As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition)


        objBestellElementeAuswahl.Neu(True)
        objBestellElementeAuswahl.Rows(0).ArtikelIdent = ArtikelInfos.ArtikelID
        objBestellElementeAuswahl.Rows(0).AlternativeArtikelNr = Basis.Datentypen.UtilString.NZ(lagerdatenrow.AlternativeArtikelNr, "")
        objBestellElementeAuswahl.Rows(0).ArtikelNummer = Basis.Datentypen.UtilString.NZ(lagerdatenrow.ArtikelNummer)
        objBestellElementeAuswahl.Rows(0).Bestellen = True
        objBestellElementeAuswahl.Rows(0).MatchCode = Basis.Datentypen.UtilString.NZ(lagerdatenrow.MatchCode, "")
        Dim MengeAusTabelle = Basis.Datentypen.UtilDouble.NZ(lagerdatenrow.BestellMenge, 0)
        objBestellElementeAuswahl.Rows(0).LagerMenge = lagerdatenrow.MengeAusLager
        objBestellElementeAuswahl.Rows(0).Stueck_Bestellt = MengeAusTabelle
        objBestellElementeAuswahl.Rows(0).Stueck = MengeAusTabelle
        objBestellElementeAuswahl.Rows(0).Ek = Basis.Datentypen.UtilDouble.NZ(ArtikelInfos.EK, 0)
        objBestellElementeAuswahl.Rows(0).Vk1 = Basis.Datentypen.UtilDouble.NZ(ArtikelInfos.ListenVk, 0)
        ' Vk2 uses the VAT factor of key "1" whatever the row's own VAT key is.
        objBestellElementeAuswahl.Rows(0).Vk2 = Basis.Datentypen.UtilDouble.NZ(ArtikelInfos.ListenVk, 0) * globalVorgaben().GetMwstFaktor(CStr(1), True, False)
        objBestellElementeAuswahl.Rows(0).Rabatt = Basis.Datentypen.UtilDouble.NZ(Bestell_Rabatt, 0)
        ' Discount from article prices, e.g. EK 30 and list VK 40 give 1 - 30/40 = 0.25.
        If Not Basis.Datentypen.UtilDouble.NumLeer(ArtikelInfos.EK) And Not Basis.Datentypen.UtilDouble.NumLeer(ArtikelInfos.ListenVk) Then
            objBestellElementeAuswahl.Rows(0).Rabatt = 1 - ArtikelInfos.EK / ArtikelInfos.ListenVk
        End If

        objBestellElementeAuswahl.Rows(0).Mwst = Basis.Datentypen.UtilString.NZ(lagerdatenrow.Mwst, "")
        objBestellElementeAuswahl.Rows(0).Text1 = Basis.Datentypen.UtilString.NZ(lagerdatenrow.Text1, "")
        objBestellElementeAuswahl.Rows(0).Text2 = Basis.Datentypen.UtilString.NZ(lagerdatenrow.Text2, "")
        objBestellElementeAuswahl.Rows(0).Text3 = Basis.Datentypen.UtilString.NZ(lagerdatenrow.Text3, "")
        ' The article text is fetched whenever the ID is not -1 and both keys are present.
        ' Otherwise Langtext stays as Neu left it, since warehouse rows carry no text of their
        ' own.
        If Not ArtikelInfos.ArtikelID = -1 AndAlso Not IsStringLeer(lagerdatenrow.HKZ) AndAlso Not IsStringLeer(lagerdatenrow.BestellNr) Then
            ArtikelInfos.Langtext = ""

            Dim TabManager = New Quatero.Artikel.Daten.TabellenManagen
            TabManager.Ident = lagerdatenrow.ArtikelIdent
            TabManager.Hkz = lagerdatenrow.HKZ
            TabManager.BestellNr = lagerdatenrow.BestellNr
            objBestellElementeAuswahl.Rows(0).Langtext = TabManager.ArtikelText(Quatero.Artikel.Daten.Sätze.TextArt_Artikel.ArtikelText, False)

        End If
        If Not IsStringLeer(lagerdatenrow.BestellNr) Then objBestellElementeAuswahl.Rows(0).BestellNummer = lagerdatenrow.BestellNr
        If Not IsStringLeer(ArtikelInfos.Bestellen_BeiHkz) Then objBestellElementeAuswahl.Rows(0).HKZ = ArtikelInfos.Bestellen_BeiHkz
        objBestellElementeAuswahl.Rows(0).MengenEinheit = ArtikelInfos.MengenEinheit
        objBestellElementeAuswahl.Rows(0).PreisPer = ArtikelInfos.PreisPer
        objBestellElementeAuswahl.Rows(0).Geliefert = False
        ' Outside comparison and auto mode the row is pre-accepted.
        If VergleichsBestellung = False AndAlso AutoModus = False Then
            objBestellElementeAuswahl.Rows(0).Bestellen = True
            objBestellElementeAuswahl.Rows(0).OK = True


        End If

        objBestellElementeAuswahl.Rows(0).Speichern()
        ReferenzEK = Basis.Datentypen.UtilDouble.NZ(objBestellElementeAuswahl.Rows(0).Ek, 0)
        If VergleichsBestellung = True Then
            RevArtikelSuchen(objBestellElementeAuswahl.rows(0).Sort, ArtikelInfos)
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Fills the price table row for one selection Sort. In comparison mode, with a reference
    ''' number, a non-empty ID and both keys, every article of the reference group gets a numbered
    ''' slot with its current EK. Otherwise slot 1 holds the article itself.
    ''' BestellAusWahlTabelleAufbereiten reads these slots back.
    ''' </summary>
    Private Sub RevArtikelSuchen(ByVal Sort As String, ByVal ArtikelInfos As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition)
        If Not AutoModus AndAlso Not IsStringLeer(ArtikelInfos.ReferenzNummer) AndAlso Not Basis.Datentypen.UtilDouble.NumLeer(ArtikelInfos.ArtikelID) AndAlso Not IsStringLeer(ArtikelInfos.HKZ) AndAlso Not IsStringLeer(ArtikelInfos.BestellNr) Then
            Dim Revar As New Quatero.Artikel.Daten.Sätze.ReferenzArtikel(ArtikelInfos.HKZ, ArtikelInfos.BestellNr, ArtikelInfos.ReferenzNummer, False)
            ' If the reference group is not found, no price row is created at all.
            If Revar.Vorhanden Then
                objBestellElementeAuswahlPreise.Sort = Sort
                objBestellElementeAuswahlPreise.Neu()
                Dim i As Integer = 0
                ' Slots are numbered in the order the reference articles are returned, starting at
                ' 1, and the row is saved after each slot.
                Revar.StartSatzSuche()
                For Each Artikelsatz As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatz In Revar.colReferenzArtikel
                    i = i + 1


                    Dim tab = New Quatero.Artikel.Daten.Preise()
                    tab.Ident = Artikelsatz.ArtikelID
                    tab.ArtikelPreis()
                    ' Str adds a leading space for positive numbers, so Trim is needed: Str(2) is
                    ' " 2" and the property becomes "HKZ_2".
                    objBestellElementeAuswahlPreise.Rows(0).Set_Property("HKZ_" + Trim(Str(i)), Basis.Datentypen.UtilString.NZ(Artikelsatz.HKZ, ""))
                    objBestellElementeAuswahlPreise.Rows(0).Set_Property("BestellNr_" + Trim(Str(i)), Basis.Datentypen.UtilString.NZ(Artikelsatz.BestellNr, ""))
                    objBestellElementeAuswahlPreise.Rows(0).Set_Property("Ek_" + Trim(Str(i)), Basis.Datentypen.UtilDouble.NZ(tab.EK, 0))
                    objBestellElementeAuswahlPreise.Rows(0).Set_Property("HauptArtikel_" + Trim(Str(i)), Basis.Datentypen.UtilBool.NZ(Artikelsatz.HauptArtikel, False))
                    objBestellElementeAuswahlPreise.Rows(0).Speichern()
                Next
            End If
        Else

            objBestellElementeAuswahlPreise.Sort = Sort
            objBestellElementeAuswahlPreise.Neu()
            objBestellElementeAuswahlPreise.Rows(0).HKZ_1 = Basis.Datentypen.UtilString.NZ(ArtikelInfos.HKZ, "")
            objBestellElementeAuswahlPreise.Rows(0).BestellNr_1 = Basis.Datentypen.UtilString.NZ(ArtikelInfos.BestellNr, "")
            ' The EK is read from the article prices when the ID is not -1 and both keys are
            ' present. Otherwise slot 1 gets ReferenzEK from the last saved selection row.
            If Not Basis.Datentypen.UtilDouble.NZ(ArtikelInfos.ArtikelID, 0) = -1 AndAlso Not IsStringLeer(ArtikelInfos.HKZ) AndAlso Not IsStringLeer(ArtikelInfos.BestellNr) Then


                Dim tabrow As New Quatero.Artikel.Daten.Preise()
                tabrow.Ident = ArtikelInfos.ArtikelID
                tabrow.ArtikelPreis()
                ReferenzEK = tabrow.EK
            End If
            objBestellElementeAuswahlPreise.Rows(0).Ek_1 = ReferenzEK
            ' HauptArtikel is read from the article by number; NULL or no match is turned into a
            ' Boolean by NZ.
            objBestellElementeAuswahlPreise.Rows(0).HauptArtikel_1 = Basis.Datentypen.UtilBool.NZ(Vorgabewerte.SqlConnector.DLookUp("HauptArtikel", "Artikel", "Nummer=" + CStr(ArtikelInfos.ArtikelID)))
            objBestellElementeAuswahlPreise.Rows(0).Speichern()
        End If
    End Sub

    ''' <summary>
    ''' Resets price basis, unit and ID, then copies the article data from the source row when both
    ''' HKZ and order number are given. Project and Regie rows come in as a late-bound Object,
    ''' warehouse rows typed. Returns False when the source row has no article number. Prices are
    ''' read only for warehouse orders or Leer with mode 3.
    ''' </summary>
    Private Function ArtikelChecken(ByVal SuchHKZ As String, ByVal SuchBestellNr As String, ByVal LagerDatenRow As BestellungAnlegen.Lager_BestellungDatenRow, ByVal SourceTabelleRow As Object, ByRef ArtikelInfos As Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition) As Boolean
        Dim _ArtikelFoundBestellt As Boolean = True

        Try

            ' ArtikelInfos is ByRef, so a Nothing argument is replaced by a new instance the
            ' caller then sees.
            If ArtikelInfos Is Nothing Then ArtikelInfos = New Quatero.Artikel.Daten.Sätze.ArtikelSuchSatzDefinition()
            Dim hkzwechsel As Boolean = False
            ArtikelInfos.PreisPer = 0
            ArtikelInfos.MengenEinheit = ""
            ArtikelInfos.ArtikelID = 0
            If Not IsStringLeer(SuchHKZ) And Not IsStringLeer(SuchBestellNr) Then
                hkzwechsel = True
                ' SourceTabelleRow is Object, so its members are resolved at run time. This works
                ' for both project and Regie rows, which share these member names, and name lookup
                ' ignores case.
                If DatenQuelle <> Vorgabewerte.eDatenQuelle.Lager AndAlso SourceTabelleRow IsNot Nothing Then
                    If Basis.Datentypen.UtilDouble.NumLeer(SourceTabelleRow.A_Nummer) Then
                        _ArtikelFoundBestellt = False
                    Else
                        ArtikelInfos.HKZ = SourceTabelleRow.Hkz
                        ArtikelInfos.BestellNr = SourceTabelleRow.BestellNr
                        ArtikelInfos.ArtikelID = SourceTabelleRow.A_Nummer

                        If Not IsStringLeer(SourceTabelleRow.A_Bestellen_BeiHkz) Then ArtikelInfos.Bestellen_BeiHkz = SourceTabelleRow.A_Bestellen_BeiHkz
                        ArtikelInfos.ReferenzNummer = SourceTabelleRow.A_RevNummer
                        ArtikelInfos.PreisPer = Basis.Datentypen.UtilDouble.NZ(SourceTabelleRow.A_PreisPer())
                        ArtikelInfos.MengenEinheit = Basis.Datentypen.UtilString.NZ(SourceTabelleRow.A_MengenEInheit)
                    End If
                Else
                    ' Warehouse path: ArtikelID is taken from A_Nummer even when it is empty.
                    If Basis.Datentypen.UtilDouble.NumLeer(lagerdatenrow.A_Nummer) Then
                        _ArtikelFoundBestellt = False
                    Else
                        If Not IsStringLeer(lagerdatenrow.A_Bestellen_BeiHkz) Then ArtikelInfos.Bestellen_BeiHkz = lagerdatenrow.A_Bestellen_BeiHkz
                        ArtikelInfos.HKZ = lagerdatenrow.HKZ
                        ArtikelInfos.BestellNr = lagerdatenrow.BestellNr
                        ArtikelInfos.ReferenzNummer = Basis.Datentypen.UtilString.NZ(lagerdatenrow.A_RevNummer, "")
                        ArtikelInfos.PreisPer = Basis.Datentypen.UtilDouble.NZ(lagerdatenrow.A_PreisPer())
                        ArtikelInfos.MengenEinheit = Basis.Datentypen.UtilString.NZ(lagerdatenrow.A_MengenEInheit)
                    End If
                    ArtikelInfos.ArtikelID = lagerdatenrow.A_Nummer
                End If
                ' Warehouse prices are read for the found ID, giving LagerBesetzen its EK, list VK
                ' and surcharges.
                If DatenQuelle = Vorgabewerte.eDatenQuelle.Lager Or (DatenQuelle = Vorgabewerte.eDatenQuelle.Leer And AuffuellArt = 3) Then
                    'Preise nachlesen
                    Dim ArtSelPreis = New Quatero.Artikel.Daten.Preise
                    ArtSelPreis.Ident = ArtikelInfos.ArtikelID
                    ArtSelPreis.ArtikelPreis()
                    ArtikelInfos.EK = ArtSelPreis.EK
                    ArtikelInfos.EKMulti = ArtSelPreis.EkMulti
                    ArtikelInfos.ZuschlagVkAuftrag = ArtSelPreis.VKZuschlagAuftrag
                    ArtikelInfos.ListenVk = ArtSelPreis.VK_Liste
                    ArtikelInfos.ZuschlagVKKleinteile = ArtSelPreis.VKZuschlagKleinteile
                End If

            End If


        Catch ex As System.Exception
            ' Errors are shown, and the result keeps whatever value it had reached.
            MsgBox(ex.ToString)
        End Try

        Return _ArtikelFoundBestellt
    End Function

    ''' <summary>
    ''' Every new instance hands the same connection string to the four data access modules, so the
    ''' temporary instances of the total functions set them too.
    ''' </summary>
    Public Sub New()
        Quatero.Projektauftrag.Datenzugriff.clsVorgaben.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString())
        Quatero.Basis.DataSets.clsDBConnect.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString())
        Quatero.Regieauftrag.Datenzugriff.DBConnect.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString())
        Quatero.ProjektRegieauftrag.Basis.DBConnect.SetDBConnectString(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString())
    End Sub

    ''' <summary>
    ''' Collector that turns one source into colBestellungen. It reads the order settings through
    ''' its back reference to BestellungAnlegen, books stock withdrawals on the main warehouse as it
    ''' goes, and keeps the last query result in dt.
    ''' </summary>
    Public Class Storeds
        ''' <summary>
        ''' Back reference to the owning order; the parameterless constructor leaves it Nothing.
        ''' </summary>
        Private objBestellungen As BestellungAnlegen
        Private dt As DataTable
        ''' <summary>
        ''' Set by LagerBestellung; when True the warehouse collector subtracts main warehouse
        ''' stock.
        ''' </summary>
        Public LagerBestandDesHauptLagersAbziehen As Boolean = False
        Public Property PosColAuftrag As Quatero.Projektauftrag.Datenzugriff.clsPositionCollection
        ''' <summary>
        ''' Created on first read. Only the warehouse collector clears it, so repeated project or
        ''' Regie runs on one instance add to it.
        ''' </summary>
        Public Property colBestellungen As Microsoft.VisualBasic.Collection
            Get
                If m_colBestellungen Is Nothing Then
                    m_colBestellungen = New Collection()
                End If
                Return m_colBestellungen
            End Get
            Set
                m_colBestellungen = Value
            End Set
        End Property

        Private m_colBestellungen As Collection

        ''' <summary>
        ''' Lowers Menge by what earlier orders of the same type already cover for the same
        ''' position; results below zero become 0. BestellInfo is "RG " or "AB " plus the number,
        ''' and with BestellInfoLS the delivery note info must match too. Other sources leave Menge
        ''' unchanged.
        ''' </summary>
        Private Sub Bestell_Menge_Errechnen(ProjektNummer As String, DatenVon As Vorgabewerte.eDatenQuelle, PosAusProjekt As String, ByRef Menge As Double, ByVal UPosLfdZaehler As Long, Optional ByVal VorgangsArt As Vorgabewerte.eArt = Vorgabewerte.eArt.Bestellung, Optional ByVal BestellInfoLS As String = "")
            Dim DT As DataTable
            Dim BestellInfo As String
            Dim BestellInfoLieferSchein As String
            Dim Zusatz As String
            ' Only Regie and project get a prefix; the project variant also filters on
            ' UPosLfdZaehler.
            If DatenVon = Vorgabewerte.eDatenQuelle.Regie Then
                BestellInfo = "RG " + ProjektNummer
                BestellInfoLieferSchein = "RG " + BestellInfoLS
                Zusatz = ""
            ElseIf DatenVon = Vorgabewerte.eDatenQuelle.Projekt Then
                BestellInfo = "AB " + ProjektNummer
                BestellInfoLieferSchein = "AB " + BestellInfoLS
                Zusatz = " AND UPosLfdZaehler=" & Basis.Datentypen.UtilDouble.NZ(UPosLfdZaehler, 0)
            Else
                Exit Sub
            End If


            If IsStringLeer(BestellInfoLS) = True Then
                DT = Vorgabewerte.SqlConnector.GetData("SELECT BestellKopf.Art, BestellKopf.Nummer, BestellKopf.BestellInfo, BestellElemente.Stueck_Bestellt,BestellElemente.LagerMenge,BestellElemente.Stueck FROM BestellKopf INNER JOIN BestellElemente ON BestellKopf.Nummer = BestellElemente.KopfNummer WHERE BestellKopf.ART=" & CInt(VorgangsArt) & " AND BestellKopf.BestellInfo='" + SqlText(BestellInfo) + "' AND BestellElemente.PosAusProjekt='" + SqlText(PosAusProjekt) + "'" & Zusatz)
            Else
                DT = Vorgabewerte.SqlConnector.GetData("SELECT BestellKopf.Art, BestellKopf.Nummer, BestellKopf.BestellInfo, BestellElemente.Stueck_Bestellt,BestellElemente.LagerMenge,BestellElemente.Stueck FROM BestellKopf INNER JOIN BestellElemente ON BestellKopf.Nummer = BestellElemente.KopfNummer WHERE BestellKopf.ART=" & CInt(VorgangsArt) & " AND BestellKopf.BestellInfoLS='" + SqlText(BestellInfoLieferSchein) + "' AND BestellKopf.BestellInfo='" + SqlText(BestellInfo) + "' AND BestellElemente.PosAusProjekt='" + SqlText(PosAusProjekt) + "'" & Zusatz)
            End If
            For Each DataRow As DataRow In DT.Rows
                If Not Basis.Datentypen.UtilBool.NZ(DataRow("Stueck_Bestellt")) Or Not Basis.Datentypen.UtilBool.NZ(DataRow("LagerMenge"), 0) And Not Basis.Datentypen.UtilBool.NZ(DataRow("Stueck"), 0) Then
                    ' Normal orders subtract ordered plus stock quantity, e.g. 10 - (4 + 2) = 4. A
                    ' complaint subtracts the ordered quantity times -1, so 10 with 3 gives 13.
                    If DataRow("Art") <> Vorgabewerte.eArt.Reklamation Then
                        Menge = Menge - (Basis.Datentypen.UtilDouble.NZ(DataRow("Stueck_Bestellt"), 0) + Basis.Datentypen.UtilDouble.NZ(DataRow("LagerMenge"), 0))
                    Else
                        Menge = Menge - Basis.Datentypen.UtilDouble.NZ(DataRow("Stueck_Bestellt"), 0) * -1
                    End If

                End If
            Next
            If Basis.Datentypen.UtilDouble.NZ(Menge) < 0 Then Menge = 0
        End Sub

        ''' <summary>
        ''' Adds one collection row for a sub-position. The Sort key is the parent LfdNummer
        ''' followed by three digits of the sub-position number plus 1000, e.g. parent "200" and sub
        ''' 5 give "200005". The quantity is reduced by earlier orders, the stock share is split off
        ''' and booked, and prices are set. Rows with no quantity left are not added.
        ''' </summary>
        Private Sub Auftrag_UnterPositionenInCollection(objAuftragRow As Quatero.Projektauftrag.Datenzugriff.clsUnterposition, BestellInfoLS As String, Rabatt As Double, objHauptAuftragRow As Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition)
            Dim NewColRow As New BestellungAnlegen.Auftrag_BestellungDatenRow
            NewColRow.HKZ = Basis.Datentypen.UtilString.NZ(objAuftragRow.HKZ, "")
            NewColRow.BestellNr = Basis.Datentypen.UtilString.NZ(objAuftragRow.BestellNummer, "")
            Dim ArtikelDT As DataTable
            ' Article number, ordering HKZ and reference number are read in one query by HKZ and
            ' order number; no match leaves them empty.
            ArtikelDT = Vorgabewerte.SqlConnector.GetData("Select Nummer,Bestellen_BeiHKZ,Revnummer FROM Artikel WHERE HKZ='" + SqlText(NewColRow.HKZ) + "' AND BestellNr='" + SqlText(NewColRow.BestellNr) + "'")
            If ArtikelDT IsNot Nothing AndAlso ArtikelDT.Rows.Count > 0 Then
                NewColRow.A_Bestellen_BeiHkz = Basis.Datentypen.UtilString.NZ(ArtikelDT.Rows(0)("Bestellen_BeiHKZ"))
                NewColRow.A_RevNummer = Basis.Datentypen.UtilString.NZ(ArtikelDT.Rows(0)("Revnummer"))
                NewColRow.ArtikelIdent = Basis.Datentypen.UtilInt.NZ(ArtikelDT.Rows(0)("Nummer"))
            End If
            ' Damit das Sortieren funktioniert wird die Lfd.Nummer vorne mit Nullen aufgefüllt
            ' 200 + Unterposition Lfd.Nummer + 000 (Anstelle Lfd.Nummer von Unterposition den Counter nehmen)
            NewColRow.Sort = objHauptAuftragRow.LfdNummer & Right(CDbl(objAuftragRow.LfdNummer) + 1000, 3)
            If Not IsStringLeer(objHauptAuftragRow.OZ) Then
                NewColRow.PositionsNummer = objHauptAuftragRow.OZFormatiert

            Else
                NewColRow.PositionsNummer = ""
            End If
            NewColRow.PosAusProjekt = objHauptAuftragRow.LfdZaehler
            NewColRow.UPosLfdZaehler = objAuftragRow.UPosLfdZaehler
            NewColRow.MatchCode = Basis.Datentypen.UtilString.NZ(objAuftragRow.MATCHCODE, "")
            ' The sub-position quantity is the starting point; PosAusProjekt is the parent's
            ' LfdZaehler.
            Dim BestellMenge As Double = Basis.Datentypen.UtilDouble.NZ(objAuftragRow.MengeAusmultipliziert, 0)
            Bestell_Menge_Errechnen(objBestellungen.ProjektNummer, Vorgabewerte.eDatenQuelle.Projekt, NewColRow.PosAusProjekt, BestellMenge, 0, objBestellungen.Art, BestellInfoLS)
            ' Nothing left to order after earlier orders means no row is added.
            If Basis.Datentypen.UtilDouble.NumLeer(BestellMenge) Then
                Exit Sub
            End If
            NewColRow.BestellMenge = BestellMenge
            ' For sub-positions the stock share is computed only when BeiBestandGleichBuchen is on
            ' as well.
            If objBestellungen.MitLagerMengen AndAlso globalVorgaben().BeiBestandGleichBuchen Then
                NewColRow.MengeAusLager = DiverseFunktionen.LagerMengeBerechnen(NewColRow.ArtikelIdent, NewColRow.HKZ, NewColRow.BestellNr)
                ' Stock covers as much as it can: order 10 with 4 in stock gives 4 from stock and
                ' 6 to order; 15 in stock gives 10 and 0.
                If NewColRow.MengeAusLager > NewColRow.BestellMenge Then
                    NewColRow.MengeAusLager = NewColRow.BestellMenge
                    NewColRow.BestellMenge = 0
                Else
                    NewColRow.BestellMenge = NewColRow.BestellMenge - NewColRow.MengeAusLager
                End If
                ' The withdrawal is booked on the main warehouse at once, marked "Bestellung: "
                ' plus the current number.
                If Not Basis.Datentypen.UtilDouble.NumLeer(NewColRow.MengeAusLager) Then
                    'BuchenParameter anlegen.
                    Dim Buchen = New Quatero.Lager.Buchen(True)

                    'Buchungsmenge festlegen.
                    Buchen.BuchMenge = NewColRow.MengeAusLager
                    Buchen.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Abgang

                    Buchen.HKZ = NewColRow.HKZ
                    Buchen.BestellNr = NewColRow.BestellNr
                    'Artikeldaten festlegen.
                    Buchen.ArtikelID = NewColRow.ArtikelIdent

                    Buchen.Lager = Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager

                    Buchen.Kommission = "Bestellung: " + objBestellungen.BestellVorgangsNummer
                    Buchen.AbgangsOrt = "Bestellung"
                    Buchen.Buchen(False)
                End If
            End If
            NewColRow.A_PreisPer = Basis.Datentypen.UtilDouble.NZ(objAuftragRow.PreisPro, 0)
            NewColRow.A_MengenEInheit = Basis.Datentypen.UtilString.NZ(objAuftragRow.Einheit, "")
            NewColRow.Text1 = Basis.Datentypen.UtilString.NZ(objAuftragRow.Kurz1, "")
            NewColRow.Text2 = Basis.Datentypen.UtilString.NZ(objAuftragRow.Kurz2, "")
            NewColRow.Text3 = Basis.Datentypen.UtilString.NZ(objAuftragRow.Kurz3, "")
            NewColRow.Langtext = Basis.Datentypen.UtilString.NZ(objAuftragRow.Langtext, "")
            NewColRow.ArtikelNummer = Basis.Datentypen.UtilString.NZ(objAuftragRow.ArtikelNummer, "")
            NewColRow.Mwst = Basis.Datentypen.UtilString.NZ(objAuftragRow.MWSTID, "")


            ' A gross info price takes precedence as Vk1.
            If Not Basis.Datentypen.UtilDouble.NumLeer(objAuftragRow.PreisInfoPreis) And Basis.Datentypen.UtilString.NZ(objAuftragRow.PreisInfoArt, "") = "Brutto" Then
                NewColRow.Vk1 = objAuftragRow.PreisInfoPreis
            Else
                If Basis.Datentypen.UtilDouble.NumLeer(objAuftragRow.EP) And Basis.Datentypen.UtilDouble.NumLeer(objAuftragRow.Multi) Then
                    NewColRow.Vk1 = objAuftragRow.EP * objAuftragRow.Multi
                Else
                    NewColRow.Vk1 = Basis.Datentypen.UtilDouble.NZ(objAuftragRow.EP, 0)
                End If
            End If

            ' Vk2 uses the VAT factor of key "1".
            NewColRow.Vk2 = Basis.Datentypen.UtilDouble.NZ(NewColRow.Vk1 * globalVorgaben().GetMwstFaktor(CStr(1), True, False))
            ' EK is the unit price; with a gross Vk1 of 80 and EP 50 the discount becomes 1 -
            ' 50/80 = 0.375.
            NewColRow.EK = Basis.Datentypen.UtilDouble.NZ(objAuftragRow.EP, 0)
            NewColRow.Rabatt = Rabatt
            If Not Basis.Datentypen.UtilDouble.NumLeer(NewColRow.EK) And Not Basis.Datentypen.UtilDouble.NumLeer(NewColRow.Vk1) Then
                NewColRow.Rabatt = 1 - NewColRow.EK / NewColRow.Vk1
            End If
            NewColRow.A_Nummer = NewColRow.ArtikelIdent
            ' Ordering HKZ and reference number are looked up again here, replacing the values
            ' from the first query.
            NewColRow.A_Bestellen_BeiHkz = Vorgabewerte.SqlConnector.DLookUp("Bestellen_BeiHKZ", "Artikel", "HKZ='" + SqlText(NewColRow.HKZ) + "' AND BestellNr='" + SqlText(NewColRow.BestellNr) + "'")
            NewColRow.A_RevNummer = Vorgabewerte.SqlConnector.DLookUp("Revnummer", "Artikel", "HKZ='" + SqlText(NewColRow.HKZ) + "' AND BestellNr='" + SqlText(NewColRow.BestellNr) + "'")
            colBestellungen.Add(NewColRow)

        End Sub

        ''' <summary>
        ''' Adds one collection row for a position without sub-positions. It follows the
        ''' sub-position variant, but Sort is just the LfdNummer, and the stock share is computed
        ''' whenever MitLagerMengen is set while booking it still needs BeiBestandGleichBuchen.
        ''' </summary>
        Private Sub AuftragDatenInCollection(objAuftragRow As Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition, ByVal BestellInfoLS As String, ByVal Rabatt As Double)
            Dim NewColRow As New BestellungAnlegen.Auftrag_BestellungDatenRow
            NewColRow.HKZ = Basis.Datentypen.UtilString.NZ(objAuftragRow.HKZ, "")
            NewColRow.BestellNr = Basis.Datentypen.UtilString.NZ(objAuftragRow.BestellNummer, "")
            Dim ArtikelDT As DataTable
            ArtikelDT = Vorgabewerte.SqlConnector.GetData("Select Nummer,Bestellen_BeiHKZ,Revnummer FROM Artikel WHERE HKZ='" + SqlText(NewColRow.HKZ) + "' AND BestellNr='" + SqlText(NewColRow.BestellNr) + "'")
            If ArtikelDT IsNot Nothing AndAlso ArtikelDT.Rows.Count > 0 Then
                NewColRow.A_Bestellen_BeiHkz = Basis.Datentypen.UtilString.NZ(ArtikelDT.Rows(0)("Bestellen_BeiHKZ"))
                NewColRow.A_RevNummer = Basis.Datentypen.UtilString.NZ(ArtikelDT.Rows(0)("Revnummer"))
                NewColRow.ArtikelIdent = Basis.Datentypen.UtilInt.NZ(ArtikelDT.Rows(0)("Nummer"))
            End If
            NewColRow.Sort = objAuftragRow.LfdNummer
            If Not IsStringLeer(objAuftragRow.OZ) Then
                NewColRow.PositionsNummer = objAuftragRow.OZFormatiert
            Else
                NewColRow.PositionsNummer = ""
            End If
            NewColRow.PosAusProjekt = objAuftragRow.LfdZaehler
            NewColRow.MatchCode = Basis.Datentypen.UtilString.NZ(objAuftragRow.MATCHCODE, "")
            Dim BestellMenge As Double = Basis.Datentypen.UtilDouble.NZ(objAuftragRow.MengeAusmultipliziert, 0)
            Bestell_Menge_Errechnen(objBestellungen.ProjektNummer, Vorgabewerte.eDatenQuelle.Projekt, NewColRow.PosAusProjekt, BestellMenge, 0, objBestellungen.Art, BestellInfoLS)
            If Basis.Datentypen.UtilDouble.NumLeer(BestellMenge) Then
                Exit Sub
            End If
            NewColRow.BestellMenge = BestellMenge
            ' Here the stock share is computed without requiring BeiBestandGleichBuchen; only the
            ' booking below does.
            If objBestellungen.MitLagerMengen = True Then
                NewColRow.MengeAusLager = DiverseFunktionen.LagerMengeBerechnen(NewColRow.ArtikelIdent, NewColRow.HKZ, NewColRow.BestellNr)
                If NewColRow.MengeAusLager > NewColRow.BestellMenge Then
                    NewColRow.MengeAusLager = NewColRow.BestellMenge
                    NewColRow.BestellMenge = 0
                Else

                    NewColRow.BestellMenge = NewColRow.BestellMenge - NewColRow.MengeAusLager
                End If
                If globalVorgaben().BeiBestandGleichBuchen AndAlso Not Basis.Datentypen.UtilDouble.NumLeer(NewColRow.MengeAusLager) Then
                    'BuchenParameter anlegen.
                    Dim Buchen As New Quatero.Lager.Buchen(True)

                    'Buchungsmenge festlegen.
                    Buchen.BuchMenge = NewColRow.MengeAusLager
                    Buchen.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Abgang

                    Buchen.HKZ = NewColRow.HKZ
                    Buchen.BestellNr = NewColRow.BestellNr
                    'Artikeldaten festlegen.
                    Buchen.ArtikelID = NewColRow.ArtikelIdent

                    Buchen.Lager = Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager

                    Buchen.Kommission = "Bestellung: " + objBestellungen.BestellVorgangsNummer

                    Buchen.AbgangsOrt = "Bestellung"

                    Buchen.Buchen(False)
                End If
            End If
            NewColRow.A_PreisPer = Basis.Datentypen.UtilDouble.NZ(objAuftragRow.PreisPro, 0)
            NewColRow.A_MengenEInheit = Basis.Datentypen.UtilString.NZ(objAuftragRow.Einheit, "")
            NewColRow.Text1 = Basis.Datentypen.UtilString.NZ(objAuftragRow.Kurz1, "")
            NewColRow.Text2 = Basis.Datentypen.UtilString.NZ(objAuftragRow.Kurz2, "")
            NewColRow.Text3 = Basis.Datentypen.UtilString.NZ(objAuftragRow.Kurz3, "")
            NewColRow.Langtext = Basis.Datentypen.UtilString.NZ(objAuftragRow.Langtext, "")
            NewColRow.ArtikelNummer = Basis.Datentypen.UtilString.NZ(objAuftragRow.ArtikelNummer, "")
            NewColRow.Mwst = Basis.Datentypen.UtilString.NZ(objAuftragRow.MWSTID, "")
            If Not Basis.Datentypen.UtilDouble.NumLeer(objAuftragRow.PreisInfoPreis) And Basis.Datentypen.UtilString.NZ(objAuftragRow.PreisInfoArt, "") = "Brutto" Then
                NewColRow.Vk1 = objAuftragRow.PreisInfoPreis
            Else
                If Basis.Datentypen.UtilDouble.NumLeer(objAuftragRow.EP) And Basis.Datentypen.UtilDouble.NumLeer(objAuftragRow.Multi) Then
                    NewColRow.Vk1 = objAuftragRow.EP * objAuftragRow.Multi
                Else
                    NewColRow.Vk1 = Basis.Datentypen.UtilDouble.NZ(objAuftragRow.EP, 0)
                End If
            End If

            NewColRow.Vk2 = Basis.Datentypen.UtilDouble.NZ(NewColRow.Vk1 * globalVorgaben().GetMwstFaktor(CStr(1), True, False))
            NewColRow.EK = Basis.Datentypen.UtilDouble.NZ(objAuftragRow.EP, 0)
            NewColRow.Rabatt = Rabatt
            If Not Basis.Datentypen.UtilDouble.NumLeer(NewColRow.EK) And Not Basis.Datentypen.UtilDouble.NumLeer(NewColRow.Vk1) Then
                NewColRow.Rabatt = 1 - NewColRow.EK / NewColRow.Vk1
            End If
            NewColRow.A_Nummer = NewColRow.ArtikelIdent
            colBestellungen.Add(NewColRow)
        End Sub

        ''' <summary>
        ''' Walks the project positions from the first item along the Next links until none is left.
        ''' It adds qualifying quantities to the total and, unless only the total is wanted, adds
        ''' one collection row per position or per sub-position. Errors are shown and end the walk.
        ''' </summary>
        Public Sub doZuBestellendeMengenErmitteln_Auftrag(ByRef GesamtMenge_Auftrag As Double, ByVal NurGesamtMengeErmitteln As Boolean, Optional ByVal BestellInfoLS As String = "")
            Dim AUFTRAG_GEFUNDEN As Boolean = False

            Dim zeitsumme As System.TimeSpan
            Dim zeit As System.TimeSpan
            Dim objAuftragRow As Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition

            Try
                GesamtMenge_Auftrag = 0
                ' An empty or missing collection leaves the total at 0.
                If Not PosColAuftrag Is Nothing AndAlso CInt(PosColAuftrag.Count) > 0 Then
                    objAuftragRow = CType(PosColAuftrag.Items(0), Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition)
                    zeitsumme = Now.TimeOfDay
                    While (Not objAuftragRow Is Nothing)
                        If objAuftragRow.IsHierarchiestufe Then
                            ' A hierarchy level flagged alternative, eventual or ignored continues
                            ' at NextHierarchiestufe; other levels continue at NextPosition.
                            If objAuftragRow.Alternativ OrElse objAuftragRow.Eventual OrElse objAuftragRow.Ignorieren Then

                                objAuftragRow = CType(objAuftragRow.NextHierarchiestufe, Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition)
                            Else
                                objAuftragRow = CType(objAuftragRow.NextPosition(), Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition)

                            End If
                        ElseIf objAuftragRow.IsPaketAnfang AndAlso (objAuftragRow.Alternativ OrElse objAuftragRow.Eventual OrElse objAuftragRow.Ignorieren) Then
                            ' A flagged package start moves on via NextPositionFürKalk.
                            objAuftragRow = CType(objAuftragRow.NextPositionFürKalk(), Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition)
                        ElseIf objAuftragRow.MengeAusmultipliziert > 0 AndAlso objAuftragRow.Zeilentyp <> 130 AndAlso objAuftragRow.Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.ArbeitszeitPosition AndAlso objAuftragRow.IsPositionMitPreis() AndAlso (Not objAuftragRow.Alternativ OrElse objBestellungen.MitAlternativ) AndAlso (Not objAuftragRow.Eventual AndAlso Not objAuftragRow.Ignorieren) AndAlso objAuftragRow.Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Kostenpositionen Then

                            ' Reached only for positions with positive quantity, Zeilentyp other
                            ' than 130, not labor or cost positions, having a price, not eventual
                            ' or ignored, and alternative only with MitAlternativ.
                            Debug.Print(objAuftragRow.LfdNummer)
                            If objAuftragRow.Unterpositionen.Count() > 0 Then
                                For Each objUPosrow As Quatero.Projektauftrag.Datenzugriff.clsUnterposition In objAuftragRow.Unterpositionen.Items

                                    ' Sub-positions with no positive quantity are skipped.
                                    If objUPosrow.MengeAusmultipliziert > 0 Then
                                        GesamtMenge_Auftrag = GesamtMenge_Auftrag + objAuftragRow.MengeAusmultipliziert
                                        If Not NurGesamtMengeErmitteln Then
                                            zeit = Now.TimeOfDay
                                            Auftrag_UnterPositionenInCollection(objUPosrow, BestellInfoLS, objBestellungen.Bestell_Rabatt, objAuftragRow)
                                            System.Diagnostics.Debug.Print("Auftrag_UnterPositionenInCollection: " + (Now.TimeOfDay() - zeit).ToString())
                                        End If
                                    End If
                                Next
                            Else
                                GesamtMenge_Auftrag = GesamtMenge_Auftrag + objAuftragRow.MengeAusmultipliziert
                                If Not NurGesamtMengeErmitteln Then
                                    zeit = Now.TimeOfDay
                                    AuftragDatenInCollection(objAuftragRow, BestellInfoLS, objBestellungen.Bestell_Rabatt)
                                    System.Diagnostics.Debug.Print("AuftragDatenInCollection: " + (Now.TimeOfDay - zeit).ToString())
                                End If
                            End If
                            objAuftragRow = CType(objAuftragRow.NextPosition(), Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition)
                        Else
                            objAuftragRow = CType(objAuftragRow.NextPosition(), Quatero.Projektauftrag.Datenzugriff.clsAuftragPosition)

                        End If
                        System.Diagnostics.Debug.Print("AuftragDatenInCollection: " + (Now.TimeOfDay - zeit).ToString())
                    End While
                    System.Diagnostics.Debug.Print("Zeit in Schleife doZuBestellendeMengenErmitteln_Auftrag: " + (Now.TimeOfDay() - zeitsumme).ToString())

                End If

            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        End Sub


#Region "Regie"

        ''' <summary>
        ''' Reads the Regie elements with article data, ordered by LaufendeNummer, with a
        ''' 10800-second command timeout. Package rows scale their contents: "A" stores its quantity
        ''' in p, and rows after it are multiplied by p until an "E" row. E.g. "A" with 2 and an
        ''' inner row with 3 give 6. The total mode only adds these quantities.
        ''' </summary>
        Public Sub doZuBestellendeMengenErmitteln_Regie(ByVal NurGesamtMengeErmitteln As Boolean, ByRef GesamtMengeAuftrag As Double, Optional ByVal BestellInfoLS As String = "")
            Dim KleinTeilElementeRow As Data.DataRow
            Try
                GesamtMengeAuftrag = 0

                Dim ru As Boolean = False
                Dim p As Double = 1
                Dim SqlCommand1 As SqlClient.SqlCommand
                Dim SQL = "SELECT KleinteilElemente.*, Artikel.RevNummer AS A_RevNummer, Artikel.PreisPer AS A_PreisPer, Artikel.MengenEinheit AS A_MengenEInheit, Artikel.HauptWarenGruppe as A_HauptWarenGruppe,
                              Artikel.Nummer AS A_Nummer, Artikel.Bestellen_BeiHkz AS A_Bestellen_BeiHkz, Artikel.EK AS A_EK FROM KleinteilElemente LEFT JOIN Artikel ON 
                              (KleinteilElemente.BestellNummer = Artikel.BestellNr) AND (KleinteilElemente.HKZ = Artikel.HKZ) WHERE "

                ' WhereStr must be a complete condition, since it is appended directly after
                ' WHERE.
                SQL = SQL + WhereStr + " Order BY LaufendeNummer"
                SqlCommand1 = New SqlClient.SqlCommand
                SqlCommand1.CommandTimeout = 10800
                SqlCommand1.Connection = Vorgabewerte.SqlConnector.GetSqlCon()
                SqlCommand1.CommandType = CommandType.Text
                SqlCommand1.CommandText = SQL
                dt = Vorgabewerte.SqlConnector.GetData(SqlCommand1)
                Dim menge As Double = 0
                For Each KleinTeilElementeRow In dt.Rows
                    If (Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Kennziffer"), "") = "AV" Or Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Kennziffer"), "") = "AA") And objBestellungen.Art = Vorgabewerte.eVorgansArten.Bestellung_Automodus Or objBestellungen.MitAlternativ Then

                    ElseIf Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Kennziffer"), "") <> "AP" Or Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Kennziffer"), "") = "ZU" And Not globalVorgaben().MitZuschlag Then
                        Continue For
                    End If


                    ' "A" starts a package with ru True and p set to its own quantity; "E" or an
                    ' empty value sets ru False.
                    If Not IsStringLeer(KleinTeilElementeRow("Paket")) Then
                        If KleinTeilElementeRow("Paket") = "A" Then
                            ru = True
                            p = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("Stueck"), 0)
                        ElseIf KleinTeilElementeRow("Paket") = "E" Then
                            ru = False
                        End If
                    Else
                        ru = False
                    End If
                    ' The "A" row itself keeps its own quantity; all other rows are multiplied by
                    ' p, which is 1 outside packages.
                    If ru Then
                        menge = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("Stueck"), 0)
                    Else
                        menge = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("Stueck"), 0) * p
                    End If

                    ' The total does not subtract earlier orders.
                    If NurGesamtMengeErmitteln Then
                        GesamtMengeAuftrag = GesamtMengeAuftrag + menge
                    Else
                        Dim newCollRow As New BestellungAnlegen.Regie_BestellungDatenRow
                        newCollRow.Kennziffer = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Kennziffer"))
                        newCollRow.ArtikelIdent = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("ArtikelIdent"), 0)
                        newCollRow.HKZ = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("HKZ"), "")
                        newCollRow.BestellNr = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("BestellNummer"), "")

                        ' Sort is the six-digit padded LaufendeNummer, e.g. 42 becomes "000042".
                        newCollRow.Sort = Right(KleinTeilElementeRow("LaufendeNummer") + 1000000, 6)

                        If Not IsStringLeer(KleinTeilElementeRow("PositionsNummer")) Then
                            ' Str adds a leading space for positive numbers, which Trim removes.
                            ' PosAusProjekt is set only when a position number exists.
                            newCollRow.PositionsNummer = Str(KleinTeilElementeRow("PositionsNummer")).Trim
                            newCollRow.PosAusProjekt = Str(KleinTeilElementeRow("PositionsNummer")).Trim
                        Else
                            newCollRow.PositionsNummer = ""
                        End If
                        newCollRow.AlternativeArtikelNr = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("AlternativeArtikelNr"), "")
                        newCollRow.MatchCode = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("MatchCode"), "")
                        newCollRow.Rabatt = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("Rabatt"))
                        'Bestell Menge festlegen.
                        Bestell_Menge_Errechnen(KleinTeilElementeRow("KopfNummer"), Vorgabewerte.eDatenQuelle.Regie, newCollRow.PosAusProjekt, menge, 0, objBestellungen.Art, BestellInfoLS)
                        If Basis.Datentypen.UtilDouble.NumLeer(menge) Then
                            ' Continue For skips the reset at the end of the loop, so an "E" row
                            ' with nothing left must reset p here.
                            If Not IsStringLeer(KleinTeilElementeRow("Paket")) Then
                                If KleinTeilElementeRow("Paket") = "E" Then
                                    p = 1
                                End If
                            End If
                            Continue For

                        End If
                        newCollRow.BestellMenge = menge
                        ' Stock is split off only for rows with an article ident; the split
                        ' follows the same rule as in the project path.
                        If objBestellungen.MitLagerMengen And Not Basis.Datentypen.UtilDouble.NumLeer(newCollRow.ArtikelIdent) Then
                            newCollRow.MengeAusLager = DiverseFunktionen.LagerMengeBerechnen(newCollRow.ArtikelIdent, newCollRow.HKZ, newCollRow.BestellNr)
                            If newCollRow.MengeAusLager > newCollRow.BestellMenge Then
                                newCollRow.MengeAusLager = newCollRow.BestellMenge
                                newCollRow.BestellMenge = 0
                            Else
                                newCollRow.BestellMenge = newCollRow.BestellMenge - newCollRow.MengeAusLager
                            End If
                            ' The withdrawal is booked on the main warehouse as BuchArt.Abgang
                            ' straight away. If the line is dropped later, BestellDatenSchreiben
                            ' or BestellAusWahlTabelleAufbereiten book it back as a negative
                            ' Verkauf.
                            If Not Basis.Datentypen.UtilDouble.NumLeer(newCollRow.MengeAusLager) AndAlso globalVorgaben().BeiBestandGleichBuchen Then
                                'BuchenParameter anlegen.
                                Dim Buchen = New Quatero.Lager.Buchen(True)

                                'Buchungsmenge festlegen.
                                Buchen.BuchMenge = newCollRow.MengeAusLager
                                Buchen.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Abgang

                                Buchen.HKZ = newCollRow.HKZ
                                Buchen.BestellNr = newCollRow.BestellNr
                                'Artikeldaten festlegen.
                                Buchen.ArtikelID = newCollRow.ArtikelIdent

                                Buchen.Lager = Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager

                                Buchen.Kommission = "Bestellung: " + objBestellungen.BestellVorgangsNummer

                                Buchen.AbgangsOrt = "Bestellung"

                                Buchen.Buchen(False)
                            End If
                        End If
                        newCollRow.Text1 = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Text1"), "")
                        newCollRow.Text2 = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Text2"), "")
                        newCollRow.Text3 = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Text3"), "")

                        newCollRow.Langtext = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Langtext"), "")

                        newCollRow.ArtikelNummer = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("ArtikelNummer"), "")

                        newCollRow.Mwst = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("Mwst"), "")
                        Debug.Print(Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("Vk1")))
                        newCollRow.Vk1 = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("Vk1"))
                        newCollRow.Vk2 = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("Vk2"))
                        newCollRow.EK = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("EK"))
                        newCollRow.A_RevNummer = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("A_RevNummer"), "")
                        newCollRow.A_PreisPer = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("A_PreisPer"), 0)
                        newCollRow.A_MengenEInheit = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("A_MengenEInheit"), "")
                        newCollRow.A_Nummer = Basis.Datentypen.UtilDouble.NZ(KleinTeilElementeRow("A_Nummer"), 0)
                        newCollRow.A_Bestellen_BeiHkz = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("A_Bestellen_BeiHkz"), "")
                        newCollRow.A_HauptWarenGruppe = Basis.Datentypen.UtilString.NZ(KleinTeilElementeRow("A_HauptWarenGruppe"), "")
                        colBestellungen.Add(newCollRow)

                    End If
                    ' p returns to 1 only after the "E" row, so that row is still multiplied by
                    ' the package quantity.
                    If Not IsStringLeer(KleinTeilElementeRow("Paket")) Then
                        If KleinTeilElementeRow("Paket") = "E" Then
                            p = 1
                        End If
                    End If
                Next
            Catch ex As System.Exception

                MsgBox(ex.ToString)
            End Try

        End Sub
#End Region

#Region "Lager"

        ''' <summary>
        ''' Runs the stored procedure Bestellung_NachLagerMengen with the fill-up mode, the two
        ''' global stock switches and the filter. It then turns each result row into a warehouse
        ''' row. Mode 3 maps more columns, including stock limits. When the main warehouse stock is
        ''' to be subtracted, the stock share is set but not booked here.
        ''' </summary>
        Sub doZuBestellendeLagerMengenErmitteln()
            Dim SqlCommand1 As SqlClient.SqlCommand
            SqlCommand1 = New SqlClient.SqlCommand
            SqlCommand1.CommandTimeout = 10800
            SqlCommand1.Connection = Vorgabewerte.SqlConnector.GetSqlCon()
            SqlCommand1.CommandType = CommandType.StoredProcedure
            SqlCommand1.CommandText = "Bestellung_NachLagerMengen"
            SqlCommand1.Parameters.AddWithValue("@AuffuellArt", objBestellungen.AuffuellArt)
            SqlCommand1.Parameters.AddWithValue("@IN_Lager_VerplantVonBestandAbziehen", globalVorgaben().BeiBestandGleichBuchen)
            SqlCommand1.Parameters.AddWithValue("@IN_Lager_VerplantMitReferenzArtikel", Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Artikel_LagerEigenenHändlerBuchen)
            SqlCommand1.Parameters.AddWithValue("@IN_Wherestr", WhereStr)
            dt = Vorgabewerte.SqlConnector.GetData(SqlCommand1)
            ' Clearing first means a repeated run replaces the earlier rows instead of adding to
            ' them.
            colBestellungen.Clear()
            Dim MyDataRow As Data.DataRow
            Dim newCollRow As BestellungAnlegen.Lager_BestellungDatenRow
            If objBestellungen.AuffuellArt = 3 Then
                For Each MyDataRow In dt.Rows
                    newCollRow = New BestellungAnlegen.Lager_BestellungDatenRow

                    newCollRow.Lagernummer = MyDataRow("Lagernummer")
                    newCollRow.ArtikelIdent = MyDataRow("ArtikelIdent")
                    newCollRow.HKZ = Basis.Datentypen.UtilString.NZ(MyDataRow("HKZ"), "")
                    newCollRow.BestellNr = Basis.Datentypen.UtilString.NZ(MyDataRow("BestellNr"), "")
                    newCollRow.Min_Bestand = MyDataRow("[Min Bestand]")
                    newCollRow.Max_Bestand = MyDataRow("[Max Bestand]")
                    newCollRow.Opt_Bestand = MyDataRow("[Opt Bestand]")
                    newCollRow.BestandÎnTabelle = MyDataRow("KopfBestand")
                    newCollRow.DisponiblerBestand = MyDataRow("Lagerbestand")
                    newCollRow.BestellMenge = MyDataRow("Menge")
                    newCollRow.MengeAusLager = 0
                    ' The main warehouse covers what it can: order 10 with 3 there gives 3 from
                    ' stock and 7 to order; 12 there gives 10 and 0.
                    If LagerBestandDesHauptLagersAbziehen Then
                        ' Main warehouse stock for this HKZ and order number; no row gives 0.
                        newCollRow.MengeAusLager = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("LagerBestand", "LagerKopf", "Lagernummer=" & Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager & " AND HKZ='" & SqlText(Basis.Datentypen.UtilString.NZ(MyDataRow("HKZ"), "")) & "' AND BestellNr='" & SqlText(Basis.Datentypen.UtilString.NZ(MyDataRow("BestellNr"), "")) & "'"), 0)
                        If newCollRow.BestellMenge >= newCollRow.MengeAusLager Then
                            newCollRow.BestellMenge = newCollRow.BestellMenge - newCollRow.MengeAusLager
                        Else
                            newCollRow.MengeAusLager = newCollRow.BestellMenge
                            newCollRow.BestellMenge = 0

                        End If
                    End If
                    newCollRow.ArtikelNummer = Basis.Datentypen.UtilString.NZ(MyDataRow("ArtikelNummer"), "")
                    newCollRow.Text1 = Basis.Datentypen.UtilString.NZ(MyDataRow("Text1"), "")
                    newCollRow.Text2 = Basis.Datentypen.UtilString.NZ(MyDataRow("Text2"), "")
                    newCollRow.Text3 = Basis.Datentypen.UtilString.NZ(MyDataRow("Text3"), "")
                    newCollRow.MatchCode = Basis.Datentypen.UtilString.NZ(MyDataRow("MatchCode"), "")
                    newCollRow.AlternativeArtikelNr = Basis.Datentypen.UtilString.NZ(MyDataRow("AlternativeArtikelNr"), "")
                    newCollRow.Mwst = Basis.Datentypen.UtilString.NZ(MyDataRow("Mwst"), "")
                    newCollRow.A_RevNummer = Basis.Datentypen.UtilString.NZ(MyDataRow("A_RevNummer"), "")
                    newCollRow.A_PreisPer = Basis.Datentypen.UtilDouble.NZ(MyDataRow("A_PreisPer"), 0)
                    newCollRow.A_Nummer = Basis.Datentypen.UtilDouble.NZ(MyDataRow("A_Nummer"), 0)
                    newCollRow.A_MengenEInheit = Basis.Datentypen.UtilString.NZ(MyDataRow("A_MengenEInheit"), "")
                    newCollRow.A_Bestellen_BeiHkz = Basis.Datentypen.UtilString.NZ(MyDataRow("A_Bestellen_BeiHkz"), "")
                    newCollRow.A_HauptWarenGruppe = Basis.Datentypen.UtilString.NZ(MyDataRow("A_HauptWarenGruppe"), "")
                    colBestellungen.Add(newCollRow)

                Next

            Else
                ' Modes 1 and 2 map fewer columns, leaving Lagernummer, ArtikelIdent and stock
                ' limits at their defaults. Their product group comes from HauptWarenGruppe
                ' instead of A_HauptWarenGruppe.
                For Each MyDataRow In dt.Rows
                    newCollRow = New BestellungAnlegen.Lager_BestellungDatenRow
                    newCollRow.DisponiblerBestand = MyDataRow("Lagerbestand")
                    newCollRow.BestellMenge = MyDataRow("Menge")
                    newCollRow.MengeAusLager = 0
                    If LagerBestandDesHauptLagersAbziehen Then
                        newCollRow.MengeAusLager = Basis.Datentypen.UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("LagerBestand", "LagerKopf", "Lagernummer=" & Quatero.Artikel.Suchen.VorgabenVerwalten.globalVorgaben().Hauptlager & " AND HKZ='" & SqlText(Basis.Datentypen.UtilString.NZ(MyDataRow("HKZ"), "")) & "' AND BestellNr='" & SqlText(Basis.Datentypen.UtilString.NZ(MyDataRow("BestellNr"), "")) & "'"), 0)
                        If newCollRow.BestellMenge >= newCollRow.MengeAusLager Then
                            newCollRow.BestellMenge = newCollRow.BestellMenge - newCollRow.MengeAusLager
                        Else
                            newCollRow.MengeAusLager = newCollRow.BestellMenge
                            newCollRow.BestellMenge = 0

                        End If
                    End If
                    newCollRow.ArtikelNummer = Basis.Datentypen.UtilString.NZ(MyDataRow("ArtikelNummer"), "")
                    newCollRow.Text1 = Basis.Datentypen.UtilString.NZ(MyDataRow("Text1"), "")
                    newCollRow.Text2 = Basis.Datentypen.UtilString.NZ(MyDataRow("Text2"), "")
                    newCollRow.Text3 = Basis.Datentypen.UtilString.NZ(MyDataRow("Text3"), "")
                    newCollRow.MatchCode = Basis.Datentypen.UtilString.NZ(MyDataRow("MatchCode"), "")
                    newCollRow.AlternativeArtikelNr = Basis.Datentypen.UtilString.NZ(MyDataRow("AlternativeArtikelNr"), "")
                    newCollRow.A_RevNummer = Basis.Datentypen.UtilString.NZ(MyDataRow("A_RevNummer"), "")
                    newCollRow.A_PreisPer = Basis.Datentypen.UtilDouble.NZ(MyDataRow("A_PreisPer"), 0)
                    newCollRow.A_Nummer = Basis.Datentypen.UtilDouble.NZ(MyDataRow("A_Nummer"), 0)
                    newCollRow.A_MengenEInheit = Basis.Datentypen.UtilString.NZ(MyDataRow("A_MengenEInheit"), "")
                    newCollRow.A_Bestellen_BeiHkz = Basis.Datentypen.UtilString.NZ(MyDataRow("A_Bestellen_BeiHkz"), "")
                    newCollRow.HKZ = Basis.Datentypen.UtilString.NZ(MyDataRow("HKZ"), "")
                    newCollRow.BestellNr = Basis.Datentypen.UtilString.NZ(MyDataRow("BestellNr"), "")
                    newCollRow.A_HauptWarenGruppe = Basis.Datentypen.UtilString.NZ(MyDataRow("HauptWarenGruppe"), "")
                    colBestellungen.Add(newCollRow)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Leaves objBestellungen Nothing, so the collectors cannot read any order settings.
        ''' </summary>
        Sub New()

        End Sub

        ''' <summary>
        ''' Stores the order whose settings and number the collectors read.
        ''' </summary>
        Public Sub New(ByVal objBestellungen As BestellungAnlegen)
            Me.objBestellungen = objBestellungen
        End Sub

        ''' <summary>
        ''' Filter condition appended to the Regie query and passed to the stored procedure; values
        ''' in it must be escaped with SqlText.
        ''' </summary>
        Public Property WhereStr As String
#End Region
    End Class

#Region "Collectiontypen"


    ''' <summary>
    ''' Collected project row. Sort orders rows by position and sub-position, PosAusProjekt and
    ''' UPosLfdZaehler identify the source position, and the prices are passed on to
    ''' AuftragDatenBesetzen.
    ''' </summary>
    Public Class Auftrag_BestellungDatenRow
        Inherits BestellungDatenRow_Definition

        Public Property ZeilenTyp As String

        Public Property PositionsNummer As String

        Public Property PosAusProjekt As String
        Public Property UPosLfdZaehler As Integer

        Public Property Langtext As String
        Public Property Sort As String
        Public Property Rabatt As Double
        Public Property Vk1 As Double
        Public Property Vk2 As Double

        Public Property EK As Double
    End Class


    ''' <summary>
    ''' Collected Regie row; a Kennziffer of "ZU" makes RegieDatenBesetzen store it unordered with
    ''' EK 0.
    ''' </summary>
    Public Class Regie_BestellungDatenRow
        Inherits BestellungDatenRow_Definition

        Public Property Kennziffer As String

        Public Property PositionsNummer As String
        Public Property PosAusProjekt As String
        Public Property Langtext As String
        Public Property Sort As String
        Public Property Rabatt As Double
        Public Property Vk1 As Double
        Public Property Vk2 As Double
        Public Property EK As Double
    End Class


    ''' <summary>
    ''' Collected warehouse row; the stock limits and Lagernummer are filled only in fill-up mode 3.
    ''' </summary>
    Public Class Lager_BestellungDatenRow
        Inherits BestellungDatenRow_Definition

        Public Property Lagernummer As Integer
        Public Property Min_Bestand As Double
        Public Property Max_Bestand As Double
        Public Property Opt_Bestand As Double
        Public Property BestandÎnTabelle As Double
        Public Property DisponiblerBestand As Double

        Sub New()

        End Sub


    End Class

    ''' <summary>
    ''' Fields shared by all collected rows. The A_ fields come from the article master, and an
    ''' A_Nummer of 0 makes ArtikelChecken report the article as not found.
    ''' </summary>
    Public Class BestellungDatenRow_Definition
        Public Property ArtikelIdent As Integer

        Public Property HKZ As String
        Public Property BestellNr As String
        ''' <summary>
        ''' Quantity covered from stock, already subtracted from BestellMenge.
        ''' </summary>
        Public Property MengeAusLager As Double
        Public Property BestellMenge As Double
        Public Property ArtikelNummer As String
        Public Property Text1 As String
        Public Property Text2 As String
        Public Property Text3 As String
        Public Property MatchCode As String
        Public Property AlternativeArtikelNr As String
        Public Property Mwst As String


        Public Property A_RevNummer As String
        Public Property A_PreisPer As Double

        Public Property A_MengenEInheit As String

        Public Property A_Nummer As Integer
        Public Property A_Bestellen_BeiHkz As String
        Public Property A_HauptWarenGruppe As String

    End Class


#End Region

End Class
