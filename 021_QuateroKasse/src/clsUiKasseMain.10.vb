' Declares the till's mode and capture-action enums, plus two nested view models that the WPF view
' binds through INotifyPropertyChanged. clsUIGefundeneArtikelAnzeigen runs the side-bar panel of
' found articles. Get_GefundeneArtikel opens the panel, then starts, continues or pages back a
' search on objArtikelDaten. The OK command and a double-click hand the chosen article ident back
' to the owning clsUiKasseMain. clsUIGeparkteBelege loads parked receipts for a till number and
' shows its panel only while rows exist. Both keep the owning form passed to their constructor and
' call back into it.
Imports Quatero.Kasse.Daten
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports SPC = Quatero.Basis.WPF.EvrovanPopUp
Imports System.ComponentModel
Imports System.Windows

Partial Public Class clsUiKasseMain

#Region "globals"

#End Region

#Region "enums"

    ''' <summary>
    ''' Neutral is the first member, so it is the value (0) of an unassigned eModus.
    ''' </summary>
    Public Enum eModus
        Neutral
        Erfassen
        Kassieren
        GutscheinErfassen
        GutscheinVerrechnen
        ManuellerArtikelErfassen
        AnzahlungErfassen
        RechnungBezahlen
        LiefscheinBezahlen
    End Enum

    ''' <summary>
    ''' Values are powers of two, so actions can be OR-combined, e.g. PreisAendern Or MengeAendern =
    ''' 9.
    ''' </summary>
    Enum AktionenBeimErfassen
        PreisAendern = 1
        MatchcodeAendern = 2
        RabattGewaehren = 4
        MengeAendern = 8
    End Enum

#End Region

#Region "Klasse - Gefundene Artikel anzeigen"


    Partial Public Class clsUIGefundeneArtikelAnzeigen
        Implements INotifyPropertyChanged


#Region "Eigenschaften"

        ''' <summary>
        ''' Starts collapsed, but Init immediately replaces it with the form's AnzeigeAusblenden
        ''' value.
        ''' </summary>
        Private m_Artikel_GefundenVisibility As Visibility = Visibility.Collapsed
        Private m_btnOK_Text As String = "OK"

        ''' <summary>
        ''' Publishes the current article ident to the form first, because the details view model
        ''' searches for the form's AktArtikelIdent.
        ''' </summary>
        Public Sub ArtikelDetailsAnzeigen()

            Dim bolMultibon As Boolean = False
            m_HautpForm.AktArtikelIdent = m_ArtikelIdent

            m_HautpForm.objArtikel_DetailsAnzeigen.ArtikelSuchen()

        End Sub

        ''' <summary>
        ''' Only Escape is handled; it closes the found-articles panel.
        ''' </summary>
        Public Sub SuchenKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

            If e.Key = Key.Escape Then
                ArtikelGefundenEnde()
            End If


        End Sub

        ''' <summary>
        ''' Both checks guard against a missing selection or an empty result table before an article
        ''' is transferred.
        ''' </summary>
        Public Sub ArtikelSucheMouseDoubleClick(sender As Object, e As MouseButtonEventArgs)

            If SelectedItemList IsNot Nothing Then
                If SelectedItemList.count > 0 AndAlso objArtikelDaten IsNot Nothing AndAlso objArtikelDaten.Rows.Count <> 0 Then
                    ArtikelAusSchnellSucheInVorgang()
                End If
            End If


        End Sub

        ''' <summary>
        ''' Same ident handoff as ArtikelDetailsAnzeigen, but here the form's ArtikelDatenSuchen
        ''' takes the article into the current transaction.
        ''' </summary>
        Public Sub ArtikelAusSchnellSucheInVorgang()

            Dim bolMultibon As Boolean = False

            m_HautpForm.AktArtikelIdent = m_ArtikelIdent

            m_HautpForm.ArtikelDatenSuchen(m_ArtikelIdent)

            m_HautpForm.DoSuchbegriffFocusSetzen(False)

            ' With automatic side-bar sizing the panel closes after each pick; otherwise it stays
            ' open for further selections.
            If VorgabenVerwalten.globalVorgaben.Kasse_SeitenLeisteAutoGroesse Then
                ArtikelGefundenEnde()
            End If


        End Sub

        ''' <summary>
        ''' Commands are created on first read and cached, so every binding gets the same instance.
        ''' </summary>
        Public ReadOnly Property doBtnAbbrechen() As System.Windows.Input.ICommand
            Get
                If cmddoBtnAbbrechen Is Nothing Then
                    cmddoBtnAbbrechen = New UiDelegateCommand(AddressOf ArtikelGefundenEnde)
                End If
                Return cmddoBtnAbbrechen
            End Get
        End Property

        Public ReadOnly Property doBtnOK() As System.Windows.Input.ICommand
            Get
                If cmddoBtnOK Is Nothing Then
                    cmddoBtnOK = New UiDelegateCommand(AddressOf ArtikelAusSchnellSucheInVorgang)
                End If
                Return cmddoBtnOK
            End Get
        End Property


        Public Property dtGefundeneArtikel() As DataTable
            Get
                Return m_dtGefundeneArtikel
            End Get
            Set(ByVal value As DataTable)
                m_dtGefundeneArtikel = value
                PropertyChanged("dtGefundeneArtikel")
            End Set
        End Property

        Public Property Artikel_GefundenVisibility() As Visibility
            Get
                Return m_Artikel_GefundenVisibility
            End Get
            Set(ByVal value As Visibility)
                m_Artikel_GefundenVisibility = value
                PropertyChanged("Artikel_GefundenVisibility")
            End Set
        End Property

        ''' <summary>
        ''' If the panel is currently hidden, it is shown first, and then the search step runs. With
        ''' both flags False a new search runs; Weitersuchen continues it; ZurückBlättern pages
        ''' back.
        ''' </summary>
        Public Sub Get_GefundeneArtikel(Optional Weitersuchen As Boolean = False, Optional ZurückBlättern As Boolean = False)

            ' Hier muss das Auffangbecken der gefundenen Artikel angezeigt werden

            If Artikel_GefundenVisibility = m_HautpForm.AnzeigeAusblenden Then

                ' alle anderen mit Daten gefüllten fenster ausblenden und Leiste verbreitern
                m_HautpForm.Seitenleiste_AlleAnzeigenAusblenden()
                m_HautpForm.SeitenLeisteBreiteSetzen(True)

                ' Compared against the form's AnzeigeAusblenden value above, so whatever the form
                ' uses as "hidden" re-triggers this setup on the next call.
                Artikel_GefundenVisibility = Visibility.Visible

                ' The details panel opens alongside the results unless the test-mode setting
                ' suppresses it.
                If VorgabenVerwalten.globalVorgaben.TestModus_OhneArtikelDetails = False Then
                    m_HautpForm.Artikel_DetailsAnzeigenVisibility = Visibility.Visible
                End If

            End If

            ' While BeimLaden is set, no search runs and only the old result is cleared.
            If BeimLaden Then

                'beim Laden nur Suchergebnis löschen
                objArtikelDaten.SuchErgebnisLöschen()

            Else


                If Weitersuchen = False AndAlso ZurückBlättern = False Then

                    ' nicht mit dem Internet sprechen, sondern an den Gefundenen Objekt mit den daten weitergeben

                    objArtikelDaten.Suchbegriff = SuchBegriff
                    objArtikelDaten.VollTextSuche = VollTextSuche

                    Dim ErfolgMultiSuche As Boolean

                    ' A False result means the search failed or found nothing, which is handled
                    ' below.
                    ErfolgMultiSuche = objArtikelDaten.SucheStarten()

                    If Not ErfolgMultiSuche Then
                        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)

                        ' The not-found text goes into the form's search term, while the local
                        ' SuchBegriff keeps the failed term.
                        m_HautpForm.SuchBegriff = "Artikel nicht gefunden"

                        If VorgabenVerwalten.globalVorgaben.WarnungBeiArtikelNichtGefunden = True Then
                            EvrovanWpfMsgBox.Show("Kasse", "Nicht gefunden", "ACHTUNG - Der Artikel konnte nicht gefunden werden", "Artikel nicht gefunden", "OK", Nothing)
                        End If
                    Else
                        ' A successful search clears the term, so the next input starts fresh.
                        SuchBegriff = ""
                    End If

                Else
                    ' If both flags are True, Weitersuchen wins and ZurückBlättern is ignored.
                    If Weitersuchen Then
                        objArtikelDaten.WeiterSuchen()
                    Else
                        If ZurückBlättern Then
                            objArtikelDaten.ZurückSuchen()
                        End If
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' A plain flag with no change notification; only Init switches it on and off.
        ''' </summary>
        Public Property BeimLaden As Boolean
            Get
                Return m_BeimLaden
            End Get
            Set(ByVal value As Boolean)
                m_BeimLaden = value

            End Set
        End Property

#End Region

        ''' <summary>
        ''' Order matters: BeimLaden brackets the setup, the panel is hidden, and the full-text
        ''' default is taken from the global settings.
        ''' </summary>
        Private Sub Init()

            BeimLaden = True

            Artikel_GefundenVisibility = m_HautpForm.AnzeigeAusblenden

            VollTextSuche = VorgabenVerwalten.globalVorgaben.ArtikelSchnellAnzeigen_Volltext

            BeimLaden = False

        End Sub

        ''' <summary>
        ''' m_HautpForm must be assigned before Init, because Init reads AnzeigeAusblenden from the
        ''' form.
        ''' </summary>
        Public Sub New(ByVal hauptForm As clsUiKasseMain)

            m_HautpForm = hauptForm
            Init()

        End Sub

        ''' <summary>
        ''' The event is private; the Friend PropertyChanged sub below is the way to raise it,
        ''' including from the owning form.
        ''' </summary>
        Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Friend Sub PropertyChanged(Name As String)

            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))

        End Sub

    End Class


#End Region

#Region "Klasse - Geparkte Belege anzeigen"

    Public Class clsUIGeparkteBelege
        Implements INotifyPropertyChanged

        Private m_HautpForm As clsUiKasseMain
        Private m_KassenNummer As Integer

        Private m_dtGeparketeBelege As DataTable

        ''' <summary>
        ''' A reload happens only when the number really changes. Setting the same value just stores
        ''' it again without a query.
        ''' </summary>
        Public Property KassenNummer() As Integer
            Get
                Return m_KassenNummer
            End Get
            Set(ByVal value As Integer)
                If m_KassenNummer = value Then
                    m_KassenNummer = value
                Else
                    m_KassenNummer = value
                    Get_GeparkteBelege()
                End If
            End Set
        End Property

        Private m_EvrovanVisibility As Visibility
        ''' <summary>
        ''' Returns Visibility.Hidden in every case; m_EvrovanVisibility is never read.
        ''' </summary>
        Public ReadOnly Property EvrovanVisibility() As Visibility
            Get
                Dim bolSichtbar As Boolean = False

                Return Visibility.Hidden

            End Get
        End Property

        Private m_Rows As clsDaten_Belege_Geparkt_Für_Anzeige

        Public Property Rows() As clsDaten_Belege_Geparkt_Für_Anzeige
            Get
                Return m_Rows
            End Get
            Set(ByVal value As clsDaten_Belege_Geparkt_Für_Anzeige)
                m_Rows = value

                ' Muss der View signalisiert werden, sonst Ereignis beim Laden wo die anzahl der Zeilen festgestellt wird
                PropertyChanged("Rows")


            End Set
        End Property


        Private m_AktuelleZeile As Integer

        Public Property AktuelleZeile() As Integer
            Get
                Return m_AktuelleZeile
            End Get
            Set(ByVal value As Integer)
                m_AktuelleZeile = value
                PropertyChanged("AktuelleZeile")
            End Set
        End Property

        ''' <summary>
        ''' VB "/" divides as floating point, and the sum is rounded to Integer on return. Example:
        ''' row height 40 gives (40-30)/5 = 2 added to the base size, 42 gives 2.4, which rounds
        ''' away, and 20 gives -2.
        ''' </summary>
        Public ReadOnly Property TextGroesse() As Integer
            Get

                Return m_HautpForm.TextGroesse_Positionen_MinusZwei + ((UtilInt.NZ(Me.ZeilenHöhe) - 30) / 5)
            End Get
        End Property


        ''' <summary>
        ''' Reads and writes the global setting directly, so a change applies wherever that setting
        ''' is used. TextGroesse is notified as well because it is derived from this height.
        ''' </summary>
        Public Property ZeilenHöhe() As Integer
            Get
                Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_ParkBelge

            End Get
            Set(ByVal value As Integer)

                ' hier werden die globalen Vorgaben angepasst

                VorgabenVerwalten.globalVorgaben.ZeilenHöhe_ParkBelge = value
                PropertyChanged("ZeilenHöhe")
                PropertyChanged("TextGroesse")
            End Set
        End Property

        Private cmd_doDatenAkt As UiDelegateCommand
        Public ReadOnly Property doDatenAkt() As System.Windows.Input.ICommand
            Get
                If cmd_doDatenAkt Is Nothing Then
                    ' Bound as a refresh action that reloads parked receipts for the current till
                    ' number.
                    cmd_doDatenAkt = New UiDelegateCommand(AddressOf Get_GeparkteBelege)

                End If
                Return cmd_doDatenAkt
            End Get
        End Property

        Private m_GeparkteVisibility As Visibility = Visibility.Hidden

        Public Property GeparkteVisibility() As Visibility
            Get
                Return m_GeparkteVisibility
            End Get
            Set(ByVal value As Visibility)
                m_GeparkteVisibility = value
                PropertyChanged("GeparkteVisibility")
            End Set
        End Property

        ''' <summary>
        ''' The result holder is created on first use and reused afterwards, so Rows notifies the
        ''' view only once.
        ''' </summary>
        Public Sub Get_GeparkteBelege()

            If Me.Rows Is Nothing Then
                Me.Rows = New clsDaten_Belege_Geparkt_Für_Anzeige
            End If


            ' The till number is copied in before every load, so the query always follows the
            ' current KassenNummer.
            Me.Rows.KassenNr = m_KassenNummer
            Me.Rows.Get_Belege_Geparkt()

            ' An empty result hides the panel; one or more rows show it.
            If Me.Rows.Rows.Count < 1 Then
                GeparkteVisibility = Visibility.Hidden
            Else
                GeparkteVisibility = Visibility.Visible
            End If

        End Sub

        Private Sub Init()


        End Sub

        Public Sub New(ByVal hauptForm As clsUiKasseMain)

            m_HautpForm = hauptForm
            ' The field is written directly rather than through KassenNummer, so no receipts load
            ' during construction. The first load comes from doDatenAkt or a later change of till
            ' number.
            m_KassenNummer = m_HautpForm.KassenNr
            Init()

        End Sub

        Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Friend Sub PropertyChanged(Name As String)

            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))

        End Sub

    End Class

#End Region

End Class
