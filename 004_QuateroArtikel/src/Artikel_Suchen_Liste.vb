' Shows article search results in a grid inside a Windows Forms control and moves chosen articles
' into the basket of the parent search form. The parent sets the search text, macro number, free
' SQL and filter properties, then calls StartSuche. StartSuche copies them into the shared
' m_clsSuchen object and has an ArtikelSuchFenster_Evrovan helper fill grdArtikel, bNavArtikel and
' BS_Artikel. Moving articles to the basket updates ArtikelUGS rows keyed by ProgID and ID,
' setting Uebernehmen and a Sortierung value taken from the parent's counter, and then asks the
' parent to redraw its basket grid. A right-click on a row opens a menu for these transfers, for
' the online deep link and for web searches, and a left-button drag carries the row ID as text.
Imports Quatero.Basis

#Region "Imports"

Imports System.Drawing
Imports System.Windows.Forms
Imports System
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports System.Windows
Imports System.ComponentModel

#End Region

''' <summary>
''' Needs the parent Artikel_Suchen passed to the constructor, because every basket transfer calls
''' its IncSortWarenkorb, SortWarenkorb and grdArtikelWarenkorbSetzen.
''' </summary>
Public Class Artikel_Suchen_Liste
    Implements IArtikel_Suchen_Unterform

#Region "Properties"
    ''' <summary>
    ''' Only read by StartSuche, which passes it through UtilString.NZ. FensterInit uses the global
    ''' SuchHändler default instead.
    ''' </summary>
    Private m_HKZ As String
    Private m_Warengruppe As String
    Private WithEvents m_grdHändler As EvrovanHändlerGridView

    Private m_SqlRe_Artikel As SqlConnectResult
    ''' <summary>
    ''' Handed to ArtikelSuchFensterBesetzen together with the grid, navigator and binding source on
    ''' every fill.
    ''' </summary>
    Private m_dtArtikel As DataTable
    Private m_Anzeigeart As ArtikelSuche.AnzeigeArtArtikel
    ''' <summary>
    ''' Forwarded to the search object in StartSuche. NachArtikelSuchen sets it to True only for the
    ''' length of its own StartSuche call.
    ''' </summary>
    Private m_NeuerSuchVorgang As Boolean
    ''' <summary>
    ''' True from the constructor until Load has finished. While it is set, NachArtikelSuchen does
    ''' nothing, so no search runs before the control is ready.
    ''' </summary>
    Private m_BeimLaden As Boolean
    Private m_SuchOptionen(7) As String
    Private m_MakroSucheAktiv As Boolean
    ''' <summary>
    ''' Filled on Load and used as the ProgID key when ArtikelInWarenkorbSchreiben updates
    ''' ArtikelUGS.
    ''' </summary>
    Private m_progId As String
    ''' <summary>
    ''' Set on right-click from the row's Kurztext cell and sent to the chosen web search provider.
    ''' </summary>
    Private m_InternetSuchBegriff As String
    ''' <summary>
    ''' Set on right-click from the row's Bestellnr cell and used by the deep link lookup.
    ''' </summary>
    Private m_SuchBestellnummer As String
    Private m_MouseDown As Boolean


    Private m_ArtikelSucheHaupt As Artikel_Suchen

    ''' <summary>
    ''' Set from the row ID on right-click and on double-click.
    ''' </summary>
    Private m_UGSID As Integer
    ''' <summary>
    ''' When True, Load skips FensterInit and the grid starts empty.
    ''' </summary>
    Private m_MitLeeremFormStarten As Boolean
#End Region

    ''' <summary>
    ''' A single instance kept for all of StartSuche's searches, so SuchenStop can raise the stop
    ''' flag on the object a running search is using.
    ''' </summary>
    Private m_clsSuchen As New ArtikelSuche


