' Holds the bindable state of the main cash-register screen: bindable properties, command fields,
' lazily created helper view models and visibility/enable flags that the screen binds to. Most
' setters store a value and pass the property's name to PropertyChanged, but several also change
' other state. KassenNr re-initialises receipt and transaction data and passes the number on to
' the parked-receipt list. PersonalNr looks up the cashier's initials and writes them into the
' first receipt row, then saves that row. Display sizes and colours are read from, and partly
' written back to, VorgabenVerwalten.globalVorgaben, so that object must be loaded before any
' binding reads these properties.
Imports Quatero.Kasse.Daten
Imports Quatero.Kasse.Daten.Vorgabewerte
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Forms
Imports Quatero.Basis.clsFileLock

Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.TextDatei
Imports Quatero.Basis.Datentypen



Partial Public Class clsUiKasseMain

    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' General-purpose command field, alongside the named UiDelegateCommand fields below, which
    ''' each back one button or menu action of the screen.
    ''' </summary>
    Private objCmd As UiDelegateCommand
    Private strSuchBegriff As String

    Private cmdListeBelegeDrucken As UiDelegateCommand
    Private cmdBelegeDrucken As UiDelegateCommand

    Private cmdMengePlus As UiDelegateCommand

    Private cmdArtikelStart As UiDelegateCommand
    Private cmdGutscheinErstellen As UiDelegateCommand
    Private cmdGutscheinEinlösen As UiDelegateCommand

    Private cmdAnzahlungErstellen As UiDelegateCommand
    Private cmdAnzahlungEinlösen As UiDelegateCommand
    Private cmdAnzahlungStorno As UiDelegateCommand
    Private cmdRechnungAnzeigen As UiDelegateCommand
    Private cmdLieferscheineAnzeigen As UiDelegateCommand

    Private cmdAbholfachInKasse As UiDelegateCommand
    Private cmdAdresseZuordnen As UiDelegateCommand

    Private cmdArtikelSuchen As UiDelegateCommand

    Private cmdArtikelSuche As UiDelegateCommand

    'Menü
    Private cmdAbschluss As UiDelegateCommand
    Private cmdEinzahlung As UiDelegateCommand

    Private cmdZahlArtÄndern As UiDelegateCommand

    Private cmdKasseÖffnen As UiDelegateCommand
    Private cmdKasseÜbersicht As UiDelegateCommand
    Private cmdTagesUmsatzCheck As UiDelegateCommand
    Private cmdDsfinvkExport As UiDelegateCommand

    Private cmdBelegRueckgabe As UiDelegateCommand

    Private cmdBelegStorno As UiDelegateCommand

    Private cmdAuszahlung As UiDelegateCommand

    Private cmdNeuerVorgang As UiDelegateCommand
    Private cmdLoginMitarbeiter As UiDelegateCommand

    ''' <summary>
    ''' Public so other parts of the program can reach the menu-call handler through this instance.
    ''' </summary>
    Public obj_KasseMain_MenüAufrufe As KasseMain_MenüAufrufe


    Private _Obj_PreisEingabeGross As clsUIPreisEingabeGross


    ''' <summary>
    ''' Created on first read with this instance as its owner. Setting Nothing makes the next read
    ''' build a fresh instance.
    ''' </summary>
    Public Property Obj_PreisEingabeGross As clsUIPreisEingabeGross
        Get
            If _Obj_PreisEingabeGross Is Nothing Then
                _Obj_PreisEingabeGross = New clsUIPreisEingabeGross(Me)
            End If
            Return _Obj_PreisEingabeGross
        End Get
        Set(value As clsUIPreisEingabeGross)
            _Obj_PreisEingabeGross = value

        End Set
    End Property


    Private Property NeuerSuchVorgang As Boolean


    Public Property AktHKZ As String
    Public Property AktBestellnr As String
    Public Property AktArtikelIdent As Integer

    ''' <summary>
    ''' Public flags that record which action button was clicked, for code that runs later to check.
    ''' </summary>
    Public BezahltWurdeGeklickt As Boolean
    Public StornoWurdeGeklickt As Boolean

    Private Property TELNOREN_KundeAktiv As Boolean

    ''' <summary>
    ''' Collapsed removes an element from the layout, while Hidden keeps its space reserved. The
    ''' test-mode setting picks which one hidden parts of the screen use.
    ''' </summary>
    Public ReadOnly Property AnzeigeAusblenden() As Windows.Visibility
        Get
            If VorgabenVerwalten.globalVorgaben.TestModus_CollapsedNotHidden = True Then
                Return Windows.Visibility.Collapsed
            Else
                Return Windows.Visibility.Hidden
            End If

        End Get
    End Property

    Public Property KassenModus As eModus

    Private m_btnAnzahlungText As String
    Public Property btnAnzahlungText() As String
        Get
            Return m_btnAnzahlungText
        End Get
        Set(ByVal value As String)
            m_btnAnzahlungText = value
            Me.PropertyChanged("btnAnzahlungText")
        End Set
    End Property

    Private m_KassenNr As Integer
    ''' <summary>
    ''' Setter order matters: the number is stored and announced first, so the title refresh and
    ''' data re-initialisation see the new value, and the parked-receipt list is updated last.
    ''' </summary>
    Public Property KassenNr() As Integer
        Get
            Return m_KassenNr
        End Get
        Set(ByVal value As Integer)
            m_KassenNr = value

            Me.PropertyChanged("KassenNr")
            KassenTitelSetzen("", False)
            ' Both branches run the same initialisation, so it happens whenever the new number
            ' differs from the configured TerminalNummer, whether or not BeimAbschluss is set.
            ' Example: with TerminalNummer 1, setting 2 re-initialises, while setting 1 does not.
            If value <> VorgabenVerwalten.globalVorgaben.TerminalNummer AndAlso Not BeimAbschluss Then
                BeglegUndVogangsDatenInit()
            ElseIf value <> VorgabenVerwalten.globalVorgaben.TerminalNummer Then
                BeglegUndVogangsDatenInit()
            End If

            ' Keeps the parked-receipt list on the same register number. Reading objGeparkte
            ' creates that list if it does not exist yet.
            objGeparkte.KassenNummer = m_KassenNr
        End Set
    End Property

    Private m_KassenNr_Geändert_Abschluss As Boolean
    Public Property KassenNr_Geändert_Abschluss() As Boolean
        Get
            Return m_KassenNr_Geändert_Abschluss
        End Get
        Set(ByVal value As Boolean)
            m_KassenNr_Geändert_Abschluss = value

            Me.PropertyChanged("KassenNr_Geändert_Abschluss")
        End Set
    End Property

    Private m_AktuelleKundenName As String
    ''' <summary>
    ''' The setter does not announce its own name. It raises the customer button's text and colour
    ''' and the pickup-slot colour, so bindings to those properties re-read them.
    ''' </summary>
    Public Property AktuelleKundenName() As String
        Get
            Return m_AktuelleKundenName
        End Get
        Set(ByVal value As String)
            m_AktuelleKundenName = value
            Me.PropertyChanged("btnKundenText")
            Me.PropertyChanged("btnKundenText_Farbe")
            PropertyChanged("btnAbholfachText_Farbe")
        End Set
    End Property

    Private m_LetzterZahlungsBetrag As Double
    ''' <summary>
    ''' Changing the last payment amount refreshes the window title, so the title can show the new
    ''' value.
    ''' </summary>
    Public Property LetzterZahlungsBetrag() As Double
        Get
            Return m_LetzterZahlungsBetrag
        End Get
        Set(ByVal value As Double)
            m_LetzterZahlungsBetrag = value
            KassenTitelSetzen("", False)
        End Set
    End Property

    Private m_LetzterRückgabeBetrag As Double
    ''' <summary>
    ''' Both the getter and the setter pass the value through UtilDouble.NZ before it is returned or
    ''' stored, and each change refreshes the title.
    ''' </summary>
    Public Property LetzterRückgabeBetrag() As Double
        Get
            Return UtilDouble.NZ(m_LetzterRückgabeBetrag)
        End Get
        Set(ByVal value As Double)
            m_LetzterRückgabeBetrag = UtilDouble.NZ(value)
            KassenTitelSetzen("", False)
        End Set
    End Property

    Private m_KassenTitelAnzeige As String
    Public Property KassenTitelAnzeige() As String
        Get
            Return m_KassenTitelAnzeige
        End Get
        Set(ByVal value As String)
            m_KassenTitelAnzeige = value
            Me.PropertyChanged("KassenTitelAnzeige")
        End Set
    End Property

    Private m_GroesseHauptFenster As Double
    ''' <summary>
    ''' Only TextGroesse is announced here, not GroesseHauptFenster itself, so bindings re-read the
    ''' text size after a window resize.
    ''' </summary>
    Public Property GroesseHauptFenster() As Double
        Get
            Return m_GroesseHauptFenster
        End Get
        Set(ByVal value As Double)
            m_GroesseHauptFenster = value

            Debug.Print(CStr(value))
            Me.PropertyChanged("TextGroesse")
        End Set
    End Property


    ''' <summary>
    ''' These read-only colour and size properties pass values straight through from the global
    ''' defaults. They reflect changes only when a notification for their name is raised.
    ''' </summary>
    ReadOnly Property Hintergrund_Tabelle_NotSelected() As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle_NotSelected
        End Get
    End Property
    ReadOnly Property Hintergrund_Tabelle_Selected() As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle_Selected
        End Get
    End Property
    ReadOnly Property Hintergrund_Tabelle() As String
        Get
            Return VorgabenVerwalten.globalVorgaben.Hintergrund_Tabelle
        End Get
    End Property
    ReadOnly Property TextGroesse_Positionen() As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen
        End Get
    End Property
    ReadOnly Property TextGroesse_Positionen_Selected() As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen_Selected
        End Get
    End Property
    ''' <summary>
    ''' CInt rounds half to even, so a TextGroesse of 12.5 reads as 12 and 13.5 reads as 14. The
    ''' setter sets TextGroesse_Geaendert to True and then False, which raises two change
    ''' notifications in a row as a pulse for listeners.
    ''' </summary>
    Public Property TextGroesse_Int() As Integer
        Get
            Return CInt(TextGroesse)
        End Get
        Set(value As Integer)
            TextGroesse = value
            TextGroesse_Geaendert = True
            TextGroesse_Geaendert = False
        End Set
    End Property

    ''' <summary>
    ''' Backing fields for the size properties. The getters of those properties read the global
    ''' defaults instead of these fields.
    ''' </summary>
    Private m_TextGroesse_Positionen As Double
    Private m_TextGroesse_Positionen_Selected As Double
    Private m_TextGroesse_Int As Integer
    Private m_TextGroesse_Geaendert As Boolean
    Public Property TextGroesse_Geaendert() As Boolean
        Get
            Return m_TextGroesse_Geaendert
        End Get
        Set(ByVal value As Boolean)
            m_TextGroesse_Geaendert = value
            Me.PropertyChanged("TextGroesse_Geaendert")
        End Set
    End Property

    Private m_TextGroesse As Double
    ''' <summary>
    ''' The new size is written into the global defaults as well as the field. The dependent size
    ''' properties are then announced so bindings re-read their values from those defaults.
    ''' </summary>
    Public Property TextGroesse() As Double
        Get
            Return m_TextGroesse
        End Get
        Set(ByVal value As Double)
            m_TextGroesse = value
            VorgabenVerwalten.globalVorgaben.TextGroesse = value
            Me.PropertyChanged("TextGroesse")
            Me.PropertyChanged("TextGroesse_Menü")
            Me.PropertyChanged("TextGroesse_Kleiner")
            Me.PropertyChanged("TextGroesse_Suchen")
            Me.PropertyChanged("TextGroesse_Positionen_MinusZwei")
        End Set
    End Property

    Private m_SpalteNull As String

    ''' <summary>
    ''' Bindable text that is stored and announced here.
    ''' </summary>
    Public Property SpalteNull() As String
        Get
            Return m_SpalteNull
        End Get
        Set(ByVal value As String)
            m_SpalteNull = value
            Me.PropertyChanged("SpalteNull")
        End Set
    End Property

    ReadOnly Property TextGroesse_Menü() As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Menü
        End Get
    End Property
    ReadOnly Property TextGroesse_Kleiner() As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Kleiner
        End Get
    End Property

    Private m_TextGroesse_Menü As Double
    Private m_TextGroesse_Kleiner As Double
    Private m_TextGroesse_Suchen As Double

    ''' <summary>
    ''' The getter copies the global value into the field and prints it to the debug output before
    ''' returning it.
    ''' </summary>
    ReadOnly Property TextGroesse_Suchen() As Double
        Get
            m_TextGroesse_Suchen = VorgabenVerwalten.globalVorgaben.TextGroesse_Suchen
            System.Diagnostics.Debug.Print("text_Suche: " & m_TextGroesse_Suchen.ToString)
            Return m_TextGroesse_Suchen
        End Get
    End Property

    ReadOnly Property TextGroesse_Positionen_MinusZwei() As Double
        Get
            Return VorgabenVerwalten.globalVorgaben.TextGroesse_Positionen_MinusZwei
        End Get

    End Property

    Private m_TextGroesse_Positionen_MinusZwei As Double

    Private m_ManArtikel_VK As Double
    Private m_ManArtikel_MatchCode As String
    Private m_ManArtikel_Mwst As VorgabeWerte.eMwsSatz
    Private m_ManArtikel_Menge As Double

    ''' <summary>
    ''' The ManArtikel_ properties hold the price, text, tax rate and quantity of a manually entered
    ''' item. Each setter announces its own name.
    ''' </summary>
    Public Property ManArtikel_VK() As Double
        Get
            Return m_ManArtikel_VK
        End Get
        Set(ByVal value As Double)
            m_ManArtikel_VK = value
            Me.PropertyChanged("ManArtikel_VK")
        End Set
    End Property

    Public Property ManArtikel_MatchCode() As String
        Get
            Return m_ManArtikel_MatchCode
        End Get
        Set(ByVal value As String)
            m_ManArtikel_MatchCode = value
            Me.PropertyChanged("ManArtikel_MatchCode")
        End Set
    End Property

    Public Property ManArtikel_Mwst() As VorgabeWerte.eMwsSatz
        Get
            Return m_ManArtikel_Mwst
        End Get
        Set(ByVal value As VorgabeWerte.eMwsSatz)
            m_ManArtikel_Mwst = value
            Me.PropertyChanged("ManArtikel_Mwst")
        End Set
    End Property

    Public Property ManArtikel_Menge() As Double
        Get
            Return m_ManArtikel_Menge
        End Get
        Set(ByVal value As Double)
            m_ManArtikel_Menge = value
            Me.PropertyChanged("ManArtikel_Menge")
        End Set
    End Property
    Private m_MwstAuswahlDefaultSetzen As Integer
    ''' <summary>
    ''' Integer bound by the tax-rate selection. Setting it raises its change notification so the
    ''' selection can be reset.
    ''' </summary>
    Public Property MwstAuswahlDefaultSetzen() As Integer
        Get
            Return m_MwstAuswahlDefaultSetzen
        End Get
        Set(ByVal value As Integer)
            m_MwstAuswahlDefaultSetzen = value
            Me.PropertyChanged("MwstAuswahlDefaultSetzen")

        End Set
    End Property
    Private m_MatchcodeAenderung As String
    Public Property MatchCodeAenderung() As String
        Get
            Return m_MatchcodeAenderung
        End Get
        Set(ByVal value As String)
            m_MatchcodeAenderung = value
            Me.PropertyChanged("MatchCodeAenderung")

        End Set
    End Property



    Private m_PersonalNr As Integer
    ''' <summary>
    ''' Values above 1,000,000 are rejected with a message box. In that case the field becomes 0
    ''' (Nothing for Integer) and no change is announced. Otherwise the value also becomes the
    ''' cashier number. For a non-empty number, the matching initials are looked up and stored in
    ''' the first receipt row.
    ''' </summary>
    Public Property PersonalNr() As Integer
        Get
            Return m_PersonalNr
        End Get
        Set(ByVal value As Integer)
            If UtilInt.NZ(value) > 1000000 Then
                EvrovanWpfMsgBox.Show("Kasse", "Initialien", "Bitte geben Sie in dieses Feld die Kassierernummer ein oder wählen Sie einen Kassierer aus", "Ungültige Zeichen", "OK", Nothing)

                m_PersonalNr = Nothing
            Else
                m_PersonalNr = value

                'automatisches Ein- & Ausloggen vorbereiten
                KassiererNr = value

                If Not UtilInt.NumLeer(value) Then

                    Dim sNewInit As String = ""
                    ' sNewInit is filled through the by-reference argument. If nothing is found,
                    ' Initialien falls back to an empty string.
                    VorgabenVerwalten.globalVorgaben.Get_KassiererDaten(m_PersonalNr, sNewInit)
                    ' Setting Initialien also refreshes the title and, for a real value, hides the
                    ' initials prompt and moves focus to the search box.
                    Me.Initialien = UtilString.NZ(sNewInit, "")

                    KassiererNr = m_PersonalNr

                    ' The objBelegeDaten getter creates an instance when there is none, so the row
                    ' count is the check that decides here. With no rows, nothing is written or
                    ' saved.
                    If objBelegeDaten IsNot Nothing AndAlso objBelegeDaten.Rows.Count > 0 Then
                        Dim BelRow As Daten.clsDaten_Belege_Row_Definition = objBelegeDaten.Rows(0)
                        BelRow.KassiererNummer = UtilInt.NZ(KassiererNr, 0)
                        BelRow.Initialien = UtilString.NZ(Initialien, "")

                        ' Saves the row immediately, so the cashier change is stored without
                        ' waiting for the receipt to be finished.
                        objBelegeDaten.Rows(0).Speichern()
                    End If

                End If
                Me.PropertyChanged("PersonalNr")


            End If
        End Set

    End Property

    ''' <summary>
    ''' The placeholder "Bitte wählen" counts as empty, the same as a blank string.
    ''' </summary>
    Public ReadOnly Property InitialenSindLeer() As Boolean
        Get
            Return UtilString.IsStringLeer(Initialien) OrElse Initialien = "Bitte wählen"
        End Get

    End Property
    Private m_Initialien As String
    Public Property Initialien() As String
        Get
            Return m_Initialien
        End Get
        Set(ByVal value As String)
            m_Initialien = value

            Me.PropertyChanged("Initialien")

            KassenTitelSetzen("", False)
            ' The prompt is hidden and focus moves to the search field only for a real choice. A
            ' blank value or the placeholder leaves the prompt as it is.
            If Not UtilString.IsStringLeer(value) AndAlso value <> "Bitte wählen" Then
                SichtBar_Initialien = Windows.Visibility.Hidden
                DoSuchbegriffFocusSetzen(False)

            End If

        End Set

    End Property


    ''' <summary>
    ''' Reads always return False. A value set through the binding is only forwarded to the global
    ''' full-text search setting.
    ''' </summary>
    Public Property MitTextSuche() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            VorgabenVerwalten.globalVorgaben.VolltextSuche_SuchFeld = Value
            Me.PropertyChanged("MitTextSuche")

        End Set
    End Property

    Public Property SuchBegriff() As String
        Get
            Return strSuchBegriff
        End Get
        Set(ByVal value As String)
            strSuchBegriff = value
            Me.PropertyChanged("SuchBegriff")
        End Set
    End Property

    Public Property LetzteBelegNr As Integer

    Private intBelegNr As Integer
    ''' <summary>
    ''' The positions are reloaded through PositionenSetzen before the new receipt number is
    ''' announced, so bindings that react to BelegNr see the matching positions.
    ''' </summary>
    Public Property BelegNr() As Integer
        Get
            Return intBelegNr
        End Get
        Set(ByVal value As Integer)
            intBelegNr = value
            PositionenSetzen()
            Me.PropertyChanged("BelegNr")

        End Set
    End Property
    Private Property m_KassiererNr As Integer

    Public Property KassiererNr() As Integer
        Get
            Return m_KassiererNr
        End Get
        Set(ByVal value As Integer)
            ' The value passes through UtilInt.NZ with 2 as the fallback before it is stored.
            m_KassiererNr = UtilInt.NZ(value, 2)
            Me.PropertyChanged("KassiererNr")

        End Set

    End Property

    Public Property AktuellesDatum As String

    Private m_objBelegeDaten As clsDaten_Belege
    ''' <summary>
    ''' Created on first read, so callers never receive Nothing unless Nothing was explicitly set.
    ''' </summary>
    Public Property objBelegeDaten As clsDaten_Belege
        Get
            If m_objBelegeDaten Is Nothing Then
                m_objBelegeDaten = New clsDaten_Belege()
            End If
            Return m_objBelegeDaten
        End Get
        Set(ByVal value As clsDaten_Belege)
            m_objBelegeDaten = value
        End Set
    End Property


    Private m_objGeparkte As clsUIGeparkteBelege
    ''' <summary>
    ''' Created on first read with this instance as its owner. The KassenNr setter relies on this
    ''' when it assigns the register number.
    ''' </summary>
    Public Property objGeparkte As clsUIGeparkteBelege
        Get
            If m_objGeparkte Is Nothing Then
                m_objGeparkte = New clsUIGeparkteBelege(Me)
            End If
            Return m_objGeparkte
        End Get
        Set(ByVal value As clsUIGeparkteBelege)
            m_objGeparkte = value
        End Set
    End Property

    'zu Parken, ZUm anlegen, Gefunden, Reservierung
    Private Property BeimAnlegen As Boolean


    'Zu Suchen
    Private m_objArtikelSchnellZugriff As clsUIArtikelSchnellZugriff

    Private m_objArtikelGefunden As clsUIGefundeneArtikelAnzeigen
    Private m_objLieferscheinGefunden As clsUILieferschein_Anzeige_Klein
    Private m_objRechnungGefunden As clsUIRechnung_Anzeige_Klein
    Private m_objAnzahlungGefunden As clsUIAnzahlung_Anzeige_Klein
    Private m_objGutschein_Vorgang_Gefunden As clsUIGutschein_ImVorgang_Anzeige_Klein

    Private m_objGutscheinGefunden As clsUIGutschein_Anzeige_Klein
    Private m_objAnzahlung_Anlegen As clsUIAnzahlung_Anlegen

    Private m_objOffeneReservierungenGefunden As clsUIOffen_KundenReservierungen

    Private m_objReservierungenGefunden As clsUIReservierungen_SuchAnzeige_Klein
    Private m_objKassieren As clsUIKassieren

    Private m_objArtikel_DetailsAnzeigen As clsUIArtikel_DetailsAnzeigen
    Private m_objF_Tasten_Verarbeiten As F_Tasten_Verarbeiten

    Private m_objGutscheine_Anlegen As clsUIGutscheine_Anlegen

    Private m_objAuszahlung As clsUiAuszahlungen
    Private m_objEinzahlung As clsUiEinzahlungen

    Private m_objReservierungsAuswahl_OhneAbholschein As clsUIReservierungAnzeigeOhneAbholschein


    Private m_objPositionen As clsUIPositionen_Kasse

    ''' <summary>
    ''' Visibility fields for panels and buttons. Each is backing storage for a property raised to
    ''' the screen.
    ''' </summary>
    Private m_Tools_ZahlungsArtAendernVisibility As Visibility
    Private m_Artikel_DetailsAnzeigenVisibility As Visibility
    Private m_btnManuellerArtikel_Sichtbar As Visibility

    Private m_Haupt_F_TastenVisibility As Visibility 'bleibt collapsed bis eine manuelle Anmeldung stattfindet. 
    'Visible ist erst ab Start Option
    Private m_Haupt_F_Tasten_99_Visibility As Visibility

    Private _PreisEingabe_GrossVisibility As Visibility
    Private _NachlassVisibility As Visibility

    Private m_SuchenVisibility As Visibility
    Private m_ManArtikelVisibility As Visibility
    Private m_Zahlung_DigitalVisibility As Visibility

    Private m_ZahlungVisibility As Visibility
    Private m_MatchAendernVisibility As Visibility


    ''' <summary>
    ''' Enable flags and label text that control which parts of the screen accept input at a given
    ''' moment.
    ''' </summary>
    Private m_AbholfachEnabled As Boolean
    Private m_AbholfachLable As String
    Private m_TerminalNrÄndernMöglich_Enabled As Boolean

    Private m_FunktionsButtonsEnabled As Boolean
    Private m_Artikel_SuchAnzeige_Klein_Enabled As Boolean
    Private m_Artikel_SchnellAuswahl_Enabled As Boolean
    Private m_EinAusButtonsEnabled As Boolean
    Private m_PositionenNotEnabled As Boolean
    Private m_PositionenEnabled As Boolean
    Private m_SuchbegriffEnabled As Boolean

    ''' <summary>
    ''' The FocusSetzen flags below are signals for moving keyboard focus to a specific control,
    ''' such as the new-transaction button, the discount box, voucher creation, the initials field
    ''' or the search field.
    ''' </summary>
    Private m_btnNeuerVorgangVisibility As Visibility
    Private m_PositionenVisibility As Visibility
    Private m_AktuelleZeile As Integer

    Private _btnNeuerVorgangFocusSetzen As Boolean
    Private _tbxNachlassFocusSetzen As Boolean
    Private _GutscheinAnlegenFocusSetzen As Boolean
    Private _InitialienFocusSetzen As Boolean
    Private _SuchBegriffFocusSetzen As Boolean

    '############################################'Gefunden Visibilitys##########################################

    Private m_GeparkteVisibility As Visibility
    Private m_Reservierungen_OhneAbholschein_GefundenVisibility As Visibility
    Private m_Reservierungen_GefundenVisibility As Visibility
    Private m_Anzahlung_GefundenVisibility As Visibility
    Private m_Gutschein_GefundenVisibility As Visibility
    Private m_AnzahlungVisibility As Visibility


    '############################################'Suchbegriff/ Zurück #################################
    Private m_SichtBar_Initialien As Visibility

    '############################################ Detailsanzeige######################################################
    Private _Nachlass As Double
    ''' <summary>
    ''' Caption text for the discount amount and its unit label.
    ''' </summary>
    Private _lblNachlassEinheit_Caption As String
    Private _lblNachlass_Caption As String

    ''' <summary>
    ''' Label texts for the nine staff-selection buttons.
    ''' </summary>
    Private m_lbl_MitArbeiter_btn1 As String
    Private m_lbl_MitArbeiter_btn2 As String
    Private m_lbl_MitArbeiter_btn3 As String
    Private m_lbl_MitArbeiter_btn4 As String
    Private m_lbl_MitArbeiter_btn5 As String
    Private m_lbl_MitArbeiter_btn6 As String
    Private m_lbl_MitArbeiter_btn7 As String
    Private m_lbl_MitArbeiter_btn8 As String
    Private m_lbl_MitArbeiter_btn9 As String

    Private cmd_doRückgabe As UiDelegateCommand

    Private cmd_do99Kasse As UiDelegateCommand


    'Daten-----
    Private m_SperrDatei As clsFileSemaphor


    ''' <summary>
    ''' Keeps a display text so it can be put back later.
    ''' </summary>
    Private MerkeDisplayText As String

    ''' <summary>
    ''' Commands that start the quick search and step backwards and forwards through its results.
    ''' </summary>
    Private cmdSchnellSuche_Start As UiDelegateCommand
    Private cmdSchnellSuche_Zurück As UiDelegateCommand
    Private cmdSchnellSuche_Weiter As UiDelegateCommand

    ''' <summary>
    ''' Public quantity taken from the numeric input, available for the next item to be booked.
    ''' </summary>
    Public MengeAusEingabe As Double

    Private m_GutscheinVisibility As Visibility
    Private m_Lieferschein_Vorgänge_GefundenVisibility As Visibility
    Private m_Lieferschein_GefundenVisibility As Visibility
    Private m_ As Object
    Private m_Rechnung_Vorgänge_GefundenVisibility As Visibility
    Private m_Rechnung_GefundenVisibility As Visibility
    ''' <summary>
    ''' Customer discount value stored for the current transaction.
    ''' </summary>
    Private m_KundenRabatt As Double
    Private cmddoBelegeAddieren As UiDelegateCommand
    Private cmdGoToLibrasCall As UiDelegateCommand

    Private frmTestFenster As testFenster

End Class
