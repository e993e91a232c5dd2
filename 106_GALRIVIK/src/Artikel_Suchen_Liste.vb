' Shows article search results as a list in a grid and lets the user act on the selected rows
' through a right-click menu, keyboard shortcuts, double click and drag-and-drop. Rows are
' appended one at a time by addArticleToGrid, with column 0 holding the internal running number
' that nearly every action later passes to ArtikelHandler.getArtikelViaInterneNummer to fetch the
' full article. The mouse and key handlers keep lastSelectedRowIndex and
' MainForm.lastSelectedArtikelListe in step with the row the user is on. The menu actions hand the
' article or the selection to the shared helper objUtil for basket, note list, export and offer or
' request handling, or to clsPrintingService for printing. The search settings required by
' IArtikel_Suchen_Unterform are held in plain backing fields, and column-order changes are written
' back to the saved grid options only after the form has loaded.
Partial Public Class Artikel_Suchen_Liste
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikel_Suchen_Unterform
#Region "Properties Implementiertes Interface specifischer Form"
    Private m_HKZ As String
    Public Property HKZ() As String Implements IArtikel_Suchen_Unterform.HKZ
        Get
            Return m_HKZ
        End Get
        Set(Encoding As String)
            m_HKZ = Encoding
        End Set
    End Property
    Private m_Warengruppe As String
    Private m_MitLeeremFormStarten As Boolean
    Private m_NeuerSuchVorgang As Boolean
    Public Property NeuerSuchvorgang() As Boolean Implements IArtikel_Suchen_Unterform.NeuerSuchvorgang
        Get
            Return m_NeuerSuchVorgang
        End Get
        Set(ByVal Encoding As Boolean)
            m_NeuerSuchVorgang = Encoding
        End Set
    End Property

    Private m_ArtikelSucheHaupt As Artikel_Suchen
    Private m_BeimLaden As Boolean
    ''' <summary>
    ''' Helper instances owned by this form. objStrings supplies nz, called with an empty-string
    ''' default, and CapitalizeString. objUtil carries almost every grid action: layout options,
    ''' basket, note list, export, offers and requests, and the lookup of the chosen row's internal
    ''' number.
    ''' </summary>
    Private objStrings As New clsString(), objExport As New clsExport(), objUtil As New clsUtils()
    ''' <summary>
    ''' Index of the row the user is working on. It is updated by mouse down, drag start, the arrow
    ''' keys and Enter, and it is restored from lastSelectedRowIndexRechtsklick before the basket
    ''' and note-list actions run.
    ''' </summary>
    Public lastSelectedRowIndex As Long
    ''' <summary>
    ''' Row index captured at the last mouse-down on a data row. The menu actions copy it back into
    ''' lastSelectedRowIndex because a drag or a key press after the menu opened may have changed
    ''' that field in the meantime.
    ''' </summary>
    Private lastSelectedRowIndexRechtsklick As Long

    ''' <summary>
    ''' Stays False until the Load event, so column reorders caused while the constructor applies
    ''' the saved grid options are not saved straight back as a new layout.
    ''' </summary>
    Private fireColumnOrderEvent As Boolean = False

