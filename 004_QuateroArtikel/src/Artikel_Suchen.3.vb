' Part of the article search form: it prepares the form, builds the right-click menu of the search
' box, and handles dragging rows into the cart grid and the notepad grid. The constructors run
' first: they clear the work rows through ArtikelSuche and store the caller's options. Load then
' reads the global settings, fills the combos with DropDownsSetzen, sets up the subform and calls
' SuchFeldInit. SuchFeldInit turns the global search settings into the m_SuchOptionen marks, the
' m_Suchindex bit mask and the search box description, and every popup toggle calls it again
' afterwards. Option Compare Text makes string comparisons case-insensitive, so the "ALL" and
' "NOTIZ" checks also match lower-case text.
Option Compare Text

Imports Quatero.Artikel.ArtikelSuche.ArtikelSuchFenster_Evrovan
Imports Quatero.Artikel.Artikel_WebService
Imports Quatero.Artikel.WarenKorb

Imports Quatero.Artikel.ArtikelSuche
Imports Quatero.Basis.Datei
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilDate

Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Dim"

    Private m_BeimLaden2 As Boolean = True

#End Region

    ''' <summary>
    ''' Fills the filter and warehouse combos. With NurHKZDropsAktualisieren True, only the combos
    ''' that depend on the dealer text in HKZ_Filter and the warehouse combo are filled again; the
    ''' web firms, the dealer combo and the notepad stay as they are.
    ''' </summary>
    Private Sub DropDownsSetzen(Optional ByVal NurHKZDropsAktualisieren As Boolean = False)

        'Record mit Vorgaben füllen
        Dim l_ArtForm As New Artikel_FormularControls

        Try

            ' Web firms, dealer combo and notepad are built only on a full run.
            If Not NurHKZDropsAktualisieren Then

                Dim oWsWaWi As New Artikel_WebService

                oWsWaWi.ArtikelDeepFirmenComboSetzen(Me.cboArtikelWebFirmen, True)

                ' The first firm is selected only when rows exist, because SelectedIndex 0 on an
                ' empty list would fail.
                If Me.cboArtikelWebFirmen.SourceDataTable.Rows.Count > 0 Then
                    Me.cboArtikelWebFirmen.SelectedIndex = 0
                End If

                '26.03.2015: erst WaWi Firmen lesen, dann H&K-Combo..., wegen Vorauswahl

                l_ArtForm.HändlerComboSetzen(Me.HKZ_Filter)

                'Umschalten: bekommt im Notizblock die Lieferanten in Spalten
                'und die Suchbergriffe in Zeilen
                Me.NotizBlockInit()

            End If

            ' Both group combos take HKZ_Filter.Text as a parameter, so they must run after the
            ' dealer combo is set; otherwise they would filter by an old or empty dealer.
            l_ArtForm.HauptWarenGruppeComboSetzen(Me.WarenGruppe_Filter, Me.HKZ_Filter.Text)

            l_ArtForm.RabattGruppeComboSetzen(Me.RabattGr_Filter, Me.HKZ_Filter.Text)

            l_ArtForm.LagerComboSetzen(Me.Lager)

            ' The null check comes first so that Rows is never read on a missing data source.
            If Not Me.Lager.DataSource Is Nothing Then  'Ist Lagercombo leer...?
                If Me.Lager.DataSource.Rows.Count > 0 Then
                    'Lagercombo auf erstes Lager setzen
                    Me.Lager.SelectedIndex = 0
                End If
            End If

        Catch ex As Exception
            ' The error text, with stack trace, is shown and then swallowed, so Load goes on with
            ' combos that may be only partly filled.
            MsgBox(ex.ToString)
        End Try

    End Sub

#Region "Form Basis Prozeduren"

    Private Sub Artikel_Suchen_FormClosed( _
                              ByVal sender As System.Object, _
                              ByVal e As System.Windows.Forms.FormClosedEventArgs _
                               ) _
            Handles Me.FormClosed

        ' Panel1Collapsed True means the notepad is hidden, so the negated value is stored; Load
        ' negates it again when it calls NotizzettelAnzeigen, which restores the last state.
        VorgabenVerwalten.globalVorgaben.Suche_NotizzettelAnzeigen = Not Me.ContainerVertikal.Panel1Collapsed
        Basis.App.CloseForms(Basis.FormsCore.EvrovanFormModul.Artikel)

    End Sub

    ''' <summary>
    ''' The parameter is written straight into Panel1Collapsed: True hides the notepad, and the
    ''' default False shows it.
    ''' </summary>
    Private Sub NotizzettelAnzeigen(Optional ByVal UnsichtSichtbar As Boolean = False)

        Me.ContainerVertikal.Panel1Collapsed = UnsichtSichtbar

    End Sub


    ''' <summary>
    ''' Deletes this program instance's rows from three work tables. m_progId is embedded as an SQL
    ''' literal with single quotes doubled, so a ProgId like a'b becomes 'a''b'.
    ''' </summary>
    Private Sub TabellenInit()

        SqlConnector.RunSql("DELETE FROM Artikel_GefundenMerken WHERE ProgId='" & Replace(Me.m_progId, "'", "''") & "'")
        SqlConnector.RunSql("DELETE FROM ArtikelUGS WHERE ProgId='" & Replace(Me.m_progId, "'", "''") & "'")
        SqlConnector.RunSql("DELETE FROM ArtikelUGS_UnterPOs WHERE ProgId='" & Replace(Me.m_progId, "'", "''") & "'")

    End Sub

    ''' <summary>
    ''' Startup order matters: settings and m_progId come first, then combos, subform and search
    ''' field, and only then is m_BeimLaden cleared.
    ''' </summary>
    Private Sub Artikel_Suchen_Load( _
                            ByVal sender As System.Object, _
                            ByVal e As System.EventArgs _
                               ) _
        Handles MyBase.Load

        Dim ArtikelSuche As New Artikel_FormularControls

        Me.chkIDS.Checked = False

        '14.12.2009: Anzahl Artikel im Suchfenster mitgeben UND am Ende hin merken...
        Me.MaxArtikelInGrid = VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel

        '16.06.2014: bitte um Datenbereitstellung am Anfang 
        Me.m_DatenAufEinmalBereitstellen = VorgabenVerwalten.globalVorgaben().Suche_DatenAufEinmalBereitstellen

        Me.Einstellungen.Image = Basis.App.Bilder.GetMenueImage("Einstellungen")

        ' m_progId must be set before the combo and subform setup below, since the work tables are
        ' keyed by it.
        Me.m_progId = SharedFunktionen.GetProgId()

        Me.m_ErgebnisFiltern = False

        ' Resets the cart sort counter that ArtikelÜbernahme increments for each article taken
        ' over.
        InitSortWarenkorb()

        Me.EkPreiseAnzeigen = VorgabenVerwalten.globalVorgaben.EKPreiseAnzeigen
        ' The purchase price range filters are shown only when purchase prices may be displayed.
        Me.EKVon_Filter.Visible = Me.EkPreiseAnzeigen
        Me.EkBis_Filter.Visible = Me.EkPreiseAnzeigen

        'Erhöhung der Menge durch klick...
        Me.MengeErhöhen.Checked = VorgabenVerwalten.globalVorgaben.SuchFenster_OKBeiKlick

        ArtikelSuche.MakroComboSetzen(Me.cboMakroNummer, False)
        ' An empty context menu is assigned so that a right click shows the popup built in
        ' Suchbegriff_MouseDown instead of a standard text menu.
        Me.Suchbegriff.ContextMenu = New System.Windows.Forms.ContextMenu()

        Me.m_Maskenmodus = VorgabenVerwalten.globalVorgaben.Suche_StandardMaskenModus

        ' Macro quantity multiplier starts at 1, so macro quantities are taken unchanged.
        Me.m_MakroMengenMulti = 1

        ' Füllen der Controls auf dem Formular...
        DropDownsSetzen()

        'Subform Artikel_GefundenÜbernehmen started automatisch...
        SubFormSetzen()

        'Suchfeld mit entsprechenden Optionen versehen
        SuchFeldInit()
        ' m_BeimLaden was set True in the constructor and stays True while the combos, subform and
        ' search field are filled.
        m_BeimLaden = False

        m_DatenAnAnwendungÜbergeben = False

        ' Load resets this to False, so the value passed to the constructor counts only between
        ' construction and Load.
        m_MitLeeremFormStart = False

        Me.Suchbegriff.Focus()
        Me.m_MakroSucheAktiv = False

        Me.m_NeuerSuchVorgang = True
        Me.m_MakroNummer = ""
        ' The dealer is read after DropDownsSetzen, which may have preselected one; NZ yields ""
        ' for a missing value.
        Me.m_HKZ = Basis.Datentypen.UtilString.NZ(Me.HKZ_Filter.Text, "")

        Me.cboMakroNummer.Text = ""

        ' Set up the delay for the Timer.
        WarenTimer = New System.Timers.Timer(1000)
        ' Wire up the event handler
        AddHandler WarenTimer.Elapsed, AddressOf WarenTimer_Elapsed
        ' The 1000 ms timer starts disabled; System.Timers.Timer raises Elapsed on a thread pool
        ' thread, not on the UI thread.
        WarenTimer.Enabled = False

        ' Negated because the parameter means hide; a saved setting of True shows the notepad.
        NotizzettelAnzeigen(Not VorgabenVerwalten.globalVorgaben.Suche_NotizzettelAnzeigen)

        Me.chkMitVkZahlen.Checked = False
        Me.Zeitraum.Text = "aktuelles Jahr"

    End Sub

#End Region

#Region "Konstruktoren"

    ''' <summary>
    ''' Base constructor: builds the controls, clears the work rows through ArtikelUGSLöschen(True),
    ''' disables the back button and marks the form as loading.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        InitializeComponent()

        Dim SuchArtikel As New ArtikelSuche

        SuchArtikel.ArtikelUGSLöschen(True)

        m_ArtikelZurück = False

        Me.ZurückSchalterEnable(False)

        Me.m_BeimLaden = True
        Me.m_MitLeeremFormStart = False


    End Sub

    ' Basis für aufgerufene Form bei Druck auf die Pfeiltaste unten rechts in der ERP-Szene
    Public Sub New(ByVal MitLeeremFormStart As Boolean, _
                   ByVal AufrufVonModul As Integer, _
                   ByVal SuchBegriff As String, _
                   ByVal WhereBedingung As String, _
                   ByVal NurEinArtikelWählbar As Boolean _
                   )

        ' Chains to the base constructor first, so the controls exist before Suchbegriff.Text is
        ' assigned below.
        Me.New()

        Me.m_WhereBedingung = WhereBedingung

        Me.m_MitLeeremFormStart = MitLeeremFormStart

        '03.05.2010: um welches (ERP) Modul handelt es sich???
        Me.m_AufrufVonModul = AufrufVonModul

        '10.02.2009: können mehrere Artikel übernommen werden oder nur einer?
        Me.m_NurEinArtikelWählbar = NurEinArtikelWählbar

        'Zunächst schaun, ob Controles gesetzt, die vorher in anderen Formen editiert wurden (Kopf Auftrag) 

        Me.Suchbegriff.Text = UtilString.NZ(SuchBegriff)


    End Sub

    Public Sub New(ByVal MitLeeremFormStart As Boolean, _
                   ByVal AufrufVonModul As Integer, _
                   ByVal SuchBegriff As String, _
                   ByVal WhereBedingung As String, _
                   ByVal NurEinArtikelWählbar As Boolean, _
                   ByVal MitVkZahlen As Boolean)

        ' Adds only the sales figures flag to the five-parameter constructor.
        Me.New(MitLeeremFormStart, AufrufVonModul, SuchBegriff, WhereBedingung, NurEinArtikelWählbar)

        Me.m_MitVkZahlen = MitVkZahlen
    End Sub

    Public Sub New(ByVal MitLeeremFormStart As Boolean, _
                   ByVal AufrufVonModul As Integer, _
                   ByVal SuchBegriff As String, _
                   ByVal WhereBedingung As String, _
                   ByVal NurEinArtikelWählbar As Boolean, _
                   ByVal MitVkZahlen As Boolean, _
                   ByVal FilterHKZ As String)

        ' Same chain as above, plus a dealer preset for the filter.
        Me.New(MitLeeremFormStart, AufrufVonModul, SuchBegriff, WhereBedingung, NurEinArtikelWählbar)

        Me.m_MitVkZahlen = MitVkZahlen

        Me.HKZ_Filter.Text = UtilString.NZ(FilterHKZ)

        ' "ALL" means no dealer filter and empties the field; under Option Compare Text "all" or
        ' "All" does the same, while any other value stays as the filter.
        If UtilString.NZ(Me.HKZ_Filter.Text, "") = "ALL" Then
            Me.HKZ_Filter.Text = ""
        End If

    End Sub

