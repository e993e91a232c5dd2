' Backs a small WPF voucher panel of the cash register. It searches own vouchers by number, remark
' or customer name, lists open own vouchers and foreign voucher types, and books a chosen voucher
' into the current receipt as a position with a negative price. Search input arrives through
' SuchbegriffGutschrift or GutscheinSucheKeyDown and fills Rows; a single hit or the OK command
' leads to GutscheinInKassenVorgangBuchen, while a foreign voucher goes through FremdGSInVorgang
' with a typed-in number and amount. Both booking paths write to the customer display and end in
' GutscheinSuchenEnde, which puts the main form back into entry mode. The main form given to the
' constructor is shared state for positions, receipt and text sizes, and changes reach the
' bindings through INotifyPropertyChanged.
Imports Quatero.Kasse.Daten
Imports vb = Microsoft.VisualBasic
Imports System.Windows
Imports System.ComponentModel
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports LiBraS.Artikel.Datenzugriff
Imports Belletra.Basis.Variables

Partial Public Class clsUIGutschein_Anzeige_Klein                                                       ' INotifyPropertyChanged
    Implements INotifyPropertyChanged
#Region "Variablen Constructor OnPropertyChanged"
    Public Property KassenNr As Integer
    Private m_GutschriftNr As Integer
    Private m_SuchbegriffGutschrift As String
    Private m_HautpForm As clsUiKasseMain
    ''' <summary>
    ''' The three DataTable fields above this one's successor are declared here, but only
    ''' m_dtGefundeneGutscheine_Vorgänge is read or written by the shown code, through its property.
    ''' </summary>
    Private m_dtGefundeneFremdGutscheine As DataTable
    Private m_dtGefundeneGutscheine As DataTable
    Private m_dtGefundeneGutscheine_Vorgänge As DataTable
    ''' <summary>
    ''' Starts as Visible, but Init switches it to Hidden, so a new panel opens with the
    ''' found-voucher area hidden.
    ''' </summary>
    Private m_Gutschein_GefundenVisibility As Visibility = Visibility.Visible
    Private m_FremdGutscheine_Expanded As Boolean
    Private Property objGutscheinDaten_Vorgänge As clsDaten_Vorgänge
    Private m_FremdGutscheine_SelectedItemList As IList = Nothing
    ''' <summary>
    ''' The first entry of the grid selection, set by FremdGutscheine_SelectedItemList.
    ''' FremdGSInVorgang books a foreign voucher only when this is not Nothing.
    ''' </summary>
    Public FremdGS_SelektierteZeile As clsDaten_Kasse_FremdGS_Row

    Private m_AktuelleZeile_Gutschein_SchnellSuche As Object
    Private m_FremdGSBetrag As Double
    Private m_FremdGSNummer As String
    Private m_SuchbegriffFocusSetzen_GSSuche As Boolean
    ''' <summary>
    ''' Holds the caption exactly as built by the btnOK_Text setter, so it is either "OK" or the
    ''' long "Gutschein: … übernehmen" form.
    ''' </summary>
    Private m_btnOK_Text As String = "OK"
    Private Sub Init()
        ' Created first because GutschriftNr's setter uses it to load the transactions of the
        ' selected voucher.
        objGutscheinDaten_Vorgänge = New clsDaten_Vorgänge
        Gutschein_GefundenVisibility = Visibility.Hidden
        ' DCount returns the number of rows in Kasse_ArtikelFuerAbschluss with Gutschein<>0, and
        ' VB turns that number into a Boolean. A count of 0 leaves the foreign-voucher area
        ' collapsed, and any other count expands it.
        FremdGutscheine_Expanded = UtilInt.NZ(Vorgabewerte.SqlConnector.DCount("ID", "Kasse_ArtikelFuerAbschluss", "Gutschein<>0"), 0)
    End Sub
    Public Sub New(hauptForm As clsUiKasseMain)
        m_HautpForm = hauptForm
        Init()
    End Sub