#End Region
    ''' <summary>
    ''' Builds the grid, applies the stored layout and the font, and attaches the header-click
    ''' handler. MultiSelect is off while the stored options are applied and is switched on
    ''' afterwards, so the finished grid always allows several rows to be selected.
    ''' </summary>
    Public Sub New(ByVal ArtikelSucheHaupt As Artikel_Suchen, ByVal MitLeeremFormStarten As Boolean)

        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        grdArtikel.MultiSelect = False

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ArtikelSucheHaupt = ArtikelSucheHaupt
        m_BeimLaden = True
        m_MitLeeremFormStarten = MitLeeremFormStarten
        ' Grid slot 0 here must match the slot used in saveEvrovanDatagridOptions, so that a
        ' column order saved from this grid is the one restored next time.
        objUtil.LoadEvrovanDatagridOptions(grdArtikel, 0)
        grdArtikel.MultiSelect = True
        objUtil.initFont(grdArtikel)

        AddHandler grdArtikel.ColumnHeaderMouseClick, AddressOf grdArtikel_ColumnHeaderMouseClick
    End Sub
    ''' <summary>
    ''' The grid sorts itself on a header click; the current article stays in view afterwards.
    ''' </summary>
    Private Sub grdArtikel_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
        ' Guarded because CurrentRow is Nothing on an empty grid.
        If grdArtikel.CurrentRow IsNot Nothing Then grdArtikel.FirstDisplayedScrollingRowIndex = grdArtikel.CurrentRow.Index
    End Sub

    Private Sub grdArtikel_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles grdArtikel.ColumnDisplayIndexChanged
        ' Persists the new column order each time the user drags a column, but only once the Load
        ' handler has set fireColumnOrderEvent.
        If fireColumnOrderEvent Then
            objUtil.saveEvrovanDatagridOptions(grdArtikel, 0)
        End If
    End Sub
    Private _GridsInSuchfensterAktualisieren As GridsInSuchFenster
    Public Property GridsInSuchfensterAktualisieren() As GridsInSuchFenster Implements IArtikel_Suchen_Unterform.GridsInSuchfensterAktualisieren
        Get
            Return _GridsInSuchfensterAktualisieren
        End Get
        Set(ByVal value As GridsInSuchFenster)
            _GridsInSuchfensterAktualisieren = value
        End Set
    End Property
    Public Sub StartSuche() Implements IArtikel_Suchen_Unterform.StartSuche
        Exit Sub
    End Sub
    Public Sub SuchenStop() Implements IArtikel_Suchen_Unterform.SuchenStop
        Exit Sub
    End Sub
    ''' <summary>
    ''' Like the other interface properties in this class, this one only stores and returns its
    ''' backing field without checks. Setting it starts no search and no refresh.
    ''' </summary>
    Private _Suchbegriff As String
    Public Property Suchbegriff() As String Implements IArtikel_Suchen_Unterform.Suchbegriff
        Get
            Return _Suchbegriff
        End Get
        Set(ByVal value As String)
            _Suchbegriff = value
        End Set
    End Property
    Private _MakroNummer As String
    Public Property MakroNummer() As String Implements IArtikel_Suchen_Unterform.MakroNummer
        Get
            Return _MakroNummer
        End Get
        Set(ByVal value As String)
            _MakroNummer = value
        End Set
    End Property
    Private _FreierSqlCode As String
    Public Property FreierSqlCode() As String Implements IArtikel_Suchen_Unterform.FreierSqlCode
        Get
            Return _FreierSqlCode
        End Get
        Set(ByVal value As String)
            _FreierSqlCode = value
        End Set
    End Property
    Private _AnzahlArtikelInGrid As Integer
    Public Property AnzahlArtikelInGrid() As Integer Implements IArtikel_Suchen_Unterform.AnzahlArtikelInGrid
        Get
            Return _AnzahlArtikelInGrid
        End Get
        Set(ByVal value As Integer)
            _AnzahlArtikelInGrid = value
        End Set
    End Property
    Private _ArtikelGridRefreshOhneSuche As Boolean
    Public Property ArtikelGridRefreshOhneSuche() As Boolean Implements IArtikel_Suchen_Unterform.ArtikelGridRefreshOhneSuche
        Get
            Return _ArtikelGridRefreshOhneSuche
        End Get
        Set(ByVal value As Boolean)
            _ArtikelGridRefreshOhneSuche = value
        End Set
    End Property
    Private _Lager As Integer
    Public Property Lager() As Integer Implements IArtikel_Suchen_Unterform.Lager
        Get
            Return _Lager
        End Get
        Set(ByVal value As Integer)
            _Lager = value
        End Set
    End Property
    Private _AlleHändler As Boolean
    Public Property AlleHändler() As Boolean Implements IArtikel_Suchen_Unterform.AlleHändler
        Get
            Return _AlleHändler
        End Get
        Set(ByVal value As Boolean)
            _AlleHändler = value
        End Set
    End Property
    Private _EkPreiseAnzeigen As Boolean
    Public Property EkPreiseAnzeigen() As Boolean Implements IArtikel_Suchen_Unterform.EkPreiseAnzeigen
        Get
            Return _EkPreiseAnzeigen
        End Get
        Set(ByVal value As Boolean)
            _EkPreiseAnzeigen = value
        End Set
    End Property
    Private _ErgebnisFiltern As Boolean
    Public Property ErgebnisFiltern() As Boolean Implements IArtikel_Suchen_Unterform.ErgebnisFiltern
        Get
            Return _ErgebnisFiltern
        End Get
        Set(ByVal value As Boolean)
            _ErgebnisFiltern = value
        End Set
    End Property
    Private _MakroMengenMulti As Integer
    Public Property MakroMengenMulti() As Integer Implements IArtikel_Suchen_Unterform.MakroMengenMulti
        Get
            Return _MakroMengenMulti
        End Get
        Set(ByVal value As Integer)
            _MakroMengenMulti = value
        End Set
    End Property
    Private _HKZ_Filter As String
    Public Property HKZ_Filter() As String Implements IArtikel_Suchen_Unterform.HKZ_Filter
        Get
            Return _HKZ_Filter
        End Get
        Set(ByVal value As String)
            _HKZ_Filter = value
        End Set
    End Property
    Private _ArtikelNummer_Filter As String
    Public Property ArtikelNummer_Filter() As String Implements IArtikel_Suchen_Unterform.ArtikelNummer_Filter
        Get
            Return _ArtikelNummer_Filter
        End Get
        Set(ByVal value As String)
            _ArtikelNummer_Filter = value
        End Set
    End Property
    Private _BestellNummer_Filter As String
    Public Property BestellNummer_Filter() As String Implements IArtikel_Suchen_Unterform.BestellNummer_Filter
        Get
            Return _BestellNummer_Filter
        End Get
        Set(ByVal value As String)
            _BestellNummer_Filter = value
        End Set
    End Property
    Private _PreisVon_Filter As Double
    Public Property PreisVon_Filter() As Double Implements IArtikel_Suchen_Unterform.PreisVon_Filter
        Get
            Return _PreisVon_Filter
        End Get
        Set(ByVal value As Double)
            _PreisVon_Filter = value
        End Set
    End Property
    Private _PreisBis_Filter As Double
    Public Property PreisBis_Filter() As Double Implements IArtikel_Suchen_Unterform.PreisBis_Filter
        Get
            Return _PreisBis_Filter
        End Get
        Set(ByVal value As Double)
            _PreisBis_Filter = value
        End Set
    End Property
    Private _Kurztext_Filter As String
    Public Property Kurztext_Filter() As String Implements IArtikel_Suchen_Unterform.Kurztext_Filter
        Get
            Return _Kurztext_Filter
        End Get
        Set(ByVal value As String)
            _Kurztext_Filter = value
        End Set
    End Property
    Private _Matchcode_Filter As String
    Public Property Matchcode_Filter() As String Implements IArtikel_Suchen_Unterform.Matchcode_Filter
        Get
            Return _Matchcode_Filter
        End Get
        Set(ByVal value As String)
            _Matchcode_Filter = value
        End Set
    End Property
    Private _RabattGr_Filter As String
    Public Property RabattGr_Filter() As String Implements IArtikel_Suchen_Unterform.RabattGr_Filter
        Get
            Return _RabattGr_Filter
        End Get
        Set(ByVal value As String)
            _RabattGr_Filter = value
        End Set
    End Property
    Private _WarenGruppe_Filter As String
    Public Property WarenGruppe_Filter() As String Implements IArtikel_Suchen_Unterform.WarenGruppe_Filter
        Get
            Return _WarenGruppe_Filter
        End Get
        Set(ByVal value As String)
            _WarenGruppe_Filter = value
        End Set
    End Property
    Private _ID_ArtikelDeepLink As Long
    Public Property ID_ArtikelDeepLink() As Long Implements IArtikel_Suchen_Unterform.ID_ArtikelDeepLink
        Get
            Return _ID_ArtikelDeepLink
        End Get
        Set(ByVal value As Long)
            _ID_ArtikelDeepLink = value
        End Set
    End Property
    Private _OkBeiClick As Boolean
    Public Property OkBeiClick() As Boolean Implements IArtikel_Suchen_Unterform.OkBeiClick
        Get
            Return _OkBeiClick
        End Get
        Set(ByVal value As Boolean)
            _OkBeiClick = value
        End Set
    End Property
    Private _DatenAufEinmalBereitstellen As Boolean
    Public Property DatenAufEinmalBereitstellen() As Boolean Implements IArtikel_Suchen_Unterform.DatenAufEinmalBereitstellen
        Get
            Return _DatenAufEinmalBereitstellen
        End Get
        Set(ByVal value As Boolean)
            _DatenAufEinmalBereitstellen = value
        End Set
    End Property
    Private _Suchindex As Integer
    Public Property SuchIndex() As Integer Implements IArtikel_Suchen_Unterform.SuchIndex
        Get
            Return _Suchindex
        End Get
        Set(ByVal value As Integer)
            _Suchindex = value
        End Set
    End Property
    Private _Verkauft_Filter As Boolean
    Public Property Verkauft_Filter() As Boolean Implements IArtikel_Suchen_Unterform.Verkauft_Filter
        Get
            Return _Verkauft_Filter
        End Get
        Set(ByVal value As Boolean)
            _Verkauft_Filter = value
        End Set
    End Property
    Private _Bestand_Filter As Boolean
    Public Property Bestand_Filter() As Boolean Implements IArtikel_Suchen_Unterform.Bestand_Filter
        Get
            Return _Bestand_Filter
        End Get
        Set(ByVal value As Boolean)
            _Bestand_Filter = value
        End Set
    End Property
    ''' <summary>
    ''' Appends one search hit as a new row and colours it. The cell order must match the grid's
    ''' column order. Column 0 receives LfdNrIntern, which the other handlers read back through
    ''' Cells(0), and column 1 receives the caller's counter. The status labels show the counter as
    ''' the record count and RowCount as the total, so a counter of 25 gives "25 Sätze".
    ''' </summary>
    Public Sub addArticleToGrid(ByVal artikel As clsBaseArtikel, ByVal counter As Integer)
        With grdArtikel.Rows
            ' Only the first author's name is shown. IIf evaluates both branches, so
            ' Preise(0).VKBrutto is read even when "n.v." is displayed. The cast to Object lets a
            ' number and text share one cell.
            .Add(artikel.LfdNrIntern, counter, objUtil.getLieferbarkeitsImage(artikel),
                    objStrings.nz(artikel.Autoren(0).Name, ""), artikel.Titel,
                    IIf(objUtil.checkPreisAnzeigen(artikel), CType(artikel.Preise(0).VKBrutto, Object), "n.v."),
                     artikel.Verlag, objStrings.nz(artikel.EAN, ""),
                    artikel.MengeAufLager, artikel.Meldenummer, artikel.DatenbankHerkunft, artikel.Einband,
                    artikel.Sprache, artikel.ErscheinungsJahr, artikel.Band)
        End With

        'Letzter Eintrag in grdArtikel
        If objUtil.checkAndDisableEbook(artikel) Then
            ' The row just appended is the last one, so Rows.Count - 1 addresses it. The e-book
            ' colour takes precedence. The CD/DVD colour applies only when its option is on and
            ' the article was not treated as an e-book.
            grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.BackColor =
                Color.FromArgb(Grunddaten.Allgemein.Color_Ebook)
        ElseIf Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active AndAlso objUtil.isCDDVD(artikel) Then
            grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.BackColor =
                Color.FromArgb(Grunddaten.Allgemein.Color_CD_DVD)
        End If
        ' Stock highlighting applies to rows whose stock value is not the placeholder "-/-/-". It
        ' covers request-origin hits, or every row when the stock-colour option is on. Only the
        ' first character is tested: "3/0/1" and "12/0/0" qualify, while "0/5/2" does not. A
        ' conversion error is swallowed and leaves the row uncoloured.
        If artikel.MengeAufLager <> "-/-/-" AndAlso (artikel.DatenbankHerkunft =
            SuchArt.DB_BELLETRA_GESUCHE Or Grunddaten.Allgemein.Color_LagerArtikel_Aktiv) Then
            'Wenn ein Gesuchstitel Lagerbestand aufweist:

            Try
                If IsNumeric(Strings.Left(artikel.MengeAufLager, 1)) AndAlso
                    CInt(Strings.Left(artikel.MengeAufLager, 1)) > 0 Then
                    grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.ForeColor =
                        Color.FromArgb(Grunddaten.Allgemein.Color_GesucheAmLager)
                    ' The selection colour is derived by subtracting 20 from the packed ARGB
                    ' integer. When the blue byte is at least 20, this lowers only that byte by
                    ' 20, giving a slightly different shade for selected rows.
                    grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.SelectionBackColor =
                        Color.FromArgb(Grunddaten.Allgemein.Color_GesucheAmLager - 20)
                End If
            Catch ex As Exception

            End Try

        End If

        'Artikelschrift einfärben, wenn Artikel im Warenkorb!
        If artikel.inWarenkorb Then
            ' Runs after the stock rule and writes the same ForeColor, so an article already in
            ' the basket shows the basket colour even when it is also in stock.
            grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.ForeColor =
                Color.FromArgb(Grunddaten.Allgemein.Color_WarenkorbArtikel)
        End If
        BindingNavigatorCountItem.Text = CStr(counter) & " Sätze"
        BindingNavigatorCountAllitems.Text = "Gesamt: " & grdArtikel.RowCount
    End Sub
    ''' <summary>
    ''' Handles a press of any mouse button on a cell. For data rows it records the row in both
    ''' index fields. A right click also selects that row, which adds to any existing selection
    ''' because MultiSelect is on, and the number of selected rows then decides which menu is built.
    ''' Users in customer mode get no menu. Finally, the current row's internal number is published
    ''' to MainForm.lastSelectedArtikelListe.
    ''' </summary>
    Private Sub grdArtikel_MouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseDown
        Try
            ' Header cells report RowIndex -1 and are skipped here.
            If e.RowIndex > -1 Then
                lastSelectedRowIndex = e.RowIndex
                lastSelectedRowIndexRechtsklick = e.RowIndex
                'bei Rechtsklick: selektierte Zeile markieren:
                If e.Button = MouseButtons.Right Then
                    grdArtikel.Rows(e.RowIndex).Selected = True
                End If
            End If
        Catch ex As Exception

        End Try
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso
            Not ObjectHandler.GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Kunde Then
            If e.RowIndex > -1 AndAlso grdArtikel.RowCount > 0 Then
                ' A new popup is built on each right click, with this form as its owner.
                Dim PopUpGrid As New Quatero.Basis.Forms.PopUp(Me)

                'Für Internetsuchbegriff:
                If e.ColumnIndex = grdArtikel.Rows(e.RowIndex).Cells("Autor").ColumnIndex Then

                    If grdArtikel.Rows(e.RowIndex).Cells("Autor").Value.Contains(",") Then

                        Try

                            Dim Autorenstring() As String =
                                    grdArtikel.Rows(e.RowIndex).Cells("Autor").Value.ToString.Split(",")

                            InternetSuchbegriff = Autorenstring(1) & " " & Autorenstring(0)

                        Catch ex As Exception
                            ' If splitting or indexing fails, the raw cell text is used instead.
                            InternetSuchbegriff = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                        End Try

                    Else

                        InternetSuchbegriff = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString

                    End If

                Else
                    Try
                        InternetSuchbegriff = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                    Catch ex As Exception
                        ' A cell without a value throws on ToString, which leaves an empty search
                        ' term.
                        InternetSuchbegriff = ""
                    End Try

                End If


                'Rechtsklick PopUpmenu:
                If grdArtikel.SelectedRows.Count = 1 Then
                    'ArtikelMenu: einzelner Artikel
                    PopUpGrid.AddItem("Artikel in den Warenkorb legen", "BuchenAuf",
                                      AddressOf ArtikelToWarenkorb)
                    ' In the single-row menu, these first entries use the same handlers as the
                    ' multi-row menu; ArtikelToWarenkorb and directExport branch on
                    ' SelectedRows.Count themselves.
                    PopUpGrid.AddItem("Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf",
                                      AddressOf directExport)



                    PopUpGrid.AddItem("Artikel zu Notizzettel hinzufügen", "Notizen",
                                      AddressOf ArtikelToNotizzettel)



                    PopUpGrid.AddItem("Bestandsabfrage starten", AddressOf checkBestaende)

                    'Libras Angebote und Gesuche
                    Dim artikel As clsBaseArtikel =
                            ArtikelHandler.getArtikelViaInterneNummer(CType(grdArtikel.Rows(e.RowIndex).Cells(0).Value,
                                                                            Long),
                                                                      ArtikelHandler.fertigeArtikel, True)


                    ' The article is resolved from column 0 of the clicked row, not from the
                    ' selection. Creating an offer is listed only when the offer feature is not
                    ' deactivated, online add-and-buy is enabled, and the article's origin is none
                    ' of the three excluded offer and request sources.
                    If Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein <> UseDBArt.Deaktiviert And
                       GlobaleVariablen.online_AddAndBuyAngebot And
                       artikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_LIBRASANGEBOTE And
                       artikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_GESUCHE And
                       artikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_ANGEBOTE Then
                        PopUpGrid.AddItem("Angebot einstellen", AddressOf addAngebot)

                    End If

                    ' Changing or deleting an offer requires an offer GUID, ownership by the
                    ' logged-in online customer, and customer group 2. The same three-part test is
                    ' repeated for each of the two entries.
                    If (artikel.BELLETRA_AngebotsGUID <> "" AndAlso artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso
                        artikel.BELLETRA_KundenGruppe = 2) Then

                        PopUpGrid.AddItem("Angebot ändern", AddressOf alterAngebot)

                    End If
                    If (artikel.BELLETRA_AngebotsGUID <> "" AndAlso artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso
                        artikel.BELLETRA_KundenGruppe = 2) Then

                        PopUpGrid.AddItem("Angebot löschen", AddressOf DeleteAngebot)

                    End If

                    ' This is the same ownership test as for offers, based on the request GUID
                    ' instead.
                    If (artikel.BELLETRA_GesuchsGUID <> "" AndAlso artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso
                        artikel.BELLETRA_KundenGruppe = 2) Then

                        PopUpGrid.AddItem("Gesuch ändern", AddressOf alterGesuch)

                    End If
                    If (artikel.BELLETRA_GesuchsGUID <> "" AndAlso artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso
                        artikel.BELLETRA_KundenGruppe = 2) Then

                        PopUpGrid.AddItem("Gesuch Löschen", AddressOf DeleteGesuch)

                    End If


                    ' The print submenu is attached to the popup before its items are added. The
                    ' items go onto the same object, so they still appear.
                    Dim PrintMenueItem As New Quatero.Basis.Forms.PopUpMenuItem("Druckfunktionen")
                    PopUpGrid.AddItemMenue(PrintMenueItem)
                    PrintMenueItem.AddItem("Schnelldruck", "Drucken", AddressOf printQuickArtikelList)
                    PrintMenueItem.AddItem("Artikeldetails ausdrucken", "Drucken", AddressOf printArtikelDetaills)
                    PrintMenueItem.AddItem("Gesamte Artikelliste ausdrucken", "Drucken", AddressOf printArtikelList)



                    'lfd Bestellfunktionen
                    Dim BestellfunktionenMenueItem As New Quatero.Basis.Forms.PopUpMenuItem(
                        "Bestellfunktionen")

                    ' At most one ordering entry is added, because the branches are tested in
                    ' order and the first match wins. An e-book from the first supplier that also
                    ' carries an offer GUID therefore gets only the e-book order. The submenu is
                    ' attached inside each branch, so no empty submenu appears when nothing
                    ' matches.
                    If artikel.DatenbankHerkunft.Contains("Umbreit") And
                       (artikel.Produkttyp = "EBOOK" Or artikel.Produkttyp = "HÖRBUCH-DOWNLOAD") Then

                        BestellfunktionenMenueItem.AddItem(
                            "Diesen Artikel bei Umbreit als " & objStrings.CapitalizeString(artikel.Produkttyp) &
                            " bestellen",
                            AddressOf UmbreitOrderEbook)
                        PopUpGrid.AddItemMenue(BestellfunktionenMenueItem)

                    ElseIf artikel.DatenbankHerkunft.Contains("KNV") And
                        artikel.Produkttyp = "EBOOK" Then

                        BestellfunktionenMenueItem.AddItem("Diesen Artikel bei KNV als Ebook bestellen",
                                                           AddressOf KNVOrderEbook)
                        PopUpGrid.AddItemMenue(BestellfunktionenMenueItem)

                    ElseIf artikel.BELLETRA_AngebotsGUID <> "" AndAlso GlobaleVariablen.online_AddAndBuyAngebot Then

                        BestellfunktionenMenueItem.AddItem("Diesen Artikel beim Anbieter kaufen",
                                                           AddressOf WebserviceAngebotKaufen)
                        PopUpGrid.AddItemMenue(BestellfunktionenMenueItem)

                    ElseIf artikel.BELLETRA_GesuchsGUID <> "" AndAlso GlobaleVariablen.online_AddAndBuyAngebot Then

                        BestellfunktionenMenueItem.AddItem("Diesen Artikel an den Suchenden verkaufen",
                                                           AddressOf WebserviceGesuchVerkaufen)
                        PopUpGrid.AddItemMenue(BestellfunktionenMenueItem)

                    End If

                    'lfd Sonderfuntionen
                    Dim SonderFunktionenMenueItem As New Quatero.Basis.Forms.PopUpMenuItem(
                        "Sonderfunktionen")
                    ' The special-functions submenu is always present in the single-row menu. The
                    ' list export and Excel export act on the whole current list.
                    PopUpGrid.AddItemMenue(SonderFunktionenMenueItem)
                    SonderFunktionenMenueItem.AddItem("Artikelliste als Stapeldatei exportieren",
                                                      AddressOf exportISBNList)
                    SonderFunktionenMenueItem.AddItem("Aktuelle Tabelle in eine Exceldatei exportieren",
                                                      AddressOf objUtil.ExportToExcel)

                    ' The sales-history entry needs one of the two access options switched on and
                    ' a working connection. AndAlso skips the connection check when both options
                    ' are off.
                    If (Grunddaten.LibrasZugang.LiBrasBenutzen Or
                       Grunddaten.Allgemein.propUseLibrasLagerserver = True) AndAlso
                       LiBraSSQL.ConnectOK Then
                        SonderFunktionenMenueItem.AddItem("Artikelumsätze aus LiBraS anzeigen",
                                                          AddressOf ArtikelUmsatzAnzeigen)
                    End If
                    'lfd Standard-Popup anzeigen, universelle Funktionen werden mit dieser Funktion als Standard hinzugefügt:
                    If objUtil.checkStandardPopUpAktiv() = True Then
                        ' Shared standard entries are appended last, after all article-specific
                        ' items, and only when the standard popup is active.
                        objUtil.addPopUpStandardItems(PopUpGrid)
                    End If

                    'Lfd MultiMenu: mehrere Artikel
                ElseIf grdArtikel.SelectedRows.Count > 1 Then
                    ' In the multi-row menu, no single article is looked up; each handler works on
                    ' all selected rows.
                    PopUpGrid.AddItem("Markierte Artikel in den Warenkorb legen", "BuchenAuf",
                                      AddressOf ArtikelToWarenkorb)
                    PopUpGrid.AddItem("Markierte Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf",
                                      AddressOf directExport)
                    PopUpGrid.AddItem("Markierte Artikel zu Notizzettel hinzufügen", "Notizen",
                                      AddressOf ArtikelToNotizzettel)
                    PopUpGrid.AddItemSeperator()
                    PopUpGrid.AddItem("Markierte Artikel als Detailseiten ausdrucken", "Drucken",
                                      AddressOf printArtikelDetaills)
                    PopUpGrid.AddItem("Markierte Artikel als Artikelliste ausdrucken", "Drucken",
                                      AddressOf printMarkierteArtikelList)
                    PopUpGrid.AddItem("Gesamte Artikelliste ausdrucken", "Drucken", AddressOf printArtikelList)

                End If
                PopUpGrid.Show()
            End If
        End If

        Try
            ' Runs for every button. When there is no current row, the cast throws and the
            ' previous value is kept.
            MainForm.lastSelectedArtikelListe = CType(grdArtikel.CurrentRow.Cells(0).Value, Long)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ArtikelUmsatzAnzeigen()
        Try
            ' The ISBN of the first selected row is passed in. The dialog is modal and placed
            ' relative to MainForm. Errors such as an empty selection are swallowed.
            Dim Artikel_UmsätzeForm As New Artikel_Umsätze(grdArtikel.SelectedRows(0).Cells("ISBN").Value)
            objUtil.setlocation(Artikel_UmsätzeForm, MainForm)
            Artikel_UmsätzeForm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the chosen article through objUtil.getInterneNr and opens the e-book order form
    ''' with a new API client. KNVOrderEbook follows the same steps and differs only in its Init
    ''' method and client class.
    ''' </summary>
    Private Sub UmbreitOrderEbook()
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr(), ArtikelHandler.fertigeArtikel, True)
        Dim ebookForm As New frmOrderEbook(artikel, MainForm)
        ebookForm.initOrderUmbreit(New clsUmbreitAPI())
    End Sub
    Private Sub KNVOrderEbook()
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr(), ArtikelHandler.fertigeArtikel, True)
        Dim ebookForm As New frmOrderEbook(artikel, MainForm)
        ebookForm.InitOrderKNV(New clsKNVAPI())
    End Sub
    Private Sub exportISBNList()
        ' Exports the whole current result list for the selected database, not only the selected
        ' rows.
        objUtil.ExportISBNList(MainForm.getCurArtikelListBySelectedDB())
    End Sub
    Private Sub checkBestaende()
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr(), ArtikelHandler.fertigeArtikel, True)
        ' Shows stock information for the article resolved through objUtil.getInterneNr, with
        ' MainForm passed along.
        objUtil.ShowArtikelBestaende(artikel, MainForm)
    End Sub
    Private Sub ArtikelToWarenkorb()
        ' Restores the right-click row before acting. With more than one selected row, True is
        ' passed to add the whole selection; with exactly one, False is passed. An empty selection
        ' does nothing.
        lastSelectedRowIndex = lastSelectedRowIndexRechtsklick
        If grdArtikel.SelectedRows IsNot Nothing AndAlso
            grdArtikel.SelectedRows.Count > 1 Then
            objUtil.addToWarenkorb(True)
        ElseIf grdArtikel.SelectedRows IsNot Nothing AndAlso
            grdArtikel.SelectedRows.Count = 1 Then
            objUtil.addToWarenkorb(False)
        End If
    End Sub
    Private Sub ArtikelToNotizzettel()
        ' Uses the same restore step and one-versus-many rule as ArtikelToWarenkorb, but for the
        ' note list.
        lastSelectedRowIndex = lastSelectedRowIndexRechtsklick
        If grdArtikel.SelectedRows IsNot Nothing AndAlso
            grdArtikel.SelectedRows.Count > 1 Then
            objUtil.addToNotizzettel(True)
        ElseIf grdArtikel.SelectedRows IsNot Nothing AndAlso
            grdArtikel.SelectedRows.Count = 1 Then
            objUtil.addToNotizzettel(False)
        End If
    End Sub

    ''' <summary>
    ''' Keyboard counterpart of the menu. KeyDown is raised before the grid moves its current cell,
    ''' so lastSelectedRowIndex is set to the row the cursor is about to land on. Enter adds the
    ''' selection to the basket, and Ctrl+N or Insert adds it to the note list. Neither works in
    ''' customer mode.
    ''' </summary>
    Private Sub grdArtikel_KeyDown(sender As Object, e As KeyEventArgs) Handles grdArtikel.KeyDown
        If e.KeyCode = Keys.Enter And Not GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Kunde Then

            Try
                lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index
                If grdArtikel.SelectedRows IsNot Nothing AndAlso
                    grdArtikel.SelectedRows.Count > 1 Then
                    objUtil.addToWarenkorb(True)
                ElseIf grdArtikel.SelectedRows IsNot Nothing AndAlso
                    grdArtikel.SelectedRows.Count = 1 Then
                    objUtil.addToWarenkorb(False)
                End If

                ' After Enter, the index moves on by one unless the current row is the last. With
                ' 10 rows, index 3 becomes 4 and index 9 stays 9.
                If CType(sender, DataGridView).Rows.Count - 1 >= CType(sender, DataGridView).CurrentRow.Index + 1 Then
                    lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index + 1
                Else
                    lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index
                End If

                grdArtikel.Focus()

            Catch ex As Exception
            End Try
        ElseIf e.KeyCode = Keys.Up Then
            ' Up never goes below row 0.
            If CType(sender, DataGridView).CurrentRow.Index > 0 Then
                lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index - 1
            End If
        ElseIf e.KeyCode = Keys.Down Then
            If CType(sender, DataGridView).CurrentRow.Index < CType(sender, DataGridView).Rows.Count Then
                lastSelectedRowIndex = CType(sender, DataGridView).CurrentRow.Index + 1
            End If
        ElseIf ((e.KeyCode = Keys.N) And (e.Modifiers = Keys.Control)) _
            Or (e.KeyCode = Keys.Insert) Then
            ' Uses the same one-versus-many rule as the menu entry; an empty selection adds
            ' nothing.
            If Not GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Kunde Then
                Try
                    If grdArtikel.SelectedRows IsNot Nothing Then
                        If grdArtikel.SelectedRows.Count = 1 Then
                            objUtil.addToNotizzettel(False)
                        ElseIf grdArtikel.SelectedRows.Count > 1 Then
                            objUtil.addToNotizzettel(True)
                        End If

                    End If

                Catch ex As Exception
                End Try
            End If
        End If
        Try
            ' Published after every key, taken from the current row as it is before the grid
            ' processes the key.
            MainForm.lastSelectedArtikelListe = CType(grdArtikel.CurrentRow.Cells(0).Value, Long)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prints detail pages. With one selected row, the article of CurrentRow is printed. With
    ''' several, the articles behind objUtil.getListInterneNr are printed together. Any error is
    ''' swallowed.
    ''' </summary>
    Public Sub printArtikelDetaills()

        Try
            Dim print As New clsPrintingService()


            If grdArtikel.SelectedRows IsNot Nothing Then
                If grdArtikel.SelectedRows.Count = 1 Then
                    Dim artikel As clsBaseArtikel =
                            ArtikelHandler.getArtikelViaInterneNummer(
                                CType(grdArtikel.CurrentRow.Cells(0).Value, Long), ArtikelHandler.fertigeArtikel, True)
                    print.printArtikelDetails(Grunddaten.Allgemein.PfadArtikelDetails, artikel)
                ElseIf grdArtikel.SelectedRows.Count > 1 Then
                    print.printArtikelDetails(Grunddaten.Allgemein.PfadArtikelDetails,
                                              objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr,
                                                                                     ArtikelHandler.fertigeArtikel))

                End If
            End If
            print = Nothing
        Catch ex As Exception
        End Try

    End Sub
    Private Sub printMarkierteArtikelList()
        Dim printService As New clsPrintingService()


        ' Prints only when more than one row is selected. It differs from printArtikelList only in
        ' where its articles come from.
        If grdArtikel.SelectedRows IsNot Nothing AndAlso grdArtikel.SelectedRows.Count > 1 Then
            printService.printArtikelList(Grunddaten.Allgemein.PfadArtikelliste,
                                          objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr(),
                                                                                 ArtikelHandler.fertigeArtikel),
                                          Printformat.A4, False, "", True, False)
        End If
        printService = Nothing
    End Sub
    Private Sub printArtikelList()
        Dim printService As New clsPrintingService()


        ' Prints the complete current result list, whatever is selected.
        printService.printArtikelList(Grunddaten.Allgemein.PfadArtikelliste, MainForm.getCurArtikelListBySelectedDB(),
                                      Printformat.A4, False, "", True, False)
        printService = Nothing
    End Sub
    Private Sub printQuickArtikelList()
        Dim printService As New clsPrintingService()

        ' Quick print uses its own template path and passes True as its last argument. More than
        ' one selected row prints those rows; exactly one selected row prints the whole current
        ' result list.
        If grdArtikel.SelectedRows IsNot Nothing Then
            If grdArtikel.SelectedRows.Count > 1 Then
                printService.printArtikelList(Grunddaten.Allgemein.PfadSchnellDruck,
                                              objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr(),
                                                                                     ArtikelHandler.fertigeArtikel),
                                              Printformat.A4, False, "", True, True)
            ElseIf grdArtikel.SelectedRows.Count = 1 Then
                printService.printArtikelList(Grunddaten.Allgemein.PfadSchnellDruck,
                                              MainForm.getCurArtikelListBySelectedDB(), Printformat.A4, False, "",
                                              True, True)
            End If
        End If
        printService = Nothing
    End Sub
    Public Sub directExport()
        Dim export As New clsExport()
        ' One selected row is exported as a single article through getCurArtikelFromView. Several
        ' rows are exported as a list built from their internal numbers. A new clsExport is
        ' created for each call.
        If grdArtikel.SelectedRows.Count = 1 Then
            export.exportSingleArtikel(objUtil.getCurArtikelFromView(), True, False)
        ElseIf grdArtikel.SelectedRows.Count > 1 Then
            export.ExportListArtikel(objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr(),
                                                                            ArtikelHandler.fertigeArtikel))
        End If
        export = Nothing
    End Sub

    Private Sub Artikel_Suchen_Liste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        grdArtikel.Focus()
        ' Set only here, after the constructor has applied the saved layout, so that later user
        ' reorders are persisted.
        fireColumnOrderEvent = True
    End Sub
    ''' <summary>
    ''' Scans the rows in order for the first one whose column 0 equals lfdnrIntern, selects it, and
    ''' scrolls it to the top of the view. Because MultiSelect is on, this adds to any existing
    ''' selection. If nothing matches, the grid is left unchanged.
    ''' </summary>
    Public Sub setActiveRow(ByVal lfdnrIntern As Long)
        'Global gesetzte lfd in der Liste mit der LfdIntern aufsuchen:
        For I As Integer = 0 To grdArtikel.Rows.Count - 1
            If grdArtikel.Rows(I).Cells(0).Value = lfdnrIntern Then
                grdArtikel.Rows(I).Selected = True

                grdArtikel.FirstDisplayedScrollingRowIndex = I
                grdArtikel.Refresh()
                Exit For
            End If
        Next
    End Sub

    Private Sub grdArtikel_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) _
