' Runs the cash register screen's main workflow: putting the register into entry mode, building
' the window title, article quick search, focus handling, opening a new receipt, parking and
' unparking receipts, and taking delivery-note positions into the current receipt. Panels and
' focus are driven by visibility and focus properties that the bound WPF view reacts to, so
' methods change screen state by setting these properties rather than touching controls.
' ExecNeuerVorgang checks today's closing, creates a receipt through objBelegeDaten and then calls
' Kasse_ModusAufErfassenSetzen, which picks the focus target and refreshes the title through
' KassenTitelSetzen. Command properties create their UiDelegateCommand on first read and cache it
' in a backing field. The focus flags are used exclusively, because each Do...FocusSetzen clears
' them all through FocusWeg before raising its own.
Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports System.Windows.Input
Imports Quatero.Kasse.Daten
Imports System.Windows.Threading
Imports System.Windows
Imports lorreZo
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Partial Public Class clsUiKasseMain
    Implements INotifyPropertyChanged

#Region "Kasse"

    ''' <summary>
    ''' Returns the screen to article entry after payment or other panels by clearing the paid and
    ''' cancel click flags, hiding payment, deposit, voucher and reservation panels, and showing
    ''' search and function keys. Controls are re-enabled and the search field is focused only while
    ''' the discount panel is hidden, so an open discount entry keeps its input.
    ''' </summary>
    Public Sub KasseAufErfassenModusSetzen()
        BezahltWurdeGeklickt = False : StornoWurdeGeklickt = False
        If NachlassVisibility = AnzeigeAusblenden Then CtrlsAktivieren(True) : DoSuchbegriffFocusSetzen()
        ZahlungVisibility = AnzeigeAusblenden : SuchenVisibility = Visibility.Visible : ManArtikelVisibility = AnzeigeAusblenden
        If Daten.VorgabenVerwalten.globalVorgaben().TestModus_OhneArtikelDetails = False Then Artikel_DetailsAnzeigenVisibility = Visibility.Visible
        AnzahlungVisibility = AnzeigeAusblenden : Gutschein_GefundenVisibility = Visibility.Hidden : GutscheinVisibility = Visibility.Hidden
        Haupt_F_TastenVisibility = Visibility.Visible
        Reservierungen_GefundenVisibility = AnzeigeAusblenden : Reservierungen_OhneAbholschein_GefundenVisibility = AnzeigeAusblenden : Anzahlung_GefundenVisibility = AnzeigeAusblenden
        objArtikelSchnellZugriff.SchnellZugriffArtikelAnzeigen(False)
        If objGutschein_Vorgang_Gefunden.Gutschein_Vorgang_Gefunden_Visibility <> AnzeigeAusblenden Then objGutschein_Vorgang_Gefunden.Gutschein_Vorgang_Gefunden_Visibility = AnzeigeAusblenden

        AktuelleZeile = 0
        FunktionsButtonsEnabled = True

        SeitenLeisteBreiteSetzen(False)

        ' The mode becomes Erfassen only after all panels are prepared, and focus is requested
        ' again afterwards under the same discount-panel condition.
        KassenModus = eModus.Erfassen : If NachlassVisibility = AnzeigeAusblenden Then DoSuchbegriffFocusSetzen()
    End Sub

    ''' <summary>
    ''' Builds KassenTitelAnzeige. A non-empty MeldungFuerTitel is a progress marker that is
    ''' appended only when ProtokollAn is on; with logging off, such a call returns and leaves the
    ''' title unchanged. Example: register 3 with logging on and "Neu-001" gives "Kasse: 3Neu-001"
    ''' with no separator. Without a message, the title lists customer name and yearly turnover,
    ''' last change and payment amounts, cashier initials and the summary from
    ''' GetBelegSummenLetzteBelege.
    ''' </summary>
    Public Sub KassenTitelSetzen(Optional ByVal MeldungFuerTitel As String = "", Optional ByVal KundenDatenNichtAnzeigen As Boolean = False)

        Dim Text As String
        Text = "Kasse: " & KassenNr.ToString

        If Daten.VorgabenVerwalten.globalVorgaben().ProtokollAn AndAlso MeldungFuerTitel <> "" Then
            Text = Text & MeldungFuerTitel
        ElseIf Daten.VorgabenVerwalten.globalVorgaben().ProtokollAn = False AndAlso MeldungFuerTitel <> "" Then
            Exit Sub
        Else
            ' Customer details are added only when the caller does not suppress them and there is
            ' either a known customer name or a loaded receipt row.
            If KundenDatenNichtAnzeigen = False And (UtilString.IsStringLeer(AktuelleKundenName) = False OrElse (Not objBelegeDaten Is Nothing AndAlso objBelegeDaten.Rows.Count > 0)) Then
                Dim objStatistik As New Kasse_Statistik

                ' The inner expression is true exactly when receipt data has rows, whatever the
                ' mode; the address is always taken from the first receipt row.
                If (If((Not objBelegeDaten Is Nothing AndAlso objBelegeDaten.Rows.Count > 0), If(KassenModus = eModus.Erfassen, True, True), False)) = True Then
                    objStatistik.AdrGruppe = CShort(UtilInt.NZ(DirectCast(objBelegeDaten.Rows(0), Daten.clsDaten_Belege_Row_Definition).AdrGruppe, 0))
                    objStatistik.AdrNummer = UtilInt.NZ(DirectCast(objBelegeDaten.Rows(0), Daten.clsDaten_Belege_Row_Definition).AdrNummer, 0)

                    ' If the receipt has an address number but no name is known yet, the name is
                    ' read from Adressen by number and group and stored in AktuelleKundenName, so
                    ' later title refreshes reuse it.
                    If UtilInt.NZ(objStatistik.AdrNummer, 0) > 0 AndAlso UtilString.IsStringLeer(Me.AktuelleKundenName) Then
                        AktuelleKundenName = SqlConnector.DLookUp("Name1", "Adressen", "Nummer=" & UtilInt.NZ(objStatistik.AdrNummer, 0) & " AND Gruppe=" & UtilInt.NZ(objStatistik.AdrGruppe, 0))
                    End If

                    If UtilString.IsStringLeer(AktuelleKundenName) = False Then Text = Text & ", Kunde: " & AktuelleKundenName
                    If UtilInt.NZ(objStatistik.AdrNummer) > 0 Then
                        ' The turnover is computed by Kasse_Statistik for the address set just
                        ' above; an empty turnover adds nothing to the title.
                        Dim KundenUmsatz As Double = UtilDouble.NZ(objStatistik.UmsatzEinesKunden(), 0)
                        If UtilDouble.NumLeer(KundenUmsatz) = False Then Text = Text & ", Jahresumsatz: " & FormatCurrency(KundenUmsatz)
                    End If
                End If
            End If
            ' Last change and last payment are appended independently, each formatted as currency
            ' for the current culture.
            If UtilInt.NumLeer(LetzterRückgabeBetrag) = False Then Text = Text & ", Letzte Rückgabe: " & FormatCurrency(LetzterRückgabeBetrag)
            If UtilInt.NumLeer(LetzterZahlungsBetrag) = False Then Text = Text & ", Letzte Zahlung: " & FormatCurrency(LetzterZahlungsBetrag)
            If InitialenSindLeer = False Then Text = Text & ", Kassierer: " & Initialien
            If Not (objBelegeDaten Is Nothing) Then
                Text = Text & " " & objBelegeDaten.GetBelegSummenLetzteBelege()
            End If
        End If

        KassenTitelAnzeige = Text
    End Sub

    ''' <summary>
    ''' Always reports success; if a delivery note was inserted into this receipt, that note is
    ''' first marked as not taken over for this register and receipt number.
    ''' </summary>
    Private Function StornoCheck() As Boolean
        If LSWurdeEingefügt Then LieferscheinAufNichtÜbernommenSetzen(KassenNr, BelegNr)
        Return True
    End Function

