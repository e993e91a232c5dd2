' Exposes the bindable state of the cash-register main screen for a WPF view: lazily created panel
' models, visibility and enabled flags, button texts and colors, focus triggers and staff-button
' labels. Most setters store the value in a backing field and pass the property's own name to
' PropertyChanged. Several setters also push values into other properties, for example
' PositionenVisibility into Haupt_F_TastenVisibility and btnNeuerVorgangVisibility, and
' NachlassVisibility into PreisEingabe_GrossVisibility, with CtrlsAktivieren called at each step.
' Read-only properties are computed on each read from other state or configuration, so a view
' learns of a change only when some setter raises that property's name.
Imports System.Windows.Controls
Imports BelleTra.Artikel
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.Datentypen

Partial Public Class clsUiKasseMain
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Created on first read and given Me as its owner, so a binding never receives Nothing.
    ''' Assigning Nothing through the setter makes the next read build a fresh instance instead of
    ''' returning Nothing. The same lazy pattern is used by most panel properties below.
    ''' </summary>
    Public Property objArtikelSchnellZugriff() As clsUIArtikelSchnellZugriff
        Get
            If m_objArtikelSchnellZugriff Is Nothing Then
                m_objArtikelSchnellZugriff = New clsUIArtikelSchnellZugriff(Me)
            End If
            Return m_objArtikelSchnellZugriff
        End Get
        Set(ByVal value As clsUIArtikelSchnellZugriff)
            m_objArtikelSchnellZugriff = value
            PropertyChanged("objArtikelSchnellZugriff")
        End Set
    End Property
    ''' <summary>
    ''' Same lazy pattern: the first read creates the found-articles panel with Me as owner, and the
    ''' setter replaces it and notifies bindings.
    ''' </summary>
    Public Property objArtikelGefunden() As clsUIGefundeneArtikelAnzeigen
        Get
            If m_objArtikelGefunden Is Nothing Then
                m_objArtikelGefunden = New clsUIGefundeneArtikelAnzeigen(Me)
            End If
            Return m_objArtikelGefunden
        End Get
        Set(ByVal value As clsUIGefundeneArtikelAnzeigen)
            m_objArtikelGefunden = value
            PropertyChanged("objArtikelGefunden")
        End Set
    End Property

    ''' <summary>
    ''' Lazily created like the properties above, so a fresh instance is built whenever the field is
    ''' Nothing at read time.
    ''' </summary>
    Public Property objLieferscheinGefunden() As clsUILieferschein_Anzeige_Klein
        Get
            If m_objLieferscheinGefunden Is Nothing Then
                m_objLieferscheinGefunden = New clsUILieferschein_Anzeige_Klein(Me)
            End If
            Return m_objLieferscheinGefunden
        End Get
        Set(ByVal value As clsUILieferschein_Anzeige_Klein)
            m_objLieferscheinGefunden = value
            PropertyChanged("objLieferscheinGefunden")
        End Set
    End Property

    Public Property objRechnungGefunden() As clsUIRechnung_Anzeige_Klein
        Get
            If m_objRechnungGefunden Is Nothing Then
                m_objRechnungGefunden = New clsUIRechnung_Anzeige_Klein(Me)
            End If
            Return m_objRechnungGefunden
        End Get
        Set(ByVal value As clsUIRechnung_Anzeige_Klein)
            m_objRechnungGefunden = value
            PropertyChanged("objRechnungGefunden")
        End Set
    End Property

    ''' <summary>
    ''' Unlike its neighbours, this getter creates nothing and returns Nothing until a value is
    ''' assigned, so callers and bindings must cope with Nothing.
    ''' </summary>
    Public Property objAnzahlungGefunden() As clsUIAnzahlung_Anzeige_Klein
        Get
            Return m_objAnzahlungGefunden
        End Get
        Set(ByVal value As clsUIAnzahlung_Anzeige_Klein)
            m_objAnzahlungGefunden = value
            PropertyChanged("objAnzahlungGefunden")
        End Set
    End Property
    ''' <summary>
    ''' Lazily created with Me as owner, and the setter notifies bindings.
    ''' </summary>
    Public Property objGutschein_Vorgang_Gefunden() As clsUIGutschein_ImVorgang_Anzeige_Klein
        Get
            If m_objGutschein_Vorgang_Gefunden Is Nothing Then
                m_objGutschein_Vorgang_Gefunden = New clsUIGutschein_ImVorgang_Anzeige_Klein(Me)
            End If
            Return m_objGutschein_Vorgang_Gefunden
        End Get
        Set(ByVal value As clsUIGutschein_ImVorgang_Anzeige_Klein)
            m_objGutschein_Vorgang_Gefunden = value
            PropertyChanged("objGutschein_Vorgang_Gefunden")
        End Set
    End Property

    Public Property objGutscheinGefunden() As clsUIGutschein_Anzeige_Klein
        Get
            If m_objGutscheinGefunden Is Nothing Then
                m_objGutscheinGefunden = New clsUIGutschein_Anzeige_Klein(Me)
            End If
            Return m_objGutscheinGefunden
        End Get
        Set(ByVal value As clsUIGutschein_Anzeige_Klein)
            m_objGutscheinGefunden = value
            PropertyChanged("objGutscheinGefunden")
        End Set
    End Property
    ''' <summary>
    ''' Lazily created with Me as owner, and the setter notifies bindings.
    ''' </summary>
    Public Property objAnzahlung_Anlegen() As clsUIAnzahlung_Anlegen
        Get
            If m_objAnzahlung_Anlegen Is Nothing Then
                m_objAnzahlung_Anlegen = New clsUIAnzahlung_Anlegen(Me)
            End If
            Return m_objAnzahlung_Anlegen
        End Get
        Set(ByVal value As clsUIAnzahlung_Anlegen)
            m_objAnzahlung_Anlegen = value
            PropertyChanged("objAnzahlung_Anlegen")
        End Set
    End Property


    ''' <summary>
    ''' Lazily created with Me as owner, and the setter notifies bindings.
    ''' </summary>
    Public Property objOffeneReservierungenGefunden() As clsUIOffen_KundenReservierungen
        Get
            If m_objOffeneReservierungenGefunden Is Nothing Then
                m_objOffeneReservierungenGefunden = New clsUIOffen_KundenReservierungen(Me)
            End If
            Return m_objOffeneReservierungenGefunden
        End Get
        Set(ByVal value As clsUIOffen_KundenReservierungen)
            m_objOffeneReservierungenGefunden = value
            PropertyChanged("objOffeneReservierungenGefunden")
        End Set
    End Property

    Public Property objReservierungenGefunden() As clsUIReservierungen_SuchAnzeige_Klein
        Get
            If m_objReservierungenGefunden Is Nothing Then
                m_objReservierungenGefunden = New clsUIReservierungen_SuchAnzeige_Klein(Me)
            End If
            Return m_objReservierungenGefunden
        End Get
        Set(ByVal value As clsUIReservierungen_SuchAnzeige_Klein)
            m_objReservierungenGefunden = value
            PropertyChanged("objReservierungenGefunden")
        End Set
    End Property

    ''' <summary>
    ''' Lazily created, but this setter raises no PropertyChanged, so a view bound to the old
    ''' instance keeps showing it after replacement until something else causes a re-read.
    ''' </summary>
    Public Property objKassieren() As clsUIKassieren
        Get
            If m_objKassieren Is Nothing Then
                m_objKassieren = New clsUIKassieren(Me)
            End If
            Return m_objKassieren
        End Get
        Set(ByVal value As clsUIKassieren)
            m_objKassieren = value
        End Set
    End Property

    ''' <summary>
    ''' Lazily created, and like objKassieren its setter raises no notification.
    ''' </summary>
    Public Property objArtikel_DetailsAnzeigen() As clsUIArtikel_DetailsAnzeigen
        Get
            If m_objArtikel_DetailsAnzeigen Is Nothing Then
                m_objArtikel_DetailsAnzeigen = New clsUIArtikel_DetailsAnzeigen(Me)
            End If
            Return m_objArtikel_DetailsAnzeigen
        End Get
        Set(ByVal value As clsUIArtikel_DetailsAnzeigen)
            m_objArtikel_DetailsAnzeigen = value
        End Set
    End Property

    ''' <summary>
    ''' Lazily created, and the setter raises no notification. Haupt_F_TastenVisibility reads this
    ''' property, so showing the main function keys can trigger its creation.
    ''' </summary>
    Public Property objF_Tasten_Verarbeiten() As F_Tasten_Verarbeiten
        Get
            If m_objF_Tasten_Verarbeiten Is Nothing Then
                m_objF_Tasten_Verarbeiten = New F_Tasten_Verarbeiten(Me)
            End If
            Return m_objF_Tasten_Verarbeiten
        End Get
        Set(ByVal value As F_Tasten_Verarbeiten)
            m_objF_Tasten_Verarbeiten = value
        End Set
    End Property


    Public Property objGutscheine_Anlegen() As clsUIGutscheine_Anlegen
        Get
            If m_objGutscheine_Anlegen Is Nothing Then
                m_objGutscheine_Anlegen = New clsUIGutscheine_Anlegen(Me)
            End If
            Return m_objGutscheine_Anlegen
        End Get
        Set(ByVal value As clsUIGutscheine_Anlegen)
            m_objGutscheine_Anlegen = value
            PropertyChanged("objGutscheine_Anlegen")
        End Set
    End Property

    ''' <summary>
    ''' No lazy creation: the value stays Nothing until assigned.
    ''' </summary>
    Public Property objAuszahlung() As clsUiAuszahlungen
        Get
            Return m_objAuszahlung
        End Get
        Set(ByVal value As clsUiAuszahlungen)
            m_objAuszahlung = value
            PropertyChanged("objAuszahlung")
        End Set
    End Property

    ''' <summary>
    ''' Lazily created with Me as owner, and the setter notifies bindings.
    ''' </summary>
    Public Property objEinzahlung() As clsUiEinzahlungen
        Get
            If m_objEinzahlung Is Nothing Then
                m_objEinzahlung = New clsUiEinzahlungen(Me)
            End If
            Return m_objEinzahlung
        End Get
        Set(ByVal value As clsUiEinzahlungen)
            m_objEinzahlung = value
            PropertyChanged("objEinzahlung")
        End Set
    End Property

    ''' <summary>
    ''' No lazy creation: the value stays Nothing until assigned.
    ''' </summary>
    Public Property objReservierungsAuswahl_OhneAbholschein() As clsUIReservierungAnzeigeOhneAbholschein
        Get
            Return m_objReservierungsAuswahl_OhneAbholschein
        End Get
        Set(ByVal value As clsUIReservierungAnzeigeOhneAbholschein)
            m_objReservierungsAuswahl_OhneAbholschein = value
            PropertyChanged("objReservierungsAuswahl_OhneAbholschein")
        End Set
    End Property

    ''' <summary>
    ''' Lazily created with Me as owner, and the setter notifies bindings.
    ''' </summary>
    Public Property objPositionen() As clsUIPositionen_Kasse
        Get
            If m_objPositionen Is Nothing Then
                m_objPositionen = New clsUIPositionen_Kasse(Me)
            End If
            Return m_objPositionen
        End Get
        Set(ByVal value As clsUIPositionen_Kasse)
            m_objPositionen = value
            PropertyChanged("objPositionen")
        End Set
    End Property


    ''' <summary>
    ''' Plain auto-properties that default to False and raise no notification, so they act only as
    ''' internal markers and are not bound display state.
    ''' </summary>
    Public Property LSWurdeEingefügt() As Boolean
    Public Property RGWurdeEingefügt() As Boolean
    Public Property NeuerGutscheinWurdeEingefügt() As Boolean
    Public Property AktiverGutscheinWurdeEingefügt() As Boolean
    Public Property AnzahlungWurdeEingefügt() As Boolean


    ''' <summary>
    ''' Derived on each read from AktuelleKundenName through UtilString.IsStringLeer. For example,
    ''' an empty name yields "Kunde suchen" and any other name yields "Kunde zugeordnet". No setter
    ''' in this file raises btnKundenText, so whoever changes the customer name must notify for it.
    ''' </summary>
    Public ReadOnly Property btnKundenText() As String
        Get
            If UtilString.IsStringLeer(AktuelleKundenName) Then
                Return "Kunde suchen"
            Else
                Return "Kunde zugeordnet"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns a color name as text, which the view uses for the pickup-compartment button. The
    ''' AbholfachEnabled setter raises only "AbholfachEnabled", so a binding to this color is not
    ''' told of the change by this file.
    ''' </summary>
    Public ReadOnly Property btnAbholfachText_Farbe() As String
        Get
            If AbholfachEnabled = False Then
                Return "Gray"
            Else
                Return "Green"
            End If
        End Get
    End Property


    ''' <summary>
    ''' Compares against the literal text returned by btnKundenText, so the two strings must stay
    ''' identical. If one literal is changed without the other, the color stays "Green" even when no
    ''' customer is assigned.
    ''' </summary>
    Public ReadOnly Property btnKundenText_Farbe() As String
        Get
            If btnKundenText = "Kunde suchen" Then
                Return "Black"
            Else
                Return "Green"
            End If
        End Get
    End Property


    ''' <summary>
    ''' Plain stored visibility with notification and no side effects.
    ''' </summary>
    Public Property Tools_ZahlungsArtAendernVisibility() As System.Windows.Visibility
        Get
            Return m_Tools_ZahlungsArtAendernVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_Tools_ZahlungsArtAendernVisibility = Value
            PropertyChanged("Tools_ZahlungsArtAendernVisibility")
        End Set
    End Property
    Public Property Artikel_DetailsAnzeigenVisibility() As System.Windows.Visibility
        Get
            Return m_Artikel_DetailsAnzeigenVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_Artikel_DetailsAnzeigenVisibility = Value
            PropertyChanged("Artikel_DetailsAnzeigenVisibility")
        End Set
    End Property


    ''' <summary>
    ''' Usually set indirectly by the Haupt_F_TastenVisibility setter rather than directly.
    ''' </summary>
    Public Property btnManuellerArtikel_Sichtbar() As System.Windows.Visibility
        Get
            Return m_btnManuellerArtikel_Sichtbar
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_btnManuellerArtikel_Sichtbar = Value
            PropertyChanged("btnManuellerArtikel_Sichtbar")
        End Set
    End Property


    ''' <summary>
    ''' Showing the main function keys shows the manual-article button only when
    ''' objF_Tasten_Verarbeiten allows manual articles. Only in that case is
    ''' Haupt_F_Tasten_99_Visibility also set to Visible, and that setter may still suppress it. Any
    ''' value other than Visible hides the manual-article button but leaves
    ''' Haupt_F_Tasten_99_Visibility unchanged.
    ''' </summary>
    Public Property Haupt_F_TastenVisibility() As System.Windows.Visibility
        Get
            Return m_Haupt_F_TastenVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_Haupt_F_TastenVisibility = Value
            If Value = Windows.Visibility.Visible Then
                ' Reading objF_Tasten_Verarbeiten here creates it on first use, with Me as owner.
                If Me.objF_Tasten_Verarbeiten.ManuellerArtikelEnabled Then
                    btnManuellerArtikel_Sichtbar = Windows.Visibility.Visible
                    Haupt_F_Tasten_99_Visibility = Windows.Visibility.Visible
                Else
                    btnManuellerArtikel_Sichtbar = AnzeigeAusblenden
                End If
            Else
                btnManuellerArtikel_Sichtbar = AnzeigeAusblenden
            End If
            PropertyChanged("Haupt_F_TastenVisibility")
        End Set
    End Property
    Public Property Haupt_F_Tasten_99_Visibility() As System.Windows.Visibility
        Get
            Return m_Haupt_F_Tasten_99_Visibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)


            ' The configuration flag overrides the caller. For example, setting Visible while
            ' Kasse99Aktiv is False stores AnzeigeAusblenden instead. The notification is raised
            ' in both cases.
            If Not VorgabenVerwalten.globalVorgaben.Kasse99Aktiv Then
                m_Haupt_F_Tasten_99_Visibility = AnzeigeAusblenden
            Else
                m_Haupt_F_Tasten_99_Visibility = Value
            End If

            PropertyChanged("Haupt_F_Tasten_99_Visibility")
        End Set
    End Property


    Public Property PreisEingabe_GrossVisibility() As System.Windows.Visibility
        Get
            Return _PreisEingabe_GrossVisibility
        End Get
        Set(ByVal value As System.Windows.Visibility)
            ' The value is stored and announced before CtrlsAktivieren runs. Visible disables the
            ' other controls while the large price entry is open, and Hidden or Collapsed
            ' re-enables them.
            _PreisEingabe_GrossVisibility = value
            PropertyChanged("PreisEingabe_GrossVisibility")
            If value = Windows.Visibility.Visible Then
                CtrlsAktivieren(False)
            Else
                CtrlsAktivieren(True)
            End If
        End Set
    End Property

    Public Property NachlassVisibility() As System.Windows.Visibility
        Get
            Return _NachlassVisibility
        End Get
        Set(ByVal value As System.Windows.Visibility)
            ' Uses the same enable and disable rule as PreisEingabe_GrossVisibility. When
            ' VKPreisEingabe_Gross is on, the value is mirrored there as well, so CtrlsAktivieren
            ' runs a second time with the same argument.
            _NachlassVisibility = value
            PropertyChanged("NachlassVisibility")
            If value = Windows.Visibility.Visible Then
                CtrlsAktivieren(False)
            Else
                CtrlsAktivieren(True)
            End If
            ' When the large price entry is configured, the discount overlay and the large entry
            ' open and close together.
            If VorgabenVerwalten.globalVorgaben.VKPreisEingabe_Gross Then
                Me.PreisEingabe_GrossVisibility = value

                ' On opening, ErsteEingabe is set so the large entry knows the next keystroke is
                ' the first of this input.
                If Me.PreisEingabe_GrossVisibility = Windows.Visibility.Visible Then
                    Me.Obj_PreisEingabeGross.ErsteEingabe = True
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Always returns Visible. The local variable does not influence the result.
    ''' </summary>
    Public ReadOnly Property AbholfachVisibility() As System.Windows.Visibility
        Get
            Dim IstEvrovan As Boolean = False

            Return Windows.Visibility.Visible
        End Get
    End Property


    Public Property SuchenVisibility() As System.Windows.Visibility
        Get
            Return m_SuchenVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_SuchenVisibility = Value
            PropertyChanged("SuchenVisibility")
        End Set
    End Property
    ''' <summary>
    ''' Resets the manual-article entry to its starting values: empty match code, quantity 1, price
    ''' 0 and ManArtikel_Mwst 2.
    ''' </summary>
    Private Sub MauelleArtikelAnlageInit()
        ManArtikel_MatchCode = ""
        ManArtikel_Menge = 1
        ManArtikel_VK = 0
        Dim IstEvrovan As Boolean = False
        ManArtikel_Mwst = 2

    End Sub

    Public Property ManArtikelVisibility() As System.Windows.Visibility
        Get
            Return m_ManArtikelVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            ' The reset runs on every assignment, including hiding, so the manual-article fields
            ' are cleared both when the panel opens and when it closes.
            m_ManArtikelVisibility = Value
            PropertyChanged("ManArtikelVisibility")
            MauelleArtikelAnlageInit()
        End Set
    End Property

    Public Property Zahlung_DigitalVisibility() As System.Windows.Visibility
        Get
            Return m_Zahlung_DigitalVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_Zahlung_DigitalVisibility = Value
            PropertyChanged("Zahlung_DigitalVisibility")
        End Set
    End Property

    ''' <summary>
    ''' With DigitalerBon on, the requested value goes to Zahlung_DigitalVisibility instead. The own
    ''' field is overwritten with AnzeigeAusblenden and "ZahlungVisibility" is not raised. For
    ''' example, setting Visible then shows the digital payment panel, while this getter returns
    ''' AnzeigeAusblenden.
    ''' </summary>
    Public Property ZahlungVisibility() As System.Windows.Visibility
        Get
            Return m_ZahlungVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_ZahlungVisibility = Value
            If VorgabenVerwalten.globalVorgaben.DigitalerBon Then
                Me.Zahlung_DigitalVisibility = Value
                m_ZahlungVisibility = AnzeigeAusblenden
            Else
                PropertyChanged("ZahlungVisibility")
            End If
        End Set
    End Property
    Public Property MatchAendernVisibility() As System.Windows.Visibility
        Get
            Return m_MatchAendernVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_MatchAendernVisibility = Value
            PropertyChanged("MatchAendernVisibility")
        End Set
    End Property

    ''' <summary>
    ''' Only "AbholfachEnabled" is raised, not btnAbholfachText_Farbe, which is derived from it.
    ''' </summary>
    Public Property AbholfachEnabled() As Boolean
        Get
            Return m_AbholfachEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_AbholfachEnabled = Value
            PropertyChanged("AbholfachEnabled")
        End Set
    End Property


    Public Property AbholfachLable() As String
        Get
            Return m_AbholfachLable
        End Get
        Set(ByVal Value As String)
            m_AbholfachLable = Value
            PropertyChanged("AbholfachLable")
        End Set
    End Property
    Public Property TerminalNrÄndernMöglich_Enabled() As Boolean
        Get
            Return m_TerminalNrÄndernMöglich_Enabled
        End Get
        Set(ByVal Value As Boolean)
            m_TerminalNrÄndernMöglich_Enabled = Value
            PropertyChanged("TerminalNrÄndernMöglich_Enabled")
        End Set
    End Property


    ''' <summary>
    ''' Plain stored flag with notification. It is not tied to the other enabled flags in this file.
    ''' </summary>
    Public Property FunktionsButtonsEnabled() As Boolean
        Get
            Return m_FunktionsButtonsEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_FunktionsButtonsEnabled = Value
            PropertyChanged("FunktionsButtonsEnabled")
        End Set
    End Property

    Public Property Artikel_SuchAnzeige_Klein_Enabled() As Boolean
        Get
            Return m_Artikel_SuchAnzeige_Klein_Enabled
        End Get
        Set(ByVal Value As Boolean)
            m_Artikel_SuchAnzeige_Klein_Enabled = Value
            PropertyChanged("Artikel_SuchAnzeige_Klein_Enabled")
        End Set
    End Property

    Public Property Artikel_SchnellAuswahl_Enabled() As Boolean
        Get
            Return m_Artikel_SchnellAuswahl_Enabled
        End Get
        Set(ByVal Value As Boolean)
            m_Artikel_SchnellAuswahl_Enabled = Value
            PropertyChanged("Artikel_SchnellAuswahl_Enabled")
        End Set
    End Property

    ''' <summary>
    ''' Cleared by the setters of the found-reservation, down-payment and voucher panels whenever
    ''' they become Visible. Those setters never set it back to True.
    ''' </summary>
    Public Property EinAusButtonsEnabled() As Boolean
        Get
            Return m_EinAusButtonsEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_EinAusButtonsEnabled = Value
            PropertyChanged("EinAusButtonsEnabled")
        End Set
    End Property

    ''' <summary>
    ''' True only when positions are disabled and the new-transaction button is Visible. For
    ''' example, PositionenEnabled False with the button Visible gives True, and the same with the
    ''' button Hidden gives False. Only the PositionenEnabled setter raises this name; the
    ''' btnNeuerVorgangVisibility setter does not.
    ''' </summary>
    Public ReadOnly Property PositionenNotEnabled() As Boolean
        Get
            Return Not PositionenEnabled AndAlso btnNeuerVorgangVisibility = Windows.Visibility.Visible
        End Get
    End Property

    ''' <summary>
    ''' Depends only on configuration, so it is fixed for the lifetime of the configuration.
    ''' Collapsed removes the element from layout rather than just hiding it.
    ''' </summary>
    Public ReadOnly Property ECCashAbschlussMoeglich() As System.Windows.Visibility
        Get
            If VorgabenVerwalten.globalVorgaben.EasyZVT_Konf_KasseDruck Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Collapsed
            End If

        End Get
    End Property

    ''' <summary>
    ''' Always Collapsed, whatever the configuration.
    ''' </summary>
    Public ReadOnly Property AnzahlungVerrechnenVisibility() As System.Windows.Visibility
        Get
            Dim IstEvrovan As Boolean = False
            Return Windows.Visibility.Collapsed
        End Get
    End Property

    ''' <summary>
    ''' Always Visible.
    ''' </summary>
    Public ReadOnly Property LiBraSModusVisibility() As System.Windows.Visibility
        Get
            Dim IstEvrovan As Boolean = False
            Return Windows.Visibility.Visible
        End Get
    End Property


    ''' <summary>
    ''' The search field is enabled or disabled together with the positions. Both this property and
    ''' the derived PositionenNotEnabled are announced afterwards.
    ''' </summary>
    Public Property PositionenEnabled() As Boolean
        Get
            Return m_PositionenEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_PositionenEnabled = Value
            SuchbegriffEnabled = Value
            PropertyChanged("PositionenEnabled")
            PropertyChanged("PositionenNotEnabled")
        End Set
    End Property


    Public Property SuchbegriffEnabled() As Boolean
        Get
            Return m_SuchbegriffEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_SuchbegriffEnabled = Value
            PropertyChanged("SuchbegriffEnabled")
        End Set
    End Property

    ''' <summary>
    ''' When MitArbeiterSchalterAnzeigen is on, the staff-login button follows the new-transaction
    ''' button. Otherwise it is Collapsed. The btnNeuerVorgangVisibility setter raises this name so
    ''' the binding stays current.
    ''' </summary>
    Public ReadOnly Property btnMitarbeiterLoginVisibility() As System.Windows.Visibility
        Get
            If VorgabenVerwalten.globalVorgaben.MitArbeiterSchalterAnzeigen Then
                Return btnNeuerVorgangVisibility
            Else
                Return Windows.Visibility.Collapsed
            End If
        End Get
    End Property


    ''' <summary>
    ''' Also raises btnMitarbeiterLoginVisibility because that value is derived from this one.
    ''' </summary>
    Public Property btnNeuerVorgangVisibility() As System.Windows.Visibility
        Get
            Return m_btnNeuerVorgangVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_btnNeuerVorgangVisibility = Value
            PropertyChanged("btnNeuerVorgangVisibility")
            PropertyChanged("btnMitarbeiterLoginVisibility")
        End Set
    End Property

    ''' <summary>
    ''' Passes the same value to Haupt_F_TastenVisibility, with its cascade, before switching the
    ''' new-transaction button.
    ''' </summary>
    Public Property PositionenVisibility() As System.Windows.Visibility
        Get
            Return m_PositionenVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_PositionenVisibility = Value
            Me.Haupt_F_TastenVisibility = Value
            ' Only Hidden shows the new-transaction button. Visible or Collapsed positions both
            ' hide it, so collapsing the positions leaves neither visible.
            If Value = Windows.Visibility.Hidden Then
                btnNeuerVorgangVisibility = Windows.Visibility.Visible
            Else
                btnNeuerVorgangVisibility = Windows.Visibility.Hidden

            End If
            PropertyChanged("PositionenVisibility")
        End Set
    End Property

    Public Property AktuelleZeile() As Integer
        Get
            Return m_AktuelleZeile
        End Get
        Set(ByVal Value As Integer)
            ' The view is notified first, then ArtikelInfosAnzeigen refreshes the article
            ' information. This happens on every assignment, even when the row number is
            ' unchanged.
            m_AktuelleZeile = Value
            PropertyChanged("AktuelleZeile")
            Me.ArtikelInfosAnzeigen()
        End Set
    End Property

    ''' <summary>
    ''' Focus triggers raise PropertyChanged on each assignment, even when the value does not
    ''' change. Assigning True twice therefore notifies twice.
    ''' </summary>
    Public Property btnNeuerVorgangFocusSetzen() As Boolean
        Get
            Return _btnNeuerVorgangFocusSetzen
        End Get
        Set(ByVal Value As Boolean)
            _btnNeuerVorgangFocusSetzen = Value
            PropertyChanged("btnNeuerVorgangFocusSetzen")
        End Set
    End Property
    ''' <summary>
    ''' Same focus-trigger pattern as btnNeuerVorgangFocusSetzen.
    ''' </summary>
    Public Property tbxNachlassFocusSetzen() As Boolean
        Get
            Return _tbxNachlassFocusSetzen
        End Get
        Set(ByVal Value As Boolean)
            _tbxNachlassFocusSetzen = Value
            PropertyChanged("tbxNachlassFocusSetzen")
        End Set
    End Property

    Public Property GutscheinAnlegenFocusSetzen() As Boolean
        Get
            Return _GutscheinAnlegenFocusSetzen
        End Get
        Set(ByVal Value As Boolean)
            _GutscheinAnlegenFocusSetzen = Value
            PropertyChanged("GutscheinAnlegenFocusSetzen")
        End Set
    End Property

    Public Property InitialienFocusSetzen() As Boolean
        Get
            Return _InitialienFocusSetzen
        End Get
        Set(ByVal Value As Boolean)
            _InitialienFocusSetzen = Value
            PropertyChanged("InitialienFocusSetzen")
        End Set
    End Property

    ''' <summary>
    ''' Same focus-trigger pattern as btnNeuerVorgangFocusSetzen.
    ''' </summary>
    Public Property SuchBegriffFocusSetzen() As Boolean
        Get
            Return _SuchBegriffFocusSetzen
        End Get
        Set(ByVal Value As Boolean)
            _SuchBegriffFocusSetzen = Value
            PropertyChanged("SuchBegriffFocusSetzen")
        End Set
    End Property
    Public Property GeparkteVisibility() As System.Windows.Visibility
        Get
            Return m_GeparkteVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_GeparkteVisibility = Value
            PropertyChanged("GeparkteVisibility")

        End Set
    End Property

    Public Property Reservierungen_OhneAbholschein_GefundenVisibility() As System.Windows.Visibility
        Get
            Return m_Reservierungen_OhneAbholschein_GefundenVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            ' Showing the list disables the in/out buttons. Hiding it leaves EinAusButtonsEnabled
            ' unchanged, so re-enabling must happen elsewhere. The same rule holds for the
            ' found-panel setters below.
            If Value = Windows.Visibility.Visible Then
                EinAusButtonsEnabled = False
            End If
            m_Reservierungen_OhneAbholschein_GefundenVisibility = Value
            PropertyChanged("Reservierungen_OhneAbholschein_GefundenVisibility")
        End Set
    End Property

    Public Property Reservierungen_GefundenVisibility() As System.Windows.Visibility
        Get
            Return m_Reservierungen_GefundenVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_Reservierungen_GefundenVisibility = Value
            ' Visible disables the in/out buttons, and other values leave them unchanged.
            If Value = Windows.Visibility.Visible Then
                EinAusButtonsEnabled = False
            End If
            PropertyChanged("Reservierungen_GefundenVisibility")
        End Set
    End Property
    Public Property Anzahlung_GefundenVisibility() As System.Windows.Visibility
        Get
            Return m_Anzahlung_GefundenVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_Anzahlung_GefundenVisibility = Value
            ' Visible disables the in/out buttons, and other values leave them unchanged.
            If Value = Windows.Visibility.Visible Then
                EinAusButtonsEnabled = False
            End If
            PropertyChanged("Anzahlung_GefundenVisibility")
        End Set
    End Property
    Public Property Gutschein_GefundenVisibility() As System.Windows.Visibility
        Get
            Return m_Gutschein_GefundenVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_Gutschein_GefundenVisibility = Value
            ' Visible disables the in/out buttons, and other values leave them unchanged.
            If Value = Windows.Visibility.Visible Then
                EinAusButtonsEnabled = False
            End If
            PropertyChanged("Gutschein_GefundenVisibility")

        End Set
    End Property
    Public Property AnzahlungVisibility() As System.Windows.Visibility
        Get
            Return m_AnzahlungVisibility
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_AnzahlungVisibility = Value
            ' Visible disables the in/out buttons, and other values leave them unchanged.
            If Value = Windows.Visibility.Visible Then
                EinAusButtonsEnabled = False
            End If
            PropertyChanged("AnzahlungVisibility")
        End Set
    End Property
    ''' <summary>
    ''' Auto-property with no notification, defaulting to False.
    ''' </summary>
    Public Property Beleg_WurdeAusgeparkt() As Boolean


    ''' <summary>
    ''' Always returns Visible. The local variable does not influence the result.
    ''' </summary>
    Public ReadOnly Property SichtBar_Belletra() As System.Windows.Visibility
        Get
            Dim IstEvrovan As Boolean = True
            Return Windows.Visibility.Visible
        End Get

    End Property
    ''' <summary>
    ''' Always returns Hidden, so bound elements keep their layout space but are not shown.
    ''' </summary>
    Public ReadOnly Property SichtBar_Evrovan() As System.Windows.Visibility
        Get
            Dim IstEvrovan As Boolean = False
            Return Windows.Visibility.Hidden

        End Get

    End Property
    Public Property SichtBar_Initialien() As System.Windows.Visibility
        Get
            Return m_SichtBar_Initialien
        End Get
        Set(ByVal Value As System.Windows.Visibility)
            m_SichtBar_Initialien = Value
            PropertyChanged("SichtBar_Initialien")
        End Set
    End Property

    ''' <summary>
    ''' Private auto-properties. _NachlassGrpText backs NachlassGrpText, and the others hold
    ''' references to TextBox controls of the form.
    ''' </summary>
    Private Property _NachlassGrpText() As String
    Private Property SuchFeldInForm() As TextBox
    Private Property NachlassFeldInForm() As TextBox
    Private Property MatchCodeFeldInForm() As TextBox
    Private Property ManArtikel_MatchCodeFeldInForm() As TextBox
    Private Property ManArtikel_VKFeldInForm() As TextBox


    Public Property NachlassGrpText() As String
        Get
            Return _NachlassGrpText
        End Get
        Set(ByVal value As String)
            _NachlassGrpText = value
            PropertyChanged("NachlassGrpText")
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as a Double and passed on unchanged. No rounding or range check happens
    ''' here.
    ''' </summary>
    Public Property Nachlass() As Double
        Get
            Return _Nachlass
        End Get
        Set(ByVal value As Double)
            _Nachlass = value
            PropertyChanged("Nachlass")
        End Set
    End Property

    Public Property lblNachlassEinheit_Caption() As String
        Get
            Return _lblNachlassEinheit_Caption
        End Get
        Set(ByVal value As String)
            _lblNachlassEinheit_Caption = value
            PropertyChanged("lblNachlassEinheit_Caption")
        End Set
    End Property

    Public Property lblNachlass_Caption() As String
        Get
            Return _lblNachlass_Caption
        End Get
        Set(ByVal value As String)
            _lblNachlass_Caption = value
            PropertyChanged("lblNachlass_Caption")
        End Set
    End Property
    ''' <summary>
    ''' A staff button is shown only when its label is non-empty. In Visual Basic, comparing Nothing
    ''' with "" is True, so an unset label also gives Hidden. Hidden keeps the button's place in the
    ''' grid. Buttons 2 to 9 follow the same rule.
    ''' </summary>
    Public ReadOnly Property vis_MitArbeiter_btn1() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn1 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same rule as button 1, using lbl_MitArbeiter_btn2.
    ''' </summary>
    Public ReadOnly Property vis_MitArbeiter_btn2() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn2 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property
    Public ReadOnly Property vis_MitArbeiter_btn3() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn3 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property
    Public ReadOnly Property vis_MitArbeiter_btn4() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn4 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property
    Public ReadOnly Property vis_MitArbeiter_btn5() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn5 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same rule as button 1, using lbl_MitArbeiter_btn6.
    ''' </summary>
    Public ReadOnly Property vis_MitArbeiter_btn6() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn6 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property

    Public ReadOnly Property vis_MitArbeiter_btn7() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn7 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property

    Public ReadOnly Property vis_MitArbeiter_btn8() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn8 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same rule as button 1, using lbl_MitArbeiter_btn9.
    ''' </summary>
    Public ReadOnly Property vis_MitArbeiter_btn9() As System.Windows.Visibility
        Get
            If Not lbl_MitArbeiter_btn9 = "" Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Hidden
            End If
        End Get
    End Property
    ''' <summary>
    ''' The setter raises only the label's name, not vis_MitArbeiter_btn1. A view bound to the
    ''' visibility is not told by this file when the label goes from empty to filled. The same holds
    ''' for labels 2 to 9.
    ''' </summary>
    Public Property lbl_MitArbeiter_btn1() As String
        Get
            Return m_lbl_MitArbeiter_btn1
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn1 = Value
            PropertyChanged("lbl_MitArbeiter_btn1")
        End Set
    End Property

    Public Property lbl_MitArbeiter_btn2() As String
        Get
            Return m_lbl_MitArbeiter_btn2
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn2 = Value
            PropertyChanged("lbl_MitArbeiter_btn2")
        End Set
    End Property
    Public Property lbl_MitArbeiter_btn3() As String
        Get
            Return m_lbl_MitArbeiter_btn3
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn3 = Value
            PropertyChanged("lbl_MitArbeiter_btn3")
        End Set
    End Property
    Public Property lbl_MitArbeiter_btn4() As String
        Get
            Return m_lbl_MitArbeiter_btn4
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn4 = Value
            PropertyChanged("lbl_MitArbeiter_btn4")
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as lbl_MitArbeiter_btn1, paired with vis_MitArbeiter_btn5.
    ''' </summary>
    Public Property lbl_MitArbeiter_btn5() As String
        Get
            Return m_lbl_MitArbeiter_btn5
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn5 = Value
            PropertyChanged("lbl_MitArbeiter_btn5")
        End Set
    End Property
    Public Property lbl_MitArbeiter_btn6() As String
        Get
            Return m_lbl_MitArbeiter_btn6
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn6 = Value
            PropertyChanged("lbl_MitArbeiter_btn6")
        End Set
    End Property

    Public Property lbl_MitArbeiter_btn7() As String
        Get
            Return m_lbl_MitArbeiter_btn7
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn7 = Value
            PropertyChanged("lbl_MitArbeiter_btn7")
        End Set
    End Property
    Public Property lbl_MitArbeiter_btn8() As String
        Get
            Return m_lbl_MitArbeiter_btn8
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn8 = Value
            PropertyChanged("lbl_MitArbeiter_btn8")
        End Set
    End Property
    ''' <summary>
    ''' The last of the nine label slots, paired with vis_MitArbeiter_btn9. It likewise raises only
    ''' its own name.
    ''' </summary>
    Public Property lbl_MitArbeiter_btn9() As String
        Get
            Return m_lbl_MitArbeiter_btn9
        End Get
        Set(ByVal Value As String)
            m_lbl_MitArbeiter_btn9 = Value
            PropertyChanged("lbl_MitArbeiter_btn9")
        End Set
    End Property

End Class