#End Region
#Region " GutschriftNr "
    ''' <summary>
    ''' The setter is the only way the transaction list gets loaded. Any non-empty number triggers
    ''' the load, which uses the first selected row rather than the value just assigned.
    ''' </summary>
    Public Property GutschriftNr As Integer
        Get
            Return Me.m_GutschriftNr
        End Get
        Set(ByVal Value As Integer)
            Me.m_GutschriftNr = Value
            If UtilInt.NumLeer(m_GutschriftNr) = False Then
                GefundeneGutscheinAnzeigen_Vorgänge()
            End If
        End Set
    End Property
#End Region
#Region " Verhalten Suchbegriff "
    ''' <summary>
    ''' Typing into the search box drives everything. An empty term either reloads all open vouchers
    ''' or clears both lists, depending on GutscheinDatenNichtInFormLaden. Any other term starts a
    ''' search, which may book the voucher at once.
    ''' </summary>
    Public Property SuchbegriffGutschrift() As String
        Get
            Return Me.m_SuchbegriffGutschrift
        End Get
        Set(ByVal Value As String)
            Me.m_SuchbegriffGutschrift = Value
            If UtilString.IsStringLeer(Value) Then
                If VorgabenVerwalten.globalVorgaben.GutscheinDatenNichtInFormLaden = False Then
                    GefundeneGutscheinAnzeigen()
                Else
                    ' Setting both lists to Nothing raises their change notifications, so the
                    ' grids empty instead of keeping the previous result.
                    Rows = Nothing
                    Rows_Fremd = Nothing
                End If
            Else
                GutscheinSuchenUndAnzeigen(Value)
            End If
            PropertyChanged("SuchbegriffGutschrift")
        End Set
    End Property
#End Region
#Region " FremdGutscheine_Expanded "
    Public Property FremdGutscheine_Expanded As Boolean
        Get
            Return Me.m_FremdGutscheine_Expanded
        End Get
        Set(value As Boolean)
            m_FremdGutscheine_Expanded = value
        End Set
    End Property
    Public ReadOnly Property FremdGutscheineAnzeigen As Boolean
        Get
            Return True
        End Get
    End Property
#End Region
#Region " SelektierteZeile "
    ''' <summary>
    ''' Only the first selected row is used. An empty or Nothing list leaves the earlier
    ''' FremdGS_SelektierteZeile in place, and a row of another type gives Nothing through TryCast.
    ''' </summary>
    Public Property FremdGutscheine_SelectedItemList As IList
        Get
            Return m_FremdGutscheine_SelectedItemList
        End Get
        Set(value As IList)
            m_FremdGutscheine_SelectedItemList = value
            If value IsNot Nothing AndAlso value.Count > 0 Then
                FremdGS_SelektierteZeile = TryCast(FremdGutscheine_SelectedItemList(0), clsDaten_Kasse_FremdGS_Row)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Public entry for the view to close the panel the same way as the Cancel command.
    ''' </summary>
    Public Sub SucheAbbrechen()
        GutscheinSuchenEnde()
    End Sub
#End Region

    Public Property FremdGSBetrag As Double
        Get
            Return Me.m_FremdGSBetrag
        End Get
        Set(ByVal Value As Double)
            Me.m_FremdGSBetrag = Value
            PropertyChanged("FremdGSBetrag")
        End Set
    End Property
    Public Property FremdGSNummer As String
        Get
            Return Me.m_FremdGSNummer
        End Get
        Set(ByVal Value As String)
            Me.m_FremdGSNummer = Value
            PropertyChanged("FremdGSNummer")
        End Set
    End Property

#Region " SuchbegriffFocusSetzen_GSSuche "
    Public Property SuchbegriffFocusSetzen_GSSuche As Boolean
        Get
            Return m_SuchbegriffFocusSetzen_GSSuche
        End Get
        Set(value As Boolean)
            m_SuchbegriffFocusSetzen_GSSuche = value
            PropertyChanged("SuchbegriffFocusSetzen_GSSuche")
        End Set
    End Property
#End Region

