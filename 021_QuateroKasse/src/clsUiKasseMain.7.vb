' Handles keyboard input and menu commands for the main cash register view, and switches it
' between its working modes. The two key handlers read KassenModus: in Erfassen the search field
' searches articles, changes quantities and starts payment; in GutscheinVerrechnen it drives the
' voucher search. The Exec methods for vouchers, deposits, invoices and delivery notes leave
' Erfassen, lock the main controls and open one side panel. Each of them first calls
' Seitenleiste_AlleAnzeigenAusblenden, which narrows the side bar, and only then widens it again.
' Customer data, discount and voucher assignment are all read from and written to the first
' receipt header row, objBelegeDaten.Rows(0). Bound views are updated through PropertyChanged.
Imports System.Timers
Imports Quatero.Kasse.Daten
Imports BelleTra.Artikel
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports System.Windows.Input
Imports System.ComponentModel

Partial Public Class clsUiKasseMain
    Implements INotifyPropertyChanged


    ''' <summary>
    ''' Runs only on Return or Tab. With empty initials it warns, marks the key as handled and puts
    ''' focus back on the field, but the steps below still run: the header is written and the
    ''' initials panel is hidden.
    ''' </summary>
    Public Sub doInitialien_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        If e.Key = Windows.Input.Key.Return Or e.Key = Windows.Input.Key.Tab Then
            If InitialenSindLeer Then
                EvrovanWpfMsgBox.Show("Kasse", "Keine Initialien", "Es wurden keine Inititalien angegeben", "Achtung", "Ok")
                e.Handled = True
                DoInitialienFocusSetzen()
            End If

            ' The header is only written when a receipt row exists. Row 0 is the receipt header
            ' used throughout this class.
            If Me.objBelegeDaten IsNot Nothing Then
                If (objBelegeDaten IsNot Nothing) Then
                    If (objBelegeDaten.Rows.Count > 0) Then
                        Dim sIni As String = ""

                        Dim objStartTaste As New Daten.cls_Daten_Kasse_StartTasten
                        ' A missing personnel number becomes 0 before the lookup. Initials stored
                        ' for that person take priority over the text typed into the field.
                        sIni = objStartTaste.GetInitialien_ByPersonalNr(Quatero.Basis.Datentypen.UtilInt.NZ(PersonalNr, 0))
                        If Not UtilString.IsStringLeer(sIni) Then
                            Me.objBelegeDaten.Rows(0).Initialien = sIni
                        Else
                            Me.objBelegeDaten.Rows(0).Initialien = Me.Initialien
                        End If
                        Me.objBelegeDaten.Rows(0).KassiererNummer = Me.KassiererNr
                        ' Saves the header row so the initials and cashier number are stored with
                        ' the receipt.
                        objBelegeDaten.Rows(0).Speichern()
                    End If
                End If
            End If

            KassenTitelSetzen("", False)
            ' Initialienfenster ausblenden
            Me.SichtBar_Initialien = Visibility.Hidden
        End If
    End Sub


    ''' <summary>
    ''' Remembers the search TextBox from the first key event. The key then picks the branch:
    ''' Return/Tab search or pay, plus/minus change the selected line's quantity, arrows page the
    ''' quick search, Escape clears or cancels, and any other key goes to the function key handler.
    ''' </summary>
    Public Sub doSuchBegriff_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        If SuchFeldInForm Is Nothing Then
            SuchFeldInForm = TryCast(sender, System.Windows.Controls.TextBox)
        End If
        Dim device = e.KeyboardDevice
        System.Diagnostics.Debug.Print(CStr(e.Key))
        If e.Key = Windows.Input.Key.Return Or e.Key = Windows.Input.Key.Tab Then


            'Suchbegriff ist gesetzt
            SeitenLeisteBreiteSetzen(False)
            ' In Erfassen, Return on an empty field starts payment, but only if positions exist.
            ' The text "-R" is only cleared. Any other text starts an article search.
            If Me.KassenModus = eModus.Erfassen Then
                If UtilString.IsStringLeer(Me.SuchBegriff) Then
                    e.Handled = True
                    ' Zahlungsvorgang?
                    If PositionenVorhanden() Then doZahlungsvorgang()
                Else
                    If UtilString.NZ(SuchBegriff) = "-R" Then
                        SuchBegriff = ""
                    Else
                        ArtikelDatenSuchen(True)
                        e.Handled = True
                    End If
                End If
            ElseIf Me.KassenModus = eModus.GutscheinVerrechnen Then
                objGutscheinGefunden.GefundeneGutscheinAnzeigen()
                SuchBegriff = ""
            End If
        ElseIf (e.Key = Windows.Input.Key.Add Or e.Key = Windows.Input.Key.OemPlus) AndAlso (Not device.IsKeyDown(System.Windows.Input.Key.LeftShift)) AndAlso (Not device.IsKeyDown(System.Windows.Input.Key.RightShift)) Then
            If Me.SuchBegriff IsNot Nothing AndAlso Me.SuchBegriff.Length = 0 Then
                If objPositionen.Rows IsNot Nothing Then
                    If objPositionen.Rows.Rows.Count > 0 Then
                        If objPositionen.PositionSelektiert Then
                            ' Lines with VorgangsArt "9" keep their quantity. Otherwise a quantity
                            ' of 2 becomes 3, the line is saved and the receipt total is
                            ' refreshed.
                            If objPositionen.SelektierteZeile.VorgangsArt <> "9" Then
                                objPositionen.SelektierteZeile.EingabeMenge += 1
                                objPositionen.SelektierteZeile.Speichern()
                                objPositionen.AnzeigeBelegSummeAktualisieren()
                            End If
                        End If
                    End If
                End If
                e.Handled = True
            End If

        ElseIf (e.Key = Windows.Input.Key.Subtract Or e.Key = Windows.Input.Key.OemMinus) Then
            If Me.SuchBegriff IsNot Nothing AndAlso Me.SuchBegriff.Length = 0 Then
                If objPositionen.PositionSelektiert Then
                    If Not (objPositionen.Rows Is Nothing) Then
                        If (objPositionen.Rows.Rows.Count > 0) Then
                            If UtilDouble.NZ(objPositionen.SelektierteZeile.EingabeMenge) > 0.0 Then
                                If objPositionen.SelektierteZeile.VorgangsArt <> "9" Then
                                    objPositionen.SelektierteZeile.EingabeMenge -= 1
                                    objPositionen.AnzeigeBelegSummeAktualisieren()
                                End If
                            End If
                        End If
                    End If

                    ' A selected line whose quantity is now 0 is removed, unless its VorgangsArt
                    ' is "9".
                    If (objPositionen.Rows IsNot Nothing) AndAlso (objPositionen.Rows.Rows.Count > 0) AndAlso (objPositionen.SelektierteZeile.EingabeMenge = 0.0) Then
                        'Sollte gelöscht werden
                        If objPositionen.SelektierteZeile.VorgangsArt <> "9" Then

                            If objPositionen.PositionSelektiert() Then ' Macht doch nur Sinn, wenn eine Position selketiert ist
                                objPositionen.Rows.PositionLöschen(objPositionen.SelektierteZeile, False)
                            End If


                        End If
                    End If
                End If
                e.Handled = True

            End If
        ElseIf (e.Key = Windows.Input.Key.Right) AndAlso (VorgabenVerwalten.globalVorgaben().Kasse_ArtikelVorschau_Anzeigen) And (Me.SuchBegriff IsNot Nothing) Then
            ExecSchnellSuche_Start()
        ElseIf (e.Key = Windows.Input.Key.Down Or e.Key = Windows.Input.Key.Next) AndAlso (VorgabenVerwalten.globalVorgaben().Kasse_ArtikelVorschau_Anzeigen) And (Me.SuchBegriff IsNot Nothing) Then
            ExecSchnellSuche_Weiter()
        ElseIf (e.Key = Windows.Input.Key.Up Or e.Key = Windows.Input.Key.Prior) AndAlso (VorgabenVerwalten.globalVorgaben().Kasse_ArtikelVorschau_Anzeigen) And (Me.SuchBegriff IsNot Nothing) Then
            ExecSchnellSuche_Zurück()
        ElseIf e.Key = Windows.Input.Key.Escape Then
            If Me.KassenModus = eModus.Erfassen Then
                Me.SuchBegriff = ""
            ElseIf Me.KassenModus = eModus.GutscheinVerrechnen Then
                objGutscheinGefunden.SucheAbbrechen()
            End If
        ElseIf e.Key = Windows.Input.Key.Multiply Or (e.Key = Windows.Input.Key.OemPlus AndAlso (device.IsKeyDown(System.Windows.Input.Key.LeftShift) OrElse device.IsKeyDown(System.Windows.Input.Key.RightShift))) Then
            System.Diagnostics.Debug.Print("Sternchen")

        Else
            doF_Tasten_Form(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Declared privately under another name, but it implements
    ''' INotifyPropertyChanged.PropertyChanged, so WPF bindings subscribe to it through the
    ''' interface.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Löst den Propertychanged Aufruf aus
    ''' </summary>
    ''' <param name="Name">Der Propertyname</param>
    Friend Sub PropertyChanged(ByVal Name As String)
        ' The name passed in must match the bound property name exactly. If it does not, the view
        ' does not refresh.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#Region "Funktionstasten"
    ''' <summary>
    ''' Each command below is created on first read and reused afterwards. AddressOf binds to the
    ''' obj_KasseMain_MenüAufrufe instance held at that moment, so that object must already be
    ''' assigned, and a later replacement of it is not seen by an existing command.
    ''' </summary>
    Private WithEvents cmdMakroInBeleg As UiDelegateCommand
    Public ReadOnly Property doMakroInBeleg As ICommand
        Get
            If cmdMakroInBeleg Is Nothing Then
                cmdMakroInBeleg = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoMakroInBeleg)
            End If
            Return cmdMakroInBeleg
        End Get
    End Property
    Private WithEvents cmdEinstellungen As UiDelegateCommand
    Public ReadOnly Property doEinstellungen As ICommand
        Get
            If cmdEinstellungen Is Nothing Then
                cmdEinstellungen = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoEinstellungen)
            End If
            Return cmdEinstellungen
        End Get
    End Property
    Private WithEvents cmdFinanzbericht As UiDelegateCommand
    Public ReadOnly Property doFinanzbericht As ICommand
        Get
            If cmdFinanzbericht Is Nothing Then
                cmdFinanzbericht = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoFinanzbericht)
            End If
            Return cmdFinanzbericht
        End Get
    End Property
    Private WithEvents cmdEcCashAbschluss As UiDelegateCommand
    Public ReadOnly Property doEcCashAbschluss As ICommand
        Get
            If cmdEcCashAbschluss Is Nothing Then
                cmdEcCashAbschluss = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoEcCashAbschluss)
            End If
            Return cmdEcCashAbschluss
        End Get
    End Property
    Private WithEvents cmdEcCashAbschlussNachdrucken As UiDelegateCommand
    Public ReadOnly Property doEcCashAbschlussNachdrucken As ICommand
        Get
            If cmdEcCashAbschlussNachdrucken Is Nothing Then
                cmdEcCashAbschlussNachdrucken = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecdoEcCashAbschlussNachdrucken)
            End If
            Return cmdEcCashAbschlussNachdrucken
        End Get
    End Property
    Private WithEvents cmdEcCashDiagnoseDrucken As UiDelegateCommand
    Public ReadOnly Property doEcCashDiagnoseDrucken As ICommand
        Get
            If cmdEcCashDiagnoseDrucken Is Nothing Then
                cmdEcCashDiagnoseDrucken = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoEcCashDiagnoseDrucken)
            End If
            Return cmdEcCashDiagnoseDrucken
        End Get
    End Property
    Private WithEvents cmdGutscheinHistorie As UiDelegateCommand
    Public ReadOnly Property doGutscheinHistorie As ICommand
        Get
            If cmdGutscheinHistorie Is Nothing Then
                cmdGutscheinHistorie = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoGutscheinHistorie)
            End If
            Return cmdGutscheinHistorie
        End Get
    End Property
    Private WithEvents cmdAnzahlungHistorie As UiDelegateCommand
    Public ReadOnly Property doAnzahlungHistorie As ICommand
        Get
            If cmdAnzahlungHistorie Is Nothing Then
                cmdAnzahlungHistorie = New UiDelegateCommand(AddressOf obj_KasseMain_MenüAufrufe.ExecDoAnzahlungHistorie)
            End If
            Return cmdAnzahlungHistorie
        End Get
    End Property
#End Region

#Region "Gutschrift Übertragen/Erstellen"

    ''' <summary>
    ''' Showing the voucher panel disables the in/out buttons. Hiding it does not enable them again.
    ''' </summary>
    Public Property GutscheinVisibility() As Visibility
        Get
            Return m_GutscheinVisibility
        End Get
        Set(ByVal value As Visibility)
            m_GutscheinVisibility = value
            If value = Windows.Visibility.Visible Then
                EinAusButtonsEnabled = False
            End If
            PropertyChanged("GutscheinVisibility")
        End Set
    End Property

    ''' <summary>
    ''' Only runs from Erfassen. It locks search, positions and function buttons. The voucher form
    ''' is initialised before it becomes visible, and the amount field gets focus only after that.
    ''' </summary>
    Private Sub ExecDoGutscheinErstellen()
        If KassenModus = eModus.Erfassen Then
            KassenModus = eModus.GutscheinErfassen
            SuchenVisibility = Visibility.Hidden
            EinAusButtonsEnabled = False
            PositionenEnabled = False
            FunktionsButtonsEnabled = False
            objGutscheine_Anlegen.Init()
            Me.GutscheinVisibility = Visibility.Visible
            objGutscheine_Anlegen.BetragsFeldFocusSetzen()
        End If
    End Sub

    ''' <summary>
    ''' Created on first read and then reused.
    ''' </summary>
    Public ReadOnly Property doGutscheinErstellen As ICommand
        Get
            If cmdGutscheinErstellen Is Nothing Then
                cmdGutscheinErstellen = New UiDelegateCommand(AddressOf ExecDoGutscheinErstellen)
            End If
            Return cmdGutscheinErstellen
        End Get
    End Property
    ''' <summary>
    ''' Only runs from Erfassen. The mode GutscheinVerrechnen makes Return and Escape in the search
    ''' field act on the voucher search. The voucher viewer is created once and kept for later
    ''' calls.
    ''' </summary>
    Private Sub ExecDoGutscheinEinlösen()
        If KassenModus = eModus.Erfassen Then
            KassenModus = eModus.GutscheinVerrechnen
            If objGutscheinGefunden Is Nothing Then
                objGutscheinGefunden = New clsUIGutschein_Anzeige_Klein(Me)
            End If
            FunktionsButtonsEnabled = False
            PositionenEnabled = False

            EinAusButtonsEnabled = False
            SuchbegriffEnabled = True
            ' The order matters: hiding all panels narrows the side bar, so widening must come
            ' after it.
            Seitenleiste_AlleAnzeigenAusblenden()
            SeitenLeisteBreiteSetzen(True)

            objGutscheinGefunden.SuchbegriffGutschrift = ""
            Gutschein_GefundenVisibility = Visibility.Visible
            FocusWeg()
            ' Setting False before True changes the value on every call, so a listener that reacts
            ' to the change moves the focus again even if the flag was already True.
            objGutscheinGefunden.SuchbegriffFocusSetzen_GSSuche = False
            objGutscheinGefunden.SuchbegriffFocusSetzen_GSSuche = True   ' Fokussierungsfehler
        End If
    End Sub

    ''' <summary>
    ''' Has no mode check and does not change KassenModus. It creates a new deposit viewer on every
    ''' call and passes it the register number.
    ''' </summary>
    Private Sub ExecDoAnzahlungVerrechnen()

        CtrlsAktivieren(False)
        SuchbegriffEnabled = True

        Haupt_F_TastenVisibility = AnzeigeAusblenden
        Haupt_F_Tasten_99_Visibility = AnzeigeAusblenden
        EinAusButtonsEnabled = False

        objAnzahlungGefunden = Nothing
        objAnzahlungGefunden = New clsUIAnzahlung_Anzeige_Klein(Me)
        objAnzahlungGefunden.KassenNr = Me.KassenNr


        Seitenleiste_AlleAnzeigenAusblenden()
        SeitenLeisteBreiteSetzen(True)
        If Me.objBelegeDaten IsNot Nothing Then
            If (objBelegeDaten IsNot Nothing) Then
                ' Customer group and number come from the receipt header, with 0 for missing
                ' values, so the deposit search can filter by the current customer.
                If (objBelegeDaten.Rows.Count > 0) Then
                    objAnzahlungGefunden.Kunden_Gruppe = UtilInt.NZ(objBelegeDaten.Rows(0).AdrGruppe, 0)
                    objAnzahlungGefunden.Kunden_Nummer = UtilInt.NZ(objBelegeDaten.Rows(0).AdrNummer, 0)
                End If
            End If
        End If

        ' Anzahlungsgrid einschalten
        Anzahlung_GefundenVisibility = Visibility.Visible
        ' The panel is made visible before the deposits are loaded into it.
        objAnzahlungGefunden.GefundeneAnzahlungenAnzeigen()
    End Sub

    ''' <summary>
    ''' Under a Light registration it shows a notice and stops before any state changes.
    ''' </summary>
    Private Sub ExecDoAnzahlungErstellen()
        Dim LiBraSLight As Boolean = True
        If BelleTra.Basis.Variables.GlobalVar.LiBraSRegistierung.Light Then
            ' Anzahlungen anlegen  wird in der Light version nicht unterstützt

            EvrovanWpfMsgBox.Show("Kasse", "Light", "Diese Funktion steht in der Light Version von LiBraS nicht zur verfügung", "Funktion nicht verfügbar", "OK")
            Exit Sub
        End If

        ' A new deposit form object is created on every call.
        objAnzahlung_Anlegen = New clsUIAnzahlung_Anlegen(Me)

        ' Only Erfassen switches to AnzahlungErfassen. The locking and panel switch below run in
        ' every mode.
        If KassenModus = eModus.Erfassen Then
            KassenModus = eModus.AnzahlungErfassen
        End If
        SuchenVisibility = Visibility.Hidden
        EinAusButtonsEnabled = False
        FunktionsButtonsEnabled = False
        Dim boolSofortDruckenMitRechnung As Boolean
        boolSofortDruckenMitRechnung = True

        Seitenleiste_AlleAnzeigenAusblenden()
        SeitenLeisteBreiteSetzen(True)

        ' Grid Reservierungen einschalten
        objReservierungenGefunden.ReservierungenAnzeigen()
        Reservierungen_GefundenVisibility = Visibility.Visible
        PositionenEnabled = False

    End Sub

    Private Sub ExecDoAnzahlungStorno()
        MsgBox("Anzahlung Storno")
    End Sub
    Public ReadOnly Property doAnzahlungStorno As ICommand
        Get
            If cmdAnzahlungStorno Is Nothing Then
                cmdAnzahlungStorno = New UiDelegateCommand(AddressOf ExecDoAnzahlungStorno)
            End If
            Return cmdAnzahlungStorno
        End Get
    End Property

    ''' <summary>
    ''' Bound to ExecDoAnzahlungVerrechnen, which redeems a deposit against the receipt.
    ''' </summary>
    Public ReadOnly Property doAnzahlungEinlösen As ICommand
        Get
            If cmdAnzahlungEinlösen Is Nothing Then
                cmdAnzahlungEinlösen = New UiDelegateCommand(AddressOf ExecDoAnzahlungVerrechnen)
            End If
            Return cmdAnzahlungEinlösen
        End Get
    End Property
    Public ReadOnly Property doAnzahlungErstellen As ICommand
        Get
            If cmdAnzahlungErstellen Is Nothing Then
                cmdAnzahlungErstellen = New UiDelegateCommand(AddressOf ExecDoAnzahlungErstellen)
            End If
            Return cmdAnzahlungErstellen
        End Get
    End Property


#End Region

#Region "Seitenleisten Visibilities"

    ''' <summary>
    ''' Of the four properties in this region, only Lieferschein_GefundenVisibility and
    ''' Rechnung_Vorgänge_GefundenVisibility also disable the in/out buttons when they are set to
    ''' Visible.
    ''' </summary>
    Public Property Lieferschein_Vorgänge_GefundenVisibility As Visibility
        Get
            Return m_Lieferschein_Vorgänge_GefundenVisibility
        End Get
        Set(ByVal value As Visibility)
            m_Lieferschein_Vorgänge_GefundenVisibility = value

            PropertyChanged("Lieferschein_Vorgänge_GefundenVisibility")
        End Set
    End Property
    Public Property Lieferschein_GefundenVisibility As Visibility
        Get
            Return m_Lieferschein_GefundenVisibility
        End Get
        Set(ByVal value As Visibility)
            m_Lieferschein_GefundenVisibility = value
            If value = Windows.Visibility.Visible Then
                EinAusButtonsEnabled = False
            End If
            PropertyChanged("Lieferschein_GefundenVisibility")
        End Set
    End Property
    Public Property Rechnung_Vorgänge_GefundenVisibility As Visibility
        Get
            Return m_Rechnung_Vorgänge_GefundenVisibility
        End Get
        Set(ByVal Value As Visibility)
            m_Rechnung_Vorgänge_GefundenVisibility = Value
            If Value = Windows.Visibility.Visible Then EinAusButtonsEnabled = False
            PropertyChanged("Rechnung_Vorgänge_GefundenVisibility")
        End Set
    End Property
    Public Property Rechnung_GefundenVisibility As Visibility
        Get
            Return m_Rechnung_GefundenVisibility
        End Get
        Set(ByVal Value As Visibility)
            m_Rechnung_GefundenVisibility = Value
            PropertyChanged("Rechnung_GefundenVisibility")
        End Set
    End Property
    ''' <summary>
    ''' Narrows the side bar first and then hides every side panel. Callers that open a panel widen
    ''' it again afterwards.
    ''' </summary>
    Private Sub Seitenleiste_AlleAnzeigenAusblenden()
        SeitenLeisteBreiteSetzen(False)
        objArtikelSchnellZugriff.ArtikelSchnellZugriff_Visibility = AnzeigeAusblenden
        objArtikelGefunden.Artikel_GefundenVisibility = AnzeigeAusblenden
        Artikel_DetailsAnzeigenVisibility = AnzeigeAusblenden
        Artikel_DetailsAnzeigenVisibility = AnzeigeAusblenden

        Rechnung_GefundenVisibility = AnzeigeAusblenden
        Rechnung_Vorgänge_GefundenVisibility = AnzeigeAusblenden
        Reservierungen_OhneAbholschein_GefundenVisibility = AnzeigeAusblenden

        'Lieferschein
        Lieferschein_GefundenVisibility = AnzeigeAusblenden
        Lieferschein_Vorgänge_GefundenVisibility = AnzeigeAusblenden

        'Gutschein
        Gutschein_GefundenVisibility = Visibility.Hidden

        'Anzahlung
        AnzahlungVisibility = AnzeigeAusblenden

    End Sub

#Region "Seitenleiste Breite"

    ''' <summary>
    ''' Holds the narrow width of SpalteNull as a string, so it can be restored after the side bar
    ''' was widened to "400".
    ''' </summary>
    Private _MerkeBreiteSpalteNull As String
    Public Property MerkeBreiteSpalteNull() As String
        Get
            Return _MerkeBreiteSpalteNull
        End Get
        Set(ByVal value As String)
            _MerkeBreiteSpalteNull = value
        End Set
    End Property


    ''' <summary>
    ''' Does nothing unless the auto size setting is on. Example: SpalteNull is "250". Wide stores
    ''' "250" and sets "400". A second wide call keeps "250" because the current value is already
    ''' "400". Narrow then restores "250". Before the first wide call the stored value is Nothing,
    ''' and that is what narrow assigns.
    ''' </summary>
    Public Sub SeitenLeisteBreiteSetzen(ByVal Breit As Boolean)
        If VorgabenVerwalten.globalVorgaben().Kasse_SeitenLeisteAutoGroesse Then
            If Breit Then
                ' Übergabe breite Spalte
                If SpalteNull <> "400" Then
                    MerkeBreiteSpalteNull = SpalteNull
                End If

                SpalteNull = "400"
            Else          'schmal
                SpalteNull = MerkeBreiteSpalteNull
            End If
        End If
    End Sub

#End Region
#End Region

#Region "Lieferschein/Rechnung Übertragen"

    ''' <summary>
    ''' Only runs from Erfassen and switches to RechnungBezahlen. The invoice viewer is created once
    ''' and reused. Main controls and both F-key bars are hidden while it is open.
    ''' </summary>
    Private Sub ExecDoRechnungAnzeigen()
        ' Rechnungsanzeige
        If KassenModus = eModus.Erfassen Then

            KassenModus = eModus.RechnungBezahlen
            If objRechnungGefunden Is Nothing Then
                objRechnungGefunden = New clsUIRechnung_Anzeige_Klein(Me)
            End If

            CtrlsAktivieren(False)
            SuchbegriffEnabled = True

            Seitenleiste_AlleAnzeigenAusblenden()
            SeitenLeisteBreiteSetzen(True)
            FunktionsButtonsEnabled = False

            Haupt_F_TastenVisibility = AnzeigeAusblenden
            Haupt_F_Tasten_99_Visibility = AnzeigeAusblenden

            ' Rechnung anzeigen, suchen, wenn nur eine, dann direkt bezahlen
            Rechnung_GefundenVisibility = Visibility.Visible
            Rechnung_Vorgänge_GefundenVisibility = Visibility.Visible
            objRechnungGefunden.GefundeneRechnungenAnzeigen()
            objRechnungGefunden.SuchbegriffFocusSetzen_RGSuche = False
            objRechnungGefunden.SuchbegriffFocusSetzen_RGSuche = True  ' bei Positionierungsfehler
        End If
    End Sub

    ''' <summary>
    ''' Created on first read and reused afterwards.
    ''' </summary>
    Public ReadOnly Property doRechnungenAnzeigen As ICommand
        Get
            If cmdRechnungAnzeigen Is Nothing Then
                cmdRechnungAnzeigen = New UiDelegateCommand(AddressOf ExecDoRechnungAnzeigen)
            End If
            Return cmdRechnungAnzeigen
        End Get
    End Property
    'Lieferscheine
    Public ReadOnly Property doLieferscheinAnzeigen As ICommand
        Get
            If cmdLieferscheineAnzeigen Is Nothing Then
                cmdLieferscheineAnzeigen = New UiDelegateCommand(AddressOf ExecDoLieferscheineAnzeigen)
            End If
            Return cmdLieferscheineAnzeigen
        End Get
    End Property

    ''' <summary>
    ''' Uses the same mode, RechnungBezahlen, as the invoice display. The delivery note viewer is
    ''' created once and reused.
    ''' </summary>
    Private Sub ExecDoLieferscheineAnzeigen()
        ' Lieferscheinanzeige
        If KassenModus = eModus.Erfassen Then

            KassenModus = eModus.RechnungBezahlen
            If objLieferscheinGefunden Is Nothing Then
                objLieferscheinGefunden = New clsUILieferschein_Anzeige_Klein(Me)
            End If

            CtrlsAktivieren(False)
            SuchbegriffEnabled = True
            FunktionsButtonsEnabled = False


            Seitenleiste_AlleAnzeigenAusblenden()
            SeitenLeisteBreiteSetzen(True)

            ' Lieferschein anzeigen, suchen, wenn nur eine, dann direkt bezahlen
            Lieferschein_GefundenVisibility = Visibility.Visible
            objLieferscheinGefunden.GefundeneLieferscheineAnzeigen()
            objLieferscheinGefunden.SuchbegriffFocusSetzen_LSSuche = True

        End If
    End Sub
    Private ReadOnly Property doLieferscheineAnzeigen As ICommand
        Get
            If cmdLieferscheineAnzeigen Is Nothing Then
                cmdLieferscheineAnzeigen = New UiDelegateCommand(AddressOf ExecDoLieferscheineAnzeigen)
            End If
            Return cmdLieferscheineAnzeigen
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Reads the first header row, so at least one row must exist. It returns True when
    ''' UtilInt.NumLeer does not treat the header's AdrNummer as empty.
    ''' </summary>
    Public Function BelegHatSchonAdresse() As Boolean
        Return Not UtilInt.NumLeer(objBelegeDaten.Rows(0).AdrNummer)
    End Function

    ''' <summary>
    ''' Only the selected line is handled. If it is a voucher line (VorgangsArt 4 or 9), the voucher
    ''' is found by its issuing register and by the line's article number used as voucher number,
    ''' and the header's customer address is stored on it.
    ''' </summary>
    Private Sub AdresseGutscheinZuOrdnen()
        If PositionenVorhanden() Then
            If objPositionen.PositionSelektiert Then
                If objPositionen.SelektierteZeile.VorgangsArt = 4 Or objPositionen.SelektierteZeile.VorgangsArt = 9 Then
                    Dim objGutschein As New Daten.clsDaten_Gutscheine
                    objGutschein.KassenNr = UtilInt.NZ(objPositionen.SelektierteZeile.GutscheinVonKasse, 0)
                    objGutschein.GutschriftNr = UtilInt.NZ(objPositionen.SelektierteZeile.ArtikelNummer, 0)
                    objGutschein.AdresseZuordnen(objBelegeDaten.Rows(0).AdrGruppe, objBelegeDaten.Rows(0).AdrNummer, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the customer's Rabatt from Adressen using the header's number and group. A missing
    ''' value becomes 0. The fraction is scaled to percent, so 0.05 becomes 5. Assigning it goes
    ''' through the KundenRabatt setter and its prompts.
    ''' </summary>
    Public Sub KundenRabattSuchenUndSetzen()
        Dim NumRabatt As Double = 0

        NumRabatt = (UtilDouble.NZ(Vorgabewerte.SqlConnector.DLookUp("Rabatt", "Adressen", "Nummer=" & Me.objBelegeDaten.Rows(0).AdrNummer & " AND " & "Gruppe=" & Me.objBelegeDaten.Rows(0).AdrGruppe), 0)) * 100
        KundenRabatt = NumRabatt
    End Sub

    ''' <summary>
    ''' geht auf visibility.Visible wenn werte größer als 0.0 ist
    ''' </summary>
    Public ReadOnly Property KundenRabattVisible As Visibility
        Get
            If Me.KundenRabatt > 0.0 Then
                Return Visibility.Visible
            Else
                Return AnzeigeAusblenden
            End If
        End Get
    End Property

    ''' <summary>
    ''' A positive value that differs from the stored one asks whether to grant the discount.
    ''' Declining stores 0. If positions exist, a second question can apply the value as a total
    ''' discount to them. Zero, negative or unchanged values are stored without asking. Example:
    ''' stored 0, value 5, declined: 0 is kept.
    ''' </summary>
    Public Property KundenRabatt As Double
        Get
            Return m_KundenRabatt
        End Get
        Set(value As Double)
            If value > 0.0 Then
                If Not UtilDouble.NZ(m_KundenRabatt) = value Then
                    If EvrovanWpfMsgBox.Show("Kasse", "Kundenrabatt", "Dieser Kunde hat einen Rabatt von " & value.ToString() & "%  eingetragen", "Kundenrabatt gewähren", "Rabatt gewähren", "Ohne Rabatt weiter") = MessageBoxResult.Yes Then
                        If PositionenVorhanden() Then
                            If EvrovanWpfMsgBox.Show("Kasse", "Kundenrabatt", "Soll der Rabatt auf alle bereits erfassten Artikel im Beleg angewendet werden", "Kundenrabatt auf bereits erfasste Positionen im Beleg", "Ja - bestehende Positionen rabattieren", "Nein - Rabatt nur auf neue Positionen") = MessageBoxResult.Yes Then
                                Me.Nachlass = value
                                IsGesamtRabatt = True
                                NachlassBerechnen(True)
                            End If
                        End If
                    Else
                        value = 0.0
                    End If
                End If
            End If
            m_KundenRabatt = value
            ' The positions object gets the same value so that new lines are discounted too.
            If objPositionen IsNot Nothing Then objPositionen.KundenRabatt = value
            PropertyChanged("KundenRabatt")
            PropertyChanged("KundenRabattVisible")

        End Set
    End Property

    ''' <summary>
    ''' Opens the customer search. Without a selection it clears the customer fields. With a
    ''' selection it may show the check dialog, writes the customer into the receipt, sets the
    ''' discount, assigns the address to a selected voucher line and reports any account balance.
    ''' </summary>
    Public Sub AdressDatenSuchen(Optional ByVal MitPrüfung As Boolean = False, Optional ByVal PrüfungIstMuss As Boolean = False)
        ' Resetting to 0 first makes the setter see a change, so it asks again even when the same
        ' customer with the same discount is chosen.
        Me.KundenRabatt = 0.0
        Dim Adresse As BelleTra.Adressen.Allgemein.Adresse
        Adresse = BelleTra.Adressen.Allgemein.Adresse.Suchen(BelleTra.Adressen.Allgemein.AdrGruppe.Kunde)
        If Adresse IsNot Nothing Then
            ' anderes kunden fenster
            If (PrüfungIstMuss) OrElse (MitPrüfung) And (Not VorgabenVerwalten.globalVorgaben().AdressePrüfenNichtAnzeigen) Then
                Dim objAdressePrüfen As New AdressDatenPrüfen(Adresse.Nummer, Adresse.Gruppe)
                objAdressePrüfen.ShowDialog()
            End If
            KundenInfosInBeleg(Adresse.Nummer, Adresse.Gruppe, True, True, False)
            ' The address stores the discount as a fraction. Example: 0.1 becomes 10, which
            ' triggers the discount prompts in the setter.
            Me.KundenRabatt = UtilDouble.NZ(Adresse.Rabatt, 0) * 100
            ' Adresse beim Gutschein (falls vorhanden) zuordnen
            AdresseGutscheinZuOrdnen()
            ' Only a non-empty balance shows the notice. The balance is reported but not used in
            ' this receipt.
            If Not (Quatero.Basis.Datentypen.UtilDouble.NumLeer(Adresse.AktuellesGuthaben)) Then
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Der Kunde hat auf seinem Kundenkonto noch ein Guthaben von: " & Adresse.AktuellesGuthaben.ToString & " €. Dieses kann nur per Rechnung verrechnet werden", "Guthaben vorhanden", "OK")
            End If
        Else
            ' Passing 0 and 0 clears the customer data in the receipt that was not already stored
            ' there.
            KundenInfosInBeleg(0, 0, True, True, False)  ' Daten löschen die nicht bereits in Beleg enthalten sind
        End If


        KassenTitelSetzen("", False)
    End Sub


End Class
