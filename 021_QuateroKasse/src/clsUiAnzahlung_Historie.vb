' Backs a WPF window that lists down-payments (Anzahlungen) filtered by date range, search term,
' customer and status, and offers commands to mark them done, book them to a customer account,
' cancel them and print a list. The first call to GefundeneAnzahlungAnzeigen opens the window with
' this object as DataContext and ends the loading phase. Until then, the setters of the date-range
' and period properties skip the query. After loading, any change to them re-runs the search.
' Selecting a row fills AktReservierungsNummer, AnzahlungBetrag and AnzahlungErledigt, and the
' commands act on these values and then reload the list.
Imports System.ComponentModel
Imports System.Windows
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports lorreZo
Imports Quatero.Basis.WPF

Public Class clsUiAnzahlung_Historie
    Implements INotifyPropertyChanged

#Region "Member"
    Private m_Hauptform As clsUiKasseMain
    ''' <summary>
    ''' Created once, on the first search call. Whether it is still Nothing decides if the window is
    ''' opened and the startup settings are applied.
    ''' </summary>
    Private frmHistorie As AnzahlungHistorie
#End Region

#Region "Eigenschaften"
    ''' <summary>
    ''' Erledigt and ErledigtUndAktiv are passed to the query as Erledigt and Erledigt2. ArtSetzen
    ''' maps "Alle" to (False, True), "Erledigte" to (True, True) and "Aktive" to (False, False).
    ''' </summary>
    Private Property Erledigt As Boolean
    Private Property ErledigtUndAktiv As Boolean
    ''' <summary>
    ''' Status of the selected row. It decides whether marking done updates the row or offers to
    ''' delete it, and whether account booking is refused.
    ''' </summary>
    Private Property AnzahlungErledigt As Boolean
    ''' <summary>
    ''' Created lazily by AnzahlungVorgängeAnzeigen with this object passed in.
    ''' </summary>
    Property objAnzahlungGefunden As clsUIAnzahlung_Historie_Vorgänge
#End Region

#Region "Binding"
    ''' <summary>
    ''' Constant values for view bindings: this one is always Visible and the next one always
    ''' Hidden.
    ''' </summary>
    Public ReadOnly Property Sichtbar_Belletra As Windows.Visibility
        Get
            Dim Loesche As Boolean = True
            Return Windows.Visibility.Visible
        End Get
    End Property
    Public ReadOnly Property SichtBar_Evrovan As Windows.Visibility
        Get
            Dim Loesche As Boolean = False
            Return Windows.Visibility.Hidden
        End Get
    End Property
    Private m_DatumMitEingabe As Boolean = True
    Public Property DatumMitEingabe() As Boolean
        Get
            Return m_DatumMitEingabe
        End Get
        Set(ByVal Wert As Boolean)
            m_DatumMitEingabe = Wert
            PropertyChanged("DatumMitEingabe")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to the last month. The setter re-queries only after loading has finished.
    ''' </summary>
    Private m_Zeitraum As eZeitraum = eZeitraum.Monat_Letzter
    Public Property Zeitraum() As eZeitraum
        Get
            Return m_Zeitraum
        End Get
        Set(ByVal Value As eZeitraum)
            m_Zeitraum = Value
            PropertyChanged("Zeitraum")
            If Not BeimLaden Then
                GefundeneAnzahlungAnzeigen()
            End If

        End Set
    End Property
    Private m_VonDatum As Date
    ''' <summary>
    ''' Holds Date's default value until something sets it. It feeds both the query (Rows.VonDatum)
    ''' and the printed list range.
    ''' </summary>
    Public Property AuswahlVonDatum() As Date
        Get
            Return m_VonDatum
        End Get
        Set(ByVal Wert As Date)
            m_VonDatum = Wert
            PropertyChanged("AuswahlVonDatum")
            If Not BeimLaden Then
                GefundeneAnzahlungAnzeigen()
            End If
        End Set
    End Property

    Private m_BisDatum As Date
    Public Property AuswahlBisDatum() As Date
        Get
            Return m_BisDatum
        End Get
        Set(ByVal Wert As Date)
            m_BisDatum = Wert
            PropertyChanged("AuswahlBisDatum")
            If Not BeimLaden Then
                GefundeneAnzahlungAnzeigen()
            End If
        End Set
    End Property
    Private m_SuchBegriff As String
    ''' <summary>
    ''' Used for both the reservation-number filter and the remark filter. Setting it does not start
    ''' a search by itself.
    ''' </summary>
    Public Property SuchBegriff() As String
        Get
            Return m_SuchBegriff
        End Get
        Set(ByVal Wert As String)
            m_SuchBegriff = Wert
            PropertyChanged("SuchBegriff")
        End Set
    End Property
    Private _SuchBegriffFocusSetzen As Boolean
    Public Property SuchBegriffFocusSetzen() As Boolean
        Get
            Return _SuchBegriffFocusSetzen
        End Get
        Set(ByVal value As Boolean)
            _SuchBegriffFocusSetzen = value
            PropertyChanged("SuchBegriffFocusSetzen")
        End Set
    End Property
    Private m_Rows As clsDaten_Anzahlung_Historie
    ''' <summary>
    ''' One query object is reused for all searches. Its filter fields are overwritten on every
    ''' GefundeneAnzahlungAnzeigen call, and its own Rows holds the result.
    ''' </summary>
    Public Property Rows() As clsDaten_Anzahlung_Historie
        Get
            Return m_Rows
        End Get
        Set(ByVal Value As clsDaten_Anzahlung_Historie)
            m_Rows = Value
            PropertyChanged("Rows")
        End Set
    End Property
    ''' <summary>
    ''' True from the constructor until the first window display. While it is set, the period and
    ''' date setters only notify and do not query.
    ''' </summary>
    Private BeimLaden As Boolean
    Private m_Überschrift As String = "Anzahlung verwalten"
    Public Property Überschrift As String
        Get
            Return m_Überschrift
        End Get
        Set(value As String)
            m_Überschrift = value
            PropertyChanged("Überschrift")
        End Set
    End Property
    Private m_AktuelleZeile As Integer
    Public Property AktuelleZeile As Integer
        Get
            Return m_AktuelleZeile
        End Get
        Set(ByVal Value As Integer)
            m_AktuelleZeile = Value
            PropertyChanged("AktuelleZeile")
            AnzahlungVorgängeAnzeigen()
        End Set
    End Property

    ''' <summary>
    ''' The font sizes are read from the global defaults on each get. No PropertyChanged is raised
    ''' for them.
    ''' </summary>
    Public ReadOnly Property TextGroesse_Positionen_MinusZwei As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen_MinusZwei
        End Get
    End Property

    Public ReadOnly Property TextGroesse_Suchen As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Suchen
        End Get
    End Property

    Public ReadOnly Property TextGroesse_Positionen As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen
        End Get
    End Property

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises the private event that implements INotifyPropertyChanged. Friend access lets other
    ''' classes in the assembly raise notifications for this object.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region

#Region "Kommandos"

    'Adressdaten
    Public Property AdrNummer As Integer = -1
    ''' <summary>
    ''' Nothing until an address search has run, and set back to Nothing when a search finds no
    ''' address. When it is set, AnzahlungDatenLesen overwrites its number and group from the
    ''' selected row.
    ''' </summary>
    Private adr As Adresse
    Private cmdAdresseZuordnen As UiDelegateCommand
    ''' <summary>
    ''' With NurAdresseSuchen False, a found customer becomes the list filter (AdrNummer) and the
    ''' list is reloaded. With True, only adr is filled for the caller. A failed search leaves
    ''' AdrNummer unchanged.
    ''' </summary>
    Private Sub ExecDoAdresseSuchen(Optional NurAdresseSuchen As Boolean = False)
        ' Suchevcontrol zum suchen anzeigen
        adr = New Adresse()
        adr = Adresse.Suchen(AdrGruppe.Kunde)
        If adr IsNot Nothing AndAlso Not NurAdresseSuchen Then
            ' der Eingabefocus wird durch die Textbox im dataTemplate gesetzt.
            AdrNummer = adr.Nummer
            GefundeneAnzahlungAnzeigen()
        Else
            ' nicht gefunden.
            ' der Eingabe Focus wird durch die Textbox im dataTemplate gesetzt.
        End If
    End Sub
    ''' <summary>
    ''' Each command property creates its UiDelegateCommand on first access and then returns that
    ''' same instance.
    ''' </summary>
    Public ReadOnly Property doAdresseSuchen() As System.Windows.Input.ICommand
        Get
            If cmdAdresseZuordnen Is Nothing Then
                cmdAdresseZuordnen = New UiDelegateCommand(AddressOf ExecDoAdresseSuchen)
            End If
            Return (cmdAdresseZuordnen)
        End Get
    End Property

    Private m_SelectedItemList As Object
    ''' <summary>
    ''' Late bound. It is expected to be indexable, to have Count, and to hold items with a Row.Item
    ''' accessor. Setting it reads the first selected row.
    ''' </summary>
    Public Property SelectedItemList() As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(ByVal Value As Object)
            m_SelectedItemList = Value
            PropertyChanged("SeletedItmeList")
            AnzahlungDatenLesen()
        End Set
    End Property

    Private cmdAufErledigtSetzenVerjährt As UiDelegateCommand
    Private cmdAufErledigtSetzen As UiDelegateCommand
    ''' <summary>
    ''' The cutoff is 1 January three years before the current year, and older means strictly
    ''' earlier. For current year Y the cutoff is 01.01.(Y−3). The count query and the update use
    ''' the same condition.
    ''' </summary>
    Private Sub VerjährtAufErledigt()
        Dim relDat As Date = CDate("01.01." & Year(Now) - 3)
        Dim cnt As Integer = UtilInt.NZ(Vorgabewerte.SqlConnector.DCount("KassenNr", "Kasse_Anzahlungen", "Erledigt=0 AND AnlageZeit<'" & UtilDate.DateToSQLFormat(relDat) & "'"))
        ' When no old open rows are counted, it informs the user and changes nothing.
        If UtilInt.NumLeer(cnt) Then
            WPF.EvrovanWpfMsgBox.ShowSimple("Keine Anzahlungen vorhanden", "Keine alten Anzahlungen vorhanden", "OK")
            Exit Sub
        End If

        Dim Meld As String = "Alle Anzahlung(" & cnt.ToString & " ) vor dem: " & relDat.ToShortDateString & " auf Erledigt setzen. (Es wird KEINE Auszahlung gebucht)"
        ' The second button, "Abbrechen", gets the initial focus. Only Yes runs the update and
        ' writes the log entry.
        Dim ret As Windows.MessageBoxResult = WPF.EvrovanWpfMsgBox.ShowSimple(Meld, "Anzahlung sind verjährt", "Auf erledigt setzen", "Abbrechen", WPF.EvrovanWpfMsgBox.FocusedButton.Button2)
        If ret = MessageBoxResult.Yes Then
            SqlConnector.RunSql("UPDATE Kasse_Anzahlungen SEt Erledigt=1 WHERE Erledigt=0 AND AnlageZeit<'" & UtilDate.DateToSQLFormat(relDat) & "'")
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Alle Anzahlungen auf erledigt ab:" & relDat.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Needs a numeric reservation number, because it goes into the SQL unquoted. An open row is
    ''' marked done, with a remark: "Kundenkonto: n" when an address object exists, otherwise "In
    ''' Historie". An already-done row can only be deleted completely. The list is reloaded
    ''' afterwards, even if the user cancelled.
    ''' </summary>
    Private Sub AktuelleAnzahlungAufErledigt(Optional OhneFrage As Boolean = False)
        If IsStringLeer(AktReservierungsNummer) OrElse Not IsNumeric(AktReservierungsNummer) Then Exit Sub

        If Not AnzahlungErledigt Then
            ' OhneFrage skips the confirmation. The account-booking path uses this after a
            ' successful booking.
            If OhneFrage OrElse WPF.EvrovanWpfMsgBox.Show("Kasse", "AnzahlungErledigt", "Anzahlung: " & AktReservierungsNummer, "Anzahlung abschließen", "Auf erledigt setzen", "Abbrechen") = MessageBoxResult.Yes Then
                Dim Meld As String
                If adr IsNot Nothing Then
                    Meld = "Kundenkonto: " & AdrNummer
                Else
                    Meld = "In Historie"
                End If
                SqlConnector.RunSql("UPDATE Kasse_Anzahlungen Set Erledigt=1, Bemerkung='" & Meld & "' WHERE Kasse_Anzahlungen.ReservierungsNummer=" & AktReservierungsNummer)
            End If
        Else
            If WPF.EvrovanWpfMsgBox.Show("Kasse", "AnzahlungAufKonto", "Diese Anzahlung ist bereit erledigt - komplett löschen", "Restwert auf Konto", "Löschen", "Abbrechen") = MessageBoxResult.Yes Then
                ' The delete is limited to done rows, so an open row with the same number is kept.
                SqlConnector.RunSql("DELETE FROM  Kasse_Anzahlungen WHERE Erledigt=1 AND Kasse_Anzahlungen.ReservierungsNummer=" & AktReservierungsNummer)
            End If
        End If
        GefundeneAnzahlungAnzeigen()
    End Sub

    Public Property AktReservierungsNummer() As String = ""
    Public Property AnzahlungBetrag() As Double = 0
    ''' <summary>
    ''' Runs only for a non-empty selection, so an empty selection keeps the previous values. The
    ''' amount is set to two decimals, and null fields become "", 0 or False.
    ''' </summary>
    Private Sub AnzahlungDatenLesen()
        If SelectedItemList IsNot Nothing AndAlso SelectedItemList.Count > 0 Then
            AktReservierungsNummer = UtilString.NZ(SelectedItemList(0).Row.Item("Reservierungsnummer"), "")
            AnzahlungBetrag = UtilDouble.SetNachkomma(UtilDouble.NZ(SelectedItemList(0).Row.Item("Betrag"), 0), 2)
            AnzahlungErledigt = UtilBool.NZ(SelectedItemList(0).Row.Item("Erledigt"), 0)
            If adr IsNot Nothing Then
                ' Number and group are reset to 0 before reading, so a null field gives 0 rather
                ' than leaving the previous customer.
                adr.Nummer = 0
                adr.Gruppe = 0
                adr.Nummer = UtilInt.NZ(SelectedItemList(0).Row.Item("AdrNummer"), 0)
                adr.Gruppe = UtilInt.NZ(SelectedItemList(0).Row.Item("AdrGruppe"), 0)
            End If
            AnzahlungVorgängeAnzeigen()
        End If
    End Sub

    Private cmdAufKontoEinzahlen As UiDelegateCommand
    ''' <summary>
    ''' Only open down-payments can be booked. After confirmation a customer is searched without
    ''' changing the list filter. The amount is booked to that customer's account, and only a
    ''' successful booking marks the row done without asking again. If the address search is
    ''' cancelled, nothing is booked.
    ''' </summary>
    Private Sub ExecDoAufKontoEinzahlen()
        If Not AnzahlungErledigt Then
            If WPF.EvrovanWpfMsgBox.Show("Kasse", "AnzahlungAufKonto", "Anzahlung auf Kundenkonto", "Restwert auf Konto", "Einzahlen", "Abbrechen") = MessageBoxResult.Yes Then
                ExecDoAdresseSuchen(True)
                If adr IsNot Nothing Then
                    If DiverseFunktionen.GutscheinAufKundenKontoBuchen(adr.Nummer, adr.Gruppe, AnzahlungBetrag) Then
                        AktuelleAnzahlungAufErledigt(True)
                    End If
                End If
            End If
        Else
            WPF.EvrovanWpfMsgBox.Show("Kasse", "AnzahlungAufKonto", "Diese Anzahlung ist bereit erledigt, Buchung nicht möglich!", "Restwert auf Konto", "OK")
        End If
    End Sub