#End Region

#Region "EinzelnePositionen"


    ''' <summary>
    ''' Runs a fresh quick search for the current SuchBegriff, with BeimLaden set around the call.
    ''' The focus flag is set False and then True so the bound view sees a change and focuses the
    ''' search box even when the flag was already True.
    ''' </summary>
    Public Sub ExecSchnellSuche_Start()
        objArtikelGefunden.BeimLaden = True
        objArtikelGefunden.SuchBegriff = SuchBegriff
        objArtikelGefunden.Get_GefundeneArtikel(False, False)
        objArtikelGefunden.SuchBegriffFocusSetzen = False
        objArtikelGefunden.SuchBegriffFocusSetzen = True
        objArtikelGefunden.BeimLaden = False
    End Sub
    Public ReadOnly Property doSchnellSuche_Start As ICommand
        Get
            If cmdSchnellSuche_Start Is Nothing Then
                cmdSchnellSuche_Start = New UiDelegateCommand(AddressOf ExecSchnellSuche_Start)
            End If
            Return cmdSchnellSuche_Start
        End Get
    End Property
    ''' <summary>
    ''' Each key press in the search box reruns the search as a fresh search, without the loading
    ''' bracket or the focus toggle used by the start command.
    ''' </summary>
    Public Sub ArtikelSchnellSuche_tbxSuchBegriff_PreviewKeyDown(sender As Object, e As Input.KeyEventArgs)
        objArtikelGefunden.Get_GefundeneArtikel(False, False)
    End Sub
    ''' <summary>
    ''' The two Get_GefundeneArtikel flags select paging: (False, True) shows the previous page,
    ''' (True, False) the next, and (False, False) runs a fresh search.
    ''' </summary>
    Public Sub ExecSchnellSuche_Zurück()
        objArtikelGefunden.Get_GefundeneArtikel(False, True)
    End Sub
    Public ReadOnly Property doSchnellSuche_Zurück As ICommand
        Get
            If cmdSchnellSuche_Zurück Is Nothing Then
                cmdSchnellSuche_Zurück = New UiDelegateCommand(AddressOf ExecSchnellSuche_Zurück)
            End If
            Return cmdSchnellSuche_Zurück
        End Get
    End Property
    Public Sub ExecSchnellSuche_Weiter()
        objArtikelGefunden.Get_GefundeneArtikel(True, False)
    End Sub
    Public ReadOnly Property doSchnellSuche_Weiter As ICommand
        Get
            If cmdSchnellSuche_Weiter Is Nothing Then
                cmdSchnellSuche_Weiter = New UiDelegateCommand(AddressOf ExecSchnellSuche_Weiter)
            End If
            Return cmdSchnellSuche_Weiter
        End Get
    End Property

    Public Sub DoInitialienFocusSetzen()
        FocusWeg()
        InitialienFocusSetzen = True
    End Sub
    ''' <summary>
    ''' Resets every focus flag that is currently set, so the flag raised next changes from False to
    ''' True and the view reacts to it.
    ''' </summary>
    Private Sub FocusWeg()
        If SuchBegriffFocusSetzen = True Then SuchBegriffFocusSetzen = False
        If InitialienFocusSetzen = True Then InitialienFocusSetzen = False
        If btnNeuerVorgangFocusSetzen = True Then btnNeuerVorgangFocusSetzen = False
        If tbxNachlassFocusSetzen = True Then tbxNachlassFocusSetzen = False
    End Sub
    Public Sub DoTbxNachlassFocusSetzen()
        FocusWeg()
        tbxNachlassFocusSetzen = True
    End Sub
    Public Sub DobtnNeuerVorgangFocusSetzen()
        FocusWeg()
        btnNeuerVorgangFocusSetzen = True
    End Sub

    ''' <summary>
    ''' Focus is requested only while the search panel is visible. If the view has registered its
    ''' search field and überManager is False, the field is focused directly; otherwise the bound
    ''' flag is raised instead.
    ''' </summary>
    Public Sub DoSuchbegriffFocusSetzen(Optional ByVal überManager As Boolean = False)
        If SuchenVisibility = Visibility.Visible Then
            FocusWeg()
            If SuchFeldInForm IsNot Nothing AndAlso überManager = False Then
                VisualTools.Focus(SuchFeldInForm)
            Else
                SuchBegriffFocusSetzen = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares the screen for a new or unparked receipt: shows positions, hides discount,
    ''' payment-method, match, voucher and parked panels, and clears the flags for inserted delivery
    ''' notes, invoices and vouchers. The mode is Neutral during the focus decision and Erfassen
    ''' before the final title refresh. An unparked receipt always focuses search; a receipt started
    ''' by shortcut hides initials; otherwise the initials prompt follows the settings.
    ''' </summary>
    Private Sub Kasse_ModusAufErfassenSetzen(Optional ByVal FocusAufSuchBegriff As Boolean = True)
        BezahltWurdeGeklickt = False : StornoWurdeGeklickt = False
        PositionenVisibility = Visibility.Visible
        CtrlsAktivieren(True)
        objArtikelSchnellZugriff.SchnellZugriffArtikelAnzeigen(False)
        NachlassVisibility = AnzeigeAusblenden : Tools_ZahlungsArtAendernVisibility = AnzeigeAusblenden
        If MatchAendernVisibility <> AnzeigeAusblenden Then MatchAendernVisibility = AnzeigeAusblenden
        If objGutschein_Vorgang_Gefunden.Gutschein_Vorgang_Gefunden_Visibility <> AnzeigeAusblenden Then objGutschein_Vorgang_Gefunden.Gutschein_Vorgang_Gefunden_Visibility = AnzeigeAusblenden

        GeparkteVisibility = Visibility.Hidden
        SuchenVisibility = Visibility.Visible
        If Daten.VorgabenVerwalten.globalVorgaben().TestModus_OhneArtikelDetails = False Then Artikel_DetailsAnzeigenVisibility = Visibility.Visible
        LSWurdeEingefügt = False : RGWurdeEingefügt = False
        NeuerGutscheinWurdeEingefügt = False : AktiverGutscheinWurdeEingefügt = False
        KassenModus = eModus.Neutral

        If Not Beleg_WurdeAusgeparkt Then
            ' The shortcut flag is consumed here, so only the receipt started by that shortcut
            ' skips the initials prompt.
            If VorgangePerKurzTasteGestartet Then
                VorgangePerKurzTasteGestartet = False
                SichtBar_Initialien = Visibility.Hidden
                KassenTitelSetzen()

                If FocusAufSuchBegriff Then
                    DoSuchbegriffFocusSetzen()
                End If

            Else
                InitialienEingabeAnzeigen()
                If Daten.VorgabenVerwalten.globalVorgaben().MitInitialien = True AndAlso SichtBar_Initialien = Visibility.Visible Then
                    DoInitialienFocusSetzen()

                Else
                    If FocusAufSuchBegriff Then
                        DoSuchbegriffFocusSetzen()
                    End If
                End If
            End If
        Else
            DoSuchbegriffFocusSetzen()
        End If
        KassenModus = eModus.Erfassen
        KassenTitelSetzen()
    End Sub

    ''' <summary>
    ''' Shows the initials input only when MitInitialien is on. With InitialienBeiNeuemVorgangLeer,
    ''' the previous initials and staff number are cleared, so the cashier has to enter them again
    ''' for this receipt.
    ''' </summary>
    Private Sub InitialienEingabeAnzeigen()
        SichtBar_Initialien = Visibility.Hidden
        If Daten.VorgabenVerwalten.globalVorgaben().MitInitialien = True Then
            SichtBar_Initialien = Visibility.Visible
            If Daten.VorgabenVerwalten.globalVorgaben().InitialienBeiNeuemVorgangLeer Then
                Initialien = "" : PersonalNr = 0
            End If
            DoInitialienFocusSetzen()
        Else
            SichtBar_Initialien = Visibility.Hidden
        End If
    End Sub

    ''' <summary>
    ''' Opens a new receipt. The closing check runs first, then a caps-lock hint, then a refusal
    ''' while the closing window is open, then a warning if this register is not the terminal's own.
    ''' If a restart is pending, only a message is shown. A receipt is created only in Neutral mode,
    ''' and a returned receipt number of 0 reinitialises the register and stops. The "Neu-00x"
    ''' titles are progress markers shown only when logging is on.
    ''' </summary>
    Public Sub ExecNeuerVorgang()

        If Not checkBelegNachAbschlussOK() Then Return

        If My.Computer.Keyboard.CapsLock Then
            Belletra.Basis.clsPushNotification.showPushInfo("ACHTUNG: Feststelltaste ist aktiv!", 3)
        End If

        If Me.BeimAbschluss = True Then
            EvrovanWpfMsgBox.Show(Nothing, Nothing, "Bitte schließen Sie das Kassenabschlußfenster", "Neuer Vorgang nicht möglich", "OK")
            Exit Sub
        End If
        BezahltWurdeGeklickt = False : StornoWurdeGeklickt = False

        SuchBegriff = ""
        KassenTitelSetzen("Neu-001")
        If KassenNr <> Daten.VorgabenVerwalten.globalVorgaben().TerminalNummer Then
            ' Answering "Vorgang abbrechen" keeps the terminal number editable and aborts;
            ' confirming locks it for the new receipt.
            If EvrovanWpfMsgBox.Show("Kasse", "Warnung Nebenkasse", "Achtung - Sie befinden sich immer noch in der KasseNr: " & KassenNr, "Nebenkasse aktiv", "Mir bekannt", "Vorgang abbrechen") = MessageBoxResult.No Then
                TerminalNrEnabledSetzen(True)
                Exit Sub
            End If
        End If
        TerminalNrEnabledSetzen(False)
        KassenTitelSetzen("Neu-002")
        If KasseMussNeuGestartetWerden Then
            EvrovanWpfMsgBox.Show("clsuiMain", "NeuStart", "Die Kasse muss neu gestarte werden", "Neustart Kasse", "OK")
        Else

            If KassenModus = eModus.Neutral Then


                '' '         Logging
                If Daten.VorgabenVerwalten.globalVorgaben().ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Neuer Vorgang01: " & Now.Minute.ToString & ":" & Now.Second.ToString & ":" & Now.Millisecond.ToString, ProgLog.Wichtigkeit.unkritisch)
                ' The outgoing receipt number is kept in LetzteBelegNr before Neu assigns the new
                ' one.
                LetzteBelegNr = UtilInt.NZ(BelegNr, 0)

                KassenTitelSetzen("Neu-003")
                ' Register and cashier are set on objBelegeDaten before Neu is called, so the new
                ' receipt is created for them.
                objBelegeDaten.KassenNr = KassenNr : objBelegeDaten.Kassierer = KassiererNr
                BelegNr = objBelegeDaten.Neu(Date.MinValue, clsDaten_Vorgänge.eVorgangsArt.Artikel, 0)
                If BelegNr = 0 Then
                    KassenInitialisieren(False)
                    Exit Sub
                End If
                objPositionen.AnzeigeBelegSummeAktualisieren()

                KassenTitelSetzen("Neu-004")

                KassenTitelSetzen("Neu-005")
                ' The current initials are stored on the new receipt's first row.
                DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).Initialien = UtilString.NZ(Initialien)


                '' '         Logging
                If Daten.VorgabenVerwalten.globalVorgaben().ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Neuer Vorgang02: " & Now.Minute.ToString & ":" & Now.Second.ToString & ":" & Now.Millisecond.ToString, ProgLog.Wichtigkeit.unkritisch)
                ' Cleared before the mode change so Kasse_ModusAufErfassenSetzen treats this as a
                ' fresh receipt; False stops it from focusing search, because focus is chosen
                ' below.
                Beleg_WurdeAusgeparkt = False

                Kasse_ModusAufErfassenSetzen(False)

                KassenTitelSetzen("Neu-006")

                '' '         Logging
                If Daten.VorgabenVerwalten.globalVorgaben().ProtokollAn Then ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Neuer Vorgang03: " & Now.Minute.ToString & ":" & Now.Second.ToString & ":" & Now.Millisecond.ToString, ProgLog.Wichtigkeit.unkritisch)
                AktuelleKundenName = ""
                ' Focus goes to the initials field only if initials are enabled and their input is
                ' actually visible; otherwise it goes to the search field.
                If Daten.VorgabenVerwalten.globalVorgaben().MitInitialien = True AndAlso SichtBar_Initialien = Visibility.Visible Then
                    DoInitialienFocusSetzen()
                Else
                    DoSuchbegriffFocusSetzen()
                End If
            Else
                MsgBox("Es ist breits ein Kassenvorgang geöffnet")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides whether a new receipt may be opened today. It counts this register's receipts dated
    ''' from 00:00:00 to 23:59:59 today with a booked closing; with none, a receipt is allowed. If
    ''' some exist but no open receipt does, the user must confirm, with the refusing button focused
    ''' by default, and a confirmation is logged. Example: 4 closed and 0 open prompts the user; 4
    ''' closed and 1 open returns True without a prompt.
    ''' </summary>
    Private Function checkBelegNachAbschlussOK() As Boolean

        Dim meldungAbschuß As Integer = Quatero.Basis.Datenbank.SQLConnect.DCount("BelegNr", "Kassenbelege", String.Format("AbschlussGebucht<>0 AND KassenNr={0} AND Datum>='{1}' and Datum<='{2}'", KassenNr, Datentypen.UtilDate.DateToSQLFormat(New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)), Datentypen.UtilDate.DateToSQLFormat(New Date(Now.Year, Now.Month, Now.Day, 23, 59, 59))))
        If meldungAbschuß = 0 Then Return True

        Dim meldungOffen As Integer = Quatero.Basis.Datenbank.SQLConnect.DCount("BelegNr", "Kassenbelege", String.Format("AbschlussGebucht=0 AND KassenNr={0} AND Datum>='{1}' and Datum<='{2}'", KassenNr, Datentypen.UtilDate.DateToSQLFormat(New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)), Datentypen.UtilDate.DateToSQLFormat(New Date(Now.Year, Now.Month, Now.Day, 23, 59, 59))))
        If meldungAbschuß > 0 And meldungOffen = 0 Then
            If EvrovanWpfMsgBox.Show("clsUiKasseMain", "BelegNachAbschluss",
                                  String.Format("Achtung. Es wurde heute bereits ein Abschluss gemacht.{0}Ein weiterer Beleg erfordert einen neuen Abschluss.{1}Wirklich einen neuen Beleg erstellen?", vbCrLf, vbCrLf),
                                   "Neue Beleg trotz Abschluss", "Neuen Beleg erstellen", "Keinen neuen Beleg erstellen", EvrovanWpfMsgBox.TypMsgBoxSpeicherOptionen.KeineSpeichermöglichkeit, EvrovanWpfMsgBox.FocusedButton.Button2) = MessageBoxResult.Yes Then
                Belletra.Basis.Logging.Info(Belletra.Basis.Logging.LibrasModul.POS, "Neuer Beleg obwohl bereits ein Abschluss gemacht worden ist. Meldung ob ein neuer Beleg aufgemacht werden soll und somit ein neuer Abschluss notwendig ist wurde vom Kunden mit 'neuen Beleg erstellen' bestätigt ")
                Return True
            End If
            Return False
        End If

        Return True
    End Function

    Public ReadOnly Property doNeuerVorgang As ICommand
        Get
            If cmdNeuerVorgang Is Nothing Then
                cmdNeuerVorgang = New UiDelegateCommand(AddressOf ExecNeuerVorgang)
            End If
            Return cmdNeuerVorgang
        End Get
    End Property

