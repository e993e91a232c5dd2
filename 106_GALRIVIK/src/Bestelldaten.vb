''' <summary>
''' Lets the user review and edit the order data of one article before it is placed with a supplier:
''' quantity, price, supplier, customer name, order marks and flags, and for the Buchfreund supplier
''' a billing address and an optional separate delivery address. Load fills the supplier list from
''' the active accesses and copies the article into the controls. Selecting a supplier switches the
''' layout between the address panels and the normal fields. OK, or a second Enter, runs
''' checkEingabenOK and then Datenspeichern, which write the controls back into the same article
''' object and set weiter for the caller; Escape and the back button close with weiter False.
''' checkAdressenBuchfreund must run before Datenspeichern, because it fills the address fields that
''' Datenspeichern stores, and blnLockKOEBestellzeichen stops the customer name and order mark
''' fields from copying each other back and forth.
''' </summary>
Public Class Bestelldaten
    ''' <summary>
    ''' Writes the global settings to XML whenever the user changes the always-reserve default or
    ''' the order book checkbox on this form.
    ''' </summary>
    Dim objxml As New clsXML
    Private artikel As clsBaseArtikel
    ''' <summary>
    ''' Becomes True only after a validated save in EingabenSpeichern, and abbrechen resets it;
    ''' callers read it through weiter after the dialog closes.
    ''' </summary>
    Private blnWeiter As Boolean = False
    Private editMode As BestellPosEditMode
    Private objutil As clsUtils
    ''' <summary>
    ''' The first Enter in a watched field only sets this flag, and any later Enter saves;
    ''' txt_Kundenname_Leave clears it again before a customer search.
    ''' </summary>
    Private blnEnterWasPressed As Boolean = False
    ''' <summary>
    ''' Re-entrancy guard: while one of the name or order mark handlers writes the other field, the
    ''' other handler sees True and does not copy back.
    ''' </summary>
    Private blnLockKOEBestellzeichen As Boolean = False
    ''' <summary>
    ''' Stays True while Load fills the controls, so setting the order book checkbox from the
    ''' settings does not write the settings straight back to XML.
    ''' </summary>
    Private blnDoNotSaveProperties As Boolean
    ''' <summary>
    ''' Set only by checkAdressenBuchfreund when the billing address is complete, so for every other
    ''' supplier it stays Nothing when Datenspeichern copies it into the article.
    ''' </summary>
    Dim objAdrRechnung As clsBaseBestellAdresse = Nothing
    ''' <summary>
    ''' Set only by checkAdressenBuchfreund when a separate delivery address is checked and
    ''' complete; Datenspeichern stores it only while that checkbox is ticked.
    ''' </summary>
    Dim objAdrLiefer As clsBaseBestellAdresse = Nothing
    ''' <summary>
    ''' Counts the affected positions including this one, so the label shows one less: with 3 it
    ''' reads that the data is taken over for 2 further positions.
    ''' </summary>
    Private intAnzahlPositionenBetroffen As Integer = 1
    ''' <summary>
    ''' Filled by the customer lookups only when the result holds data, and stored on the article by
    ''' Datenspeichern.
    ''' </summary>
    Dim objKundenAdresse As clsKundenAdresse
    ''' <summary>
    ''' Once True, checkEingabenOK returns True at once without checking anything. abbrechen sets
    ''' it, and so do the confirmed title and quantity prompts.
    ''' </summary>
    Dim lastClose As Boolean = False

    ''' <summary>
    ''' Returns the same article reference that was passed to the constructor, which Datenspeichern
    ''' changes in place.
    ''' </summary>
    Public ReadOnly Property curArtikel As clsBaseArtikel
        Get
            Return artikel
        End Get
    End Property

    Public ReadOnly Property weiter As Boolean
        Get
            Return blnWeiter
        End Get
    End Property

    ''' <summary>
    ''' The article is kept as a reference, so every later save writes straight into the caller's
    ''' object. editMode picks quick entry, edit or the normal flow, and AnzahlPositionenBetroffen
    ''' only drives the info label.
    ''' </summary>
    Public Sub New(ByRef aArtikel As clsBaseArtikel, ByVal editMode As BestellPosEditMode, ByVal objutil As clsUtils, ByVal AnzahlPositionenBetroffen As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        artikel = aArtikel
        Me.editMode = editMode
        Me.objutil = objutil
        intAnzahlPositionenBetroffen = AnzahlPositionenBetroffen
        ' Fügen Sie Initialisierungen nach dem Aufruf InitializeComponent() hinzu.

    End Sub

    ''' <summary>
    ''' Fills the supplier list first, because loadArtikelData selects the article's supplier in
    ''' that list. Then it adjusts visibility and the edit mode fields, and only at the end allows
    ''' settings to be saved again.
    ''' </summary>
    Private Sub Bestelldaten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.blnDoNotSaveProperties = True
        If artikel Is Nothing Then Me.Close()

        ' initLieferanten has already shown a message and closed the form when no supplier is
        ' available, so nothing else is loaded.
        If initLieferanten() = False Then Exit Sub


        ' Loads with AllesEditieren so the supplier list stays enabled; selecting the article's
        ' supplier there fires SelectedIndexChanged, which builds the matching layout.
        loadArtikelData(artikel, BestellenEditMode.AllesEditieren)
        ' Runs after the supplier is selected so the stock and publisher order checkboxes match
        ' the final selection.
        check_LagerBestellungVisible()

        Me.check_BestellbuchNichtOeffnen.Checked = ObjectHandler.Grunddaten.SettingsOrder.BestellbuchNichtOeffnen

        ' The hint is shown only when the dialog stands for several positions at once.
        If Me.intAnzahlPositionenBetroffen > 1 Then
            Me.lbl_AnzahlPositionenBetroffen.Text = "Eingetragene Kundendaten (außer Menge) werden für " & Me.intAnzahlPositionenBetroffen - 1 & " weitere Positionen übernommen"
            Me.lbl_AnzahlPositionenBetroffen.Visible = True
        End If

        ' Quick entry has no looked-up article data, so supplier, price, title, ISBN, EAN and
        ' customer fields are made editable and reachable by Tab. The order book option is hidden
        ' and unchecked, and because blnDoNotSaveProperties is still True this does not change the
        ' stored setting.
        If Me.editMode = BestellPosEditMode.Schnellerfassung Then
            Me.cmb_Barsortiment.Enabled = True
            Me.txt_Einzelpreis.Enabled = True
            Me.txt_Titel.Enabled = True
            Me.txt_ISBN.Enabled = True
            Me.txt_EAN.Enabled = True
            Me.txt_Kundenname.Enabled = True
            Me.txt_KundenID.Enabled = True
            Me.txt_Einzelpreis.TabStop = True
            Me.txt_ISBN.TabStop = True
            Me.txt_EAN.TabStop = True
            Me.txt_Titel.TabStop = True

            Me.check_BestellbuchNichtOeffnen.Checked = False
            Me.check_BestellbuchNichtOeffnen.Visible = False
        End If

        Me.blnDoNotSaveProperties = False
    End Sub

    ''' <summary>
    ''' Adds one list entry for each supplier access with FTP sending switched on, in a fixed order,
    ''' so that order decides which supplier is preselected at index 0. Buchfreund is offered only
    ''' when its online use is on and the article carries a Buchfreund order number. An empty list
    ''' cancels the dialog and returns False.
    ''' </summary>
    Private Function initLieferanten() As Boolean

        Me.cmb_Barsortiment.Items.Clear()
        If ObjectHandler.Grunddaten.KOEZugang.FTPSendenAktiv Then Me.cmb_Barsortiment.Items.Add(SuchArt.DB_KOE)
        If ObjectHandler.Grunddaten.BratavanZugang.FTPSendenAktiv Then Me.cmb_Barsortiment.Items.Add(SuchArt.DB_Bratavan)
        If ObjectHandler.Grunddaten.KNVZugang.FTPSendenAktiv Then Me.cmb_Barsortiment.Items.Add(SuchArt.DB_KNV)
        If ObjectHandler.Grunddaten.UmbreitZugang.FTPSendenAktiv Then Me.cmb_Barsortiment.Items.Add(SuchArt.DB_UMBREIT)
        If ObjectHandler.Grunddaten.IBUZugang.FTPSendenAktiv Then Me.cmb_Barsortiment.Items.Add(SuchArt.DB_IBU)
        ' And does not short-circuit, so the article's order number is trimmed even when
        ' Buchfreund online use is off.
        If ObjectHandler.Grunddaten.BuchfreundZugang.propOnlineBenutzen And Trim(artikel.BestellnummerBuchfreund) <> "" Then Me.cmb_Barsortiment.Items.Add(SuchArt.DB_Buchfreund)

        If Me.cmb_Barsortiment.Items.Count = 0 Then
            objutil.showMessageOK("Es wurden keine gültigen FTP Zugangsdaten gefunde. Aktion wird abgebrochen", "Fehler")
            abbrechen()
            Return False
        End If

        ' Selecting the first entry fires SelectedIndexChanged, which lays out the form for that
        ' supplier; any exception there is swallowed.
        Try
            Me.cmb_Barsortiment.SelectedIndex = 0
        Catch ex As Exception

        End Try
        Return True
    End Function


    Private Sub cmd_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_OK.Click
        EingabenSpeichern()
    End Sub


    ''' <summary>
    ''' In Edit mode the form closes without validating and without setting weiter, because
    ''' editArtikel checks and saves after ShowDialog returns. In the other modes a failed check
    ''' keeps the form open, and a pass saves, sets weiter and closes.
    ''' </summary>
    Private Sub EingabenSpeichern()

        If Me.editMode = BestellPosEditMode.Edit Then
            Me.Close()
            Exit Sub
        End If

        ' Datenspeichern needs the address fields that checkEingabenOK fills for Buchfreund, so
        ' the check must come first.
        If checkEingabenOK() = False Then Exit Sub

        Datenspeichern()

        blnWeiter = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the checks in a fixed order; the first failure shows a message, usually moves the focus
    ''' to the field and returns False. For Buchfreund the result of the address check is returned
    ''' directly, so the order mark length check at the end is not reached.
    ''' </summary>
    Private Function checkEingabenOK() As Boolean
        If lastClose Then Return True

        ' Maps the list text to the supplier value; this mapping only yields plain suppliers,
        ' never a Verlag variant.
        Dim sort As BestellenBeiBarsortiment = getBestellenBeiEnum(cmb_Barsortiment.SelectedItem.ToString)

        ' Barsortiment mitgeben
        If cmb_Barsortiment.Text = "" Then
            objutil.showMessageOK("Sie haben keinen Lieferanten ausgewählt.", "Fehler")
            Me.cmb_Barsortiment.Focus()
            Return False
        End If

        If Me.cmb_Barsortiment.SelectedIndex < 0 Then
            objutil.showMessageOK("Sie haben einen ungültigen Lieferanten ausgewählt.", "Fehler")
            Me.cmb_Barsortiment.Focus()
            Return False
        End If

        ' Rejects empty text, the literal "0" and anything IsNumeric refuses, before the text is
        ' converted to Int32 further down.
        If Me.txt_bestellmenge.Text = "0" Or Me.txt_bestellmenge.Text = "" Or Not IsNumeric(Me.txt_bestellmenge.Text) Then
            Me.txt_bestellmenge.Focus()
            objutil.showMessageOK("Sie haben eine ungültige Bestellmenge eingetragen.", "Fehler")
            Return False
        End If


        ' In quick entry an empty title can be accepted after a prompt, but ISBN or EAN is always
        ' required. Once the prompt is confirmed, lastClose makes later calls skip all checks.
        If editMode = BestellPosEditMode.Schnellerfassung Then
            If Me.txt_Titel.Text = "" Then
                If objutil.showMessageYesNo("Sie haben keinen Titel eingegeben, wollen sie fortfahren?", "weiter?", "Weiter", "Titel bearbeiten", MessageBoxStyle.Standard) = MsgBoxResult.No Then
                    Me.txt_Titel.Focus()
                    Return False

                End If

                If Me.txt_ISBN.Text = "" And Me.txt_EAN.Text = "" Then
                    objutil.showMessageOK("Sie haben keine ISBN oder EAN ausgewählt.", "Fehler")
                    Me.txt_ISBN.Focus()
                    Return False
                End If

                Me.lastClose = True
            Else
                If Me.txt_ISBN.Text = "" And Me.txt_EAN.Text = "" Then
                    objutil.showMessageOK("Sie haben keine ISBN oder EAN ausgewählt.", "Fehler")
                    Me.txt_ISBN.Focus()
                    Return False
                End If
            End If
        End If

        ' The warning threshold comes from the general settings and the comparison is inclusive:
        ' with a threshold of 50, an entered 50 already asks for confirmation.
        If Convert.ToInt32(txt_bestellmenge.Text) >= ObjectHandler.Grunddaten.Allgemein.WarnenWennBestellmengeGroeserAlsX Then
            If objutil.showMessageYesNo("Möchten Sie wirklich eine Bestellung mit der Menge " & Me.txt_bestellmenge.Text & " ausführen?", "Menge prüfen", "Bestellung fortsetzen", "Menge Bearbeiten", MessageBoxStyle.Standard) = MsgBoxResult.No Then
                Me.txt_bestellmenge.Focus()
                Return False
            Else
                Me.lastClose = True
            End If
        End If

        ' The CheckedChanged handlers already clear each other, so this only catches both flags
        ' still being set when saving.
        If Me.check_Lagerbestellung.Checked = True And Me.check_Verlagsbestellung.Checked = True Then
            objutil.showMessageOK("Lagerbestellung und Verlagsbestellung können nicht gleichzeitig aktiv sein. Bitte entfernen Sie eines der Felder.", "Fehler")
            Return False
        End If


        ' Nur Bratavan und Könemann
        If Trim(txt_Abteilung.Text) <> "" Then
            ' Rejects a department mark that is exactly five digits after trimming for these
            ' suppliers: "12345" fails, while "1234" and "12a45" pass.
            If Trim(txt_Abteilung.Text).Length = 5 Then
                If IsNumeric(Trim(txt_Abteilung.Text)) = True Then
                    If sort = BestellenBeiBarsortiment.Könemann Or sort = BestellenBeiBarsortiment.Könemann_Verlag Or sort = BestellenBeiBarsortiment.Bratavan Or sort = BestellenBeiBarsortiment.Bratavan_Verlag Then
                        objutil.showMessageOK("Das Abteilungskennzeichen darf bei Bratavan und Könemann keine 5 stellige Nummer enthalten.", "Fehler")
                        Return False
                    End If
                End If
            End If
        End If


        Select Case sort
            ' Names are limited to 35 characters for Könemann and Bratavan and to 40 for the others.
            Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                ' The length is measured on the untrimmed text, so trailing spaces count toward
                ' the 35 characters; MaxLength on the textbox limits typing but not text set by
                ' code.
                If txt_Kundenname.Text.Length > 35 Then
                    objutil.showMessageOK("Der Kundenname darf bei Bratavan und Könemann nicht mehr als 35 Zeichen beinhalten.", "Fehler")
                    Return False
                End If
            Case BestellenBeiBarsortiment.Buchfreund
                ' The address check replaces the name check, since the name field is hidden in the
                ' Buchfreund layout.
                Return checkAdressenBuchfreund()
            Case Else
                If txt_Kundenname.Text.Length > 40 Then
                    objutil.showMessageOK("Der Kundenname darf nicht mehr als 40 Zeichen beinhalten.", "Fehler")
                    Return False
                End If
        End Select


        ' Trimmed, unlike the name check; 15 matches the length the name mirroring copies into
        ' this field.
        If Trim(Me.txt_Bestellzeichen.Text).Length > 15 Then
            objutil.showMessageOK("Das Bestellzeichen darf nicht mehr als 15 Zeichen beinhalten.", "Fehler")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds fresh address objects from the trimmed panel fields and lets AlleDatenVersorgt decide
    ''' whether they are complete. A complete billing address goes to objAdrRechnung; the delivery
    ''' address is checked and stored only when a separate delivery address is ticked. Otherwise it
    ''' returns True with objAdrLiefer unchanged.
    ''' </summary>
    Private Function checkAdressenBuchfreund() As Boolean