#End Region

#Region "Suchoptionen"

    ''' <summary>
    ''' Marks a new search so that SucheStarten starts fresh rather than continuing an earlier one.
    ''' </summary>
    Protected Sub popUp_SuchenStart_Click(ByVal sender As Object, ByVal e As EventArgs)

        Me.m_NeuerSuchVorgang = True
        SucheStarten("", False)

    End Sub

    ''' <summary>
    ''' Opens the dealer's online article page for the order number captured at the right click.
    ''' </summary>
    Protected Sub popUp_SuchenDeepLink_Click(ByVal sender As Object, ByVal e As EventArgs)

        'Record mit Vorgaben füllen
        Dim ArtForm As New Artikel_FormularControls
        Dim oWaWiServices As New Artikel_WebService
        Dim oDeepLink As New Artikel_WebService.ArtikelDeepLink(oWaWiServices)

        oWaWiServices.HKZ = Me.m_GridHKZ

        ' Looks for an access entry of the grid's dealer with non-empty user, password and
        ' customer number; no such entry yields an empty ID.
        ID_ArtikelDeepLink = oWaWiServices.GetDeepLink_ID("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", False)

        ' An empty ID ends here with a message; credentials are read only when an entry was found.
        If UtilInt.NumLeer(ID_ArtikelDeepLink) Then
            Basis.Forms.EvrovanMsgBox.Show("Funktion wird von diesem Händler nicht unterstützt, bzw. es wurden keine Zugangsdaten hinterlegt", Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)

        Else

            ' Zugangsdaten lesen
            oWaWiServices.ZugangsDatenLesen(ID_ArtikelDeepLink)

            oDeepLink.BestellNummer = Me.m_SuchBestellnummer

            oDeepLink.EvrovanService_ArtikelDeepLink()

        End If

    End Sub

    ''' <summary>
    ''' Starts a web search with the given provider for the text captured at the right click.
    ''' </summary>
    Private Sub InternetSucheAufbauen(ByVal SuchAnbieter As String)

        Dim oInternet As New Basis.Internet

        oInternet.SuchAnbieter = SuchAnbieter

        ' Quotes are removed from the field itself, so a term like Schraube "M6" becomes Schraube
        ' M6, and later calls see the stripped text.
        Me.m_InternetSuchBegriff = Me.m_InternetSuchBegriff.Replace("'", "")
        Me.m_InternetSuchBegriff = Me.m_InternetSuchBegriff.Replace("""", "")

        oInternet.InternetSuchBegriff = Me.m_InternetSuchBegriff

        oInternet.InternetSucheStart()

    End Sub

    Protected Sub popUp_SuchenGoogle_Click(ByVal sender As Object, ByVal e As EventArgs)

        InternetSucheAufbauen("Google")

    End Sub

    Protected Sub popUp_SuchenAmazon_Click(ByVal sender As Object, ByVal e As EventArgs)

        InternetSucheAufbauen("Amazon")

    End Sub

    Protected Sub popUp_SuchenEbay_Click(ByVal sender As Object, ByVal e As EventArgs)

        InternetSucheAufbauen("Ebay")

    End Sub

    Protected Sub popUp_SuchenWiki_Click(ByVal sender As Object, ByVal e As EventArgs)

        InternetSucheAufbauen("Wiki")

    End Sub


    ''' <summary>
    ''' Thirteen popup marks: 0 to 7 are the search fields, 8 is data at once, and 9 to 12 are the
    ''' limits 100, 3000, 5000 and 10000. "Auswahl" marks an entry as chosen and "" as not.
    ''' </summary>
    Private m_SuchOptionen(0 To 12) As String

#End Region

#Region "Suchfeldsetzungen"

    ''' <summary>
    ''' Rebuilds all marks, the description and the bit mask from the global settings; each popup
    ''' toggle calls it, so the next popup reflects the change.
    ''' </summary>
    Private Sub SuchFeldInit()

        Dim i As Integer
        For i = 0 To 12
            ' All marks are cleared first, so only settings that are on now get marked.
            m_SuchOptionen(i) = ""
        Next

        Dim ArtikelSuche As New ArtikelSuche

        Me.m_BeschreibungSuchFeld = "Bitte geben Sie hier Ihre Suchbegriffe ein. Gesucht wird in: "

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr Then
            m_SuchOptionen(0) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= "Bestellnummer,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr Then
            m_SuchOptionen(1) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= "Artikelnummer,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode Then
            m_SuchOptionen(2) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= "Matchcode,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 Then
            m_SuchOptionen(3) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= "Kurztext 1,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 Then
            m_SuchOptionen(4) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= "Kurztext 2,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3 Then
            m_SuchOptionen(5) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= "Kurztext 3,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr Then
            m_SuchOptionen(6) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= "Euronummer,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr Then
            m_SuchOptionen(7) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= "Alternativenummer,"
        End If

        ' When all data is provided at once, the stop button is hidden, since there is no search
        ' in progress to stop.
        If Me.m_DatenAufEinmalBereitstellen Then
            m_SuchOptionen(8) = "Auswahl"
            Me.btnSucheStoppen.Visible = False
        Else
            Me.btnSucheStoppen.Visible = True
        End If

        ' Drops the last character, normally the trailing comma; with no field enabled it removes
        ' the space after "Gesucht wird in:".
        Me.m_BeschreibungSuchFeld = UtilString.Left(Me.m_BeschreibungSuchFeld, Len(Me.m_BeschreibungSuchFeld) - 1)

        Me.MaxArtikelInGrid = VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel

        ' Only the exact values 100, 3000, 5000 and 10000 get a mark and a limit text; any other
        ' value leaves marks 9 to 12 empty.
        If Me.MaxArtikelInGrid = 100 Then
            m_SuchOptionen(9) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= ". Es werden maximal 100 Artikel angezeigt"
        End If

        If Me.MaxArtikelInGrid = 3000 Then
            m_SuchOptionen(10) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= ". Es werden maximal 3000 Artikel angezeigt"
        End If

        If Me.MaxArtikelInGrid = 5000 Then
            m_SuchOptionen(11) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= ". Es werden maximal 5000 Artikel angezeigt"
        End If

        If Me.MaxArtikelInGrid = 10000 Then
            m_SuchOptionen(12) = "Auswahl"
            Me.m_BeschreibungSuchFeld &= ". Es werden maximal 10000 Artikel angezeigt"
        End If

        ' Bit mask of the active fields: BestellNr 1, ArtikelNr 2, Matchcode 4, Kurz1 8, Kurz2 16,
        ' Kurz3 32, AlternativNr 64, EuroNr 128. For example, BestellNr, Matchcode and Kurz1 give
        ' 1+4+8=13. AlternativNr and EuroNr swap places compared with the array indices.
        Me.m_Suchindex = 0
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr Then
            Me.m_Suchindex = Me.m_Suchindex + 1
        End If
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr Then
            Me.m_Suchindex = Me.m_Suchindex + 2
        End If
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode Then
            Me.m_Suchindex = Me.m_Suchindex + 4
        End If
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 Then
            Me.m_Suchindex = Me.m_Suchindex + 8
        End If
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 Then
            Me.m_Suchindex = Me.m_Suchindex + 16
        End If
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3 Then
            Me.m_Suchindex = Me.m_Suchindex + 32
        End If
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr Then
            Me.m_Suchindex = Me.m_Suchindex + 64
        End If
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr Then
            Me.m_Suchindex = Me.m_Suchindex + 128
        End If

        ' The search box shows the finished description.
        Me.Suchbegriff.EvrovanBeschreibung = Me.m_BeschreibungSuchFeld

    End Sub

    ''' <summary>
    ''' Toggles one global search field flag, numbered as m_SuchOptionen 0 to 7, and then rebuilds.
    ''' The change goes to the global settings, not only to this form. Any other number only
    ''' rebuilds.
    ''' </summary>
    Private Sub SuchFeldSetzen(ByVal Feld As Integer)

        Select Case Feld
            Case 0
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr = Not VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr
            Case 1
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr = Not VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr
            Case 2
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode = Not VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode
            Case 3
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 = Not VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1
            Case 4
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 = Not VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2
            Case 5
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3 = Not VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3
            Case 6
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr = Not VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr
            Case 7
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr = Not VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr
        End Select

        SuchFeldInit()

    End Sub

    Protected Sub popUp_SuchFelderSetzen_Bestellnr_Click(ByVal sender As Object, ByVal e As EventArgs)
        SuchFeldSetzen(0)
    End Sub

    Protected Sub popUp_SuchFelderSetzen_Artikelnr_Click(ByVal sender As Object, ByVal e As EventArgs)
        SuchFeldSetzen(1)
    End Sub

    Protected Sub popUp_SuchFelderSetzen_Matchcode_Click(ByVal sender As Object, ByVal e As EventArgs)
        SuchFeldSetzen(2)
    End Sub

    Protected Sub popUp_SuchFelderSetzen_Text1_Click(ByVal sender As Object, ByVal e As EventArgs)
        SuchFeldSetzen(3)
    End Sub

    Protected Sub popUp_SuchFelderSetzen_Text2_Click(ByVal sender As Object, ByVal e As EventArgs)
        SuchFeldSetzen(4)
    End Sub

    Protected Sub popUp_SuchFelderSetzen_Text3_Click(ByVal sender As Object, ByVal e As EventArgs)
        SuchFeldSetzen(5)
    End Sub

    Protected Sub popUp_SuchFelderSetzen_EuroArtikelNr_Click(ByVal sender As Object, ByVal e As EventArgs)
        SuchFeldSetzen(6)
    End Sub

    Protected Sub popUp_SuchFelderSetzen_AlternativeArtikelNr_Click(ByVal sender As Object, ByVal e As EventArgs)
        SuchFeldSetzen(7)
    End Sub


    ''' <summary>
    ''' Unlike the field toggles, this changes only the form field; the global setting read in Load
    ''' stays as it was.
    ''' </summary>
    Protected Sub popUp_DatenAufEinmalBereitstellen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.m_DatenAufEinmalBereitstellen = Not Me.m_DatenAufEinmalBereitstellen

        SuchFeldInit()
    End Sub

    ''' <summary>
    ''' The limit is written to the global settings, and SuchFeldInit reads it back into
    ''' MaxArtikelInGrid.
    ''' </summary>
    Protected Sub popUp_max100_Click(ByVal sender As Object, ByVal e As EventArgs)
        VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel = 100
        SuchFeldInit()
    End Sub

    Protected Sub popUp_max3000_Click(ByVal sender As Object, ByVal e As EventArgs)
        VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel = 3000
        SuchFeldInit()
    End Sub

    Protected Sub popUp_max5000_Click(ByVal sender As Object, ByVal e As EventArgs)
        VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel = 5000
        SuchFeldInit()
    End Sub

    Protected Sub popUp_max10000_Click(ByVal sender As Object, ByVal e As EventArgs)
        VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel = 10000
        SuchFeldInit()
    End Sub

    Protected Sub popUp_Notizzettel_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Passing the current collapsed state inverts it, since True hides the panel.
        Me.NotizzettelAnzeigen(Not Me.ContainerVertikal.Panel1Collapsed)
    End Sub


