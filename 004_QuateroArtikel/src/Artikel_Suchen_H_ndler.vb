' Drives the dealer tab of an article search, with a dealer grid (m_grdHändler) and an article
' grid (grdArtikel). The host search form sets this control's properties and calls StartSuche.
' StartSuche either fills the window plainly through FensterInit or runs a filtered query through
' DatenBankSucheStarten. Both paths hand their settings to an ArtikelSuche object and a
' search-window object, which populate the grids. Clicking a dealer stores its HKZ in m_HKZ and
' searches again. The context menu and double click mark ArtikelUGS rows as taken over, each with
' the next sort number from the main form, and then ask the main form to redraw its basket grid.
Option Compare Text
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry


''' <summary>
''' Implements the sub-form interface, so the host search form can drive this control only through
''' the properties below and the StartSuche and SuchenStop calls.
''' </summary>
Public Class Artikel_Suchen_Händler
    Implements IArtikel_Suchen_Unterform


    ''' <summary>
    ''' Taken from grdCtrlHändler in the constructor; WithEvents lets grdCtrlHändler_MouseClick
    ''' react to clicks on a dealer row.
    ''' </summary>
    Private WithEvents m_grdHändler As EvrovanHändlerGridView
    ''' <summary>
    ''' Dealer key handed to each search; left empty when the "Alle" row is clicked, so the search
    ''' is not tied to one dealer.
    ''' </summary>
    Private m_HKZ As String
    Private m_SqlRe_Artikel As SqlConnectResult
    ''' <summary>
    ''' Passed by reference to ArtikelSuchFensterBesetzen on every fill; nothing in this class
    ''' assigns it.
    ''' </summary>
    Private m_dtArtikel As DataTable

    Private m_Anzeigeart As ArtikelSuche.AnzeigeArtArtikel
    ''' <summary>
    ''' Copied into m_clsSuchen on each database search; the dealer click and NachArtikelSuchen set
    ''' it to True before searching.
    ''' </summary>
    Private m_NeuerSuchVorgang As Boolean
    ''' <summary>
    ''' True from construction until the Shown event; while set, NachArtikelSuchen does nothing.
    ''' </summary>
    Private m_BeimLaden As Boolean
    Private m_SuchOptionen(7) As String
    Private m_MakroSucheAktiv As Boolean
    Private m_progId As String
    Private m_InternetSuchBegriff As String
    ''' <summary>
    ''' Order number of the row last right-clicked, used by the deep-link lookup and the article
    ''' editor.
    ''' </summary>
    Private m_SuchBestellnummer As String
    Private m_MouseDown As Boolean

    Private m_ArtikelSucheHaupt As Artikel_Suchen
    Private m_UGSID As Integer
    Private m_MitLeeremFormStarten As Boolean
    ''' <summary>
    ''' One search object reused by every DatenBankSucheStarten call, so SuchenStop can raise its
    ''' stop flag while that search runs; FensterInit builds its own object instead.
    ''' </summary>
    Private m_clsSuchen As New ArtikelSuche
    ''' <summary>
    ''' Opens the article editor modally for the first selected article row; SelectedRows(0) needs
    ''' at least one selected row, otherwise it throws.
    ''' </summary>
    Private Sub ArtikelbearbeitungStarten()

        Dim strHKZ As String

        ' NZ turns a Nothing or DBNull cell into "", so a missing HKZ reaches the message branch
        ' instead of failing.
        strHKZ = UtilString.NZ(Me.grdArtikel.SelectedRows(0).Cells("HKZ").Value, "")
        If Not UtilString.IsStringLeer(strHKZ) Then
            Dim infoArtikel As Artikel_Finder = New Artikel_Finder(strHKZ, m_SuchBestellnummer, ArtikelMaskenModus.Finder_Artikelbearbeitung)
            infoArtikel.ShowDialog()
        Else
            EvrovanMsgBox.Show("Unvollständige Artikelangaben (HKZ fehlt)", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

    End Sub

    Public Property HKZ() As String Implements IArtikel_Suchen_Unterform.HKZ
        Get
            Return m_HKZ
        End Get
        Set(ByVal Value As String)
            m_HKZ = Value
        End Set
    End Property

    Public Property NeuerSuchvorgang() As Boolean Implements IArtikel_Suchen_Unterform.NeuerSuchvorgang
        Get
            Return m_NeuerSuchVorgang
        End Get
        Set(ByVal Value As Boolean)
            m_NeuerSuchVorgang = Value
        End Set
    End Property

    Public Property SucheZurück As Boolean Implements IArtikel_Suchen_Unterform.SucheZurück

    ''' <summary>
    ''' Tells the fill routine which grid to refresh; reset to the dealer grid after each search and
    ''' switched to the article grid by a dealer click or by deselecting all.
    ''' </summary>
    Public Property GridsInSuchfensterAktualisieren As ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster Implements IArtikel_Suchen_Unterform.GridsInSuchfensterAktualisieren
    Public Property Suchbegriff As String Implements IArtikel_Suchen_Unterform.Suchbegriff
    Public Property MakroNummer As String Implements IArtikel_Suchen_Unterform.MakroNummer
    Public Property FreierSqlCode As String Implements IArtikel_Suchen_Unterform.FreierSqlCode
    Public Property MaxAnzahlArtikel As Integer Implements IArtikel_Suchen_Unterform.MaxAnzahlArtikel
    Public Property ArtikelGridRefreshOhneSuche As Boolean Implements IArtikel_Suchen_Unterform.ArtikelGridRefreshOhneSuche
    Public Property Lager As Integer Implements IArtikel_Suchen_Unterform.Lager
    Public Property AlleHändler As Boolean Implements IArtikel_Suchen_Unterform.AlleHändler
    Public Property EkPreiseAnzeigen As Boolean Implements IArtikel_Suchen_Unterform.EkPreiseAnzeigen
    Public Property ErgebnisFiltern As Boolean Implements IArtikel_Suchen_Unterform.ErgebnisFiltern
    Public Property MakroMengenMulti As Integer Implements IArtikel_Suchen_Unterform.MakroMengenMulti
    Public Property HKZ_Filter As String Implements IArtikel_Suchen_Unterform.HKZ_Filter
    Public Property ArtikelNummer_Filter As String Implements IArtikel_Suchen_Unterform.ArtikelNummer_Filter
    Public Property BestellNummer_Filter As String Implements IArtikel_Suchen_Unterform.BestellNummer_Filter
    Public Property PreisVon_Filter As Double Implements IArtikel_Suchen_Unterform.PreisVon_Filter
    Public Property PreisBis_Filter As Double Implements IArtikel_Suchen_Unterform.PreisBis_Filter
    Public Property EkVon_Filter As Double Implements IArtikel_Suchen_Unterform.EkVon_Filter
    Public Property EKBis_Filter As Double Implements IArtikel_Suchen_Unterform.EKBis_Filter
    Public Property Kurztext_Filter As String Implements IArtikel_Suchen_Unterform.Kurztext_Filter
    Public Property Matchcode_Filter As String Implements IArtikel_Suchen_Unterform.Matchcode_Filter
    Public Property RabattGr_Filter As String Implements IArtikel_Suchen_Unterform.RabattGr_Filter
    Public Property WarenGruppe_Filter As String Implements IArtikel_Suchen_Unterform.WarenGruppe_Filter
    Public Property ID_ArtikelDeepLink As Long Implements IArtikel_Suchen_Unterform.ID_ArtikelDeepLink
    Public Property OkBeiClick As Boolean Implements IArtikel_Suchen_Unterform.OkBeiClick
    Public Property DatenAufEinmalBereitstellen As Boolean Implements IArtikel_Suchen_Unterform.DatenAufEinmalBereitstellen
    Public Property SuchIndex As Integer Implements IArtikel_Suchen_Unterform.SuchIndex
    Public Property Verkauft_Filter As Boolean Implements IArtikel_Suchen_Unterform.Verkauft_Filter
    Public Property Bestand_Filter As Boolean Implements IArtikel_Suchen_Unterform.Bestand_Filter
    Public Property WhereBedingung As String Implements IArtikel_Suchen_Unterform.WhereBedingung
    Public Property NurEinArtikelWählbar As Boolean Implements IArtikel_Suchen_Unterform.NurEinArtikelWählbar
    Public Property VkZahlenAnzeigen As Boolean Implements IArtikel_Suchen_Unterform.VkZahlenAnzeigen
    Public Property VonVkDatum As Date Implements IArtikel_Suchen_Unterform.VonVkDatum
    Public Property BisVkDatum As Date Implements IArtikel_Suchen_Unterform.BisVkDatum
    Private m_Maskenmodus As Artikel_GlobalVar.MaskenModus
    ''' <summary>
    ''' Picks the dealer grid's data source: ArtikelUGS when the grids show the result of a search,
    ''' Händler for a plain fill; StartSuche sets it before each branch.
    ''' </summary>
    Private Property DatenAusSucheErmitteln As Boolean

    ''' <summary>
    ''' Sets defaults before the first search: the preset dealer, the program ID used to scope
    ''' ArtikelUGS updates, and whether purchase prices are shown.
    ''' </summary>
    Private Sub Artikel_Suchen_Händler_Load(sender As Object, e As EventArgs) Handles Me.Load
        DatenAusSucheErmitteln = False
        m_HKZ = globalVorgaben().SuchHändler
        m_progId = SharedFunktionen.GetProgId
        ErgebnisFiltern = False
        EkPreiseAnzeigen = globalVorgaben.EKPreiseAnzeigen
        m_Maskenmodus = Artikel_GlobalVar.MaskenModus.Händler

        ZuAktualisierendeGridsSetzen()

    End Sub
    ''' <summary>
    ''' Only sets the flag on the shared search object; the running search must poll it, and
    ''' FensterInit runs are not affected because they use a separate object.
    ''' </summary>
    Public Sub SuchenStop() Implements IArtikel_Suchen_Unterform.SuchenStop
        m_clsSuchen.ArtikelSuchenStoppen = True
    End Sub

    ''' <summary>
    ''' Copies the host's properties and filters into m_clsSuchen and lets the search window fill
    ''' both grids, then clears the one-shot settings so the next StartSuche begins from a neutral
    ''' state.
    ''' </summary>
    Private Sub DatenBankSucheStarten()
        Dim SuchFenster_Evrovan As ArtikelSuche.ArtikelSuchFenster_Evrovan = New ArtikelSuche.ArtikelSuchFenster_Evrovan(m_clsSuchen)
        If DatenAusSucheErmitteln Then
            SuchFenster_Evrovan.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.ArtikelUGS
        Else
            SuchFenster_Evrovan.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.Händler
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Processes pending messages so the wait cursor is shown before the search blocks the UI
        ' thread.
        Application.DoEvents()

        m_clsSuchen.DatenAufEinmalBereitstellen = Me.DatenAufEinmalBereitstellen
        m_clsSuchen.SuchIndex = Me.SuchIndex
        ' Cleared on every start so a stop request from an earlier search cannot cancel this one.
        m_clsSuchen.ArtikelSuchenStoppen = False
        m_clsSuchen.LagerNummer = UtilInt.NZ(Me.Lager, 0)
        m_clsSuchen.EkPreiseAnzeigen = Me.EkPreiseAnzeigen
        m_clsSuchen.HKZ = UtilString.NZ(m_HKZ)
        m_clsSuchen.NeuerSuchVorgang = m_NeuerSuchVorgang
        m_clsSuchen.ZurückBlättern = Me.SucheZurück
        m_clsSuchen.AnzeigeArt = ArtikelSuche.AnzeigeArtArtikel.Aktive
        m_clsSuchen.AlleHändler = Me.AlleHändler
        m_clsSuchen.SuchBegriff = Me.Suchbegriff
        m_clsSuchen.MakroNummer = Me.MakroNummer
        m_clsSuchen.AbAktuelledieNaechsten100 = False
        m_clsSuchen.ArtikelSuchenBeiEingabe = False

        SuchFenster_Evrovan.AlleAnzeigen = False
        SuchFenster_Evrovan.VKZahlenAnzeigen = Me.VkZahlenAnzeigen
        SuchFenster_Evrovan.VonVkDatum = Me.VonVkDatum
        SuchFenster_Evrovan.BisVkDatum = Me.BisVkDatum
        m_clsSuchen.MaxAnzahlArtikel = Me.MaxAnzahlArtikel
        ' CStr of a Boolean yields "True" or "False", which is the text form the search object
        ' receives here.
        m_clsSuchen.SuchErgebnisFiltern = CStr(Me.ErgebnisFiltern)
        m_clsSuchen.MakroMengenMulti = Me.MakroMengenMulti

        FilterUndBedinungenSetzen(m_clsSuchen)
        SuchFenster_Evrovan.ArtikelSuchFensterBesetzen(m_grdHändler, Me.grdArtikel, Me.bNavArtikel, Me.BS_Artikel, m_dtArtikel, Me.GridsInSuchfensterAktualisieren, Me.ArtikelGridRefreshOhneSuche)
        ' Refresh-without-search, result filtering, macro mode and free SQL apply to one run only;
        ' without these resets, the next call would repeat them.
        Me.ArtikelGridRefreshOhneSuche = False
        Me.ErgebnisFiltern = False
        m_MakroSucheAktiv = False
        ZuAktualisierendeGridsSetzen()
        Me.Refresh()
        Me.Cursor = Cursors.Default
        Me.FreierSqlCode = ""
    End Sub
    ''' <summary>
    ''' Reads the "Ebene" cell of the first article row; a null cell yields "5" and an empty grid
    ''' yields "0".
    ''' </summary>
    Public Function SuchEbeneAusGridlesen() As String Implements IArtikel_Suchen_Unterform.SuchEbeneAusGridlesen
        If Me.grdArtikel.Rows.Count > 0 Then
            Return UtilString.NZ(Me.grdArtikel.Rows(0).Cells("Ebene").Value, "5")
        Else
            Return "0"
        End If
    End Function


    ''' <summary>
    ''' Only the HKZ filter and the stock and sold flags count here; price, text and group filters
    ''' alone do not stop StartSuche from choosing the plain fill.
    ''' </summary>
    Private Function KeinWichtigerFilterGesetzt() As Boolean
        Return (UtilString.IsStringLeer(Me.HKZ_Filter) AndAlso
            UtilBool.NZ(Me.Bestand_Filter, False) = False AndAlso
            UtilBool.NZ(Me.Verkauft_Filter, False) = False)
    End Function
    ''' <summary>
    ''' Chooses one of three paths. A refresh request goes straight to the database search. With an
    ''' empty Suchbegriff, MakroNummer and FreierSqlCode and no key filter, it calls FensterInit
    ''' with the Händler source. Anything else searches with the ArtikelUGS source. For example,
    ''' Suchbegriff "Schraube" with nothing else set takes the last branch. The non-short-circuit
    ''' And evaluates every condition.
    ''' </summary>
    Public Sub StartSuche() Implements IArtikel_Suchen_Unterform.StartSuche

        If Me.ArtikelGridRefreshOhneSuche Then
            ' Über Menü -> NeuerAbfage Aufgerufen
            DatenAusSucheErmitteln = True
            DatenBankSucheStarten()
        ElseIf UtilString.IsStringLeer(Me.Suchbegriff) And UtilString.IsStringLeer(Me.MakroNummer) And UtilString.IsStringLeer(Me.FreierSqlCode) And KeinWichtigerFilterGesetzt() Then
            ' Saubere Initialisierung
            DatenAusSucheErmitteln = False
            FensterInit()
        Else
            ' Es wurde irgendwie gesucht
            DatenAusSucheErmitteln = True
            DatenBankSucheStarten()
        End If

    End Sub
    ''' <summary>
    ''' Makes the dealer grid the default refresh target; grdCtrlHändler_MouseClick overrides it
    ''' with the article grid just before StartSuche.
    ''' </summary>
    Private Sub ZuAktualisierendeGridsSetzen()
        Me.GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.SuchFensterHändler
    End Sub

    Private Sub HändlerGridInit()
        Me.m_grdHändler.HändlerMarkieren()
    End Sub

    ''' <summary>
    ''' Copies every filter and the WHERE condition from the properties to the given search object;
    ''' the NZ calls turn null values into "", 0 or False.
    ''' </summary>
    Private Sub FilterUndBedinungenSetzen(ByRef clsArtSuchFenster As ArtikelSuche)
        With clsArtSuchFenster
            .FreieSuchAbfrage = Me.FreierSqlCode
            .Filter_HKZ = UtilString.NZ(Me.HKZ_Filter)
            .Filter_ArtikelNr = UtilString.NZ(Me.ArtikelNummer_Filter)
            .Filter_BestellNr = UtilString.NZ(Me.BestellNummer_Filter)
            .Filter_VonPreis = UtilDouble.NZ(Me.PreisVon_Filter)
            .Filter_BisPreis = UtilDouble.NZ(Me.PreisBis_Filter)
            .Filter_VonEk = UtilDouble.NZ(Me.EkVon_Filter)
            .Filter_BisEk = UtilDouble.NZ(Me.EKBis_Filter)
            .Filter_Kurztext = UtilString.NZ(Me.Kurztext_Filter)
            .Filter_Matchcode = UtilString.NZ(Me.Matchcode_Filter)
            .Filter_Rabattgruppe = UtilString.NZ(Me.RabattGr_Filter)
            .Filter_Warengruppe = UtilString.NZ(Me.WarenGruppe_Filter)
            .Filter_Verkauft = UtilBool.NZ(Me.Verkauft_Filter)
            .Filter_Bestand = UtilBool.NZ(Me.Bestand_Filter)
            .WhereBedingung = UtilString.NZ(Me.WhereBedingung)
        End With

    End Sub

    ''' <summary>
    ''' Fills the window without a search term: a new ArtikelSuche, AlleHändler False,
    ''' AbAktuelledieNaechsten100 True, counts shown for "all", and refresh-without-search False. It
    ''' uses the host's filters and m_HKZ as they are.
    ''' </summary>
    Private Sub FensterInit()
        Dim clsSuchen As New ArtikelSuche
        Dim searchInternal As ArtikelSuche.ArtikelSuchFenster_Evrovan = New ArtikelSuche.ArtikelSuchFenster_Evrovan(clsSuchen)
        If DatenAusSucheErmitteln Then
            searchInternal.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.ArtikelUGS
        Else
            searchInternal.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.Händler
        End If

        searchInternal.VKZahlenAnzeigen = Me.VkZahlenAnzeigen
        searchInternal.VonVkDatum = Me.VonVkDatum
        searchInternal.BisVkDatum = Me.BisVkDatum

        clsSuchen.HKZ = m_HKZ

        If DatenAusSucheErmitteln Then
            searchInternal.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.ArtikelUGS
        Else
            searchInternal.HändlerDatenSource = EvrovanHändlerGridView.SourceFestlegen.Händler
        End If
        clsSuchen.EkPreiseAnzeigen = Me.EkPreiseAnzeigen
        clsSuchen.AlleHändler = False
        clsSuchen.AbAktuelledieNaechsten100 = True
        clsSuchen.SuchBegriff = ""
        clsSuchen.WhereBedingung = Me.WhereBedingung

        searchInternal.MitAnzahlBeiAlle = True

        FilterUndBedinungenSetzen(clsSuchen)
        searchInternal.ArtikelSuchFensterBesetzen(m_grdHändler, Me.grdArtikel, Me.bNavArtikel, Me.BS_Artikel, m_dtArtikel, Me.GridsInSuchfensterAktualisieren, False)
    End Sub

    ''' <summary>
    ''' Keeps the main search form for basket updates, hooks the dealer grid out of its container
    ''' control, and records whether Shown should skip the initial fill.
    ''' </summary>
    Public Sub New(ArtikelSucheHaupt As Artikel_Suchen, MitLeeremFormStarten As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_ArtikelSucheHaupt = ArtikelSucheHaupt
        m_BeimLaden = True
        m_grdHändler = grdCtrlHändler.grdHändler
        m_grdHändler.LeerStarten = True ' Verhindert, dass bei der Anmeldungsphase Artikelzeilen angelegt werden
        m_MitLeeremFormStarten = MitLeeremFormStarten
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ' OnClick-EventHandler für Internetsuche "Artikel Deeplink"
    Protected Sub popUp_SuchenDeepLink_Click(sender As Object, e As EventArgs)
        ' Takes the HKZ of the selected row and looks up the deep-link entry that has non-empty
        ' user, password and customer number. It then loads those access data and opens the link
        ' for the order number stored by the last right-click.
        Dim Formular As Artikel_FormularControls = New Artikel_FormularControls
        Dim web As Artikel_WebService = New Artikel_WebService
        Dim Artikeldeeplink As Artikel_WebService.ArtikelDeepLink = New Artikel_WebService.ArtikelDeepLink(web)

        web.HKZ = Me.grdArtikel.SelectedRows(0).Cells("HKZ").Value
        ID_ArtikelDeepLink = web.GetDeepLink_ID("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", False)
        web.ZugangsDatenLesen(ID_ArtikelDeepLink)
        Artikeldeeplink.BestellNummer = m_SuchBestellnummer
        Artikeldeeplink.EvrovanService_ArtikelDeepLink()
    End Sub

    ''' <summary>
    ''' Starts a web search for the short text of the last right-clicked row with the named
    ''' provider; the handlers below differ only in the provider string.
    ''' </summary>
    Private Sub InternetSucheAufbauen(SuchAnbieter As String)
        Dim clsInternet As New Internet
        clsInternet.SuchAnbieter = SuchAnbieter
        clsInternet.InternetSuchBegriff = m_InternetSuchBegriff
        clsInternet.InternetSucheStart()
    End Sub

    Protected Sub popUp_SuchenGoogle_Click(sender As Object, e As EventArgs)
        InternetSucheAufbauen("Google")
    End Sub

    ' OnClick-EventHandler für Internetsuche "Amazon"
    Protected Sub popUp_SuchenAmazon_Click(sender As Object, e As EventArgs)
        InternetSucheAufbauen("Amazon")
    End Sub
    Protected Sub popUp_SuchenEbay_Click(sender As Object, e As EventArgs)
        InternetSucheAufbauen("Ebay")
    End Sub

    Protected Sub popUp_SuchenWiki_Click(sender As Object, e As EventArgs)
        InternetSucheAufbauen("Wiki")
    End Sub
    ''' <summary>
    ''' Reads the selected dealer key and order number; any exception is swallowed, so without a
    ''' selection the fields keep their previous values, or only m_HKZ changes when just the dealer
    ''' grid has a selection.
    ''' </summary>
    Private Sub MemberVarsAusGridlesen()
        Try
            m_HKZ = Me.m_grdHändler.SelectedRows(0).Cells("HKZ").Value
            m_SuchBestellnummer = Me.grdArtikel.SelectedRows(0).Cells("Bestellnr").Value
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Clicks on a header or empty area give RowIndex -1 and are ignored; otherwise the clicked
    ''' dealer becomes m_HKZ and a new search targets the article grid.
    ''' </summary>
    Private Sub grdCtrlHändler_MouseClick(sender As Object, e As MouseEventArgs) Handles m_grdHändler.MouseClick
        Dim ht As DataGridView.HitTestInfo = m_grdHändler.HitTest(e.X, e.Y)
        Dim iZeile As Integer

        iZeile = ht.RowIndex
        If iZeile >= 0 Then
            m_grdHändler.Rows(iZeile).Selected = True
            m_HKZ = m_grdHändler.SelectedRows(0).Cells("HKZ").Value
            ' Option Compare Text makes this comparison case-insensitive, so "alle" or "ALLE" also
            ' clear the dealer key.
            If m_HKZ = "Alle" Then
                Me.m_HKZ = ""
            End If
            Me.GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel
            m_NeuerSuchVorgang = True
            StartSuche()
        End If
    End Sub

    ''' <summary>
    ''' Searches across all dealers with the macro cleared; m_NeuerSuchVorgang is True only for the
    ''' duration of this call, and nothing happens during loading.
    ''' </summary>
    Private Sub NachArtikelSuchen()
        If Not m_BeimLaden Then
            m_MakroSucheAktiv = False
            Me.AlleHändler = True
            m_NeuerSuchVorgang = True
            Me.MakroNummer = ""
            StartSuche()
            m_NeuerSuchVorgang = False
        End If
    End Sub

    ''' <summary>
    ''' Gives column index 1 a silver background in data rows; header cells (RowIndex -1) keep their
    ''' style.
    ''' </summary>
    Private Sub grdArtikel_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdArtikel.CellPainting
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 1 Then
                e.CellStyle.BackColor = Color.Silver
            End If
        End If
    End Sub

    Protected Sub popUp_ArtikelAnzeigen_Click(sender As Object, e As EventArgs)
        ArtikelbearbeitungStarten()
        Return
    End Sub


    ''' <summary>
    ''' Rows whose ID cell is Nothing are skipped. The counter is increased before it is read, so
    ''' each row gets the next value; for example, a counter of 3 writes Sortierung 4. A failed
    ''' update only shows a message, so the surrounding loop continues.
    ''' </summary>
    Private Sub ArtikelInWarenkorbSchreiben(row As DataGridViewRow)
        If row.Cells("ID").Value IsNot Nothing Then

            Dim ShortUpdate As SqlShortUpdate = New SqlShortUpdate("ArtikelUGS", "ProgID='" & m_progId & "' AND ID=" & row.Cells("ID").Value)

            Try
                m_ArtikelSucheHaupt.IncSortWarenkorb()
                ShortUpdate.AddFeldWithValue("Uebernehmen", 1)
                ShortUpdate.AddFeldWithValue("Sortierung", m_ArtikelSucheHaupt.SortWarenkorb)
                ShortUpdate.Execute()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Marks either every article row or only the selected ones, then redraws the main form's
    ''' basket grid once after the loop.
    ''' </summary>
    Private Sub ArtikelInDenWarenkorb(Optional NurSelektierte As Boolean = False)

        Dim row As DataGridViewRow
        If Not NurSelektierte Then
            For Each row In Me.grdArtikel.Rows
                ArtikelInWarenkorbSchreiben(row)
            Next row
        Else
            For Each row In Me.grdArtikel.Rows
                If row.Selected Then
                    ArtikelInWarenkorbSchreiben(row)
                End If
            Next row
        End If
        m_ArtikelSucheHaupt.grdArtikelWarenkorbSetzen()
    End Sub
    Protected Sub popUp_SelektierteAuswählen_Click(sender As Object, e As EventArgs)
        ArtikelInDenWarenkorb(True)
    End Sub

    Protected Sub popUp_AlleAuswählen_Click(sender As Object, e As EventArgs)
        ArtikelInDenWarenkorb(False)
    End Sub

    Protected Sub popUp_EinenAuswählen_Click(sender As Object, e As EventArgs)
        AktuellenArtikelÜbernehmen()
    End Sub

    ''' <summary>
    ''' Clears Uebernehmen and Menge for all ArtikelUGS rows of this program ID. It then sets the
    ''' refresh flag, so StartSuche reloads the article grid through its first branch without a new
    ''' query.
    ''' </summary>
    Protected Sub popUp_KeinenAuswählen_Click(sender As Object, e As EventArgs)
        Dim glb As New Globals
        Dim SqlUpdate As String
        SqlUpdate = "UPDATE ArtikelUGS SET Uebernehmen=0, Menge=0 WHERE ArtikelUGS.ProgID='" & glb.ProgID & "'"
        DatenHandling_Tools.SqlConnector.RunSql(SqlUpdate)
        Me.ArtikelGridRefreshOhneSuche = True
        Me.GridsInSuchfensterAktualisieren = ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel
        StartSuche()
    End Sub
    ''' <summary>
    ''' On a right-click over a data row, selects that row and stores its short text, order number
    ''' and ID for the menu handlers before building the menu. The "all" and "selected" entries get
    ''' Not NurEinArtikelWählbar as their extra argument, so their state follows single-choice mode.
    ''' </summary>
    Private Sub grdArtikel_MouseClick(sender As Object, e As MouseEventArgs) Handles grdArtikel.MouseClick
        Dim ht As DataGridView.HitTestInfo = grdArtikel.HitTest(e.X, e.Y)
        Dim iSpalte As Integer
        Dim iZeile As Integer

        iSpalte = ht.ColumnIndex
        iZeile = ht.RowIndex
        If iZeile >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                grdArtikel.Rows(iZeile).Selected = True
                m_InternetSuchBegriff = grdArtikel.SelectedRows(0).Cells("Kurztext").Value
                m_SuchBestellnummer = grdArtikel.SelectedRows(0).Cells("Bestellnr").Value
                m_UGSID = grdArtikel.SelectedRows(0).Cells("ID").Value
                Dim PopUpMenu As New PopUp(Me)
                PopUpMenu.AddItem("Artikel anzeigen", "suchen", AddressOf popUp_ArtikelAnzeigen_Click)

                PopUpMenu.AddItem("alle Artikel übernehmen", "", AddressOf popUp_AlleAuswählen_Click, Not Me.NurEinArtikelWählbar)
                PopUpMenu.AddItem("aktuellen Artikel übernehmen", "", AddressOf popUp_EinenAuswählen_Click)
                PopUpMenu.AddItem("selektierte Artikel übernehmen", "", AddressOf popUp_SelektierteAuswählen_Click, Not Me.NurEinArtikelWählbar)
                PopUpMenu.AddItemSeperator()

                PopUpMenu.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)

                PopUpMenu.AddItemSeperator()

                PopUpMenu.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
                PopUpMenu.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
                PopUpMenu.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
                PopUpMenu.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
                PopUpMenu.AddItemSeperator()

                PopUpMenu.Show()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Starts a copy drag carrying the first selected row's ID as text; a double-click press is
    ''' ignored so CellDoubleClick can handle it.
    ''' </summary>
    Private Sub grdArtikel_MouseDown(sender As Object, e As MouseEventArgs) Handles grdArtikel.MouseDown
        Dim strID As String


        If e.Button = MouseButtons.Left Then
            If e.Clicks = 2 Then Exit Sub
            Dim ht As DataGridView.HitTestInfo = grdArtikel.HitTest(e.X, e.Y)
            If ht.RowIndex >= 0 AndAlso grdArtikel.SelectedRows.Count > 0 Then
                strID = UtilInt.NZ(grdArtikel.SelectedRows(0).Cells("ID").Value)
                grdArtikel.DoDragDrop(strID, DragDropEffects.Copy)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the initial fill unless the form was opened empty, then clears both start flags so
    ''' NachArtikelSuchen becomes active.
    ''' </summary>
    Private Sub Artikel_Suchen_Händler_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not m_MitLeeremFormStarten Then
            FensterInit()
        End If
        m_MitLeeremFormStarten = False
        m_BeimLaden = False
    End Sub

    ''' <summary>
    ''' In single-choice mode, it refuses when the main form's take-over grid already has rows.
    ''' Otherwise each selected row gets Uebernehmen=1 and the next sort number; for example, with
    ''' SortWarenkorb at 7, two selected rows get 8 and 9.
    ''' </summary>
    Private Sub AktuellenArtikelÜbernehmen()
        If Me.NurEinArtikelWählbar AndAlso Me.m_ArtikelSucheHaupt.grdArtikelÜbernehmen.RowCount > 0 Then
            EvrovanMsgBox.Show("Bei der kleinen Suche können Sie nur einen Artikel Übernehmen", EvrovanMsgBoxStyle.ButtonOKOnly)
        Else
            Dim glb As New Globals
            Dim SqlUpdate As String
            For Each row As DataGridViewRow In Me.grdArtikel.SelectedRows
                m_ArtikelSucheHaupt.IncSortWarenkorb()
                SqlUpdate = "UPDATE ArtikelUGS SET Uebernehmen=1, Sortierung=" & m_ArtikelSucheHaupt.SortWarenkorb & " WHERE ArtikelUGS.ProgID='" & glb.ProgID & "' AND ID=" & UtilInt.NZ(row.Cells("ID").Value)
                DatenHandling_Tools.SqlConnector.RunSql(SqlUpdate)
            Next

            Me.m_ArtikelSucheHaupt.grdArtikelWarenkorbSetzen()
        End If
    End Sub


    ''' <summary>
    ''' Header double-clicks (RowIndex -1) are ignored; otherwise the clicked row is selected and
    ''' the selected rows are taken over.
    ''' </summary>
    Private Sub grdArtikel_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellDoubleClick
        Dim iZeile As Integer
        iZeile = e.RowIndex
        If (iZeile >= 0) Then
            grdArtikel.Rows(iZeile).Selected = True
            m_UGSID = UtilInt.NZ(grdArtikel.SelectedRows(0).Cells("ID").Value)
            AktuellenArtikelÜbernehmen()
        Else
            Exit Sub
        End If
    End Sub

End Class