#Region " BtnOK "
    ''' <summary>
    ''' Any caption other than "OK" is wrapped. For example, GutscheinNummerLesen assigns voucher
    ''' 1234, which is shown as "Gutschein: 1234 übernehmen".
    ''' </summary>
    Public Property btnOK_Text As String
        Get
            Return m_btnOK_Text
        End Get
        Set(ByVal Value As String)
            If value <> "OK" Then
                m_btnOK_Text = "Gutschein: " & value & " übernehmen"
            Else
                m_btnOK_Text = value
            End If
            PropertyChanged("btnOK_Text")
        End Set
    End Property
    ''' <summary>
    ''' Each command is created on the first read of its property and reused afterwards, so the
    ''' binding always gets the same instance.
    ''' </summary>
    Private cmddoBtnFremd_OK As UiDelegateCommand
    Public ReadOnly Property doBtnFremd_OK() As ICommand
        Get
            If cmddoBtnFremd_OK Is Nothing Then
                cmddoBtnFremd_OK = New UiDelegateCommand(AddressOf FremdGSInVorgang)
            End If
            Return cmddoBtnFremd_OK
        End Get
    End Property

    Private cmddoAdresseSuchen As UiDelegateCommand
    Public ReadOnly Property doAdresseSuchen() As ICommand
        Get
            If cmddoAdresseSuchen Is Nothing Then
                cmddoAdresseSuchen = New UiDelegateCommand(AddressOf AdresseZuOrdnen)
            End If
            Return cmddoAdresseSuchen
        End Get
    End Property

    Private cmddoBtnAbbrechen As UiDelegateCommand
    Public ReadOnly Property doBtnAbbrechen() As ICommand
        Get
            If cmddoBtnAbbrechen Is Nothing Then
                cmddoBtnAbbrechen = New UiDelegateCommand(AddressOf GutscheinSuchenEnde)
            End If
            Return cmddoBtnAbbrechen
        End Get
    End Property

    Private cmddoBtnOK As UiDelegateCommand
    Public ReadOnly Property doBtnOK() As ICommand
        Get
            If cmddoBtnOK Is Nothing Then
                cmddoBtnOK = New UiDelegateCommand(AddressOf GutscheinInKassenVorgangBuchen)
            End If
            Return cmddoBtnOK
        End Get
    End Property