#End Region

#Region "Parken"

    ''' <summary>
    ''' Unparks the selected row of the parked list, and does nothing when that list is empty. A
    ''' receipt from another register is refused when cross-register unparking is off or
    ''' KassenSichV_Aktiv is set. Otherwise it is copied to this register and the copy's number is
    ''' used. A receipt from this register goes through Ausparken, which returns False when it was
    ''' already unparked elsewhere. Afterwards the customer discount and name are restored from the
    ''' first receipt row, and cashier and initials are filled in only if they are still empty.
    ''' </summary>
    Public Sub BelegAusParken()
        If objGeparkte Is Nothing OrElse objGeparkte.Rows Is Nothing OrElse objGeparkte.Rows.Rows.Count = 0 Then : Exit Sub
        Else
            If DirectCast(objGeparkte.Rows.Rows(objGeparkte.AktuelleZeile), clsDaten_Belege_Row_Definition).KassenNr <> KassenNr And (Daten.VorgabenVerwalten.globalVorgaben().AusparkenÜberKassenHinweg = False Or Daten.VorgabenVerwalten.globalVorgaben().KassenSichV_Aktiv = True) Then
                EvrovanMsgBox.Show("Bitte parken Sie diesen Beleg an Kasse: " & DirectCast(objGeparkte.Rows.Rows(objGeparkte.AktuelleZeile), clsDaten_Belege_Row_Definition).KassenNr & " aus", EvrovanMsgBoxStyle.ButtonOKOnly)
                Exit Sub
            ElseIf DirectCast(objGeparkte.Rows.Rows(objGeparkte.AktuelleZeile), clsDaten_Belege_Row_Definition).KassenNr <> KassenNr Then
                Dim objBelegeDaten1 As New Daten.clsDaten_Belege(DirectCast(objGeparkte.Rows.Rows(objGeparkte.AktuelleZeile), clsDaten_Belege_Row_Definition).KassenNr, DirectCast(objGeparkte.Rows.Rows(objGeparkte.AktuelleZeile), clsDaten_Belege_Row_Definition).BelegNr)
                objBelegeDaten1.Kopieren(KassenNr, Nothing)
                Me.BelegNr = objBelegeDaten1.BelegNr

                Beleg_WurdeAusgeparkt = True
                Kasse_ModusAufErfassenSetzen()

                If Not objBelegeDaten.Rows Is Nothing AndAlso objBelegeDaten.Rows.Count > 0 Then

                    If (DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer) <> 0 And (DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).Kundensuchname) <> "" Then
                        KundenRabattSetzenNachAusparken(DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer)
                        AktuelleKundenName = DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).Kundensuchname
                    Else
                        AktuelleKundenName = ""
                    End If

                End If

                ' The receipt's cashier number is used only when this register has no cashier set
                ' yet.
                If KassiererNr = 0 Then
                    KassiererNr = UtilInt.NZ(DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).KassiererNummer, 2)
                End If
                If UtilString.IsStringLeer(Initialien) Then
                    Initialien = UtilString.NZ(DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).Initialien, "")
                End If

                KassenTitelSetzen()
            Else
                objBelegeDaten.KassenNr = KassenNr
                objBelegeDaten.BelegNr = DirectCast(objGeparkte.Rows.Rows(objGeparkte.AktuelleZeile), clsDaten_Belege_Row_Definition).BelegNr
                If objBelegeDaten.Ausparken() = True Then
                    Me.BelegNr = objBelegeDaten.BelegNr
                    Beleg_WurdeAusgeparkt = True
                    Kasse_ModusAufErfassenSetzen()
                    If Not objBelegeDaten.Rows Is Nothing AndAlso objBelegeDaten.Rows.Count > 0 Then
                        If (DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer) <> 0 And (DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).Kundensuchname) <> "" Then
                            KundenRabattSetzenNachAusparken(DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).AdrNummer)
                            AktuelleKundenName = DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).Kundensuchname

                        Else
                            AktuelleKundenName = ""
                        End If
                        ' Same rule as for the cross-register copy: cashier and initials from the
                        ' receipt fill only empty values.
                        If KassiererNr = 0 Then KassiererNr = UtilInt.NZ(DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).KassiererNummer, 2)
                        If UtilString.IsStringLeer(Initialien) Then Initialien = UtilString.NZ(DirectCast(objBelegeDaten.Rows(0), clsDaten_Belege_Row_Definition).Initialien, "")
                        KassenTitelSetzen()
                    End If
                Else
                    EvrovanMsgBox.Show("Dieser Beleg wurde bereits an einer anderen Kasse ausgeparkt", EvrovanMsgBoxStyle.ButtonOKOnly)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the customer discount from the group-1 address and multiplies it by 100 to get a
    ''' percentage, so a stored 0.05 is shown as 5%. An empty discount returns without a prompt and
    ''' leaves m_KundenRabatt unchanged. The user can grant it or continue without it, in which case
    ''' 0 is set; the value is then passed to the positions and both discount properties raise
    ''' change notifications.
    ''' </summary>
    Private Sub KundenRabattSetzenNachAusparken(ADrNummer As Integer)
        Dim KundenRabatt As Double = UtilDouble.NZ(SqlConnector.DLookUp("Rabatt", "Adressen", "Gruppe=" & 1 & " AND Nummer=" & ADrNummer), 0) * 100
        If UtilDouble.NumLeer(KundenRabatt) Then Exit Sub
        Dim ohneRabatt = EvrovanWpfMsgBox.Show("Kasse", "Kundenrabatt", "Dieser Kunde hat einen Rabatt von " & KundenRabatt.ToString & "%  eingetragen",
                                            "Kundenrabatt gewähren", "Rabatt gewähren", "Ohne Rabatt weiter")
        If ohneRabatt = Windows.MessageBoxResult.Yes Then
            m_KundenRabatt = KundenRabatt
        Else
            m_KundenRabatt = 0
        End If
        If Not objPositionen Is Nothing Then objPositionen.KundenRabatt = m_KundenRabatt
        PropertyChanged("KundenRabatt")
        PropertyChanged("KundenRabattVisible")
    End Sub

    ''' <summary>
    ''' Parking requires at least one position; after Einparken the register is reinitialised for
    ''' the next receipt.
    ''' </summary>
    Public Sub BelegEinParken()
        If objPositionen.Rows.Rows.Count > 0 Then
            objBelegeDaten.KassenNr = KassenNr : objBelegeDaten.BelegNr = BelegNr
            objBelegeDaten.Einparken()
            KassenInitialisieren(True)
        Else
            EvrovanMsgBox.Show("Der Beleg hat keine Positionen - Einparken nicht möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

#End Region

#Region "Lieferscheine"

    ''' <summary>
    ''' Takes one delivery-note detail row, found by head number and running number in
    ''' KleinteilElemente, into the current receipt as a new position. A row that is already
    ''' processed only shows a message. Otherwise the row is marked processed, and when no
    ''' unprocessed rows remain, the note head is closed, set paid and inactive, and stamped with
    ''' this receipt number. Example: taking the last of 3 positions leaves a count of 0 and closes
    ''' the head.
    ''' </summary>
    Private Sub PositionAusLieferscheinInRechnung(ByVal VorgangNummer_INT As Integer, ByVal VorgangNummer_Str As String, ByVal LaufendeNummer As Integer)
        Dim dt As DataTable

        ' Detailpositionen auslesen
        dt = SqlConnector.GetData("SELECT * FROM KleinteilElemente WHERE  KopfNummer=" & VorgangNummer_INT & " AND LaufendeNummer=" & LaufendeNummer)
        Dim vorgangsSatz As New ArtikelSatz_DORDEREL
        If Not dt Is Nothing And dt.Rows.Count > 0 Then
            With dt.Rows(0)
                If .Item("Verarbeitet") <> 0 Then
                    EvrovanWpfMsgBox.Show("Kasse", "LSPOS", "Diese Position des Lieferscheins wurde bereits übernommen", "Position bereits gebucht", "Ok")
                    Exit Sub
                End If

                clsDaten_Rechnungen.POsitionMitLSDatenBesetzen(vorgangsSatz, dt.Rows(0))
                objPositionen.NeuerVorgang(vorgangsSatz)

                ' Verarbeitet = 1 setzen
                SqlConnector.RunSql("Update KleinteilElemente Set Verarbeitet=1  Where LaufendeNummer=" & LaufendeNummer & " AND KopfNummer=" & VorgangNummer_INT)
                ' Counted after the update above, so the position just taken is no longer counted
                ' as open.
                Dim AnzahlOffenerPositionen As Integer = UtilInt.NZ(SqlConnector.DCount("LaufendeNummer", "KleinteilElemente", "KopfNummer=" & VorgangNummer_INT & " AND Verarbeitet=0"), 0)
                If AnzahlOffenerPositionen = 0 Then
                    SqlConnector.RunSql("Update KleinteilKopf Set Abgeschlossen=1, Bezahlt = 1, InAktiv = 1, Wie_Bezahlt ='Kasse: Beleg: " & BelegNr.ToString & "'  Where Nummer=" & VorgangNummer_INT)

                End If
            End With
        End If
    End Sub

#End Region

End Class