Handles grdArtikel.CellMouseDoubleClick

        ' Opens the article of the current row in the single-article view. The number is stored in
        ' MainForm.lastSelectedArtikelEinzel before the main form switches view and the single
        ' view selects the article. If the lookup returns Nothing, nothing changes.
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(CType(grdArtikel.CurrentRow.Cells(0).Value, Long),
                                                          ArtikelHandler.fertigeArtikel, True)

        If Not artikel Is Nothing Then
            MainForm.lastSelectedArtikelEinzel = CType(grdArtikel.CurrentRow.Cells(0).Value, Long)
            MainForm.setAnsicht_Einzel()


            propArtikel_Suche_Einzel.OpenAndSelectArtikel(artikel)

        End If


    End Sub

    Private Sub grdArtikel_CellMouseMove(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) _
        Handles grdArtikel.CellMouseMove
        ' Starts a drag while the left button is held over a non-empty cell of a data row. The
        ' dragged text is MainForm.lastSelectedArtikelListe as last published by the mouse-down or
        ' key handler, so drop targets receive an internal number as a string. DoDragDrop does not
        ' return until the drop ends.
        If e.Button = Windows.Forms.MouseButtons.Left Then

            If e.RowIndex > -1 Then
                If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString() <> "" Then


                    lastSelectedRowIndex = e.RowIndex
                    ' Get the drag and drop data to pass.
                    grdArtikel.DoDragDrop(CStr(MainForm.lastSelectedArtikelListe), DragDropEffects.Copy)
                End If
            End If

        End If

    End Sub
    Private Sub grdArtikel_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles grdArtikel.CellMouseEnter
        ' Sets a tooltip only for the Meldenr column. The text comes from the lookup matching the
        ' first origin name found in the row's DB cell, and the checks run in a fixed order where
        ' the first match wins. An unknown origin switches ShowCellToolTips off. Since that
        ' setting covers the whole grid, it stays as last set until another Meldenr cell is
        ' entered.
        With grdArtikel
            If (e.RowIndex >= 0) Then
                If e.ColumnIndex = .Columns("Meldenr").Index Then
                    Try
                        ' Empty values and any errors leave the tooltip settings as they were.
                        If .Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then


                            Try
                                If .Rows(e.RowIndex).Cells("DB").Value.contains("KNV") Then


                                    .Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText =
                                        Meldenummern.KNV(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    .ShowCellToolTips = True
                                    Exit Sub
                                ElseIf .Rows(e.RowIndex).Cells("DB").Value.contains("Könemann") Then
                                    .Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText =
                                        Meldenummern.KOE(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    .ShowCellToolTips = True
                                    Exit Sub
                                ElseIf .Rows(e.RowIndex).Cells("DB").Value.contains("Umbreit") Then
                                    .Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText =
                                        Meldenummern.Umbreit(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    .ShowCellToolTips = True
                                    Exit Sub
                                ElseIf .Rows(e.RowIndex).Cells("DB").Value.contains("Bratavan") Then
                                    .Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText =
                                        Meldenummern.Bratavan(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                    .ShowCellToolTips = True
                                    Exit Sub
                                Else
                                    .ShowCellToolTips = False
                                End If

                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        End With
    End Sub
    Private Sub addAngebot(ByVal sender As Object, ByVal e As EventArgs)
        ' The offer and request handlers below each resolve the article through
        ' objUtil.getInterneNr and pass it to the matching objUtil method.
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.addAngebot(artikel)
    End Sub
    Private Sub alterAngebot(ByVal sender As Object, ByVal e As EventArgs)
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.alterAngebot(artikel)
    End Sub

    Private Sub alterGesuch(ByVal sender As Object, ByVal e As EventArgs)
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.alterGesuch(artikel)
    End Sub

    Private Sub WebserviceAngebotKaufen()
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        ' Buying an offer and selling to a request call the web-service client with customer group
        ' 2, the same group the menu requires before offering edit and delete. Each client is
        ' created with the search type matching its action.
        Dim webservice As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, "",
                                                      False, False)
        webservice.buyAngebot(artikel, GlobaleVariablen.Online_KundenID, CType(2, BelleTra.WebService.WebService.KundenGruppe))
    End Sub
    Private Sub WebserviceGesuchVerkaufen()
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        Dim webservice As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, "",
                                                      False, False)
        webservice.sellGesuch(artikel, GlobaleVariablen.Online_KundenID, CType(2, BelleTra.WebService.WebService.KundenGruppe))
    End Sub

    Private Sub DeleteAngebot(ByVal sender As Object, ByVal e As EventArgs)
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.deleteAngebot(artikel)
    End Sub

    Private Sub DeleteGesuch(ByVal sender As Object, ByVal e As EventArgs)
        Dim artikel As clsBaseArtikel =
                ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.deleteGesuch(artikel)
    End Sub

    Private Sub grdArtikel_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) _
        Handles grdArtikel.SortCompare
        ' Custom ordering for two columns. All other columns return with Handled left False and
        ' use the grid's default comparison.
        Try
            If e.Column.Name = "LagerBestand" Then
                ' The sort key is the count before the first "/", with "-" replaced by "-9999",
                ' padded to four digits and compared as text. "3/0/1" gives "0003", "12/4/0" gives
                ' "0012", and "-/-/-" gives "-9999", which sorts before every non-negative count
                ' because '-' precedes '0'. For counts from 0 to 9999, the padding makes text
                ' order equal to numeric order.
                e.SortResult = String.CompareOrdinal(
                    Format(CInt(e.CellValue1.ToString.Split("/"c)(0).Replace("-", "-9999")), "0000"),
                    Format(CInt(e.CellValue2.ToString.Split("/"c)(0).Replace("-", "-9999")), "0000"))

                ' Equal counts are ordered by the internal running number padded to five digits,
                ' so rows with the same stock keep a fixed relative order.
                If e.SortResult = 0 AndAlso Not e.Column.Name = "LfdIntern" Then
                    e.SortResult = String.CompareOrdinal(
                        Format(CInt(grdArtikel.Rows(e.RowIndex1).Cells("LfdIntern").Value.ToString), "00000"),
                        Format(CInt(grdArtikel.Rows(e.RowIndex2).Cells("LfdIntern").Value.ToString), "00000"))
                End If

                ' Handled is reached only after both keys convert. If a cell fails to convert, the
                ' exception is swallowed and the default comparison applies.
                e.Handled = True
            ElseIf e.Column.Name = "Bdnr" Then
                ' Band numbers compare as integers, and equal numbers give 1 rather than 0.
                e.SortResult = If(CType(e.CellValue1, Integer) < CType(e.CellValue2, Integer), -1, 1)
                e.Handled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