#End Region

#Region "Suchfeld rechte Maustaste - PopUp Menü"

    ''' <summary>
    ''' On a right click, the current text is stored as both the web search term and the order
    ''' number, so the popup handlers use the text as it was at the click.
    ''' </summary>
    Private Sub Suchbegriff_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Suchbegriff.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            Me.m_InternetSuchBegriff = UtilString.NZ(Me.Suchbegriff.textInhalt)
            Me.m_SuchBestellnummer = UtilString.NZ(Me.Suchbegriff.textInhalt)

            Dim oPopUp As New Basis.Forms.PopUp(Me)

            oPopUp.AddItem("Suchen", "suchen", AddressOf popUp_SuchenStart_Click)
            oPopUp.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)
            oPopUp.AddItemSeperator()
            oPopUp.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
            oPopUp.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
            oPopUp.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
            oPopUp.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
            oPopUp.AddItemSeperator()
            oPopUp.AddItem("Suchen in:", "", AddressOf Einstellungen_Click)
            ' The second argument passes the marks from m_SuchOptionen, so the menu shows which
            ' options are currently on.
            oPopUp.AddItem("Bestellnummer", UtilString.NZ(m_SuchOptionen(0), ""), AddressOf popUp_SuchFelderSetzen_Bestellnr_Click)
            oPopUp.AddItem("Artikelnummer", UtilString.NZ(m_SuchOptionen(1), ""), AddressOf popUp_SuchFelderSetzen_Artikelnr_Click)
            oPopUp.AddItem("Matchcode", UtilString.NZ(m_SuchOptionen(2), ""), AddressOf popUp_SuchFelderSetzen_Matchcode_Click)
            oPopUp.AddItem("Kurztext 1", UtilString.NZ(m_SuchOptionen(3), ""), AddressOf popUp_SuchFelderSetzen_Text1_Click)
            oPopUp.AddItem("Kurztext 2", UtilString.NZ(m_SuchOptionen(4), ""), AddressOf popUp_SuchFelderSetzen_Text2_Click)
            oPopUp.AddItem("Kurztext 3", UtilString.NZ(m_SuchOptionen(5), ""), AddressOf popUp_SuchFelderSetzen_Text3_Click)
            oPopUp.AddItem("Euro Artikelnummer", UtilString.NZ(m_SuchOptionen(6), ""), AddressOf popUp_SuchFelderSetzen_EuroArtikelNr_Click)
            oPopUp.AddItem("Alternative Artikelnummer", UtilString.NZ(m_SuchOptionen(7), ""), AddressOf popUp_SuchFelderSetzen_AlternativeArtikelNr_Click)
            oPopUp.AddItemSeperator()
            oPopUp.AddItem("Suchfenster nur einmal aktualisieren", UtilString.NZ(m_SuchOptionen(8), ""), AddressOf popUp_DatenAufEinmalBereitstellen_Click)
            oPopUp.AddItem("maximal   100 Artikel finden", UtilString.NZ(m_SuchOptionen(9), ""), AddressOf popUp_max100_Click)
            oPopUp.AddItem("maximal  3000 Artikel finden", UtilString.NZ(m_SuchOptionen(10), ""), AddressOf popUp_max3000_Click)
            oPopUp.AddItem("maximal  5000 Artikel finden", UtilString.NZ(m_SuchOptionen(11), ""), AddressOf popUp_max5000_Click)
            oPopUp.AddItem("maximal 10000 Artikel finden", UtilString.NZ(m_SuchOptionen(12), ""), AddressOf popUp_max10000_Click)
            oPopUp.AddItem("Notizzettel", "", AddressOf popUp_Notizzettel_Click)

            oPopUp.Show()

        End If

    End Sub