#Region "Rechnungsadresse"
        Dim adr As New clsBaseBestellAdresse

        adr.Firmenname = Trim(txt_Buchfreund_RECHNUNG_Firmenname.Text)
        adr.Vorname = Trim(txt_Buchfreund_RECHNUNG_Vorname.Text)
        adr.Nachname = Trim(txt_Buchfreund_RECHNUNG_Nachname.Text)

        adr.Strasse = Trim(txt_Buchfreund_RECHNUNG_Strasse.Text)
        adr.Hausnummer = Trim(txt_Buchfreund_RECHNUNG_Hausnummer.Text)
        adr.PLZ = Trim(txt_Buchfreund_RECHNUNG_PLZ.Text)
        adr.Ort = Trim(txt_Buchfreund_RECHNUNG_Ort.Text)
        adr.Land = Trim(txt_Buchfreund_RECHNUNG_Land.Text)

        If adr.AlleDatenVersorgt = False Then
            objutil.showMessageOK("Es wurden nicht alle Daten für die Rechnungsadresse versorgt", "Fehler")
            Return False
        Else
            objAdrRechnung = adr
        End If

        If Me.check_AbweichendeLieferadresse.Checked Then
#End Region
#Region "Lieferadresse"
            ' A new object is used so that the billing address already kept in objAdrRechnung is
            ' not overwritten.
            adr = New clsBaseBestellAdresse


            adr.Firmenname = Trim(txt_Buchfreund_LIEFERADRESSE_Firmenname.Text)
            adr.Vorname = Trim(txt_Buchfreund_LIEFERADRESSE_Vorname.Text)
            adr.Nachname = Trim(txt_Buchfreund_LIEFERADRESSE_Nachname.Text)

            adr.Strasse = Trim(txt_Buchfreund_LIEFERADRESSE_Strasse.Text)
            adr.Hausnummer = Trim(txt_Buchfreund_LIEFERADRESSE_Hausnummer.Text)
            adr.PLZ = Trim(txt_Buchfreund_LIEFERADRESSE_PLZ.Text)
            adr.Ort = Trim(txt_Buchfreund_LIEFERADRESSE_Ort.Text)
            adr.Land = Trim(txt_Buchfreund_LIEFERADRESSE_Land.Text)

            If adr.AlleDatenVersorgt = False Then
                objutil.showMessageOK("Es wurde nicht alle Daten für die Lieferadresse versorgt", "Fehler")
                Return False
            Else
                objAdrLiefer = adr
                Return True
            End If
        Else
