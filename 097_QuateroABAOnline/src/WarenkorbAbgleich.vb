' Runs the cart window for one fitter. Create keeps a single instance, and Load fills the local
' order list and, when asked to, the list of orders from the web service. Search boxes take effect
' on Enter and the clear buttons reset them, while the coloured status dots set the status filter
' of the web list; each change refills only its own list. StatusAnzeigen reports each step in the
' status line, and DatenSenden sends the master data in five parts and reports whether all of them
' succeeded.
Imports Quatero.Basis.Datentypen
Imports Quatero.RegieDaten
Imports Quatero.WebService.TelbeNia

''' <summary>
''' The online cart's own handling that its sub forms and the order form call: it is opened for a
''' fitter (Create), lists the local orders and those on the web service (searched and filtered by
''' status with the coloured dots), shows its status line and sends the master data to the devices.
''' </summary>
Partial Public Class Warenkorb

    ''' <summary>
    ''' Private: windows come only through Create, which keeps the single instance.
    ''' </summary>
    Private Sub New(ByVal MonteurNummer As Integer, ByVal ProgModus As eProgModus, ByVal DirektEmpfangen As Boolean)
        InitializeComponent()
        m_MonteurNummer = MonteurNummer
        m_ProgrammModus = ProgModus
        m_AutoAbruf = DirektEmpfangen
        ' The site comes from the global defaults and stays fixed for this window;
        ' m_ctrlsBesetzen_Get and every web call use it.
        m_Standort = VorgabenVerwalten.globalVorgaben.ABA_AktuellerStandort
        ' The web list starts with all active orders until a dot is clicked.
        m_Status_WEB = NotebookAbgleich.StatusTyp.AlleAktiven
    End Sub

    ''' <summary>The one cart window; a closed one is made anew.</summary>
    Public Shared Function Create(ByVal MonteurNummer As Integer, ByVal ProgModus As eProgModus, Optional ByVal DirektEmpfangen As Boolean = False) As Warenkorb
        ' A closed window is replaced using the new arguments; an open one is returned as it is,
        ' so the fitter, mode and DirektEmpfangen passed now are ignored.
        If m_Warenkorb Is Nothing OrElse m_Warenkorb.IsDisposed Then m_Warenkorb = New Warenkorb(MonteurNummer, ProgModus, DirektEmpfangen)
        Return m_Warenkorb
    End Function

    Private Sub Warenkorb_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        grdLokalSetzen()
        ' The web service is queried at load only with DirektEmpfangen; otherwise that list stays
        ' empty until a search, clear or dot click.
        If m_AutoAbruf Then grdWebSetzen()
    End Sub

    Friend Sub StatusAnzeigen(ByVal strMeldung As String, Optional ByVal Wichtig As Boolean = False)
        tbxStatusZeile.Text = UtilString.NZ(strMeldung)
        tbxStatusZeile.BackColor = If(Wichtig, Color.Yellow, Color.LightGray)
        tbxStatusZeile.ForeColor = If(Wichtig, Color.Black, Color.Blue)
        ' Repaints at once, so the message shows even while a long send or fetch keeps the window
        ' busy.
        tbxStatusZeile.Refresh()
    End Sub

    ''' <summary>Sends fitters, addresses, articles, text modules and the device configuration.</summary>
    Public Sub DatenSenden()
        StatusAnzeigen("Stammdaten werden gesendet", True)
        Dim wk As New EvrovanWarenKorb(m_MonteurNummer, m_Standort)
        ' Each part is sent through its own Stammdaten of the same EvrovanWarenKorb.
        Dim ok As Boolean = New EvrovanWarenKorb.Stammdaten.NotebookMonteure(New EvrovanWarenKorb.Stammdaten(wk, NotebookAbgleich.StammdatenTyp.Monteure)).MonteurDatenSenden()
        ' The non-short-circuit And runs every send even after a failure; ok ends True only if all
        ' five calls return True.
        ok = New EvrovanWarenKorb.Stammdaten.NotebookAdressen(New EvrovanWarenKorb.Stammdaten(wk, NotebookAbgleich.StammdatenTyp.Adressen)).AdressenDatenSenden() And ok
        ok = New EvrovanWarenKorb.Stammdaten.NotebookArtikel(New EvrovanWarenKorb.Stammdaten(wk, NotebookAbgleich.StammdatenTyp.Artikel)).ArtikelDatenSenden() And ok
        ok = New EvrovanWarenKorb.Stammdaten.NotebookWeitereDaten(New EvrovanWarenKorb.Stammdaten(wk, NotebookAbgleich.StammdatenTyp.Textbausteine)).TextbausteineSenden() And ok
        ok = New EvrovanWarenKorb.Stammdaten.iPadKonfiguration(New EvrovanWarenKorb.Stammdaten(wk, NotebookAbgleich.StammdatenTyp.iPadConfig)).KonfigurationSenden() And ok
        StatusAnzeigen(If(ok, "Stammdaten wurden gesendet", "Stammdaten NICHT (vollständig) gesendet"), Not ok)
    End Sub

    Private Sub grdLokalSetzen()
        ' The filter is built from the stored local search term, which the KeyDown and clear
        ' handlers set.
        Dim Filter As String = m_ctrlsBesetzen_Get.GetSuchFilter(ControlsBesetzen.eSuchart.WebService_Local, UtilString.NZ(m_Suchbegriff_Lokal))
        m_ctrlsBesetzen_Get.grdAufträgeSetzen_Warenkorb(grdAufträge, BSAuftrag, bNavAufträge, m_grdAuftragSQLRe, m_Standort, Filter)
    End Sub

    Private Sub grdWebSetzen()
        StatusAnzeigen("Aufträge vom quatero Webservice abrufen", False)
        Dim wkAufträge As New EvrovanWarenKorb.AuftragsListe(New EvrovanWarenKorb(m_MonteurNummer, m_Standort))
        wkAufträge.StatusTyp = m_Status_WEB
        ' The returned holder is kept in m_grdWarenkorbSQLRe, and its DataTable feeds the binding
        ' source, navigator and grid.
        m_grdWarenkorbSQLRe = wkAufträge.AuftragsListeAbrufen(m_ctrlsBesetzen_Get.GetSuchFilter(ControlsBesetzen.eSuchart.WebService_WEB, UtilString.NZ(m_Suchbegriff_WEB)))
        BSWaren.DataSource = m_grdWarenkorbSQLRe.DataTable
        bNavWarenkorb.BindingSource = BSWaren
        ' The grid is bound to the table itself rather than to BSWaren.
        grdWarenkorb.DataSource = BSWaren.DataSource
        StatusAnzeigen("Aufträge wurden abgerufen", False)
    End Sub

    Private ReadOnly Property m_ctrlsBesetzen_Get As ControlsBesetzen
        Get
            ' Built on first use with the site set in the constructor.
            If m_ctrlsBesetzen Is Nothing Then m_ctrlsBesetzen = New ControlsBesetzen With {.Standort = m_Standort}
            Return m_ctrlsBesetzen
        End Get
    End Property

    Private Sub btnSucheLöschen_lokal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSucheLöschen_lokal.Click
        ' Clearing resets both the box and the stored term, then refills only the local list.
        tbxSuchBegriffLokal.Text = ""
        m_Suchbegriff_Lokal = ""
        grdLokalSetzen()
    End Sub

    Private Sub btnSucheLöschen_WEB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSucheLöschen_WEB.Click
        tbxSuchBegriffWEB.Text = ""
        m_Suchbegriff_WEB = ""
        grdWebSetzen()
    End Sub

    Private Sub tbxSuchBegriffLokal_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbxSuchBegriffLokal.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Only Enter takes the text as the search term; typing alone changes nothing.
        m_Suchbegriff_Lokal = tbxSuchBegriffLokal.Text
        grdLokalSetzen()
    End Sub

    Private Sub tbxSuchBegriffWEB_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbxSuchBegriffWEB.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Same for the web list, which this refills from the web service.
        m_Suchbegriff_WEB = tbxSuchBegriffWEB.Text
        grdWebSetzen()
    End Sub

    ''' <summary>The coloured dots filter the web orders: new, seen, done, all.</summary>
    Private Sub picStatus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picNeue.Click, picgesehen.Click, picErbracht.Click, picAlle.Click
        If sender Is picNeue Then
            m_Status_WEB = NotebookAbgleich.StatusTyp.Neu
        ElseIf sender Is picgesehen Then
            m_Status_WEB = NotebookAbgleich.StatusTyp.Gesehen
        ElseIf sender Is picErbracht Then
            m_Status_WEB = NotebookAbgleich.StatusTyp.LeistungErbracht
        Else
            ' Any other sender, that is picAlle, shows orders of every status.
            m_Status_WEB = NotebookAbgleich.StatusTyp.Alle
        End If
        grdWebSetzen()
    End Sub

    ''' <summary>Opens the local order selected in the list in the order form.</summary>
    Private Sub btnInfoRegie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInfoRegie.Click
        ' Without a selected local order nothing opens.
        If grdAufträge.SelectedRows.Count = 0 Then Exit Sub
        Dim frm As AuftragFuerWebService = AuftragFuerWebService.Create()
        frm.Show()
        ' The window is shown first, then given the order number from the col_Lokal_Vorgang cell
        ' to display.
        frm.AnzeigeAktualisieren(UtilString.NZ(grdAufträge.SelectedRows(0).Cells("col_Lokal_Vorgang").Value))
    End Sub

    Private Sub btnOnlineStundenübersicht_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOnlineStundenübersicht.Click
        ' Each click opens a new hours window.
        Dim frm As New Stundenzettel
        frm.Show()
    End Sub

End Class