#End Region
    Public ReadOnly Property TextGroesse_Suchen As Integer
        Get
            Return m_HautpForm.TextGroesse_Suchen
        End Get
    End Property
    ''' <summary>
    ''' The base size grows by one step for every 5 units of row height above 30. For example, a row
    ''' height of 42 gives (42-30)/5 = 2.4, which is converted to 2 on return, so the result is base
    ''' + 2. A height of 30 or the value NZ gives for an empty height produces the base size minus
    ''' the corresponding steps.
    ''' </summary>
    Public ReadOnly Property TextGroesse As Integer
        Get
            ' Die Zeilenhöhe ist von der Textgröße abhängig wie folgt: 
            ' Zeilenhöhe -30 ergibt die Anzahl Zeilen zwischen minimaler Zeilenhöhe und aktueller Zeilenhöhe
            ' Zeilenhöhe /5 ergibt die Anzahl Texterhöhungen für die gefundene Anzahl Zeilen
            Return m_HautpForm.TextGroesse_Positionen_MinusZwei + (UtilInt.NZ(ZeilenHöhe) - 30) / 5
        End Get
    End Property
    ''' <summary>
    ''' Stored in the global settings rather than in this instance. The setter also announces
    ''' TextGroesse because that size is computed from the height.
    ''' </summary>
    Public Property ZeilenHöhe As Integer
        Get
            Return VorgabenVerwalten.globalVorgaben.ZeilenHöhe_Gutscheine
        End Get
        Set(ByVal Value As Integer)
            VorgabenVerwalten.globalVorgaben.ZeilenHöhe_Gutscheine = Value
            PropertyChanged("TextGroesse")
            PropertyChanged("ZeilenHöhe")
        End Set
    End Property
    ''' <summary>
    ''' Both list setters notify only on reassignment. GutscheinSuchenUndAnzeigen and
    ''' GefundeneGutscheinAnzeigen reload data inside the existing objects and assign a new one only
    ''' when none exists.
    ''' </summary>
    Public Property Rows_Fremd As clsDaten_Kasse_FremdGS
        Get
            Return m_Rows_Fremd
        End Get
        Set(value As clsDaten_Kasse_FremdGS)
            m_Rows_Fremd = value
            PropertyChanged("Rows_Fremd")
        End Set
    End Property
    Public Property Rows As clsDaten_Gutscheine_Historie
        Get
            Return m_Rows
        End Get
        Set(value As clsDaten_Gutscheine_Historie)
            m_Rows = value
            PropertyChanged("Rows")
        End Set
    End Property
    Private m_Rows_Fremd As clsDaten_Kasse_FremdGS
    Private m_Rows As clsDaten_Gutscheine_Historie
    Private m_SelectedItemList As Object
    ''' <summary>
    ''' A new selection immediately reads the voucher number into GutschriftNr, which loads its
    ''' transactions and relabels the OK button.
    ''' </summary>
    Public Property SelectedItemList As Object
        Get
            Return m_SelectedItemList
        End Get
        Set(ByVal Value As Object)
            m_SelectedItemList = Value
            PropertyChanged("SeletedItmeList")
            GutscheinNummerLesen()
        End Set
    End Property
    ''' <summary>
    ''' After the table is replaced, the focus flag is set to False and then True. This sends two
    ''' notifications, so a bound focus trigger fires even when the flag was already True.
    ''' </summary>
    Public Property dtGefundeneGutscheine_Vorgänge As DataTable
        Get
            Return Me.m_dtGefundeneGutscheine_Vorgänge
        End Get
        Set(value As DataTable)
            Me.m_dtGefundeneGutscheine_Vorgänge = value
            PropertyChanged("dtGefundeneGutscheine_Vorgänge")
            SuchbegriffFocusSetzen_GSSuche = False
            SuchbegriffFocusSetzen_GSSuche = True
        End Set
    End Property
    Public Property Gutschein_GefundenVisibility As Visibility
        Get
            Return Me.m_Gutschein_GefundenVisibility
        End Get
        Set(ByVal value As Visibility)
            Me.m_Gutschein_GefundenVisibility = value
            PropertyChanged("GutscheinVisibility")
        End Set
    End Property

    ''' <summary>
    ''' Assigns a customer picked in the address search to the selected voucher (read by its
    ''' number, which gives its register) and shows the list again.
    ''' </summary>
    Private Sub AdresseZuOrdnen()
        ' Without a selected voucher number there is nothing to attach a customer to, so the
        ' address search is not opened.
        If UtilInt.NumLeer(GutschriftNr) Then Return
        Dim adr = BelleTra.Adressen.Allgemein.Adresse.Suchen(BelleTra.Adressen.Allgemein.AdrGruppe.Kunde)
        ' Nothing means the address search ended without a customer.
        If adr Is Nothing Then Return
        Dim objGutschein As New Daten.clsDaten_Gutscheine
        objGutschein.GutschriftNr = GutschriftNr
        ' The address is written and the list refreshed only when the voucher could be read.
        If objGutschein.Lesen(False, True) Then
            objGutschein.AdresseZuordnen(CShort(adr.Gruppe), adr.Nummer)
            GefundeneGutscheinAnzeigen()
        End If
    End Sub

    Private Sub GutscheinNummerLesen()
        ' SelectedItemList is declared As Object, so Count and the row fields are resolved
        ' late-bound at run time.
        If Me.SelectedItemList IsNot Nothing AndAlso Me.SelectedItemList.Count > 0 AndAlso Rows.Rows.Count > 0 Then
            Me.GutschriftNr = Me.SelectedItemList(0).GutschriftNr
            btnOK_Text = Me.GutschriftNr
        End If
    End Sub

    ''' <summary>
    ''' Writes two lines to the customer display. It returns True when no display is configured
    ''' (DisplayTyp &lt;= 0) or after writing, and False when the same text was shown last time or
    ''' an exception occurred.
    ''' </summary>
    Private Function DisplayAnzeigen(GutschriftNr As String, Betrag As Double) As Boolean
        Try
            Dim DisplayString As Object
            If VorgabenVerwalten.globalVorgaben.DisplayTyp <= 0 Then
                Return True
            End If
            ' MerkeDisplayText is updated before anything is written, so after a failed write the
            ' same text is still skipped on the next call.
            If MerkeDisplayText <> GutschriftNr Then           'nur neue Artikel anzeigen
                MerkeDisplayText = GutschriftNr
            Else
                Return False
            End If

            DiverseFunktionen.Display_Löschen()

            Dim bCrLf As Boolean
            ' The first line is cut to 20 characters by UtilString.Left.
            DiverseFunktionen.Display_Schreiben(UtilString.Left("Gutschein: " & GutschriftNr, 20), False)
            DiverseFunktionen.Display_Schreiben(vbCrLf, False)   'LF am Ende der Zeile

            DisplayString = VB.Format(Betrag, "standard")
            ' Pads the formatted amount on the left to 8 characters. For example, a 5-character
            ' amount gets 3 spaces. A longer amount makes Space receive a negative count, which
            ' raises an exception and ends in the Catch branch returning False.
            DisplayString = Space(8 - vb.Len(DisplayString)) & DisplayString

            bCrLf = False
            DiverseFunktionen.Display_Schreiben("Betrag: " & DisplayString & " " & HausWährung, False)

            Return True
        Catch EX As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Set once a foreign voucher is booked, and cleared again by GefundeneGutscheinAnzeigen.
    ''' GutscheinSuchenEnde reads it.
    ''' </summary>
    Public Property FremdGSWurdeVerrechnet As Boolean = False
    ''' <summary>
    ''' Books the selected foreign voucher type, using the typed-in number and amount, as a single
    ''' credit position. GutscheinSuchenEnde runs whether or not a row was selected.
    ''' </summary>
    Public Sub FremdGSInVorgang()
        If FremdGS_SelektierteZeile IsNot Nothing Then
            Dim ArtSatz As New ArtikelSatz_Evrovan
            ArtSatz.Text1 = UtilString.Left("Gutschein: " & FremdGS_SelektierteZeile.Bezeichnung & " " & FremdGSNummer, 70)
            ArtSatz.Menge = 1
            ArtSatz.MwstKz = FremdGS_SelektierteZeile.Mwst
            ' A foreign voucher row without a tax code falls back to code "3".
            If UtilString.IsStringLeer(ArtSatz.MwstKz) = True Then
                ArtSatz.MwstKz = CStr(3)
            End If
            ArtSatz.ArtikelID = FremdGS_SelektierteZeile.ArtikelID
            ArtSatz.BestellNr = "Fremd Gutschein"
            ArtSatz.ArtikelNummer = UtilString.NZ(FremdGSNummer, "")
            ' The entered amount is negated for both the list and the surcharge price. For
            ' example, 20 becomes a position of -20.
            ArtSatz.ListenVk = UtilDouble.NZ(FremdGSBetrag) * -1
            ArtSatz.ZuschlagVk = UtilDouble.NZ(FremdGSBetrag) * -1

            m_HautpForm.objPositionen.NeuerVorgang_Gutschrift(ArtSatz)
            FremdGSWurdeVerrechnet = True

            m_HautpForm.PositionenSetzen()
            m_HautpForm.AktuelleZeile = 0
            ' The display shows the position text and the VK of the voucher type row, not the
            ' typed-in amount.
            DisplayAnzeigen(ArtSatz.Text1, UtilDouble.NZ(FremdGS_SelektierteZeile.VK))
            ' Amount and number are cleared only after booking. GutscheinSuchenEnde then finds
            ' FremdGSBetrag at 0.
            FremdGSBetrag = 0
            FremdGSNummer = ""
        End If
        GutscheinSuchenEnde()
    End Sub

    ''' <summary>
    ''' Books an own voucher from one of two sources: the first selected row, or the search result
    ''' when no row is selected and exactly one voucher was found. Nothing is booked when neither
    ''' applies. In both cases the voucher is read again with Lesen(True, False), and a failed read
    ''' shows the "bereits verrechnet" message instead of booking.
    ''' </summary>
    Public Sub GutscheinInKassenVorgangBuchen()
        If Me.SelectedItemList IsNot Nothing AndAlso Me.SelectedItemList.count > 0 Then
            'wenn im Gutschein-Fenster auf OK geklickt wird
            Dim Daten As New clsDaten_Gutscheine
            Daten.KassenNr = Me.SelectedItemList(0).KassenNr
            Daten.GutschriftNr = Me.SelectedItemList(0).GutschriftNr
            Daten.BelegNr = m_HautpForm.BelegNr
            Daten.GutscheinVonFilialNr = Me.SelectedItemList(0).GutscheinVonFilialNr

            If Daten.Lesen(True, False) = True Then

                Dim ArtSatz As New ArtikelSatz_Evrovan
                ' When the setting is on and the voucher has a remark, the remark and internal
                ' number, cut to 70 characters, become the position text. Otherwise the text is
                ' "Gutschein: " and the number.
                If VorgabenVerwalten.globalVorgaben.GS_Bez_InPositionÜbernehmen AndAlso
                    UtilString.IsStringLeer(Daten.Bemerkung) = False Then
                    ArtSatz.Text1 = UtilString.Left(Daten.Bemerkung & ", interne Nr: " & Daten.GutschriftNr, 70)
                Else
                    ArtSatz.Text1 = "Gutschein: " & Daten.GutschriftNr
                End If

                ArtSatz.Menge = 1
                ArtSatz.MwstKz = Daten.Mwst
                ArtSatz.ArtikelNummer = Daten.GutschriftNr

                ' With the branch module offline, the voucher's source branch is stored as 0
                ' instead of the branch it came from.
                If Filialmodul_Gutschein_Offline = False Then
                    ArtSatz.GutscheinVonFilialNr = Daten.GutscheinVonFilialNr
                Else
                    ArtSatz.GutscheinVonFilialNr = 0
                End If
                ' The voucher amount is negated. For example, a voucher of 25 becomes a position
                ' of -25.
                ArtSatz.ListenVk = UtilDouble.NZ(Daten.Betrag) * -1
                ArtSatz.ZuschlagVk = UtilDouble.NZ(Daten.Betrag) * -1

                m_HautpForm.objPositionen.NeuerVorgang_Gutschrift(ArtSatz, Daten.KassenNr)
                m_HautpForm.AktiverGutscheinWurdeEingefügt = True
                m_HautpForm.PositionenSetzen()

                ' The voucher's customer is copied into the receipt only when the voucher has an
                ' address and the receipt's first row has none. It is also required that the
                ' branch module is offline or the voucher comes from this branch. This path also
                ' looks up and sets the customer discount.
                If UtilInt.NumLeer(Daten.AdrNummer) = False Then
                    If UtilInt.NumLeer(m_HautpForm.objBelegeDaten.Rows(0).AdrNummer) = True Then
                        'erste Adresse in Beleg eintragen, dann KdRabatt setzen wenn der GS nicht von einer fremden Filiale kam
                        If Filialmodul_Gutschein_Offline Or (Filialmodul_Gutschein_Offline = False _
                            AndAlso Daten.GutscheinVonFilialNr = Filialmodul_EigeneFilialNummer) Then
                            m_HautpForm.KundenInfosInBeleg(Daten.AdrNummer, Daten.AdrGruppe, True, True, True)
                            m_HautpForm.KundenRabattSuchenUndSetzen()
                        End If
                    End If
                End If

                m_HautpForm.AktuelleZeile = 0
                DisplayAnzeigen(Daten.GutschriftNr, UtilDouble.NZ(Daten.Betrag))
            Else
                EvrovanMsgBox.Show("Dieser Gutschein wurde bereits verrechnet")
            End If
        Else
            ' The single-hit path does not pass the register number to NeuerVorgang_Gutschrift.
            ' Its position text is always "Gutschein: " and the number.
            If Rows IsNot Nothing AndAlso Rows.Rows.Count = 1 Then
                Dim Daten As New clsDaten_Gutscheine
                Daten.KassenNr = Rows.Rows(0).KassenNr
                Daten.GutschriftNr = Rows.Rows(0).GutschriftNr
                Daten.BelegNr = m_HautpForm.BelegNr
                Daten.GutscheinVonFilialNr = Rows.Rows(0).GutscheinVonFilialNr

                If Daten.Lesen(True, False) = True Then
                    Dim ArtSatz As New ArtikelSatz_Evrovan
                    ArtSatz.Text1 = "Gutschein: " & Daten.GutschriftNr
                    ArtSatz.Menge = 1
                    ArtSatz.MwstKz = Daten.Mwst
                    ArtSatz.ArtikelNummer = Daten.GutschriftNr
                    If Filialmodul_Gutschein_Offline = False Then
                        ArtSatz.GutscheinVonFilialNr = Daten.GutscheinVonFilialNr
                    Else
                        ArtSatz.GutscheinVonFilialNr = 0
                    End If
                    ArtSatz.ListenVk = UtilDouble.NZ(Daten.Betrag) * -1
                    ArtSatz.ZuschlagVk = UtilDouble.NZ(Daten.Betrag) * -1
                    m_HautpForm.objPositionen.NeuerVorgang_Gutschrift(ArtSatz)
                    m_HautpForm.AktiverGutscheinWurdeEingefügt = True
                    DisplayAnzeigen(Daten.GutschriftNr, UtilDouble.NZ(Daten.Betrag))
                    If UtilInt.NumLeer(Daten.AdrNummer) = False Then
                        If UtilInt.NumLeer(m_HautpForm.objBelegeDaten.Rows(0).AdrNummer) = True Then
                            'erste Adresse in Beleg eintragen, Rabatt nicht setzen (wenn Gutschein gefunden wird)
                            If Filialmodul_Gutschein_Offline Or (Filialmodul_Gutschein_Offline = False _
                            AndAlso Daten.GutscheinVonFilialNr = Filialmodul_EigeneFilialNummer) Then
                                ' Takes over the customer like the selection path, but with the
                                ' last flag False and without a discount lookup.
                                m_HautpForm.KundenInfosInBeleg(Daten.AdrNummer, Daten.AdrGruppe, True, True, False)
                            End If
                        End If
                    End If
                    m_HautpForm.PositionenSetzen()
                    m_HautpForm.AktuelleZeile = 0
                Else
                    EvrovanMsgBox.Show("Dieser Gutschein wurde bereits verrechnet")
                End If
            End If
        End If
        GutscheinSuchenEnde()
    End Sub
    Private MerkeDisplayText As String = ""

    ''' <summary>
    ''' Every booking or cancel path ends here. It returns the main form to entry mode, and after a
    ''' foreign voucher was booked with the amount field empty, it shows the new discount amount.
    ''' </summary>
    Public Sub GutscheinSuchenEnde()
        m_HautpForm.KasseAufErfassenModusSetzen()
        If FremdGSWurdeVerrechnet = True Then
            If UtilDouble.NumLeer(FremdGSBetrag) = True Then
                m_HautpForm.Nachlass_NeuerBetragAnzeigen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the panel and marks the key as handled. Enter or Tab either lists all open
    ''' vouchers (empty term) or searches, and the key stays unhandled. Other keys are ignored.
    ''' </summary>
    Public Sub GutscheinSucheKeyDown(sender As Object, e As KeyEventArgs, Suchbegriff As String)
        If e.Key = Key.Escape Then
            e.Handled = True
            GutscheinSuchenEnde()
        ElseIf e.Key = Key.Enter Or e.Key = Key.Tab Then
            If UtilString.IsStringLeer(Suchbegriff) Then
                GefundeneGutscheinAnzeigen()
            Else
                GutscheinSuchenUndAnzeigen(Suchbegriff)
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A numeric term is first searched as a voucher number, and any other term as remark text.
    ''' Both are also matched as customer name (AdrSuchName). The search covers dates from
    ''' 01.01.2000 through tomorrow and only open vouchers.
    ''' </summary>
    Public Sub GutscheinSuchenUndAnzeigen(Suchbegriff As String)
        If Rows Is Nothing Then
            Rows = New clsDaten_Gutscheine_Historie
        End If
        Rows.GutschriftNr = -1
        Rows.Bemerkung = ""
        If UtilString.IsStringLeer(Suchbegriff) = False Then
            If IsNumeric(Suchbegriff) Then
                Rows.GutschriftNr = CInt(Suchbegriff)
            Else
                Rows.Bemerkung = Suchbegriff
            End If
        Else
            Rows.GutschriftNr = -1
            Rows.Bemerkung = ""
        End If
        Rows.VonDatum = CDate("01.01.2000")
        Rows.BisDatum = DateAdd(DateInterval.Day, 1, Date.Today)
        Rows.AdrSuchName = Suchbegriff
        Rows.Erledigt = False
        Rows.Erledigt2 = False
        Rows.Get_Gutscheine_Parameter()
        ' If the first pass finds nothing, the term is searched again as remark text. For example,
        ' "2024" that matches no voucher number is retried as a remark.
        If Rows.Rows.Count = 0 AndAlso UtilString.IsStringLeer(Suchbegriff) = False Then
            Rows.GutschriftNr = -1
            Rows.Bemerkung = Suchbegriff
            Rows.Get_Gutscheine_Parameter()
        End If

        ' Exactly one hit is booked at once unless GutscheinNichtSofortÜbernehmen is set. With
        ' several hits the user has to choose a row.
        If Rows.Rows.Count = 1 Then
            'wenn die GS-Nr gefunden ist, gleich eintragen
            If VorgabenVerwalten.globalVorgaben.GutscheinNichtSofortÜbernehmen = False Then
                GutscheinInKassenVorgangBuchen()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads all open own vouchers and the foreign voucher types, then re-triggers the search box
    ''' focus with the False/True toggle. It also resets the foreign-voucher flag so that a later
    ''' GutscheinSuchenEnde does not refresh the discount.
    ''' </summary>
    Public Sub GefundeneGutscheinAnzeigen()
        FremdGSWurdeVerrechnet = False
        If Rows Is Nothing Then
            Rows = New clsDaten_Gutscheine_Historie
        End If

        Rows.Get_Gutscheine_Offen()
        If Rows_Fremd Is Nothing Then
            Rows_Fremd = New clsDaten_Kasse_FremdGS
        End If
        Rows_Fremd.Get_Gutscheine()
        SuchbegriffFocusSetzen_GSSuche = False
        SuchbegriffFocusSetzen_GSSuche = True
    End Sub

    ''' <summary>
    ''' Uses the first selected row's number to load its transactions. Without a selection the table
    ''' is set to Nothing, which also clears the grid.
    ''' </summary>
    Public Sub GefundeneGutscheinAnzeigen_Vorgänge()
        If Me.SelectedItemList IsNot Nothing AndAlso Me.SelectedItemList.count > 0 Then
            dtGefundeneGutscheine_Vorgänge = objGutscheinDaten_Vorgänge.Get_VorgängeFromGutschein(Me.SelectedItemList(0).GutschriftNr)
        Else
            dtGefundeneGutscheine_Vorgänge = Nothing
        End If
    End Sub

#Region " Implementation INotifyPropertyChanged "
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the interface event with the given name. The name must match the bound property name,
    ''' or the view does not refresh.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region

End Class