#End Region
            Return True
        End If

    End Function

    Private Sub cmd_zurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_zurück.Click
        abbrechen()
    End Sub

    ''' <summary>
    ''' Closing with weiter False tells the caller nothing was confirmed; lastClose is set as well,
    ''' so any later checkEingabenOK passes at once.
    ''' </summary>
    Private Sub abbrechen()
        blnWeiter = False
        Me.lastClose = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the article into the controls and selects its supplier. On Error Resume Next skips
    ''' any assignment that fails, for example a missing price entry or a stock text without "/",
    ''' and carries on with the next line.
    ''' </summary>
    Private Sub loadArtikelData(ByVal artikel As clsBaseArtikel, ByVal editMode As BestellenEditMode)
        On Error Resume Next

        ' Setting the quantity text already fires txt_bestellmenge_TextChanged, which recalculates
        ' the total before the price is filled in.
        Me.txt_bestellmenge.Text = artikel.MengeBestellen
        Me.check_Partie.Checked = artikel.PartieNutzen

        Me.txt_Einzelpreis.Text = artikel.Preise(0).VKBrutto
        Me.lbl_WKZ1.Text = artikel.Preise(0).WKZ
        Me.lbl_WKZ2.Text = artikel.Preise(0).WKZ
        ' VB converts both texts to numbers for the multiplication: a price of "4" and a quantity
        ' of "3" gives a total of "12".
        Me.txt_Gesamtpreis.Text = Me.txt_Einzelpreis.Text * Me.txt_bestellmenge.Text

        Me.txt_Titel.Text = artikel.Titel
        Me.txt_ISBN.Text = artikel.ISBN
        Me.txt_EAN.Text = artikel.EAN

        Me.txt_Kundenname.Text = artikel.Abholername
        Me.txt_Notiz.Text = artikel.Notiz
        Me.txt_Bestellzeichen.Text = artikel.Bestellkennzeichen
        Me.txt_Abteilung.Text = artikel.Abteilungskennzeichen
        Me.txt_BestellnummerBuchfreund.Text = artikel.BestellnummerBuchfreund
        Me.txt_KundenID.Text = artikel.KundenID

        ' The always-reserve setting overrides the article's own flag when it is switched on.
        If ObjectHandler.Grunddaten.SettingsOrder.ImmerVormerken Then
            Me.check_Vormerken.Checked = True
        Else
            Me.check_Vormerken.Checked = artikel.Vormerken
        End If

        Me.check_Lagerbestellung.Checked = artikel.LagerBestellung
        Me.check_Verlagsbestellung.Checked = artikel.Verlagsbestellung

        ' Verlag variants map back to the plain list entry, because the list never holds Verlag
        ' entries; Datenspeichern derives them again from the Verlagsbestellung box. Each
        ' assignment fires SelectedIndexChanged.
        Select Case artikel.BestellenBei
            Case BestellenBeiBarsortiment.KNV
                Me.cmb_Barsortiment.SelectedItem = SuchArt.DB_KNV
            Case BestellenBeiBarsortiment.Könemann, BestellenBeiBarsortiment.Könemann_Verlag
                Me.cmb_Barsortiment.SelectedItem = SuchArt.DB_KOE
                Me.check_Partie.Visible = False
            Case BestellenBeiBarsortiment.Bratavan, BestellenBeiBarsortiment.Bratavan_Verlag
                Me.cmb_Barsortiment.SelectedItem = SuchArt.DB_Bratavan
            Case BestellenBeiBarsortiment.Umbreit
                Me.cmb_Barsortiment.SelectedItem = SuchArt.DB_UMBREIT
            Case BestellenBeiBarsortiment.Buchfreund
                Me.cmb_Barsortiment.SelectedItem = SuchArt.DB_Buchfreund
            Case BestellenBeiBarsortiment.IBU
                Me.cmb_Barsortiment.SelectedItem = SuchArt.DB_IBU
        End Select

        If ObjectHandler.Grunddaten.LibrasZugang.AlleDatenVerorgtUndAktiv Then
            ' MengeAufLager is split at "/" into stock and ordered counts: "4/2" gives 4 on stock
            ' and 2 ordered.
            Me.txt_MengeAufLager.Text = artikel.MengeAufLager.Split("/"c)(0)
            Me.txt_mengeBestellt.Text = artikel.MengeAufLager.Split("/"c)(1)
        End If

        Me.txt_MengeAufLager.Enabled = ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver
        Me.txt_mengeBestellt.Enabled = ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver


        ' editArtikel uses this mode so the supplier of an existing position cannot be changed.
        If editMode = BestellenEditMode.BarsortimentAuswahlBlockieren Then
            Me.cmb_Barsortiment.Enabled = False
        End If

        If ObjectHandler.GlobaleVariablen.online_isKOEMODE Then
            Me.lbl_Bestellzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8, System.Drawing.FontStyle.Bold)
        End If
    End Sub

    ''' <summary>
    ''' Writes every control back into the same article object and finally sets
    ''' BestellsatzSpeichernOK. That flag makes later address loading prefer the article's own
    ''' stored addresses over the defaults from the settings.
    ''' </summary>
    Private Sub Datenspeichern()
        artikel.MengeBestellen = clsBaseFunctions.nz(Me.txt_bestellmenge.Text, "")
        artikel.Notiz = clsBaseFunctions.nz(Me.txt_Notiz.Text, "")
        artikel.Abholername = clsBaseFunctions.nz(Me.txt_Kundenname.Text, "")
        ' The list text becomes a plain supplier value here; the block below turns it into a
        ' Verlag variant where needed.
        artikel.BestellenBei = getBestellenBeiEnum(Me.cmb_Barsortiment.SelectedItem.ToString)
        artikel.Vormerken = Me.check_Vormerken.Checked
        artikel.Bestellkennzeichen = clsBaseFunctions.nz(Me.txt_Bestellzeichen.Text, "")
        artikel.Abteilungskennzeichen = clsBaseFunctions.nz(Me.txt_Abteilung.Text, "")
        artikel.LagerBestellung = Me.check_Lagerbestellung.Checked
        artikel.Verlagsbestellung = Me.check_Verlagsbestellung.Checked

        ' getBestellenBeiEnum only yields plain suppliers. The Verlag variants for Könemann and
        ' Bratavan are derived here from the Verlagsbestellung box, and all other suppliers are kept
        ' unchanged.
        If artikel.BestellenBei = BestellenBeiBarsortiment.Könemann And artikel.Verlagsbestellung Then
            artikel.BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag
        ElseIf artikel.BestellenBei = BestellenBeiBarsortiment.Könemann And artikel.Verlagsbestellung = False Then
            artikel.BestellenBei = BestellenBeiBarsortiment.Könemann
        ElseIf artikel.BestellenBei = BestellenBeiBarsortiment.Bratavan And artikel.Verlagsbestellung Then
            artikel.BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag
        ElseIf artikel.BestellenBei = BestellenBeiBarsortiment.Bratavan And artikel.Verlagsbestellung = False Then
            artikel.BestellenBei = BestellenBeiBarsortiment.Bratavan
        End If

        artikel.EAN = clsBaseFunctions.nz(Me.txt_EAN.Text, "")
        artikel.ISBN = clsBaseFunctions.nz(Me.txt_ISBN.Text, "")
        ' For suppliers other than Buchfreund this stores Nothing, because only
        ' checkAdressenBuchfreund fills objAdrRechnung.
        artikel.Rechnungsadresse = objAdrRechnung
        artikel.Titel = Me.txt_Titel.Text
        ' Adds a price entry with the unit price from the textbox and the currency sign "€".
        artikel.Preise.AddArtikelPreis(New clsArtikelPreis(CDbl(Me.txt_Einzelpreis.Text), "€"))
        artikel.AbweichendeLieferadresse = Me.check_AbweichendeLieferadresse.Checked
        artikel.KundenID = txt_KundenID.Text
        artikel.PartieNutzen = check_Partie.Checked
        artikel.Kundenadresse = objKundenAdresse

        ' Without a separate delivery address an empty address object is stored instead of
        ' Nothing, replacing any earlier one.
        If artikel.AbweichendeLieferadresse Then
            artikel.Lieferadresse = objAdrLiefer
        Else
            artikel.Lieferadresse = New clsBaseBestellAdresse
        End If

        artikel.BestellsatzSpeichernOK = True
    End Sub

    ''' <summary>
    ''' Non-empty numeric text first goes through an overflow probe: CInt of something like
    ''' "99999999999" throws, and the quantity is reset to "1", which fires this handler again. It
    ''' then recalculates the total, and for Buchfreund caps the quantity at the deliverable amount.
    ''' Empty or non-numeric text only colours the field light yellow.
    ''' </summary>
    Private Sub txt_bestellmenge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_bestellmenge.TextChanged
        If DirectCast(sender, TextBox).Text <> "" And IsNumeric(DirectCast(sender, TextBox).Text) Then
            Try
                If CInt(DirectCast(sender, TextBox).Text) > 0 Then
                End If
            Catch ex As Exception
                objutil.showMessageOK("Die eingegebene Menge ist zu groß. Menge wird auf 1 zurückgesetzt", "Mengenfehler")
                Me.txt_bestellmenge.Text = "1"

            End Try


            Try
                If CInt(DirectCast(sender, TextBox).Text) > 0 Then
                    ' An empty unit price counts as 0, so the total becomes 0 instead of throwing.
                    Me.txt_Gesamtpreis.Text = CDbl(IIf(Me.txt_Einzelpreis.Text = "", "0", Me.txt_Einzelpreis.Text)) * Me.txt_bestellmenge.Text
                    DirectCast(sender, TextBox).BackColor = Color.White
                Else
                    Me.txt_Gesamtpreis.Text = "0"
                End If
            Catch ex As Exception

            End Try

            ' Looks at the supplier stored on the article, not at the current list selection, so
            ' the cap applies only to articles already saved for Buchfreund.
            If Me.artikel.BestellenBei = BestellenBeiBarsortiment.Buchfreund Then
                Try
                    ' A missing deliverable amount counts as 1. With 2 deliverable, entering 5
                    ' shows the message and resets the field to "2".
                    If CInt(DirectCast(sender, TextBox).Text) > CDbl(clsBaseFunctions.nz(Me.artikel.MengeLieferbar, 1)) Then
                        objutil.showMessageOK("Der Artikel kann mit dieser Menge nicht geordert werden. Maximal lieferbare Menge bei Buchfreund ist " & Me.artikel.MengeLieferbar, "Mengenfehler")
                        Me.txt_bestellmenge.Text = clsBaseFunctions.nz(Me.artikel.MengeLieferbar, 1)
                    End If
                Catch ex As Exception
                    Me.txt_bestellmenge.Text = 1
                End Try
            End If
        Else
            DirectCast(sender, TextBox).BackColor = Color.LightYellow
        End If
    End Sub

    ''' <summary>
    ''' Loads the given article with the supplier locked and shows the form modally. After it
    ''' closes, the checks run again, and on success the controls are written into the article held
    ''' by the form.
    ''' </summary>
    Public Function editArtikel(ByRef aArtikel As clsBaseArtikel) As clsBaseArtikel

        Dim old As clsBaseArtikel

        old = aArtikel
        loadArtikelData(aArtikel, BestellenEditMode.BarsortimentAuswahlBlockieren)
        Me.ShowDialog()

        If checkEingabenOK() = True Then
            Datenspeichern()
            Return aArtikel
        Else
            Return old
        End If

    End Function

    ''' <summary>
    ''' Disables every top-level control except the back button; controls inside disabled group
    ''' boxes are disabled with them. Exceptions per control are swallowed.
    ''' </summary>
    Public Sub LockEverything()

        Dim c As Control

        For Each c In Me.Controls

            Try
                If c.Name <> Me.cmd_zurück.Name Then c.Enabled = False
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Buchfreund gets the address layout; any other entry gets the normal layout.
    ''' </summary>
    Private Sub cmb_Barsortiment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Barsortiment.SelectedIndexChanged

        Dim curSort As String = Me.cmb_Barsortiment.SelectedItem.ToString

        Select Case curSort
            Case SuchArt.DB_Buchfreund
                initBuchfreund()

            Case Else
                initNormal()

        End Select
    End Sub

    ''' <summary>
    ''' Hides the customer, order mark and note fields that Buchfreund does not use, sets the
    ''' quantity to 1, which fires its TextChanged handler, and shows both address panels. It then
    ''' widens the form, centres it on the main form and fills the addresses.
    ''' </summary>
    Private Sub initBuchfreund()
        Me.check_Vormerken.Visible = False
        Me.check_Verlagsbestellung.Visible = False
        Me.check_Lagerbestellung.Visible = False
        Me.cmd_ImmerVormerken.Visible = False
        Me.cmd_InfoBestellzeichen.Visible = False
        Me.cmd_InfoLagerBestellung.Visible = False
        Me.cmd_InfoVerlagsbestellung.Visible = False
        Me.txt_Kundenname.Visible = False
        Me.lbl_Kunde.Visible = False
        Me.txt_Kundenname.Visible = False
        Me.lbl_Abteilung.Visible = False
        Me.txt_Abteilung.Visible = False
        Me.lbl_Bestellzeichen.Visible = False
        Me.txt_Bestellzeichen.Visible = False
        Me.lbl_Notiz.Visible = False
        Me.txt_Notiz.Visible = False
        Me.txt_bestellmenge.Text = 1
        Me.check_AbweichendeLieferadresse.Visible = True
        Me.lbl_BestellnummerBuchfreund.Visible = True
        Me.txt_BestellnummerBuchfreund.Visible = True
        Me.txt_KundenID.Visible = False
        Me.lbl_KundenID.Visible = False
        Me.cmd_AdressIDentfernen.Visible = False
        Me.cmd_KundeSuchen.Visible = False

        ' An article that was never saved takes the default from the Buchfreund settings; a saved
        ' one restores its own choice.
        If Me.artikel.BestellsatzSpeichernOK = False Then
            Me.check_AbweichendeLieferadresse.Checked = ObjectHandler.Grunddaten.BuchfreundZugang.AbweichendeLieferschriftVerwenden
        Else
            Me.check_AbweichendeLieferadresse.Checked = artikel.AbweichendeLieferadresse
        End If
        ' Called directly because setting Checked to its current value fires no CheckedChanged,
        ' and the panel state must match either way.
        checkAbweichendeLieferadresse()

        ' AutoSize is off while the size is set by hand and switched back on at the end.
        Me.AutoSize = False
        Me.grp_Buchfreund_Lieferadresse.Visible = True
        Me.grp_Buchfreund_Rechnungsadresse.Visible = True
        Me.Height = 470

        ' The width follows the screen scaling: 96 dpi gives 860 pixels, 120 dpi gives 1024, and
        ' any other value keeps the current width.
        Using g As Graphics = Me.CreateGraphics
            Dim dpiLevel As Int32 = CInt(g.DpiX)
            Select Case dpiLevel
                Case 96
                    Me.Width = 860
                Case 120
                    Me.Width = 1024
            End Select
        End Using

        objutil.setlocation(Me, ObjectHandler.MainForm)

        ' Without an argument this takes the saved article's billing address, or the defaults for
        ' an unsaved article.
        Datensetzen_Rechnungsadresse()

        If Me.check_AbweichendeLieferadresse.Checked Then
            Datensetzen_Lieferadresse()
        Else
            grp_Buchfreund_Lieferadresse.Enabled = False
        End If


        Me.AutoSize = True
    End Sub

    ''' <summary>
    ''' Restores the normal layout and hides the address panels. Unchecking the separate delivery
    ''' address also clears its fields through the CheckedChanged handler. Both order checkboxes are
    ''' hidden first, then check_LagerBestellungVisible shows them again as the selected supplier
    ''' allows.
    ''' </summary>
    Private Sub initNormal()

        Me.grp_Buchfreund_Lieferadresse.Visible = False
        Me.grp_Buchfreund_Rechnungsadresse.Visible = False
        Me.check_Vormerken.Visible = True
        Me.check_Partie.Visible = True
        Me.check_Verlagsbestellung.Visible = False
        Me.check_Lagerbestellung.Visible = False
        Me.cmd_ImmerVormerken.Visible = True
        Me.cmd_InfoBestellzeichen.Visible = True
        Me.cmd_InfoLagerBestellung.Visible = True
        Me.cmd_InfoVerlagsbestellung.Visible = True
        Me.txt_Kundenname.Visible = True
        Me.lbl_Kunde.Visible = True
        Me.txt_Kundenname.Visible = True
        Me.lbl_Abteilung.Visible = True
        Me.txt_Abteilung.Visible = True
        Me.lbl_Bestellzeichen.Visible = True
        Me.txt_Bestellzeichen.Visible = True
        Me.lbl_Notiz.Visible = True
        Me.txt_Notiz.Visible = True
        Me.check_AbweichendeLieferadresse.Visible = False
        Me.check_AbweichendeLieferadresse.Checked = False
        Me.txt_bestellmenge.Enabled = True
        Me.lbl_BestellnummerBuchfreund.Visible = False
        Me.txt_BestellnummerBuchfreund.Visible = False
        Me.txt_KundenID.Visible = True
        Me.lbl_KundenID.Visible = True
        check_LagerBestellungVisible()
        objutil.setlocation(Me, ObjectHandler.MainForm)

        Me.AutoSize = True
    End Sub

    ''' <summary>
    ''' Sets, for each supplier entry, which of the stock and publisher order checkboxes are offered
    ''' and how long the customer name may be typed: 35 or 40, the same limits checkEingabenOK
    ''' enforces. Options that are not offered are also unchecked, so a hidden flag is not saved by
    ''' mistake. The info buttons always follow the visibility of their checkboxes. The Buchfreund
    ''' entry matches no case here.
    ''' </summary>
    Private Sub check_LagerBestellungVisible()

        Select Case Me.cmb_Barsortiment.SelectedItem.ToString
            Case SuchArt.DB_KOE
                If ObjectHandler.Grunddaten.KOEZugang.propVerkehrsnummerLager <> "" Then
                    Me.check_Lagerbestellung.Visible = True
                Else
                    Me.check_Lagerbestellung.Visible = False
                    Me.check_Lagerbestellung.Checked = False
                End If
                Me.txt_Kundenname.MaxLength = 35
                Me.check_Partie.Visible = False
            Case SuchArt.DB_KNV
                If ObjectHandler.Grunddaten.KNVZugang.propVerkehrsnummerLager <> "" Then
                    Me.check_Lagerbestellung.Visible = True
                Else
                    Me.check_Lagerbestellung.Visible = False
                    Me.check_Lagerbestellung.Checked = False
                End If

                If ObjectHandler.Grunddaten.KNVZugang.VKN_KNV_Bestellanstalt <> "" Then
                    Me.check_Verlagsbestellung.Visible = True
                Else
                    Me.check_Verlagsbestellung.Checked = False
                End If

                Me.txt_Kundenname.MaxLength = 40
            Case SuchArt.DB_Bratavan
                Me.check_Lagerbestellung.Visible = False
                Me.check_Verlagsbestellung.Visible = True
                Me.txt_Kundenname.MaxLength = 35
            Case SuchArt.DB_UMBREIT
                If ObjectHandler.Grunddaten.UmbreitZugang.propVerkehrsnummerLager <> "" Then
                    Me.check_Lagerbestellung.Visible = True
                Else
                    Me.check_Lagerbestellung.Visible = False
                    Me.check_Lagerbestellung.Checked = False
                End If

                Me.check_Verlagsbestellung.Checked = False
                Me.txt_Kundenname.MaxLength = 35
            Case SuchArt.DB_IBU
                Me.check_Lagerbestellung.Checked = False
                Me.check_Lagerbestellung.Visible = False

                Me.check_Verlagsbestellung.Checked = False
                Me.check_Verlagsbestellung.Visible = False

                Me.check_Vormerken.Visible = False
                Me.check_Vormerken.Checked = False

                Me.cmd_ImmerVormerken.Visible = False

                Me.txt_Kundenname.Visible = True
                Me.lbl_Kunde.Visible = False
        End Select

        Me.cmd_InfoLagerBestellung.Visible = Me.check_Lagerbestellung.Visible
        Me.cmd_InfoVerlagsbestellung.Visible = Me.check_Verlagsbestellung.Visible
    End Sub

    ''' <summary>
    ''' Compares the list text case-insensitively with the known entries; unknown text yields -1.
    ''' </summary>
    Private Function getBestellenBeiEnum(ByVal name As String) As BestellenBeiBarsortiment
        Dim res As BestellenBeiBarsortiment
        Select Case UCase(name)
            Case UCase(SuchArt.DB_KOE)
                res = BestellenBeiBarsortiment.Könemann
            Case UCase(SuchArt.DB_KNV)
                res = BestellenBeiBarsortiment.KNV
            Case UCase(SuchArt.DB_Bratavan)
                res = BestellenBeiBarsortiment.Bratavan
            Case UCase(SuchArt.DB_UMBREIT)
                res = BestellenBeiBarsortiment.Umbreit
            Case UCase(SuchArt.DB_IBU)
                res = BestellenBeiBarsortiment.IBU
            Case UCase(SuchArt.DB_Buchfreund)
                res = BestellenBeiBarsortiment.Buchfreund
            Case Else
                res = -1
        End Select
        Return res
    End Function

    ''' <summary>
    ''' Escape cancels like the back button; Alt plus a letter moves the focus to the customer name
    ''' or the note field.
    ''' </summary>
    Private Sub Bestelldaten_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            abbrechen()
        ElseIf e.KeyCode = Keys.K And e.Alt Then
            txt_Kundenname.Focus()
        ElseIf e.KeyCode = Keys.N And e.Alt Then
            txt_Notiz.Focus()
        ElseIf e.KeyCode = Keys.B And e.Alt Then
            txt_Notiz.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the customer name with no linked customer ID starts a customer search instead, when
    ''' customer management is active. Otherwise the first Enter only arms blnEnterWasPressed and
    ''' the next Enter in any of these fields saves: with a quantity typed and Enter pressed, a
    ''' second Enter in the note field already saves.
    ''' </summary>
    Private Sub EingabeSpeicherBeiEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles txt_Kundenname.KeyUp, txt_Notiz.KeyUp, txt_Bestellzeichen.KeyUp, txt_Abteilung.KeyUp, txt_bestellmenge.KeyUp, cmb_Barsortiment.KeyUp

        If e.KeyCode = Keys.Enter Then
            Try
                If sender.Equals(txt_Kundenname) = True Then
                    If txt_KundenID.Text = "" Then
                        If ObjectHandler.Extensions.Kundenverwaltung.isKundenVerwaltungAktiv Then
                            Me.KundeSuchen()
                            Exit Sub
                        End If
                    End If
                End If

            Catch ex As Exception

            End Try


            ' Only txt_Kundenname_Leave clears this flag again, so once armed every further Enter
            ' saves.
            If blnEnterWasPressed = False Then
                blnEnterWasPressed = True
            Else
                EingabenSpeichern()
            End If
        End If
    End Sub

    Private Sub cmd_InfoLagerBestellung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_InfoLagerBestellung.Click
        objutil.showMessageOK("Aktivieren Sie die Option Lagerbestellung wenn diese Position über Ihre alternative Verkehrsnummer bestellt werden soll", "Lagerbestellung")
    End Sub

    ''' <summary>
    ''' The answer becomes the global default and is written to the settings XML at once. Yes also
    ''' ticks the box; No leaves the current box unchanged.
    ''' </summary>
    Private Sub cmd_ImmerVormerken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ImmerVormerken.Click
        Dim res As MsgBoxResult = objutil.showMessageYesNo("Soll das Vormerkkennzeichen standardmäßig immer gesetzt werden?", "Vormerker Einstellungen", "Immer Vormerken", "Manuell Vormerken", MessageBoxStyle.Standard)

        If res = MsgBoxResult.Yes Then
            ObjectHandler.Grunddaten.SettingsOrder.ImmerVormerken = True
            Me.check_Vormerken.Checked = True
        Else
            ObjectHandler.Grunddaten.SettingsOrder.ImmerVormerken = False
        End If

        objxml.SavePropertiesToXML(ObjectHandler.Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)
    End Sub

    Private Sub cmd_InfoBestellzeichen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_InfoBestellzeichen.Click
        objutil.showMessageOK("Stellt den Text dar, der bei Könemann auf den Etiketten der gelieferten Artikel gedruckt werden soll.", "Info Bestellzeichen")
    End Sub

    Private Sub cmd_infoLagerdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_infoLagerdaten.Click
        objutil.showMessageOK("Zeigt - wenn vorhanden und mit GALRIVIK verknüpft - die aktuellen Lagerdaten der Warenwirtschaft an.", "Info Lagerdaten")
    End Sub

    Private Sub cmd_InfoVerlagsbestellung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_InfoVerlagsbestellung.Click
        objutil.showMessageOK("Aktivieren Sie die Option Verlagsbestellung wenn diese Position von Bratavan an den Verlag weitergeleitet werden soll.", "Verlagsbestellung")
    End Sub

    ''' <summary>
    ''' Publisher orders exclude both stock orders and reservations, so ticking this clears both;
    ''' unticking clears nothing.
    ''' </summary>
    Private Sub check_Verlagsbestellung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Verlagsbestellung.CheckedChanged
        If DirectCast(sender, CheckBox).Checked Then
            check_Lagerbestellung.Checked = False
            check_Vormerken.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Ticking a stock order clears the publisher order; the reverse is handled in the handler
    ''' above.
    ''' </summary>
    Private Sub check_Lagerbestellung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Lagerbestellung.CheckedChanged
        If DirectCast(sender, CheckBox).Checked Then
            check_Verlagsbestellung.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Ticking reserve clears the publisher order; clearing that box in turn fires its own handler,
    ''' which does nothing when unchecked.
    ''' </summary>
    Private Sub check_Vormerken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_Vormerken.CheckedChanged
        If DirectCast(sender, CheckBox).Checked Then
            check_Verlagsbestellung.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' For Könemann the order mark follows the name while the mark is still empty or is part of the
    ''' name. For example, name "ABCD" with mark "ABC" makes the mark "ABCD", and a 20-character
    ''' name gives a mark of its first 15 characters. A mark that is not part of the name is left
    ''' untouched. The lock keeps txt_Bestellzeichen_TextChanged from copying back while the mark is
    ''' written.
    ''' </summary>
    Private Sub txt_Kundenname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Kundenname.TextChanged

        If getBestellenBeiEnum(cmb_Barsortiment.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann Or getBestellenBeiEnum(cmb_Barsortiment.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann_Verlag Then
            If Me.blnLockKOEBestellzeichen = False Then
                If txt_Bestellzeichen.Text = "" Or txt_Kundenname.Text.Contains(txt_Bestellzeichen.Text) Then
                    Me.blnLockKOEBestellzeichen = True
                    txt_Bestellzeichen.Text = Mid(txt_Kundenname.Text, 1, 15)
                    Me.blnLockKOEBestellzeichen = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The reverse of the name mirroring: the whole mark is copied into the name while the name is
    ''' empty or is part of the mark, with the same lock against echoing.
    ''' </summary>
    Private Sub txt_Bestellzeichen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Bestellzeichen.TextChanged
        If getBestellenBeiEnum(cmb_Barsortiment.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann Or getBestellenBeiEnum(cmb_Barsortiment.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann_Verlag Then
            If Me.blnLockKOEBestellzeichen = False Then
                If txt_Kundenname.Text = "" Or txt_Bestellzeichen.Text.Contains(txt_Kundenname.Text) Then
                    Me.blnLockKOEBestellzeichen = True
                    txt_Kundenname.Text = txt_Bestellzeichen.Text
                    Me.blnLockKOEBestellzeichen = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skipped while Load fills the controls. In quick entry the stored setting is left unchanged,
    ''' but the settings are still written to XML.
    ''' </summary>
    Private Sub check_BestellbuchNichtOeffnen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_BestellbuchNichtOeffnen.CheckedChanged
        If Me.blnDoNotSaveProperties = True Then Exit Sub
        If editMode <> BestellPosEditMode.Schnellerfassung Then ObjectHandler.Grunddaten.SettingsOrder.BestellbuchNichtOeffnen = check_BestellbuchNichtOeffnen.Checked
        objxml.SavePropertiesToXML(ObjectHandler.Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)
    End Sub


    Private Sub btn_RechnungsadresseLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_RechnungsadresseLoeschen.Click
        DatenLoeschen_RechnungsAdresse()
    End Sub

    Private Sub btn_LieferadresseLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_LieferadresseLoeschen.Click
        DatenLoeschen_Lieferadresse()
    End Sub

    Private Sub DatenLoeschen_RechnungsAdresse()
        Me.txt_Buchfreund_RECHNUNG_Firmenname.Text = ""
        Me.txt_Buchfreund_RECHNUNG_Vorname.Text = ""
        Me.txt_Buchfreund_RECHNUNG_Nachname.Text = ""
        Me.txt_Buchfreund_RECHNUNG_Strasse.Text = ""
        Me.txt_Buchfreund_RECHNUNG_Hausnummer.Text = ""
        Me.txt_Buchfreund_RECHNUNG_PLZ.Text = ""
        Me.txt_Buchfreund_RECHNUNG_Ort.Text = ""
        Me.txt_Buchfreund_RECHNUNG_Land.Text = ""
    End Sub

    Private Sub DatenLoeschen_Lieferadresse()
        Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.Text = ""
        Me.txt_Buchfreund_LIEFERADRESSE_Vorname.Text = ""
        Me.txt_Buchfreund_LIEFERADRESSE_Nachname.Text = ""
        Me.txt_Buchfreund_LIEFERADRESSE_Strasse.Text = ""
        Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.Text = ""
        Me.txt_Buchfreund_LIEFERADRESSE_PLZ.Text = ""
        Me.txt_Buchfreund_LIEFERADRESSE_Ort.Text = ""
        Me.txt_Buchfreund_LIEFERADRESSE_Land.Text = ""
    End Sub

    ''' <summary>
    ''' Any non-Nothing argument only works as a switch that selects the defaults from the
    ''' Buchfreund settings; its own content is not read. Without an argument, a saved article
    ''' supplies its own billing address and an unsaved one the defaults.
    ''' </summary>
    Private Sub Datensetzen_Rechnungsadresse(Optional ByVal adr As clsBaseBestellAdresse = Nothing)
        Dim data As clsBaseBestellAdresse

        If adr IsNot Nothing Then
            data = ObjectHandler.Grunddaten.BuchfreundZugang.Rechnungsadresse
        Else
            If Me.curArtikel.BestellsatzSpeichernOK = True Then
                data = Me.curArtikel.Rechnungsadresse
            Else
                data = ObjectHandler.Grunddaten.BuchfreundZugang.Rechnungsadresse
            End If
        End If

        With data
            Me.txt_Buchfreund_RECHNUNG_Firmenname.Text = .Firmenname
            Me.txt_Buchfreund_RECHNUNG_Vorname.Text = .Vorname
            Me.txt_Buchfreund_RECHNUNG_Nachname.Text = .Nachname

            Me.txt_Buchfreund_RECHNUNG_Strasse.Text = .Strasse
            Me.txt_Buchfreund_RECHNUNG_Hausnummer.Text = .Hausnummer
            Me.txt_Buchfreund_RECHNUNG_PLZ.Text = .PLZ
            Me.txt_Buchfreund_RECHNUNG_Ort.Text = .Ort
            Me.txt_Buchfreund_RECHNUNG_Land.Text = .Land
        End With

        ' Only drops the local reference; the source address object keeps its values.
        data = Nothing

    End Sub

    ''' <summary>
    ''' Chooses the source like Datensetzen_Rechnungsadresse, and falls back to the default delivery
    ''' address when the saved article holds none.
    ''' </summary>
    Private Sub Datensetzen_Lieferadresse(Optional ByVal adr As clsBaseBestellAdresse = Nothing)
        Dim data As clsBaseBestellAdresse

        If adr IsNot Nothing Then
            data = ObjectHandler.Grunddaten.BuchfreundZugang.Lieferadresse
        Else
            If Me.curArtikel.BestellsatzSpeichernOK = True Then
                data = Me.curArtikel.Lieferadresse
            Else
                data = ObjectHandler.Grunddaten.BuchfreundZugang.Lieferadresse
            End If
        End If

        If data Is Nothing Then data = ObjectHandler.Grunddaten.BuchfreundZugang.Lieferadresse

        With data
            Me.txt_Buchfreund_LIEFERADRESSE_Firmenname.Text = .Firmenname
            Me.txt_Buchfreund_LIEFERADRESSE_Vorname.Text = .Vorname
            Me.txt_Buchfreund_LIEFERADRESSE_Nachname.Text = .Nachname

            Me.txt_Buchfreund_LIEFERADRESSE_Strasse.Text = .Strasse
            Me.txt_Buchfreund_LIEFERADRESSE_Hausnummer.Text = .Hausnummer
            Me.txt_Buchfreund_LIEFERADRESSE_PLZ.Text = .PLZ
            Me.txt_Buchfreund_LIEFERADRESSE_Ort.Text = .Ort
            Me.txt_Buchfreund_LIEFERADRESSE_Land.Text = .Land
        End With

        data = Nothing

    End Sub

    Private Sub check_AbweichendeLieferadresse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_AbweichendeLieferadresse.CheckedChanged
        checkAbweichendeLieferadresse()
    End Sub

    ''' <summary>
    ''' The delivery panel can be edited only while the option is ticked. Unticking clears its
    ''' fields, so ticking again shows empty fields until the defaults or the article data are
    ''' loaded.
    ''' </summary>
    Private Sub checkAbweichendeLieferadresse()
        grp_Buchfreund_Lieferadresse.Enabled = check_AbweichendeLieferadresse.Checked
        If check_AbweichendeLieferadresse.Checked = False Then DatenLoeschen_Lieferadresse()
    End Sub

    Private Sub cmd_RechnungsadresseAusVorgaben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_RechnungsadresseAusVorgaben.Click
        Datensetzen_Rechnungsadresse(ObjectHandler.Grunddaten.BuchfreundZugang.Rechnungsadresse)
    End Sub

    ''' <summary>
    ''' Defaults are loaded only when the settings ask for a separate delivery address and that
    ''' address is complete.
    ''' </summary>
    Private Sub cmd_LieferadresseAusVorgaben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_LieferadresseAusVorgaben.Click
        If ObjectHandler.Grunddaten.BuchfreundZugang.AbweichendeLieferschriftVerwenden And ObjectHandler.Grunddaten.BuchfreundZugang.Lieferadresse.AlleDatenVersorgt Then
            Datensetzen_Lieferadresse(ObjectHandler.Grunddaten.BuchfreundZugang.Lieferadresse)
        Else
            objutil.showMessageOK("Keine gültige Lieferadresse in den Vorgaben gefunden", "Keine Adresse gefunden")
        End If

    End Sub

    Private Sub cmd_KundeSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_KundeSuchen.Click
        KundeSuchen()
    End Sub

    ''' <summary>
    ''' Searches with the current customer name text. objKundenAdresse is replaced only when the
    ''' result holds data, so an earlier link survives an empty result; the fields are filled from
    ''' the result in both cases.
    ''' </summary>
    Private Sub KundeSuchen()
        Dim adr As clsKundenAdresse = ObjectHandler.Extensions.Kundenverwaltung.KundeSuchen(txt_Kundenname.Text, False)
        If adr.DatenVorhanden Then
            Me.objKundenAdresse = adr
        End If

        Me.LoadKundenDaten(adr)
    End Sub

    ''' <summary>
    ''' When a last customer with data exists, the user confirms taking it over; otherwise this
    ''' falls back to a normal search.
    ''' </summary>
    Private Sub cmd_LetzterKunde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_LetzterKunde.Click
        Dim adr As clsKundenAdresse = ObjectHandler.Extensions.Kundenverwaltung.getLetzterKunde

        If adr.DatenVorhanden Then
            If objutil.showMessageYesNo("Soll der zuletzt gewählte Kunde übernommen werden?", "Letzter Kunde", "Letzten Kunden übernehmen", "Nicht übernehmen", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                Me.objKundenAdresse = adr
                LoadKundenDaten(adr)
            End If
        Else
            KundeSuchen()
        End If
    End Sub

    ''' <summary>
    ''' The name field gets the customer number with its prefix and the ID field the plain number;
    ''' setting the name also fires the order mark mirroring. The order mark comes from Suchname, or
    ''' else from "Vorname Nachname", cut to the field's MaxLength. The note joins Notiz, phone and
    ''' mobile with " | ": an empty note with phone "123" and mobile "456" gives "Telefon: 123 |
    ''' Mobil: 456".
    ''' </summary>
    Private Sub LoadKundenDaten(ByVal adr As clsKundenAdresse)
        Me.txt_Kundenname.Text = adr.KundennummerMitPräfix
        Me.txt_KundenID.Text = adr.Kundennummer

        If adr.Suchname = "" Then
            Me.txt_Bestellzeichen.Text = Trim(Microsoft.VisualBasic.Left(adr.Vorname & " " & adr.Nachname, Me.txt_Bestellzeichen.MaxLength))
        Else
            Me.txt_Bestellzeichen.Text = Microsoft.VisualBasic.Left(adr.Suchname, Me.txt_Bestellzeichen.MaxLength)
        End If

        Dim info As String = ""
        If adr.Notiz <> "" Then info = adr.Notiz
        If adr.Telefon <> "" Then info = info & IIf(info = "", "", " | ") & "Telefon: " & adr.Telefon
        If adr.Handynummer <> "" Then info = info & IIf(info = "", "", " | ") & "Mobil: " & adr.Handynummer
        Me.txt_Notiz.Text = info
        Me.txt_Notiz.Focus()

    End Sub

    ''' <summary>
    ''' Only a linked customer can be removed, and only after confirming; the ID, name, note and
    ''' order mark are cleared together.
    ''' </summary>
    Private Sub cmd_AdressIDentfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_AdressIDentfernen.Click

        If Me.txt_KundenID.Text <> "" Then
            If objutil.showMessageYesNo("Achtung, wenn Sie die Adressverknüfung entfernen, wird der Umsatz nicht dem Kunden zugewiesen.", "Kundenverknüpfung entfernen", "Kundenverknüpfung entfernen", "Kundenverknüpfung beibehalten", MessageBoxStyle.Standard) = MsgBoxResult.Yes Then
                Me.txt_KundenID.Text = ""
                Me.txt_Kundenname.Text = ""
                Me.txt_Notiz.Text = ""
                Me.txt_Bestellzeichen.Text = ""
            End If
        End If

    End Sub


    ''' <summary>
    ''' Leaving a filled name field with no linked customer starts the search when customer
    ''' management is active. Clearing the Enter flag first means the next Enter no longer saves
    ''' right away.
    ''' </summary>
    Private Sub txt_Kundenname_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Kundenname.Leave
        If Trim(txt_Kundenname.Text) <> "" Then
            If txt_KundenID.Text = "" Then
                If ObjectHandler.Extensions.Kundenverwaltung.isKundenVerwaltungAktiv Then
                    Me.blnEnterWasPressed = False
                    Me.KundeSuchen()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses the current culture for parsing and formats the total with two decimals: quantity 3 and
    ''' price 2.5 give "7.50", shown with the culture's decimal separator. Text that cannot be
    ''' parsed sets the total to "0".
    ''' </summary>
    Private Sub txt_Einzelpreis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Einzelpreis.TextChanged
        If Me.txt_bestellmenge.Text <> "" Then
            Try
                Me.txt_Gesamtpreis.Text = (Convert.ToInt32(Me.txt_bestellmenge.Text) * Convert.ToDouble(Me.txt_Einzelpreis.Text)).ToString("0.00")

            Catch ex As Exception
                Me.txt_Gesamtpreis.Text = "0"
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only the character codes of the digits 0 to 9 (48 to 57) and backspace (8) reach the field;
    ''' any other key is marked handled and dropped. Pasted text does not pass through KeyPress, so
    ''' the quantity checks elsewhere are still needed.
    ''' </summary>
    Private Sub txt_bestellmenge_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_bestellmenge.KeyPress
        Dim ch As Integer
        ch = Asc(e.KeyChar)
        If ch < 48 OrElse ch > 57 Then
            If ch <> 8 Then ' allow backspace
                e.Handled = True
            End If
        End If
    End Sub
End Class