#Region "Kommandos Erledigt und Konto"
    Public ReadOnly Property doAufErledigtSetzenVerJährt() As System.Windows.Input.ICommand
        Get
            If cmdAufErledigtSetzenVerjährt Is Nothing Then
                cmdAufErledigtSetzenVerjährt = New UiDelegateCommand(AddressOf VerjährtAufErledigt)
            End If
            Return (cmdAufErledigtSetzenVerjährt)
        End Get
    End Property
    Public ReadOnly Property doAufErledigtSetzen() As System.Windows.Input.ICommand
        Get
            If cmdAufErledigtSetzen Is Nothing Then
                cmdAufErledigtSetzen = New UiDelegateCommand(AddressOf AktuelleAnzahlungAufErledigt)
            End If
            Return (cmdAufErledigtSetzen)
        End Get
    End Property
    Public ReadOnly Property doAufKontoEinzahlen() As System.Windows.Input.ICommand
        Get
            If cmdAufKontoEinzahlen Is Nothing Then
                cmdAufKontoEinzahlen = New UiDelegateCommand(AddressOf ExecDoAufKontoEinzahlen)
            End If
            Return (cmdAufKontoEinzahlen)
        End Get
    End Property
#End Region

    Private cmdAnzahlungLöschen As UiDelegateCommand
    ''' <summary>
    ''' Prints the receipt of the cancellation. Exceptions are shown in a message box and not passed
    ''' on, so the cancel flow continues to the drawer opening.
    ''' </summary>
    Private Sub Drucken(KassenNr As Integer, BelegNr As Integer)
        Try
            Dim m_Bon As Bon = New Bon(KassenNr, BelegNr, False, False, False)
            m_Bon.Drucken(Bon.DruckArt.Drucken, Nothing, "")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation the selected down-payment is cancelled. On success the receipt is printed
    ''' and the cash drawer opens. The list is reloaded whether or not the cancellation succeeded.
    ''' </summary>
    Private Sub ExecDoAnzahlungLoeschen()
        If IsStringLeer(AktReservierungsNummer) Then Exit Sub
        If EvrovanMsgBox.Show(VorgabenVerwalten.globalVorgaben.AnzahlungBonText & " :" & AktReservierungsNummer, EvrovanMsgBoxStyle.PictureExclamation + EvrovanMsgBoxStyle.ButtonYesNo, "Stornieren", "Abbrechen", "Storno") = EvrovanMsgBoxResult.EvrovanYes Then

            Dim Anz As New clsDaten_Anzahlungen
            Anz.Reservierungsnummer = AktReservierungsNummer
            If Anz.AnzahlungStornieren Then
                Drucken(Anz.KassenNr, Anz.BelegNr)

                If Anz.Rows IsNot Nothing AndAlso (Anz.Rows(0)) IsNot Nothing Then
                    ' Button order maps "Nur Auszahlen" to Yes and "Gutschein erstellen" to No. So
                    ' No creates a voucher for the first row's amount, booked as cash.
                    Dim ret As MessageBoxResult = WPF.EvrovanWpfMsgBox.Show("clsUIAnzahlung_Historie", "Anzahlung stornieren", "Soll ein Gutschein über die Auszahlung erstellt werden?", "Anzahlung stornieren", "Nur Auszahlen", "Gutschein erstellen")
                    If ret = MessageBoxResult.No Then
                        Dim daten As New Daten.clsDaten_Belege
                        daten.KassenNr = Anz.KassenNr
                        daten.GustcheinBelegErstellen(CType(Anz.Rows(0), clsDaten_Anzahlungen_Row_Definition).Betrag, "GS für Anzahlung Storno", eZahlungsArten.Bar)
                    Else
                        ' Only for a plain payout: deleting the done row with this reservation
                        ' number allows a new down-payment on it.
                        If WPF.EvrovanWpfMsgBox.Show("Kasse", "AnzahlungAufKonto", "Soll die verknüpfte Reservierung wieder angezahlt werden können?", "Anzahlung löschen?", "Erneute Anzahlung ermöglichen", "Erneute Anzahlung verbieten") = MessageBoxResult.Yes AndAlso IsNumeric(AktReservierungsNummer) Then
                            SqlConnector.RunSql("DELETE FROM  Kasse_Anzahlungen WHERE Erledigt=1 AND Kasse_Anzahlungen.ReservierungsNummer=" & AktReservierungsNummer)
                        End If
                    End If
                End If
                DiverseFunktionen.KassenSchubladeÖffnen()
            End If
            GefundeneAnzahlungAnzeigen()
        End If
    End Sub
    Public ReadOnly Property doAnzahlungLöschen() As System.Windows.Input.ICommand
        Get
            If cmdAnzahlungLöschen Is Nothing Then
                cmdAnzahlungLöschen = New UiDelegateCommand(AddressOf ExecDoAnzahlungLoeschen)
            End If
            Return (cmdAnzahlungLöschen)
        End Get
    End Property

    Private cmdBelegVorschau As UiDelegateCommand
    Private cmdBelegDrucken As UiDelegateCommand

    ''' <summary>
    ''' Prints or previews the list for the current date range and the type set by ArtSetzen. Before
    ''' ArtSetzen is called, the type is the enum's zero value. The search term and customer filter
    ''' are not passed on.
    ''' </summary>
    Private Sub ListeDrucken(Optional Vorschau As Boolean = False)

        Dim view As New lorreZo.FormAusdrucke(SqlConnector.ConnectionString, False)
        view.LokalerPfad = App.ProgPfad.LokalerPfad
        view.Datenpfad = App.ProgPfad.DatenPfad

        Dim Beleg As New lorreZo.clsKasseAnzahlungsListeDruck(AuswahlVonDatum, AuswahlBisDatum, m_DruckAnzahlungsArt)
        If Not Vorschau Then
            view.Print(Beleg, 0)
        Else
            view.Preview(Beleg)
        End If
    End Sub
    Private Sub ExecAufBelegVorschau()
        ListeDrucken(True)
    End Sub
    Public ReadOnly Property doBelegVorschau() As System.Windows.Input.ICommand
        Get
            If cmdBelegVorschau Is Nothing Then
                cmdBelegVorschau = New UiDelegateCommand(AddressOf ExecAufBelegVorschau)
            End If
            Return (cmdBelegVorschau)
        End Get
    End Property

    Private Sub ExecAufBelegDrucken()
        ListeDrucken()
    End Sub
    Public ReadOnly Property doBelegDrucken() As System.Windows.Input.ICommand
        Get
            If cmdBelegDrucken Is Nothing Then
                cmdBelegDrucken = New UiDelegateCommand(AddressOf ExecAufBelegDrucken)
            End If
            Return (cmdBelegDrucken)
        End Get
    End Property

#End Region

#Region "Methoden"

    Private m_DruckAnzahlungsArt As AnzahlungsListenTyp
    ''' <summary>
    ''' An unknown Art string leaves the status flags and the print type unchanged, but the list is
    ''' still reloaded.
    ''' </summary>
    Sub ArtSetzen(Art As String)
        Select Case Art
            Case "Alle"
                Erledigt = False
                ErledigtUndAktiv = True
                m_DruckAnzahlungsArt = AnzahlungsListenTyp.Alle
            Case "Erledigte"
                Erledigt = True
                ErledigtUndAktiv = True
                m_DruckAnzahlungsArt = AnzahlungsListenTyp.Erledigt
            Case "Aktive"
                Erledigt = False
                ErledigtUndAktiv = False
                m_DruckAnzahlungsArt = AnzahlungsListenTyp.Aktiv
        End Select
        GefundeneAnzahlungAnzeigen()
    End Sub

    ''' <summary>
    ''' Example: reservation 4711, KassenNr 3 and SuchName "ABC" give "Anzahlung 4711 von Kasse: 3
    ''' Kunde: ABC". The customer part needs AdrNummer other than -1, an address object and a
    ''' non-empty SuchName. Both callers here omit KassenNr.
    ''' </summary>
    Private Sub ÜberschriftSetzen(Optional KassenNr As Integer = -1)
        ' überschrift setzen
        Dim s As String = ""
        s = "Anzahlung " & AktReservierungsNummer

        If KassenNr <> -1 Then
            s &= " von Kasse: " & KassenNr
        End If
        If AdrNummer <> -1 AndAlso adr IsNot Nothing AndAlso Not IsStringLeer(adr.SuchName) Then
            s &= " Kunde: " & adr.SuchName
        End If

        Überschrift = s
    End Sub
    ''' <summary>
    ''' Creates the detail object on first use with a back-reference, refreshes its Vorgänge and
    ''' then updates the title.
    ''' </summary>
    Private Sub AnzahlungVorgängeAnzeigen()
        If objAnzahlungGefunden Is Nothing Then
            objAnzahlungGefunden = New clsUIAnzahlung_Historie_Vorgänge(Me)
        End If

        objAnzahlungGefunden.Anzahlung_VorgängeAnzeigen()
        ' überschrift setzen
        ÜberschriftSetzen()
    End Sub
    ''' <summary>
    ''' The first call opens the window. Every call copies the current filters into Rows, runs
    ''' Get_Anzahlungen_Parameter and updates the title.
    ''' </summary>
    Public Sub GefundeneAnzahlungAnzeigen(Optional KassenNr As Integer = -1)
        If frmHistorie Is Nothing Then
            frmHistorie = New AnzahlungHistorie
            frmHistorie.DataContext = Me
            frmHistorie.Show()

            ' BeimLaden is still True here, so the two period assignments only raise
            ' notifications, ending on the default Monat_Letzter, and do not call back into this
            ' method. BeimLaden is cleared only afterwards.
            If BeimLaden Then
                DatumMitEingabe = True
                Zeitraum = eZeitraum.Tag_Heute
                Zeitraum = eZeitraum.Monat_Letzter
                BeimLaden = False
                ErledigtUndAktiv = True
            End If

        End If
        If Rows Is Nothing Then
            Rows = New clsDaten_Anzahlung_Historie
        End If
        Rows.KassenNr = KassenNr
        Rows.VonDatum = AuswahlVonDatum
        Rows.BisDatum = AuswahlBisDatum
        Rows.AdrNummer = AdrNummer
        ' A non-empty search term filters both the reservation number and the remark. An empty one
        ' clears both filters.
        If Not IsStringLeer(SuchBegriff) Then
            Rows.ReservierungsNummer = SuchBegriff
            Rows.Bemerkung = SuchBegriff
        Else
            Rows.ReservierungsNummer = ""
            Rows.Bemerkung = ""
        End If
        Rows.Erledigt = Erledigt
        Rows.Erledigt2 = ErledigtUndAktiv
        Rows.Get_Anzahlungen_Parameter()

        If Rows.Rows IsNot Nothing AndAlso Rows.Rows.Count > 0 Then
            ' Writes into the first slot of the selection list directly. This bypasses the
            ' SelectedItemList setter, so the selected-row fields are not re-read here.
            If SelectedItemList IsNot Nothing AndAlso SelectedItemList.count > 0 Then
                SelectedItemList(0) = Rows.Rows(0)
            End If
        End If
        ' überschrift setzen
        ÜberschriftSetzen()
    End Sub

    Public Sub AnzahlungSucheKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.KeyEventArgs)
    End Sub
#End Region

#Region "Init"
    Private Sub Init()
        SuchBegriff = ""
    End Sub
    ''' <summary>
    ''' BeimLaden is set before anything else, so bindings that fire during construction and first
    ''' display do not start a query. The window itself opens only on the first
    ''' GefundeneAnzahlungAnzeigen call.
    ''' </summary>
    Public Sub New()
        BeimLaden = True
        Init()
    End Sub
#End Region

End Class