#Region "Progs"

    ''' <summary>
    ''' A left single click starts a copy drag of the ID of the first selected row. This is not
    ''' necessarily the row under the pointer.
    ''' </summary>
    Private Sub grdArtikel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdArtikel.MouseDown

        If e.Button = MouseButtons.Left Then
            ' WennKlick2x  dann hier raus wegen DoubleClick-Event.
            If e.Clicks = 2 Then
                Exit Sub
            End If
            ' Which row is being hovered over?
            With Me.grdArtikel.HitTest(e.X, e.Y)
                ' HitTest gives RowIndex -1 over headers and empty grid space, so a drag needs
                ' both a real row under the pointer and an existing selection.
                If .RowIndex >= 0 AndAlso Me.grdArtikel.SelectedRows.Count > 0 Then
                    Dim strID As String = CStr(UtilInt.NZ(Me.grdArtikel.SelectedRows(0).Cells("ID").Value))
                    Me.grdArtikel.DoDragDrop(strID, DragDropEffects.Copy)
                End If
            End With

        End If
    End Sub

    ''' <summary>
    ''' Kept in a backing field because StartSuche reads the field directly.
    ''' </summary>
    Public Property HKZ() As String Implements IArtikel_Suchen_Unterform.HKZ
        Get

            Return Me.m_HKZ
        End Get
        Set(ByVal Value As String)

            Me.m_HKZ = Value

        End Set
    End Property

    Public Property NeuerSuchvorgang() As Boolean Implements IArtikel_Suchen_Unterform.NeuerSuchvorgang
        Get

            Return Me.m_NeuerSuchVorgang
        End Get
        Set(ByVal Value As Boolean)

            Me.m_NeuerSuchVorgang = Value

        End Set
    End Property

    ''' <summary>
    ''' The parent sets these auto-properties before StartSuche. They are forwarded there or in
    ''' FilterUndBedinungenSetzen, and some are reset after each search.
    ''' </summary>
    Public Property SucheZurück() As Boolean Implements IArtikel_Suchen_Unterform.SucheZurück

    Public Property GridsInSuchfensterAktualisieren() As ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster Implements IArtikel_Suchen_Unterform.GridsInSuchfensterAktualisieren

    Public Property Suchbegriff() As String Implements IArtikel_Suchen_Unterform.Suchbegriff

    Public Property MakroNummer() As String Implements IArtikel_Suchen_Unterform.MakroNummer

    Public Property FreierSqlCode() As String Implements IArtikel_Suchen_Unterform.FreierSqlCode

    Public Property MaxAnzahlArtikel() As Integer Implements IArtikel_Suchen_Unterform.MaxAnzahlArtikel

    Public Property ArtikelGridRefreshOhneSuche() As Boolean Implements IArtikel_Suchen_Unterform.ArtikelGridRefreshOhneSuche

    Public Property Lager() As Integer Implements IArtikel_Suchen_Unterform.Lager


    Public Property AlleHändler() As Boolean Implements IArtikel_Suchen_Unterform.AlleHändler


    Public Property EkPreiseAnzeigen() As Boolean Implements IArtikel_Suchen_Unterform.EkPreiseAnzeigen

    Public Property ErgebnisFiltern() As Boolean Implements IArtikel_Suchen_Unterform.ErgebnisFiltern
    Public Property MakroMengenMulti() As Integer Implements IArtikel_Suchen_Unterform.MakroMengenMulti

    Public Property HKZ_Filter() As String Implements IArtikel_Suchen_Unterform.HKZ_Filter
    Public Property ArtikelNummer_Filter() As String Implements IArtikel_Suchen_Unterform.ArtikelNummer_Filter
    Public Property BestellNummer_Filter() As String Implements IArtikel_Suchen_Unterform.BestellNummer_Filter
    Public Property PreisVon_Filter() As Double Implements IArtikel_Suchen_Unterform.PreisVon_Filter
    Public Property PreisBis_Filter() As Double Implements IArtikel_Suchen_Unterform.PreisBis_Filter
    Public Property EkVon_Filter() As Double Implements IArtikel_Suchen_Unterform.EkVon_Filter
    Public Property EKBis_Filter() As Double Implements IArtikel_Suchen_Unterform.EKBis_Filter
    Public Property Kurztext_Filter() As String Implements IArtikel_Suchen_Unterform.Kurztext_Filter
    Public Property Matchcode_Filter() As String Implements IArtikel_Suchen_Unterform.Matchcode_Filter
    Public Property RabattGr_Filter() As String Implements IArtikel_Suchen_Unterform.RabattGr_Filter
    Public Property WarenGruppe_Filter() As String Implements IArtikel_Suchen_Unterform.WarenGruppe_Filter
    Public Property ID_ArtikelDeepLink() As Long Implements IArtikel_Suchen_Unterform.ID_ArtikelDeepLink
    Public Property OkBeiClick() As Boolean Implements IArtikel_Suchen_Unterform.OkBeiClick
    Public Property DatenAufEinmalBereitstellen() As Boolean Implements IArtikel_Suchen_Unterform.DatenAufEinmalBereitstellen
    Public Property SuchIndex() As Integer Implements IArtikel_Suchen_Unterform.SuchIndex
    Public Property Verkauft_Filter() As Boolean Implements IArtikel_Suchen_Unterform.Verkauft_Filter
    Public Property Bestand_Filter() As Boolean Implements IArtikel_Suchen_Unterform.Bestand_Filter
    Public Property WhereBedingung() As String Implements IArtikel_Suchen_Unterform.WhereBedingung
    Public Property NurEinArtikelWählbar() As Boolean Implements IArtikel_Suchen_Unterform.NurEinArtikelWählbar
    Public Property VkZahlenAnzeigen() As Boolean Implements IArtikel_Suchen_Unterform.VkZahlenAnzeigen
    Public Property VonVkDatum() As DateTime Implements IArtikel_Suchen_Unterform.VonVkDatum
    Public Property BisVkDatum() As DateTime Implements IArtikel_Suchen_Unterform.BisVkDatum

    ''' <summary>
    ''' The order matters. ProgID and the EK display setting from the global defaults are loaded
    ''' before the first fill, and m_BeimLaden is cleared last so later searches are allowed.
    ''' </summary>
    Private Sub Artikel_Suchen_Spalten_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Me.m_progId = SharedFunktionen.GetProgId
        Me.ErgebnisFiltern = False
        Me.EkPreiseAnzeigen = VorgabenVerwalten.globalVorgaben.EKPreiseAnzeigen
        If Not m_MitLeeremFormStarten Then
            FensterInit()
        End If
        m_BeimLaden = False
    End Sub

    Private Sub ArtikelUGSDatenSpeichern()
    End Sub


    ''' <summary>
    ''' Only affects a search that is already running, because StartSuche sets the flag back to
    ''' False before each new search.
    ''' </summary>
    Public Sub SuchenStop() Implements IArtikel_Suchen_Unterform.SuchenStop
        m_clsSuchen.ArtikelSuchenStoppen = True
    End Sub

    ''' <summary>
    ''' Counts only the HKZ filter and the Bestand and Verkauft flags as important. With HKZ_Filter
    ''' empty and both flags False or unset, it returns True.
    ''' </summary>
    Private Function KeinWichtigerFilterGesetzt() As Boolean
        Return (UtilString.IsStringLeer(Me.HKZ_Filter) AndAlso Not UtilBool.NZ(Me.Bestand_Filter, False) AndAlso Not UtilBool.NZ(Me.Verkauft_Filter, False))
    End Function


    Public Sub StartSuche() Implements IArtikel_Suchen_Unterform.StartSuche


        ' With no important filter, search text, macro or free SQL, and no refresh request, the
        ' grid gets the default list from FensterInit instead of the whole article table. Price,
        ' text, order number and group filters alone do not pass this check.
        If KeinWichtigerFilterGesetzt() AndAlso UtilString.IsStringLeer(Me.Suchbegriff) AndAlso _
        UtilString.IsStringLeer(Me.MakroNummer) AndAlso _
        UtilString.IsStringLeer(Me.FreierSqlCode) AndAlso _
        Not Me.ArtikelGridRefreshOhneSuche Then

            ' Keine Filter, kein Suchbegriff und kein makro: lieber nichts Anzeigen als die Komplette ARtikeldatei
            Me.FensterInit()
            Exit Sub
        Else

            ' A new window helper is built for each search, but it wraps the shared m_clsSuchen.
            Dim clsArtSuchFenster As New ArtikelSuche.ArtikelSuchFenster_Evrovan(m_clsSuchen)


            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor appear before the query blocks the UI thread.
            System.Windows.Forms.Application.DoEvents()

            ' Clears any stop request left over from an earlier SuchenStop.
            m_clsSuchen.ArtikelSuchenStoppen = False
            m_clsSuchen.SuchIndex = Me.SuchIndex
            m_clsSuchen.DatenAufEinmalBereitstellen = Me.DatenAufEinmalBereitstellen

            m_clsSuchen.LagerNummer = UtilInt.NZ(Me.Lager, 0)

            m_clsSuchen.EkPreiseAnzeigen = Me.EkPreiseAnzeigen
            m_clsSuchen.HKZ = UtilString.NZ(m_HKZ)
            m_clsSuchen.NeuerSuchVorgang = m_NeuerSuchVorgang
            m_clsSuchen.ZurückBlättern = Me.SucheZurück

            ' StartSuche always searches active articles only.
            m_clsSuchen.AnzeigeArt = ArtikelSuche.AnzeigeArtArtikel.Aktive

            m_clsSuchen.AlleHändler = Me.AlleHändler
            m_clsSuchen.SuchBegriff = Me.Suchbegriff
            m_clsSuchen.MakroNummer = Me.MakroNummer
            ' Always False here, while FensterInit sets True for the default list.
            m_clsSuchen.AbAktuelledieNaechsten100 = False

            clsArtSuchFenster.AlleAnzeigen = False

            m_clsSuchen.MaxAnzahlArtikel = Me.MaxAnzahlArtikel
            ' The flag is passed as its string form, "True" or "False".
            m_clsSuchen.SuchErgebnisFiltern = CStr(Me.ErgebnisFiltern)
            m_clsSuchen.MakroMengenMulti = Me.MakroMengenMulti
            m_clsSuchen.ArtikelSuchenBeiEingabe = False

            ' Filters are applied after the basic settings and before the grid is filled, so the
            ' fill sees both.
            FilterUndBedinungenSetzen(m_clsSuchen)
            clsArtSuchFenster.VKZahlenAnzeigen = Me.VkZahlenAnzeigen
            clsArtSuchFenster.VonVkDatum = Me.VonVkDatum
            clsArtSuchFenster.BisVkDatum = Me.BisVkDatum
            clsArtSuchFenster.ArtikelSuchFensterBesetzen(Me.grdArtikel, _
             Me.bNavArtikel, Me.BS_Artikel, m_dtArtikel)

            ' ErgebnisFiltern, FreierSqlCode and ArtikelGridRefreshOhneSuche are one-shot
            ' settings. They are reset here so the next StartSuche does not reuse them unless the
            ' caller sets them again.
            Me.ErgebnisFiltern = False

            m_MakroSucheAktiv = False
            Me.Refresh()
            Me.Cursor = Cursors.Default
            Me.FreierSqlCode = ""
            Me.ArtikelGridRefreshOhneSuche = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns the Ebene cell of the first grid row, "5" if that cell is empty, and "0" if the grid
    ''' has no rows.
    ''' </summary>
    Public Function SuchEbeneAusGridlesen() As String Implements IArtikel_Suchen_Unterform.SuchEbeneAusGridlesen

        If Me.grdArtikel.Rows.Count > 0 Then
            Return UtilString.NZ(Me.grdArtikel.Rows(0).Cells("Ebene").Value, "5")
        Else
            Return "0"
        End If

    End Function

    ''' <summary>
    ''' Copies every filter property onto the given search object, with nulls turned into defaults
    ''' by the NZ helpers. FensterInit and StartSuche both use it, so the default list respects the
    ''' current filters too.
    ''' </summary>
    Private Sub FilterUndBedinungenSetzen(ByRef clsArtSuchFenster As ArtikelSuche)

        clsArtSuchFenster.FreieSuchAbfrage = Me.FreierSqlCode
        clsArtSuchFenster.Filter_HKZ = UtilString.NZ(Me.HKZ_Filter)
        clsArtSuchFenster.Filter_ArtikelNr = UtilString.NZ(Me.ArtikelNummer_Filter)
        clsArtSuchFenster.Filter_BestellNr = UtilString.NZ(Me.BestellNummer_Filter)
        clsArtSuchFenster.Filter_VonPreis = UtilDouble.NZ(Me.PreisVon_Filter)
        clsArtSuchFenster.Filter_BisPreis = UtilDouble.NZ(Me.PreisBis_Filter)
        clsArtSuchFenster.Filter_VonEk = UtilDouble.NZ(Me.EkVon_Filter)
        clsArtSuchFenster.Filter_BisEk = UtilDouble.NZ(Me.EKBis_Filter)
        clsArtSuchFenster.Filter_Kurztext = UtilString.NZ(Me.Kurztext_Filter)
        clsArtSuchFenster.Filter_Matchcode = UtilString.NZ(Me.Matchcode_Filter)
        clsArtSuchFenster.Filter_Rabattgruppe = UtilString.NZ(Me.RabattGr_Filter)
        clsArtSuchFenster.Filter_Warengruppe = UtilString.NZ(Me.WarenGruppe_Filter)
        clsArtSuchFenster.Filter_Verkauft = UtilBool.NZ(Me.Verkauft_Filter)
        clsArtSuchFenster.Filter_Bestand = UtilBool.NZ(Me.Bestand_Filter)
        clsArtSuchFenster.WhereBedingung = UtilString.NZ(Me.WhereBedingung)

    End Sub

    ''' <summary>
    ''' Builds a default list using its own new ArtikelSuche rather than m_clsSuchen, so SuchenStop
    ''' has no effect on it. It uses the global supplier default, all suppliers, the next-100 paging
    ''' mode and an empty search term.
    ''' </summary>
    Private Sub FensterInit()

        Dim clsArtSuchen As New ArtikelSuche
        Dim clsArtSuchFenster As New ArtikelSuche.ArtikelSuchFenster_Evrovan(clsArtSuchen)
        clsArtSuchen.HKZ = VorgabenVerwalten.globalVorgaben.SuchHändler
        clsArtSuchen.EkPreiseAnzeigen = Me.EkPreiseAnzeigen

        clsArtSuchen.AlleHändler = True

        clsArtSuchen.AbAktuelledieNaechsten100 = True
        clsArtSuchen.SuchBegriff = ""

        clsArtSuchFenster.VKZahlenAnzeigen = Me.VkZahlenAnzeigen
        clsArtSuchFenster.VonVkDatum = Me.VonVkDatum
        clsArtSuchFenster.BisVkDatum = Me.BisVkDatum

        FilterUndBedinungenSetzen(clsArtSuchen)
        clsArtSuchFenster.ArtikelSuchFensterBesetzen(Me.grdArtikel, _
  Me.bNavArtikel, Me.BS_Artikel, m_dtArtikel)
    End Sub


    ''' <summary>
    ''' InitializeComponent must run before the fields are set, and m_BeimLaden stays True until the
    ''' Load handler finishes.
    ''' </summary>
    Public Sub New(ByVal ArtikelSucheHaupt As Artikel_Suchen, ByVal MitLeeremFormStarten As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_ArtikelSucheHaupt = ArtikelSucheHaupt
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_BeimLaden = True
        Me.m_MitLeeremFormStarten = MitLeeremFormStarten

    End Sub

    ''' <summary>
    ''' Relies on a row being selected, which grdArtikel_MouseClick does before it shows the menu.
    ''' The access ID is chosen with a condition that needs a user, password and customer number,
    ''' its login data are read, and then the order number captured at right-click is looked up.
    ''' </summary>
    Protected Sub popUp_SuchenDeepLink_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim formControls As New Artikel_FormularControls
        Dim ws As New Artikel_WebService
        Dim wsDeepLink As New Artikel_WebService.ArtikelDeepLink(ws)
        ws.HKZ = CStr(Me.grdArtikel.SelectedRows(0).Cells("HKZ").Value)

        Me.ID_ArtikelDeepLink = ws.GetDeepLink_ID("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", False)

        ws.ZugangsDatenLesen(Me.ID_ArtikelDeepLink)


        wsDeepLink.BestellNummer = Me.m_SuchBestellnummer
        wsDeepLink.EvrovanService_ArtikelDeepLink()

    End Sub

    ''' <summary>
    ''' The search term comes from the Kurztext cell captured at the last right-click. The provider
    ''' name passed in selects the service.
    ''' </summary>
    Private Sub InternetSucheAufbauen(ByVal SuchAnbieter As String)

        Dim clsInternet As New Quatero.Basis.Internet

        clsInternet.SuchAnbieter = SuchAnbieter
        clsInternet.InternetSuchBegriff = m_InternetSuchBegriff
        clsInternet.InternetSucheStart()


    End Sub


    Protected Sub popUp_SuchenGoogle_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        InternetSucheAufbauen("Google")

    End Sub

    Protected Sub popUp_SuchenAmazon_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        InternetSucheAufbauen("Amazon")

    End Sub

    Protected Sub popUp_SuchenEbay_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        InternetSucheAufbauen("Ebay")


    End Sub


    Protected Sub popUp_SuchenWiki_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        InternetSucheAufbauen("Wiki")

    End Sub


    ''' <summary>
    ''' Runs a fresh search across all suppliers with no macro. It marks the search as new only for
    ''' this call and does nothing while the control is still loading.
    ''' </summary>
    Private Sub NachArtikelSuchen()

        If Not m_BeimLaden Then

            m_MakroSucheAktiv = False
            Me.AlleHändler = True
            m_NeuerSuchVorgang = True
            Me.MakroNummer = ""
            Me.StartSuche()
            m_NeuerSuchVorgang = False

        End If

    End Sub

    ''' <summary>
    ''' Paints column index 1 silver for data rows only. The header row has RowIndex -1.
    ''' </summary>
    Private Sub grdArtikel_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles grdArtikel.CellPainting
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 1 Then
                e.CellStyle.BackColor = Color.Silver
            End If
        End If
    End Sub

    Protected Sub popUp_ArtikelAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Clears the transfer flag and quantity on all ArtikelUGS rows for this ProgID. It then sets
    ''' ArtikelGridRefreshOhneSuche so StartSuche refills the grid even when no search criteria are
    ''' set.
    ''' </summary>
    Protected Sub popUp_KeinenAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim g As New Globals
        Dim strSQL As String = "UPDATE ArtikelUGS SET Uebernehmen=0, Menge=0" & _
                                      " WHERE ArtikelUGS.ProgID='" & g.ProgID & "'"
        DatenHandling_Tools.SqlConnector.RunSql(strSQL)
        Me.ArtikelGridRefreshOhneSuche = True

        StartSuche()
    End Sub

    ''' <summary>
    ''' Skips rows whose ID cell is empty. The parent's sort counter is increased before each write,
    ''' so articles keep the order they were transferred in. A failed update is shown in a message
    ''' box and the calling loop continues with the next row.
    ''' </summary>
    Private Sub ArtikelInWarenkorbSchreiben(ByVal row As DataGridViewRow)

        If Not IsNothing(row.Cells("ID").Value) Then

            Dim su As New SqlShortUpdate("ArtikelUGS", "ProgID='" & m_progId & "'" & " AND ID=" & row.Cells("ID").Value)

            Try

                m_ArtikelSucheHaupt.IncSortWarenkorb()
                su.AddFeldWithValue("Uebernehmen", 1)
                su.AddFeldWithValue("Sortierung", m_ArtikelSucheHaupt.SortWarenkorb)
                su.Execute()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Goes through the rows in grid order, all of them or only the selected ones. It redraws the
    ''' parent's basket once, after all rows are written.
    ''' </summary>
    Private Sub ArtikelInDenWarenkorb(Optional ByVal NurSelektierte As Boolean = False)

        If Not NurSelektierte Then

            For Each row As DataGridViewRow In Me.grdArtikel.Rows
                ArtikelInWarenkorbSchreiben(row)
            Next

        Else

            For Each row As DataGridViewRow In Me.grdArtikel.Rows
                If row.Selected Then
                    ArtikelInWarenkorbSchreiben(row)
                End If
            Next

        End If

        ' Warenkorb refreshen:

        m_ArtikelSucheHaupt.grdArtikelWarenkorbSetzen()

    End Sub

    Protected Sub popUp_SelektierteAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)


        ArtikelInDenWarenkorb(True)

    End Sub

    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)


        ArtikelInDenWarenkorb(False)

    End Sub

    Protected Sub popUp_EinenAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        AktuellenArtikelÜbernehmen()


    End Sub


    ''' <summary>
    ''' HitTest is done for the click point, and only a right-click on a data row does anything.
    ''' </summary>
    Private Sub grdArtikel_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdArtikel.MouseClick


        Dim Spalte As Integer = Me.grdArtikel.HitTest(e.X, e.Y).ColumnIndex
        Dim Row As Integer = Me.grdArtikel.HitTest(e.X, e.Y).RowIndex
        If Row >= 0 Then

            If e.Button = MouseButtons.Right Then

                ' Selects the clicked row so the menu actions work on it. The values below are
                ' read from SelectedRows(0).
                Me.grdArtikel.Rows(Row).Selected = True

                m_InternetSuchBegriff = CStr(Me.grdArtikel.SelectedRows(0).Cells("Kurztext").Value)
                m_SuchBestellnummer = CStr(Me.grdArtikel.SelectedRows(0).Cells("Bestellnr").Value)
                m_UGSID = CInt(Me.grdArtikel.SelectedRows(0).Cells("ID").Value)


                Dim myPopup As New Quatero.Basis.Forms.PopUp(Me)

                myPopup.AddItem("Artikel anzeigen", "suchen", AddressOf popUp_ArtikelAnzeigen_Click)
                ' The fourth argument is Not NurEinArtikelWählbar, for the entries that transfer
                ' several articles.
                myPopup.AddItem("alle Artikel übernehmen", "", AddressOf popUp_AlleAuswählen_Click, Not Me.NurEinArtikelWählbar)
                myPopup.AddItem("aktuellen Artikel übernehmen", "", AddressOf popUp_EinenAuswählen_Click)
                myPopup.AddItem("selektierte Artikel übernehmen", "", AddressOf popUp_SelektierteAuswählen_Click, Not Me.NurEinArtikelWählbar)
                myPopup.AddItemSeperator()
                myPopup.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)
                myPopup.AddItemSeperator()
                myPopup.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
                myPopup.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
                myPopup.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
                myPopup.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
                myPopup.AddItemSeperator()
                myPopup.Show()

            Else

            End If

        End If


    End Sub

    Private Sub grdArtikel_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles grdArtikel.Leave

    End Sub

    ''' <summary>
    ''' In single-article mode the transfer is refused once the parent's transfer grid has any row.
    ''' Otherwise every selected row gets Uebernehmen=1 and the next sort value, and the basket is
    ''' redrawn.
    ''' </summary>
    Private Sub AktuellenArtikelÜbernehmen()

        If Me.NurEinArtikelWählbar AndAlso _
                Me.m_ArtikelSucheHaupt.grdArtikelÜbernehmen.RowCount > 0 Then

            EvrovanMsgBox.Show("Bei der kleinen Suche können Sie nur einen Artikel Übernehmen", EvrovanMsgBoxStyle.ButtonOKOnly)

            Exit Sub
        End If

        Dim g As New Globals

        For Each row As DataGridViewRow In Me.grdArtikel.SelectedRows

            m_ArtikelSucheHaupt.IncSortWarenkorb()

            Dim strSQL As String = "UPDATE ArtikelUGS SET Uebernehmen=1," & _
                    " Sortierung=" & m_ArtikelSucheHaupt.SortWarenkorb & _
                                  " WHERE ArtikelUGS.ProgID='" & g.ProgID & _
                                  "' AND ID=" & UtilInt.NZ(row.Cells("ID").Value)
            DatenHandling_Tools.SqlConnector.RunSql(strSQL)

        Next

        m_ArtikelSucheHaupt.grdArtikelWarenkorbSetzen()

    End Sub

    ''' <summary>
    ''' Only data rows count (RowIndex 0 or more). The row is selected and its ID recorded before
    ''' the transfer, because AktuellenArtikelÜbernehmen works from SelectedRows.
    ''' </summary>
    Private Sub grdArtikel_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdArtikel.CellDoubleClick

        Dim Row As Integer = e.RowIndex

        If Row >= 0 Then

            Me.grdArtikel.Rows(Row).Selected = True
            m_UGSID = UtilInt.NZ(Me.grdArtikel.SelectedRows(0).Cells("ID").Value)
            AktuellenArtikelÜbernehmen()
        End If

    End Sub

    Private Sub grdArtikel_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellContentClick

    End Sub

#End Region

End Class
