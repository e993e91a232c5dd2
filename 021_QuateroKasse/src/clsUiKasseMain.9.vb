' Supplies the command and view-model objects that the point-of-sale main window binds to. A
' key-handling class wraps each register action in a UiDelegateCommand that is created on first
' read, and separate view models serve the large price entry, the article detail panel and the
' article search results. Each of them keeps the clsUiKasseMain instance passed to its constructor
' and works by setting that instance's visibility values, focus requests and button enablement, so
' the main form holds the state they share. Checkout, manual article entry and match code editing
' hide the search area and disable the function buttons when they open, and their OK or cancel
' paths show the search area again, enable the buttons and return focus to the search term. The
' view models raise PropertyChanged through a privately named event so bound controls refresh, and
' some setters also raise the names of values derived from them.
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports Quatero.Basis

Partial Public Class clsUiKasseMain
    Implements INotifyPropertyChanged


    Partial Public Class F_Tasten_Verarbeiten

        ''' <summary>
        ''' Every handler in this class reads and changes state through this reference, so it must
        ''' be set before any command executes.
        ''' </summary>
        Public Sub New(hauptForm As clsUiKasseMain)
            m_HauptForm = hauptForm
        End Sub

#Region "Kassenfunktionen"
        ''' <summary>
        ''' The command is built on the first read and the same instance is returned afterwards, so
        ''' a binding always gets a stable object; every do... property below follows this pattern.
        ''' </summary>
        Public ReadOnly Property doLetzterBon() As System.Windows.Input.ICommand
            Get
                If cmdLetzterBon Is Nothing Then
                    cmdLetzterBon = New UiDelegateCommand(AddressOf EXECLetzterBon)
                End If
                Return cmdLetzterBon
            End Get
        End Property

        Public Sub EXECAusparken()
            m_HauptForm.BelegAusParken()
        End Sub

        Public ReadOnly Property doAusparken() As System.Windows.Input.ICommand
            Get
                If cmdAusparken Is Nothing Then
                    cmdAusparken = New UiDelegateCommand(AddressOf EXECAusparken)
                End If
                Return cmdAusparken
            End Get
        End Property

        ''' <summary>
        ''' Checkout has three outcomes: an error box when payment was already clicked, a hint when
        ''' the receipt has no positions or an open discount panel, and otherwise the start of
        ''' payment.
        ''' </summary>
        Public Sub EXECKassieren()


            ' BezahltWurdeGeklickt works as a latch: after one successful start, every later click
            ' lands in the error branch instead of starting a second payment.
            If m_HauptForm.BezahltWurdeGeklickt = False Then
                If m_HauptForm.PositionenVorhanden Then
                    ' An open discount or price panel must be finished first; focus goes back to
                    ' its field so the user can complete the entry.
                    If m_HauptForm.NachlassVisibility = Visibility.Visible Then
                        EvrovanWpfMsgBox.Show("Kasse", "Kassieren_Starten", "Nachlass bzw. Preiseingabe muss noch abgeschlossen werden.", "Nachlass nicht fertig", "OK")
                        m_HauptForm.DoTbxNachlassFocusSetzen()
                    Else

                        ' Both latches are set before anything else runs, so a repeated click
                        ' during the following steps already takes the error branch.
                        m_HauptForm.BezahltWurdeGeklickt = True
                        m_HauptForm.StornoWurdeGeklickt = True

                        ' The receipt total is refreshed before payment begins, so the amount
                        ' shown matches the current positions.
                        m_HauptForm.objPositionen.AnzeigeBelegSummeAktualisieren()

                        m_HauptForm.SeitenLeisteBreiteSetzen(False)

                        ' The function buttons stay disabled while payment runs, so no other
                        ' register action can change the receipt meanwhile.
                        m_HauptForm.FunktionsButtonsEnabled = False

                        m_HauptForm.objKassieren.KassierenStarten()


                    End If
                Else
                    EvrovanWpfMsgBox.Show("Kasse", "Kassieren_Starten", "Keine Positionen vorhanden", "Keine Artikel im Beleg", "OK")
                End If

            Else
                EvrovanWpfMsgBox.Show("Kasse", "Kassieren_Starten", "Sie haben bereits auf BEZAHLT / Storno geklickt - bitte Support informieren", "Kassenfehler", "OK")
            End If

        End Sub

        Public ReadOnly Property doKassieren() As System.Windows.Input.ICommand
            Get
                If cmdKassieren Is Nothing Then
                    cmdKassieren = New UiDelegateCommand(AddressOf EXECKassieren)
                End If
                Return cmdKassieren
            End Get
        End Property
#End Region


#Region "Kassenfunktionen Artikel und Nachlass"

        ''' <summary>
        ''' The OK command of the match code editor runs EXECMatchCodeÄndern; the editor itself is
        ''' opened by EXECMatchCodeÄndern_Anzeigen through doMatchCodeAendern.
        ''' </summary>
        Public ReadOnly Property doMatchCodeAendern_OK() As System.Windows.Input.ICommand
            Get
                If cmdMatchCodeAendern_OK Is Nothing Then
                    cmdMatchCodeAendern_OK = New UiDelegateCommand(AddressOf EXECMatchCodeÄndern)
                End If
                Return cmdMatchCodeAendern_OK
            End Get
        End Property


        Public ReadOnly Property doManuellenArtikel_Anzeigen() As System.Windows.Input.ICommand
            Get
                If cmdManArtikelEingabe_Anzeigen Is Nothing Then
                    cmdManArtikelEingabe_Anzeigen = New UiDelegateCommand(AddressOf EXECManuellerArtikel_Anzeigen)
                End If
                Return cmdManArtikelEingabe_Anzeigen
            End Get
        End Property


        Public ReadOnly Property doManArtikel_OK() As System.Windows.Input.ICommand
            Get
                If cmdManArtikel_OK Is Nothing Then
                    cmdManArtikel_OK = New UiDelegateCommand(AddressOf EXECManuellerArtikel_Schreiben)
                End If
                Return cmdManArtikel_OK
            End Get
        End Property


        ''' <summary>
        ''' Undoes what EXECManuellerArtikel_Anzeigen set up: the panel is hidden with the main
        ''' form's AnzeigeAusblenden value, the search is shown, the buttons are enabled and focus
        ''' goes back to the search term.
        ''' </summary>
        Public Sub MauelleArtikelAnlageAbbrechen()
            m_Hauptform.ManArtikelVisibility = m_Hauptform.AnzeigeAusblenden
            m_Hauptform.SuchenVisibility = Visibility.Visible
            m_Hauptform.FunktionsButtonsEnabled = True

            m_Hauptform.DoSuchbegriffFocusSetzen(False)
        End Sub


        ''' <summary>
        ''' When the NurAngelegteArtikel setting is on, the command does nothing, so no free-text
        ''' article can be entered. Otherwise it opens the entry panel with quantity 1, the text
        ''' "Manueller Artikel" and a preset VAT rate.
        ''' </summary>
        Public Sub EXECManuellerArtikel_Anzeigen()

            If VorgabenVerwalten.globalVorgaben.NurAngelegteArtikel Then

            Else
                m_HauptForm.SuchenVisibility = Visibility.Hidden
                m_HauptForm.FunktionsButtonsEnabled = False
                m_HauptForm.ManArtikelVisibility = Visibility.Visible

                m_HauptForm.ManArtikel_Menge = 1
                m_HauptForm.ManArtikel_MatchCode = "Manueller Artikel"

                ' The flag is a local constant False, so the reduced rate is always the preset.
                Dim MwstDeafaultIstVoll As Boolean = False
                If MwstDeafaultIstVoll Then
                    m_HauptForm.ManArtikel_Mwst = Vorgabewerte.eMwsSatz.Mws_Voll
                Else
                    m_HauptForm.ManArtikel_Mwst = Vorgabewerte.eMwsSatz.Mws_Erm
                End If

                m_HauptForm.MwstAuswahlDefaultSetzen = 2

                ' Focus is moved only when the form has handed over the field reference.
                If m_HauptForm.ManArtikel_MatchCodeFeldInForm IsNot Nothing Then
                    VisualTools.Focus(m_HauptForm.ManArtikel_MatchCodeFeldInForm)
                End If

            End If
        End Sub


        ''' <summary>
        ''' A VAT rate below 1, including an unset value that NZ turns into 0, shows a hint and
        ''' leaves the panel open. Otherwise an article record is built and added to the receipt.
        ''' </summary>
        Public Sub EXECManuellerArtikel_Schreiben()


            If UtilInt.NZ(m_HauptForm.ManArtikel_Mwst, 0) < 1 Then
                EvrovanWpfMsgBox.Show("Kassen", "ManArtikelMWst", "Bitte Mwst wählen", "Mwst fehlt", "OK")
            Else
                Dim objArtikel As New Daten.ArtikelSatz_DORDEREL
                With objArtikel
                    .Matchcode = m_HauptForm.ManArtikel_MatchCode
                    ' Empty quantity or price become 0 through NZ instead of failing.
                    .Menge = UtilDouble.NZ(m_HauptForm.ManArtikel_Menge, 0)
                    ' The VAT code is stored as the text of the enum's integer value.
                    .MwstKz = CStr(CInt(m_HauptForm.ManArtikel_Mwst))
                    .Vk1 = UtilDouble.NZ(m_HauptForm.ManArtikel_VK, 0)
                End With
                ' The new record is handed to the positions object, which adds it to the receipt.
                m_HauptForm.m_objPositionen.NeuerVorgang(objArtikel)

                m_HauptForm.ManArtikelVisibility = m_HauptForm.AnzeigeAusblenden
                m_HauptForm.SuchenVisibility = Visibility.Visible
                m_HauptForm.FunktionsButtonsEnabled = True
                ' The current row is reset to 0 before focus returns to the search term.
                m_HauptForm.AktuelleZeile = 0
                m_HauptForm.DoSuchbegriffFocusSetzen(False)
            End If

        End Sub

        ''' <summary>
        ''' The editor opens only when positions exist, one of them is selected and the main form
        ''' allows the MatchcodeAendern action; if any check fails, nothing changes and no message
        ''' is shown.
        ''' </summary>
        Public Sub EXECMatchCodeÄndern_Anzeigen()
            If m_HauptForm.PositionenVorhanden Then
                If m_HauptForm.objPositionen.PositionSelektiert() Then
                    If m_HauptForm.AktionZugelassen(clsUiKasseMain.AktionenBeimErfassen.MatchcodeAendern) = True Then

                        m_HauptForm.FunktionsButtonsEnabled = False
                        m_HauptForm.SuchenVisibility = Visibility.Hidden
                        m_HauptForm.MatchAendernVisibility = Visibility.Visible
                        ' The selected row's match code is copied into the edit field, and its
                        ' text is selected so typing replaces it entirely.
                        m_HauptForm.MatchCodeAenderung = m_HauptForm.objPositionen.SelektierteZeile.MatchCode
                        If m_HauptForm.MatchCodeFeldInForm IsNot Nothing Then
                            VisualTools.Focus(m_HauptForm.MatchCodeFeldInForm)
                            m_HauptForm.MatchCodeFeldInForm.SelectAll()
                        End If
                    End If

                End If
            End If

        End Sub

        Public ReadOnly Property doMatchCodeAendern() As System.Windows.Input.ICommand
            Get
                If cmdMatchCodeAendern Is Nothing Then
                    cmdMatchCodeAendern = New UiDelegateCommand(AddressOf EXECMatchCodeÄndern_Anzeigen)
                End If
                Return cmdMatchCodeAendern
            End Get
        End Property

        ''' <summary>
        ''' The cancel button command runs ExecStornoDurchButton.
        ''' </summary>
        Public ReadOnly Property doStorno() As System.Windows.Input.ICommand
            Get
                If cmdStornoVorgang Is Nothing Then
                    cmdStornoVorgang = New UiDelegateCommand(AddressOf ExecStornoDurchButton)
                End If
                Return cmdStornoVorgang
            End Get
        End Property

    Private Sub ExecNeuerPreis()
        m_HauptForm.Nachlass_NeuerBetragAnzeigen()
    End Sub

    ''' <summary>
    ''' Both discount commands open the same percent panel; IsGesamtRabatt is set before it opens,
    ''' so the panel's later handling can tell the two uses apart.
    ''' </summary>
    Private Sub ExecRabatt()
        m_HauptForm.IsGesamtRabatt = False
        m_HauptForm.Nachlass_ProzentAnzeigen()
    End Sub

    Private Sub ExecGesamtRabatt()
        m_HauptForm.IsGesamtRabatt = True
        m_HauptForm.Nachlass_ProzentAnzeigen()
    End Sub

    Public ReadOnly Property doGesamtRabatt() As System.Windows.Input.ICommand
        Get
            If cmdGesamtRabatt Is Nothing Then
                cmdGesamtRabatt = New UiDelegateCommand(AddressOf ExecGesamtRabatt)
            End If
            Return cmdGesamtRabatt
        End Get
    End Property

    Public ReadOnly Property doRabatt() As System.Windows.Input.ICommand
        Get
            If cmdRabatt Is Nothing Then
                cmdRabatt = New UiDelegateCommand(AddressOf ExecRabatt)
            End If
            Return cmdRabatt
        End Get
    End Property


    Public ReadOnly Property doNeuerPreis() As System.Windows.Input.ICommand
        Get
            If cmdNeuerPreis Is Nothing Then
                cmdNeuerPreis = New UiDelegateCommand(AddressOf ExecNeuerPreis)
            End If
            Return cmdNeuerPreis
        End Get
    End Property


#End Region


    End Class

    ''' <summary>
    ''' View model for the large price entry: it resets the discount when a new entry begins, asks
    ''' for focus on the price field, and forwards Enter confirmation and key presses to the main
    ''' form.
    ''' </summary>
    Public Class clsUIPreisEingabeGross
        Implements INotifyPropertyChanged

        Private m_HauptForm As clsUiKasseMain

        Public Sub New(ByVal HauptForm As clsUiKasseMain)
            m_HauptForm = HauptForm

        End Sub

        Private _VK_FocusSetzen As Boolean
        Public Property VK_FocusSetzen As Boolean
            Get
                Return _VK_FocusSetzen
            End Get
            Set(ByVal value As Boolean)
                _VK_FocusSetzen = value
                PropertyChanged("SuchBegriffFocusSetzen")
            End Set
        End Property

        Dim m_ErsteEingabe As Boolean
        Public Property ErsteEingabe As Boolean
            Get
                Return m_ErsteEingabe
            End Get
            Set(ByVal value As Boolean)
                m_ErsteEingabe = value
                PropertyChanged("ErsteEingabe")
                ' Starting a new entry clears the main form's discount before the price field asks
                ' for focus.
                If value Then
                    m_HauptForm.Nachlass = 0
                    ' Setting False and then True makes the value change on every new entry, so a
                    ' binding that reacts to the change to True moves the focus again even if the
                    ' flag was already True.
                    VK_FocusSetzen = False
                    VK_FocusSetzen = True
                End If

            End Set
        End Property

        Dim cmd_doNeuerVKOK As UiDelegateCommand
        Public ReadOnly Property doNeuerVKOK() As System.Windows.Input.ICommand
            Get
                If cmd_doNeuerVKOK Is Nothing Then
                    cmd_doNeuerVKOK = New UiDelegateCommand(AddressOf ExecNeuerVKOK)
                End If
                Return cmd_doNeuerVKOK
            End Get
        End Property

        Private Sub ExecNeuerVKOK()
            ' The Enter confirmation is handled by the main form's discount logic, not here.
            m_hauptform.NachlassMitEnterBestätigt()
        End Sub

        Public Sub NeuerVK_KeyDown(sender As Object, e As KeyEventArgs)
            m_HauptForm.doNachlass_Key(sender, e)
        End Sub


        ''' <summary>
        ''' The interface event is declared under a different name, because the Friend sub that
        ''' raises it is named PropertyChanged.
        ''' </summary>
        Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        Friend Sub PropertyChanged(ByVal Name As String)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
        End Sub


    End Class



    ''' <summary>
    ''' View model for the article detail panel. The constructor loads the data at once through
    ''' ArtikelSuchen, so the main form's AktArtikelIdent must name the article before this object
    ''' is created.
    ''' </summary>
    Public Class clsUIArtikel_DetailsAnzeigen
        Implements INotifyPropertyChanged

        Private m_HautpForm As clsUiKasseMain

        Private objArtikelDaten As Object
        Public Sub New(ByVal hauptForm As clsUiKasseMain)
            m_HautpForm = hauptForm
            ArtikelSuchen()
        End Sub


        Private m_LetzterEK As Date
        Public Property LetzterEK As Date
            Get
                Return m_LetzterEK
            End Get
            Set(ByVal value As Date)
                m_LetzterEK = value
                PropertyChanged("LetzterEK")
            End Set
        End Property

        Private m_MwstSatz As String
        Public Property MwstSatz As String
            Get
                Return m_MwstSatz
            End Get
            Set(ByVal value As String)
                m_MwstSatz = value
                PropertyChanged("MwstSatz")
            End Set
        End Property

        ''' <summary>
        ''' Returns a colour name for the binding: a stock strictly above the configured threshold
        ''' gives LightGreen, otherwise Red. With a threshold of 5, a stock of 5 is Red and a stock
        ''' of 6 is LightGreen.
        ''' </summary>
        Public ReadOnly Property HintergrundBestand() As String
            Get
                If UtilDouble.NZ(LagerBestand) > VorgabenVerwalten.globalVorgaben().BestandAnzeigeRot_AbBestand Then
                    Return "LightGreen"
                Else
                    Return "Red"
                End If
            End Get
        End Property

        Private _BestellBestand As Double
        Public Property BestellBestand As Double
            Get
                Return _BestellBestand
            End Get
            Set(ByVal value As Double)
                _BestellBestand = value
                PropertyChanged("BestellBestand")
            End Set
        End Property

        Private _BestellterBestand As Double
        Public Property BestellterBestand As Double
            Get
                Return _BestellterBestand
            End Get
            Set(ByVal value As Double)
                _BestellterBestand = value
                PropertyChanged("BestellterBestand")
            End Set
        End Property

        Private _LagerBestand As Double
        Public Property LagerBestand As Double
            Get
                Return _LagerBestand
            End Get
            Set(ByVal value As Double)
                _LagerBestand = value
                PropertyChanged("LagerBestand")
                ' HintergrundBestand is computed from the stock, so it is announced together with
                ' it to refresh the colour.
                PropertyChanged("HintergrundBestand")
            End Set
        End Property

        Private m_LetzterVK As Date
        Public Property LetzterVK As Date
            Get
                Return m_LetzterVK
            End Get
            Set(ByVal value As Date)
                m_LetzterVK = value
                PropertyChanged("LetzterVK")
            End Set
        End Property

        Dim cmd_doArtikelBestellen As UiDelegateCommand
        Public ReadOnly Property doArtikelBestellen() As System.Windows.Input.ICommand
            Get
                If cmd_doArtikelBestellen Is Nothing Then
                    cmd_doArtikelBestellen = New UiDelegateCommand(AddressOf ExecArtikelBestellenStarten)
                End If
                Return cmd_doArtikelBestellen
            End Get
        End Property

        Dim cmd_doArtikelAnzeigen As UiDelegateCommand
        Public ReadOnly Property doArtikelAnzeigen() As System.Windows.Input.ICommand
            Get
                If cmd_doArtikelAnzeigen Is Nothing Then
                    cmd_doArtikelAnzeigen = New UiDelegateCommand(AddressOf ExecArtikelVerwaltungStartenMitPreisAnpassung)
                End If
                Return cmd_doArtikelAnzeigen
            End Get
        End Property

        ''' <summary>
        ''' Orders one unit of the current article for this register, then reads the ordered
        ''' quantity again so BestellBestand shows the new total, and returns focus to the search
        ''' term.
        ''' </summary>
        Private Sub ExecArtikelBestellenStarten()
            Dim objData As New Daten.clsDaten_Kasse_Bestellungen(m_HautpForm.KassenNr)
            Dim Erfolg As Boolean = False
            With objData
                .ArtikelIdent = m_HautpForm.AktArtikelIdent
                .Menge = 1
                .ArtikelBestellen()
            End With
            BestellteMengeAnzeigen()

            m_HautpForm.DoSuchbegriffFocusSetzen(False)

        End Sub

        ''' <summary>
        ''' Opens the article management window and, after it closes, brings the selected position
        ''' up to date with the article's prices. Nothing happens without a main form or without
        ''' position rows.
        ''' </summary>
        Private Sub ExecArtikelVerwaltungStartenMitPreisAnpassung()

            If m_HautpForm IsNot Nothing Then

                If m_HautpForm.objPositionen.Rows IsNot Nothing Then

                    'Bei Selektierter Zeile nur  Änderungen berücksichtigen
                    If m_HautpForm.AktArtikelIdent > 0 Then

                        ' The article management type is loaded by name at run time, and its
                        ' public static ShowArtikelModal is invoked with the ident as Long;
                        ' because the window is modal, the lines after it run only once it is
                        ' closed.
                        Call New Quatero.Basis.Datentypen.ClassLoader("BelleTra.Artikel", "", "BelleTra.Artikel.ArtikelConnect").GetLoadType().InvokeMember("ShowArtikelModal", Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static, Nothing, Nothing, {CLng(m_HautpForm.AktArtikelIdent)})

                        Dim objArtikel4BIT As New Daten.clsArtikelHandling_DORDEREL(m_HautpForm.AktArtikelIdent)

                        If m_HautpForm.objPositionen.Rows.Rows.Count > 0 Then
                            If m_HautpForm.objPositionen.PositionSelektiert Then
                                'Grundsätzlich nur Update VKs
                                objArtikel4BIT.Get_ArtikelPreis(m_HautpForm.objPositionen.SelektierteZeile.Menge, m_HautpForm.objPositionen.SelektierteZeile.VK, m_HautpForm.objPositionen.SelektierteZeile.NettoVK, m_HautpForm.objPositionen.SelektierteZeile.MwstSatz, CInt(m_HautpForm.objPositionen.SelektierteZeile.MWSt))

                            End If
                        End If
                        ' The detail panel is rebuilt so it shows what was changed in the article
                        ' window.
                        m_HautpForm.ArtikelDetailsAnzeigen(m_HautpForm.AktArtikelIdent)

                    End If
                    ' This block also runs when no article ident is set. Vk2 takes the row's VK,
                    ' and Gesamt is VK times quantity with empty values counting as 0: VK 2.50 and
                    ' quantity 3 give 7.50. The row is then saved.
                    If m_HautpForm.objPositionen.Rows.Rows.Count > 0 Then
                        If m_HautpForm.objPositionen.PositionSelektiert Then
                            'Preisdaten aktualisieren
                            m_HautpForm.objPositionen.SelektierteZeile.Vk2 = UtilDouble.NZ(m_HautpForm.objPositionen.SelektierteZeile.VK, 0)

                            m_HautpForm.objPositionen.SelektierteZeile.Gesamt = UtilDouble.NZ(m_HautpForm.objPositionen.SelektierteZeile.VK, 0) * UtilDouble.NZ(m_HautpForm.objPositionen.SelektierteZeile.Menge, 0)
                            m_HautpForm.objPositionen.SelektierteZeile.Speichern()

                        End If
                    End If

                    m_HautpForm.DoSuchbegriffFocusSetzen(False)

                End If

            End If

        End Sub


        ''' <summary>
        ''' Runs only when the stock display setting is on. A found article fills the dates, stock,
        ''' ordered quantity and the VAT rate as text with a trailing " %". Otherwise only the VAT
        ''' rate is taken from the first receipt row, and only after the chain of checks confirms
        ''' that row exists and has a VAT code.
        ''' </summary>
        Public Sub ArtikelSuchen()


            If VorgabenVerwalten.globalVorgaben.LagerbestandZeigen Then

                Dim objArtikel4BIT As New Daten.clsArtikelHandling_DORDEREL(m_HautpForm.AktArtikelIdent)
                If objArtikel4BIT.Nachlesen() Then
                    LetzterEK = objArtikel4BIT.LetztEkDatum
                    LetzterVK = objArtikel4BIT.BewegungsDatum
                    LagerBestand = objArtikel4BIT.LagerBestand

                    BestellterBestand = objArtikel4BIT.BestellteMenge
                    MwstSatz = VorgabenVerwalten.globalVorgaben.GetMwstFaktor(objArtikel4BIT.MwstKz, False, True) & " %"
                Else

                    If m_HautpForm.objPositionen IsNot Nothing AndAlso
                                m_HautpForm.objPositionen.Rows IsNot Nothing AndAlso m_HautpForm.objPositionen.Rows.Rows.Count > 0 _
                                AndAlso Not UtilString.IsStringLeer(m_HautpForm.objPositionen.Rows.Rows(0).MWSt) Then

                        MwstSatz = VorgabenVerwalten.globalVorgaben.GetMwstFaktor(m_HautpForm.objPositionen.Rows.Rows(0).MWSt, False, True) & " %"
                    End If

                End If

                ' The ordered quantity is refreshed whether or not the article was found.
                BestellteMengeAnzeigen()

            End If


        End Sub

        ''' <summary>
        ''' Looks up this register's order data by the main form's current HKZ, order number and
        ''' article ident; with no order data the shown quantity becomes 0 instead of keeping an
        ''' older value.
        ''' </summary>
        Public Sub BestellteMengeAnzeigen()
            Dim objArtikelBestellung As New Daten.clsDaten_Kasse_Bestellungen(m_HautpForm.KassenNr)

            objArtikelBestellung.HKZ = m_HautpForm.AktHKZ
            objArtikelBestellung.BestellNr = m_HautpForm.AktBestellnr
            objArtikelBestellung.ArtikelIdent = m_HautpForm.AktArtikelIdent

            If objArtikelBestellung.BestellDatenVorhanden_Artikel Then
                BestellBestand = objArtikelBestellung.BestellteMenge
            Else
                BestellBestand = 0
            End If
        End Sub


        Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        Friend Sub PropertyChanged(ByVal Name As String)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
        End Sub

    End Class


    Partial Public Class clsUIGefundeneArtikelAnzeigen
        Implements INotifyPropertyChanged

        Private m_HautpForm As clsUiKasseMain


        Private m_dtGefundeneArtikel As DataTable


        Dim m_objArtikelDaten As Daten.clsArtikelHandling_DORDEREL
        ''' <summary>
        ''' The getter creates the object on first use, so it never returns Nothing. The setter
        ''' announces the change through the main form, not through this object's own event.
        ''' </summary>
        Public Property objArtikelDaten As Daten.clsArtikelHandling_DORDEREL
            Get
                If m_objArtikelDaten Is Nothing Then
                    m_objArtikelDaten = New Daten.clsArtikelHandling_DORDEREL
                End If
                Return m_objArtikelDaten
            End Get
            Set(ByVal value As Daten.clsArtikelHandling_DORDEREL)
                m_objArtikelDaten = value
                Me.m_HautpForm.PropertyChanged("objArtikelDaten")
            End Set
        End Property

        Private _SuchBegriffFocusSetzen As Boolean
        Public Property SuchBegriffFocusSetzen As Boolean
            Get
                Return _SuchBegriffFocusSetzen
            End Get
            Set(ByVal value As Boolean)
                _SuchBegriffFocusSetzen = value
                PropertyChanged("SuchBegriffFocusSetzen")
            End Set
        End Property


        Public ReadOnly Property Firma4BITVisible As Visibility
            Get
                Try
                    Dim blnBla As Boolean = False
                    Return Visibility.Visible

                Catch ex As Exception
                    Return Visibility.Hidden
                End Try
            End Get

        End Property

        Private m_SuchBegriff As String
        ''' <summary>
        ''' Every assignment outside loading runs a new search before the change is announced; an
        ''' empty term skips the search, so the previous results stay in the list.
        ''' </summary>
        Public Property SuchBegriff As String
            Get
                Return m_SuchBegriff
            End Get
            Set(ByVal value As String)
                m_SuchBegriff = value
                If Not BeimLaden Then
                    If Not UtilString.IsStringLeer(SuchBegriff) Then
                        Get_GefundeneArtikel(False, False)
                    End If
                End If
                PropertyChanged("SuchBegriff")
            End Set
        End Property

        Private m_VollTextSuche As Boolean
        Public Property VollTextSuche As Boolean
            Get
                Return m_VollTextSuche
            End Get
            Set(ByVal value As Boolean)
                m_VollTextSuche = value
                PropertyChanged("VollTextSuche")
                ' The choice is written into the global settings, so it also holds for later
                ' searches, and the search runs again unless the object is loading.
                VorgabenVerwalten.globalVorgaben.ArtikelSchnellAnzeigen_Volltext = value
                If Not BeimLaden Then
                    Get_GefundeneArtikel(False, False)
                End If
            End Set
        End Property

        Private m_SelectedItemList As Object
        Public Property SelectedItemList As Object
            Get
                Return m_SelectedItemList
            End Get
            Set(ByVal value As Object)
                m_SelectedItemList = value
                PropertyChanged("SeletedItmeList")
                ' Any new selection reads the details of the selected article at once.
                ArtikelDatenLesen()
            End Set
        End Property

        Public Property btnOK_Text As String
            Get
                Return m_btnOK_Text
            End Get
            Set(ByVal value As String)
                ' Any text other than "OK" is wrapped, so "1234" becomes "Artikel: 1234
                ' übernehmen", while "OK" is kept unchanged.
                If value <> "OK" Then
                    m_btnOK_Text = "Artikel: " & value & " übernehmen"
                Else
                    m_btnOK_Text = value
                End If
                PropertyChanged("btnOK_Text")
            End Set
        End Property


        Public ReadOnly Property SpaltenAusblenden() As String()
            Get
                ' The flag is a local constant False, so the three key columns are always the ones
                ' hidden in the result grid.
                Dim blnSelectAllLeer As Boolean = False
                If blnSelectAllLeer Then
                    Return {}
                Else
                    Return {"BestellNummer", "HKZ", "ArtikelIdent"}

                End If
            End Get
        End Property


        Public ReadOnly Property TextGroesse As Integer
            Get
                ' The font size follows the row height: the base size plus (height − 30) / 5,
                ' rounded by CInt. With a base of 12, a height of 40 gives 14 and a height of 33
                ' gives 12.6, which rounds to 13; a height of 30 keeps the base size.
                Return CInt(m_HautpForm.TextGroesse_Positionen_MinusZwei + ((Quatero.Basis.Datentypen.UtilInt.NZ(Me.ZeilenHöhe) - 30) / 5))
            End Get
        End Property

        ''' <summary>
        ''' No field backs this value; it is read from and written to the global settings, and
        ''' TextGroesse is announced too because it depends on it.
        ''' </summary>
        Public Property ZeilenHöhe As Integer
            Get
                Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_ArtikelSuche
            End Get
            Set(ByVal value As Integer)
                VorgabenVerwalten.globalVorgaben.ZeilenHöhe_ArtikelSuche = value
                PropertyChanged("TextGroesse")
                PropertyChanged("ZeilenHöhe")
            End Set
        End Property


        ''' <summary>
        ''' These fields hold the key of the article last selected in the result list.
        ''' </summary>
        Dim m_HKz As String
        Dim m_Bestellnr As String
        Dim m_ArtikelIdent As Integer
        ''' <summary>
        ''' Uses only the first selected item and reads its members late-bound, because
        ''' SelectedItemList is typed as Object. The key is taken only when search result rows
        ''' exist, and any error is shown in a message box instead of reaching the binding.
        ''' </summary>
        Private Sub ArtikelDatenLesen()

            Try
                If SelectedItemList IsNot Nothing AndAlso SelectedItemList.Count > 0 Then
                    If objArtikelDaten IsNot Nothing Then


                        If objArtikelDaten.Rows.Count > 0 Then
                            m_HKz = CStr((SelectedItemList(0)).HKZ)
                            m_Bestellnr = CStr((SelectedItemList(0)).BestellNr)
                            m_ArtikelIdent = CInt(SelectedItemList(0).ArtikelIdent)
                            ArtikelDetailsAnzeigen()

                        End If
                    End If

                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End Sub


        ''' <summary>
        ''' Closes the result view: clears the search result, collapses the sidebar, hides the panel
        ''' with the main form's AnzeigeAusblenden value, hides the quick access articles and
        ''' returns focus to the search term.
        ''' </summary>
        Public Sub ArtikelGefundenEnde()
            objArtikelDaten.SuchErgebnisLöschen()
            m_HautpForm.SeitenLeisteBreiteSetzen(False)
            Me.Artikel_GefundenVisibility = m_HautpForm.AnzeigeAusblenden
            m_HautpForm.objArtikelSchnellZugriff.SchnellZugriffArtikelAnzeigen(False)
            m_HautpForm.DoSuchbegriffFocusSetzen(False)
        End Sub


        Dim m_BeimLaden As Boolean

        Dim cmddoBtnAbbrechen As UiDelegateCommand
        Dim cmddoBtnOK As UiDelegateCommand
    End Class


End Class