#End Region

    Private Sub btnFilter_Aus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnFilter_Aus.Click
        Me.grpWeiterFilter.Visible = False
        Me.btnFilterEin.Visible = True
        ' With the filter group hidden, the container widens up to 30 pixels short of the right
        ' edge of grpAnsicht.
        Me.ContainerHorizontal.Width = Me.grpAnsicht.Right - 30
    End Sub

    Private Sub btnFilterEin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnFilterEin.Click
        Me.grpWeiterFilter.Visible = True
        Me.btnFilterEin.Visible = False
        ' Restores the container to the width of the search group.
        Me.ContainerHorizontal.Width = Me.grpSuchen.Width
    End Sub

    ''' <summary>
    ''' Moves one work row, identified by its UGS ID, into the cart.
    ''' </summary>
    Private Sub ArtikelÜbernahme(ByVal UGSID As Integer)
        ' In single-choice mode, a second article is refused once the cart grid holds any row.
        If m_NurEinArtikelWählbar _
            AndAlso Me.grdArtikelÜbernehmen.RowCount > 0 Then

            Basis.Forms.EvrovanMsgBox.Show("Bei der kleinen Suche können Sie nur einen Artikel Übernehmen", Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)


        Else
            IncSortWarenkorb()

            ' Marks the row as taken over and gives it the next sort number, so the cart lists
            ' articles in the order they were added.
            SqlConnector.RunSql("UPDATE ArtikelUGS SET Uebernehmen=1, Sortierung=" & SortWarenkorb & " WHERE ID=" & UGSID)

            grdArtikelWarenkorbSetzen()

            ' Grid in Suchfenster müssen aktualisiert werden
            m_CurrentSuchErgebnisForm.GridsInSuchfensterAktualisieren = GridsInSuchFenster.Artikel

        End If
    End Sub

    ''' <summary>
    ''' Adds a dragged article to the selected notepad. It needs both a notepad header ID and a
    ''' non-empty UGS ID, and checks them in that order.
    ''' </summary>
    Private Sub NotizZettelÜbernahme(ByVal UGSID As Integer)

        If Basis.Datentypen.UtilInt.NumLeer(Me.m_NotizKopfId) Then
            Basis.Forms.EvrovanMsgBox.Show("Bitte wähen Sie einen bestehenden Notizzettel oder legen mit dem + eine neue Notiz an", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation)
        ElseIf Basis.Datentypen.UtilInt.NumLeer(UGSID) Then
            Basis.Forms.EvrovanMsgBox.Show("Es wurde kein gültiger Artikel in den Notizzettel gezogen, bitte versuchen Sie es erneut", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation)

        Else
            Dim oArtikelSuche As New ArtikelSuche
            Dim oNotizZettel As New ArtikelSuchFenster_Evrovan.NotizZettel(oArtikelSuche)
            Dim oArtikelForm As New Artikel_FormularControls

            oNotizZettel.UGSID = Basis.Datentypen.UtilInt.NZ(UGSID)
            oNotizZettel.KopfID = m_NotizKopfId

            ' After the notepad is filled, its grid is reloaded so the new entry shows.
            oNotizZettel.NotizZettelFuellen()
            grdNotizZettelSetzen()


        End If

    End Sub

    Private Sub grdNotizZettel_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grdNotizZettel.DragDrop
        Dim OldRow As Integer
        ' The drag text is read as a UGS ID, with 0 when missing; 0 is skipped.
        OldRow = UtilInt.NZ(e.Data.GetData(DataFormats.Text), 0)
        If Not UtilInt.NumLeer(OldRow) Then
            NotizZettelÜbernahme(OldRow)
        End If
    End Sub

    Private Sub grdNotizZettel_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grdNotizZettel.DragEnter
        ' Only text drag data is accepted, and it is copied rather than moved.
        If e.Data.GetDataPresent(DataFormats.Text) = True Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Gridventrag in graues Grid gezogen, soll im orangenen grid nach unten
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>WAWI-Grid -> Warenkorb</remarks>
    Private Sub grdArtikelÜbernehmen_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grdArtikelÜbernehmen.DragDrop

        ' The text "NOTIZ" marks a drag from the notepad; any other text is read as a UGS ID from
        ' the result grid.
        If UtilString.NZ(e.Data.GetData(DataFormats.Text), 0) = "NOTIZ" Then
            EinenArtikelAusNotizBlockÜbertragen()

        Else
            Dim OldRow As Integer
            OldRow = UtilInt.NZ(e.Data.GetData(DataFormats.Text), 0)
            ArtikelÜbernahme(OldRow)

        End If
    End Sub

    Private Sub grdArtikelÜbernehmen_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles grdArtikelÜbernehmen.DragEnter
        ' Accepts text drag data with a copy effect, as for the notepad grid.
        If e.Data.GetDataPresent(DataFormats.Text) = True Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
End Class
