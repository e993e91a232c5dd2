' Presents article search results as three linked grids: suppliers, product groups and articles.
' Clicking or arrowing through the supplier grid reloads the article grid from the matching
' ArtikelHandler result list and rebuilds the group counts, and choosing a group row then narrows
' the article grid to that group. Each cell mouse-down records the clicked grid and its row index
' in fields, which the reload, menu and key handlers read later. A right-click on an article opens
' a context menu whose actions look the article up by internal number and pass it to objUtil,
' printing, export or web service classes.
Imports combit.ListLabel25
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Artikel
Imports Quatero.Basis
Imports Quatero.Artikel.ArtikelSuche

''' <summary>
''' Callers fill the grids through the public AddLieferant, addArticleToGrid, checkRowDependencies
''' and addWarengruppeToGrid methods, per supplier or per found article, while the surrounding
''' search form drives it through IArtikel_Suchen_Unterform.
''' </summary>
Public Class Artikel_Suchen_Spalten
    Inherits EvrovanForm
    Implements IArtikel_Suchen_Unterform

#Region "Globale Variablen"
    Private m_HKZ As String
    Private m_Warengruppe As String
    Private m_BeimLaden As Boolean
    Private m_ArtikelSucheHaupt As Artikel_Suchen
    Private m_MitLeeremFormStarten As Boolean

    Private m_NeuerSuchVorgang As Boolean

    'Für die Verarbeitung 
    Private counterWarengruppe As Integer = 1
    Private counterWarengruppenIndex As Integer = 1
    Private counterArtikel As Integer = 1

    ''' <summary>
    ''' Row indices captured in AllGridsCellMouseDown and by the arrow-key handlers. The supplier
    ''' index decides which list FertigeArtikelVonLieferantLaden loads and which origin
    ''' checkRowDependencies accepts, and the group index is read by checkRowDependencies.
    ''' </summary>
    Private intLastSelectedRowIndexLieferant As Integer = 0
    Private intLastSelectedRowIndexWarengruppe As Integer = 0
    Private intLastSelectedRowIndexArtikel As Integer = 0

    Private WithEvents m_grdHändler As Quatero.Artikel.Suchen.EvrovanHändlerGridView
    ''' <summary>
    ''' Grid that received the most recent cell mouse-down. Only AllGridsCellMouseDown assigns it,
    ''' and checkRowDependencies reads its Name, so that method relies on a click having happened
    ''' first.
    ''' </summary>
    Private grdLastClickedDataGrid As EvrovanDataGridView
    Private objStrings As clsString = New clsString
    Private objUtil As clsUtils = New clsUtils
    ''' <summary>
    ''' Article row index moved by mouse-down, mouse-move, arrow keys and Enter. ArtikelToWarenkorb
    ''' and ArtikelToNotizzettel reset it to lastSelectedRowIndexRechtsklick, which only a
    ''' mouse-down changes.
    ''' </summary>
    Public lastSelectedRowIndex As Long
    Private lastSelectedRowIndexRechtsklick As Long
    ''' <summary>
    ''' Stays False until Load, so column order changes made while the constructor applies the
    ''' stored grid options are not written straight back.
    ''' </summary>
    Private fireColumnOrderEvent As Boolean = False

    Private m_Maskenmodus As MaskenModus

#End Region

#Region "Properties"

    Public Property HKZ() As String Implements IArtikel_Suchen_Unterform.HKZ
        Get
            Return m_HKZ
        End Get
        Set(ByVal value As String)
            m_HKZ = value
        End Set
    End Property

    Public Property NeuerSuchvorgang() As Boolean Implements IArtikel_Suchen_Unterform.NeuerSuchvorgang
        Get
            Return m_NeuerSuchVorgang
        End Get
        Set(ByVal value As Boolean)
            m_NeuerSuchVorgang = value
        End Set
    End Property

    Public Property GridsInSuchfensterAktualisieren As GridsInSuchFenster Implements IArtikel_Suchen_Unterform.GridsInSuchfensterAktualisieren

    Public Property Suchbegriff As String Implements IArtikel_Suchen_Unterform.Suchbegriff

    Public Property MakroNummer As String Implements IArtikel_Suchen_Unterform.MakroNummer

    Public Property FreierSqlCode As String Implements IArtikel_Suchen_Unterform.FreierSqlCode


    Public Property AnzahlArtikelInGrid As Integer Implements IArtikel_Suchen_Unterform.AnzahlArtikelInGrid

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

    Private Property DatenAusSucheErmitteln As Boolean

#End Region

#Region "Funktionen"

    Public Sub SuchenStop() Implements IArtikel_Suchen_Unterform.SuchenStop

    End Sub

    Public Sub StartSuche() Implements IArtikel_Suchen_Unterform.StartSuche

    End Sub

#End Region

#Region "Class Events"

    ''' <summary>
    ''' Stores the main search form and the empty-start flag, then loads the grid options with
    ''' SaveNone and sets the fonts for all three grids before the form is shown.
    ''' </summary>
    Public Sub New(ByVal ArtikelSucheHaupt As Artikel_Suchen, ByVal MitLeeremFormStarten As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        grdArtikel.MultiSelect = False
        ' LoadEvrovanDatagridOptions runs with MultiSelect off. It is set to True again afterwards,
        ' so the article grid always starts multi-select, whatever the load leaves.
        m_ArtikelSucheHaupt = ArtikelSucheHaupt
        m_BeimLaden = True
        m_MitLeeremFormStarten = MitLeeremFormStarten
        objUtil.LoadEvrovanDatagridOptions(grdArtikel, EvrovanDataGridViewSaveOption.SaveNone)
        objUtil.LoadEvrovanDatagridOptions(grdLieferanten, EvrovanDataGridViewSaveOption.SaveNone)
        objUtil.LoadEvrovanDatagridOptions(grdWarengruppen, EvrovanDataGridViewSaveOption.SaveNone)
        grdArtikel.MultiSelect = True

        objUtil.initFont(grdArtikel)
        objUtil.initFont(grdLieferanten)
        objUtil.initFont(grdWarengruppen)
        
    End Sub

    ''' <summary>
    ''' Shared by all three grids, so the sender decides whose layout is saved. Nothing is saved
    ''' until the Load handler has set fireColumnOrderEvent.
    ''' </summary>
    Private Sub grdArtikel_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles grdArtikel.ColumnDisplayIndexChanged, grdLieferanten.ColumnDisplayIndexChanged, grdWarengruppen.ColumnDisplayIndexChanged
        If fireColumnOrderEvent Then
            objUtil.saveEvrovanDatagridOptions(sender, EvrovanDataGridViewSaveOption.SaveNone)
        End If

    End Sub

    Private Sub Artikel_Suchen_Liste_Load(sender As Object, e As EventArgs) Handles Me.Load
        fireColumnOrderEvent = True
    End Sub

    ''' <summary>
    ''' Appends a supplier row holding the name and the hit count. Rows are added only once the
    ''' window handle exists; before that, and on any exception, the call is dropped silently. The
    ''' name must match a label that getCurLieferantArtikel compares against, or that supplier maps
    ''' to ArtikelHandler.fertigeArtikel.
    ''' </summary>
    Public Sub AddLieferant(name As String, count As Integer)
        Try
            If IsHandleCreated Then
                grdLieferanten.Rows.Add(New Object() {name, count})
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Appends one article row and colours it. The cell order must match the article grid's column
    ''' order, with the internal number in cell 0, because every lookup by row reads it back from
    ''' there. The counter becomes the displayed running number.
    ''' </summary>
    Public Sub addArticleToGrid(ByVal artikel As clsBaseArtikel, ByVal counter As Integer)

        ' IIf evaluates both branches, so Preise.Item(0) is read even when the price is hidden.
        ' Together with Autoren.Item(0), this needs at least one author and one price entry, and a
        ' failure here is not caught. The language cell falls back to Sprachschluessel when
        ' Sprache is empty.
        grdArtikel.Rows.Add(New Object() {artikel.LfdNrIntern,
                                         counter,
                                         objUtil.getLieferbarkeitsImage(artikel),
                                         objStrings.nz(artikel.Autoren.Item(0).Name, ""),
                                         artikel.Titel,
                                         IIf(objUtil.checkPreisAnzeigen(artikel), CType(artikel.Preise.Item(0).VKBrutto, Object), "n.v."),
                                         artikel.Verlag,
                                         objStrings.nz(artikel.EAN, ""),
                                         artikel.MengeAufLager,
                                         artikel.Meldenummer,
                                         IIf(artikel.Sprache <> "", artikel.Sprache, artikel.Sprachschluessel)})

        ' For the background, the e-book colour wins. Only when that does not apply, and only when
        ' the setting is active, do CD/DVD rows get their own colour. Both use the row just added,
        ' at index Rows.Count - 1.
        If objUtil.checkAndDisableEbook(artikel) Then
            grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.BackColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_Ebook)
        Else
            If ObjectHandler.Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active Then
                If objUtil.isCDDVD(artikel) Then
                    grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.BackColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_CD_DVD)
                End If
            End If
        End If

        ' Setzt Belletragesuche und auf Lager eingefärbt auf orange
        If artikel.MengeAufLager <> "-/-/-" Then
            ' Stock highlighting always applies to the origin SuchArt.DB_BELLETRA_GESUCHE, and to
            ' other origins only when the stock colour setting is on; the placeholder "-/-/-" was
            ' excluded above. Only the first character is tested: "3/0/1" gives 3 and is coloured,
            ' "0/2/0" is not coloured, and "12/0/0" is read as 1.
            If artikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_GESUCHE Or ObjectHandler.Grunddaten.Allgemein.Color_LagerArtikel_Aktiv Then
                Try
                    If (IsNumeric(Strings.Left(artikel.MengeAufLager, 1)) = True) Then
                        If CType(Strings.Left(artikel.MengeAufLager, 1), Integer) > 0 Then
                            grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_GesucheAmLager)
                            ' Color.FromArgb takes a packed ARGB integer, so subtracting 20 lowers
                            ' the lowest (blue) byte. For example, a blue byte of 100 becomes 80,
                            ' which gives a slightly different selection background.
                            grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_GesucheAmLager - 20)
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If
        End If

        'Artikel im Warenkorb 
        If artikel.inWarenkorb = True Then
            ' Set last, so the cart colour replaces any stock foreground colour set above.
            grdArtikel.Rows(grdArtikel.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_WarenkorbArtikel)
        End If

        setRowCounts()
    End Sub

    ''' <summary>
    ''' Called for an article as it is found. Nothing happens unless its DatenbankHerkunft equals
    ''' the first cell of the supplier row last selected. When it does match, the article is always
    ''' counted in the group grid and then added to the article grid, subject to the group filter
    ''' below.
    ''' </summary>
    Public Sub checkRowDependencies(ByVal artikel As clsBaseArtikel)
        Dim warengruppeGefunden As Boolean = False

        If grdLieferanten.Rows(intLastSelectedRowIndexLieferant).Cells(0).Value.ToString = artikel.DatenbankHerkunft Then
            ' Warengruppe Grid mit Infos füllen
            addWarengruppeToGrid(artikel)
            If grdLastClickedDataGrid.Name = grdWarengruppen.Name Then

                ' Applies only when the group grid was clicked last. Cell 1 is the group code;
                ' replacing "Unbekannt" with "" makes the Unbekannt row match articles whose
                ' Warengruppe is empty. In every other case the article is added unconditionally
                ' further down.
                If Replace(grdWarengruppen.Rows(intLastSelectedRowIndexWarengruppe).Cells(1).Value.ToString(), "Unbekannt", "") = artikel.Warengruppe Then
                    ' Artikel Grid mit Infos füllen 
                    addArticleToGrid(artikel, grdArtikel.RowCount)
                End If
                warengruppeGefunden = True
            End If
            ' Artikel Grid mit Infos füllen 
            If warengruppeGefunden = False Then
                addArticleToGrid(artikel, grdArtikel.RowCount)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts the article under its product group row. The group grid holds a running number, the
    ''' code (column "Warengruppe"), display text and a hit counter (column "gefunden"). An existing
    ''' row with the same code gets its counter raised by one; the loop does not stop early, so
    ''' every matching row is raised. A new code gets a row with counter 1.
    ''' </summary>
    Public Sub addWarengruppeToGrid(ByVal artikel As clsBaseArtikel)
        ' True when the article has no group. All such articles are counted in a single row with
        ' the code "Unbekannt".
        Dim WGDefined As Boolean = artikel.Warengruppe = String.Empty
        Dim WGfound As Boolean = False

        If WGDefined Then
            ' Prüfen ob die WG schon im Grid vorhanden ist 
            For Each WGrow As DataGridViewRow In grdWarengruppen.Rows
                Dim wgValue As String = Nothing
                ' Rows whose group cell is Nothing are skipped, which also keeps ToString from
                ' failing on them.
                If WGrow.Cells("Warengruppe").Value IsNot Nothing Then
                    wgValue = WGrow.Cells("Warengruppe").Value.ToString()
                End If

                If wgValue IsNot Nothing Then
                    If wgValue = "Unbekannt" Then
                        WGfound = True
                        ' CType converts the boxed counter, so a cell holding 3 becomes 4.
                        WGrow.Cells("gefunden").Value = CType(WGrow.Cells("gefunden").Value, Integer) + 1
                    End If
                End If

            Next

            ' Wenn der WG noch nicht in das Warengruppen Grid eingetragen wird, 
            If WGfound = False Then
                grdWarengruppen.Rows.Add(New Object() {grdWarengruppen.RowCount + 1, "Unbekannt", "Unbekannt", 1})
            End If
        Else
            ' Prüfen ob die WG schon im Grid vorhanden ist 
            For Each WGrow As DataGridViewRow In grdWarengruppen.Rows
                Dim wgValue As String = Nothing

                If WGrow.Cells("Warengruppe").Value IsNot Nothing Then
                    wgValue = WGrow.Cells("Warengruppe").Value.ToString()
                End If
                If wgValue IsNot Nothing Then
                    If wgValue = artikel.Warengruppe Then
                        WGfound = True
                        WGrow.Cells("gefunden").Value = CType(WGrow.Cells("gefunden").Value, Integer) + 1
                    End If
                End If
            Next

            ' Wenn der WG noch nicht in das Warengruppen Grid eingetragen wird, 
            If WGfound = False Then
                Try
                    ' A numeric code gets display text made of the code, a space and the name from
                    ' ObjectHandler.Warengruppen: code "12" with name N shows "12 N". If CInt or
                    ' the lookup throws, the inner Catch adds the row with the bare code instead.
                    ' Non-numeric codes always use the bare code, and Trim affects only the test,
                    ' not the stored code.
                    If IsNumeric(Trim(artikel.Warengruppe)) Then
                        Try
                            grdWarengruppen.Rows.Add(New Object() {grdWarengruppen.RowCount + 1, artikel.Warengruppe, objStrings.nz(artikel.Warengruppe & " " & ObjectHandler.Warengruppen(CInt(artikel.Warengruppe)), ""), 1})
                        Catch ex As Exception
                            grdWarengruppen.Rows.Add(New Object() {grdWarengruppen.RowCount + 1, artikel.Warengruppe, objStrings.nz(artikel.Warengruppe, ""), 1})
                        End Try
                    Else
                        grdWarengruppen.Rows.Add(New Object() {grdWarengruppen.RowCount + 1, artikel.Warengruppe, objStrings.nz(artikel.Warengruppe, ""), 1})
                    End If
                Catch ex As Exception

                End Try
            End If

        End If

        setRowCounts()
    End Sub


    ''' <summary>
    ''' Click, KeyDown and KeyUp all reload the article grid for the current group row. The KeyUp
    ''' reload matters because during KeyDown the grid has not yet moved to the row the arrow key
    ''' leads to.
    ''' </summary>
    Private Sub grdWarengruppen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdWarengruppen.Click
        FertigeArtikelAusWarengruppeLaden()
    End Sub

    Private Sub grdWarengruppen_KeyDown(sender As Object, e As KeyEventArgs) Handles grdWarengruppen.KeyDown
        FertigeArtikelAusWarengruppeLaden()
    End Sub


    Private Sub grdWarengruppen_KeyUp(sender As Object, e As KeyEventArgs) Handles grdWarengruppen.KeyUp
        FertigeArtikelAusWarengruppeLaden()
    End Sub


    ''' <summary>
    ''' Rebuilds the article grid from the current supplier's list. It keeps only articles whose
    ''' Warengruppe equals the current group row's code with "Unbekannt" stripped, so the Unbekannt
    ''' row shows the articles that have an empty group. Any exception, such as having no current
    ''' row, ends the reload silently, possibly after the grid has already been cleared.
    ''' </summary>
    Private Sub FertigeArtikelAusWarengruppeLaden()
        Dim WG As String = ""
        Try
            WG = grdWarengruppen.CurrentRow.Cells("Warengruppe").Value.ToString
            clsBaseFunctions.clearDataGrid(grdArtikel)

            For Each iArt As clsBaseArtikel In getCurLieferantArtikel()
                If iArt.Warengruppe.Equals(Replace(WG, "Unbekannt", "")) Then
                    addArticleToGrid(iArt, grdArtikel.RowCount + 1)
                End If
            Next
            setRowCounts()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Makes column 0 of the row at the stored supplier index the current cell of whichever grid is
    ''' passed. An index that is out of range for that grid is ignored.
    ''' </summary>
    Public Sub setLastSelectedRow(ByVal grd As EvrovanDataGridView)
        Try
            grd.CurrentCell = grd.Rows.Item(intLastSelectedRowIndexLieferant).Cells(0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows all found articles of the supplier row at the stored index and rebuilds the group grid
    ''' from them. The current cell must be set first because getCurLieferantArtikel reads
    ''' grdLieferanten.CurrentRow. Both grids are cleared before refilling, so group counts start
    ''' from zero each time.
    ''' </summary>
    Public Sub FertigeArtikelVonLieferantLaden()
        Dim rowIndex As Integer = 1
        Try
            ' If the stored index is out of range, the first supplier row is used instead. That
            ' fallback sits outside the Try, so with an empty supplier grid its exception reaches
            ' the caller.
            grdLieferanten.CurrentCell = grdLieferanten.Rows(intLastSelectedRowIndexLieferant).Cells(0)
        Catch ex As Exception
            grdLieferanten.CurrentCell = grdLieferanten.Rows(0).Cells(0)
        End Try

        clsBaseFunctions.clearDataGrid(grdArtikel)
        clsBaseFunctions.clearDataGrid(grdWarengruppen)

        Dim columns As List(Of clsBaseArtikel) = getCurLieferantArtikel()

        ' An exception while adding stops the loop and leaves both grids holding the rows added so
        ' far.
        Try

            For Each artikel As clsBaseArtikel In columns
                ' Grid mit Informationen füllen 
                addArticleToGrid(artikel, grdArtikel.RowCount + 1)
                addWarengruppeToGrid(artikel)

            Next

        Catch ex As Exception

        End Try
        setRowCounts()
    End Sub

    ''' <summary>
    ''' Maps the label in the current supplier row's "Lieferant" column to one of ArtikelHandler's
    ''' result lists by exact string match, trailing colons included. One label is built from the
    ''' configured display name plus ":". Any unlisted label returns ArtikelHandler.fertigeArtikel,
    ''' and with no current row the CurrentRow access throws to the caller.
    ''' </summary>
    Public Function getCurLieferantArtikel() As List(Of clsBaseArtikel)
        If grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "VLB" Then
            Return ArtikelHandler.GefundeneArtikel_VLB
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "VLB: OSB" Then
            Return ArtikelHandler.GefundeneArtikel_VLB_Schulbuch
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "KNV" Then
            Return ArtikelHandler.GefundeneArtikel_KNV
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "KNVBG" Then
            Return ArtikelHandler.GefundeneArtikel_KNVBG
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = SuchArt.DB_KOE Then
            Return ArtikelHandler.GefundeneArtikel_KOE
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = SuchArt.DB_Bratavan Then
            Return ArtikelHandler.GefundeneArtikel_Bratavan
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "Umbreit" Then
            Return ArtikelHandler.GefundeneArtikel_Umbreit
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "LiBraS:" Then
            Return ArtikelHandler.GefundeneArtikel_Libras
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "AbeBooks:" Then
            Return ArtikelHandler.GefundeneArtikel_AbeBooks
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = ObjectHandler.Grunddaten.AmazonZugang.Anzeigename & ":" Then
            Return ArtikelHandler.GefundeneArtikel_Amazon
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "Booklooker:" Then
            Return ArtikelHandler.GefundeneArtikel_Booklooker
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "Angebote:" Then
            Return ArtikelHandler.GefundeneArtikel_BelletraAngebote
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "Gesuche:" Then
            Return ArtikelHandler.GefundeneArtikel_BelletraGesuche
        ElseIf grdLieferanten.CurrentRow.Cells("Lieferant").Value.ToString() = "DORDEREL:" Then
            Return ArtikelHandler.GefundeneArtikel_BelletraLibras
        Else
            Return ArtikelHandler.fertigeArtikel
        End If
    End Function
#End Region


    ''' <summary>
    ''' Click follows the cell mouse-down, so intLastSelectedRowIndexLieferant already holds the
    ''' clicked row when the reload reads it.
    ''' </summary>
    Private Sub grdLieferanten_Click(sender As Object, e As EventArgs) Handles grdLieferanten.Click
        FertigeArtikelVonLieferantLaden()
    End Sub

    ''' <summary>
    ''' The stored index is moved by hand because KeyDown arrives before the grid changes its
    ''' current row; the reload then selects the row at that index. Other keys simply reload the
    ''' same row. On the last row, Down moves the index to RowCount, the Rows lookup in
    ''' FertigeArtikelVonLieferantLaden throws, and its fallback selects row 0.
    ''' </summary>
    Private Sub grdLieferanten_KeyDown(sender As Object, e As KeyEventArgs) Handles grdLieferanten.KeyDown

        If e.KeyCode = Keys.Up Then
            ' Scroll up
            If intLastSelectedRowIndexLieferant > 0 Then intLastSelectedRowIndexLieferant -= 1
        ElseIf e.KeyCode = Keys.Down Then
            If intLastSelectedRowIndexLieferant < grdLieferanten.RowCount Then intLastSelectedRowIndexLieferant += 1
        End If
        FertigeArtikelVonLieferantLaden()

    End Sub

    ''' <summary>
    ''' Writes each grid's row count into its navigator label; the WGI label shows the supplier
    ''' grid's count.
    ''' </summary>
    Private Sub setRowCounts()
        BindingNavigatorCountItem_Artikel.Text = grdArtikel.RowCount & " Sätze"
        BindingNavigatorCountItem_WG.Text = grdWarengruppen.RowCount & " Sätze"
        BindingNavigatorCountItem_WGI.Text = grdLieferanten.RowCount & " Sätze"
    End Sub

#Region "Rechtsklick Funktionen"

    ''' <summary>
    ''' Runs when a mouse button is pressed on a cell of any of the three grids. It first records
    ''' the grid and, for a real row (header clicks give RowIndex -1), the row index in that grid's
    ''' own field. A right-click then sets ObjectHandler.InternetSuchbegriff from the clicked cell
    ''' and, outside Kunde user mode, builds and shows the article context menu.
    ''' </summary>
    Private Sub AllGridsCellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdLieferanten.CellMouseDown, grdWarengruppen.CellMouseDown, grdArtikel.CellMouseDown
        Application.DoEvents()
        grdLastClickedDataGrid = sender

        Try
            If e.RowIndex > -1 Then
                ' The grids are told apart by Name, so the three grids need distinct names.
                Select Case CType(sender, EvrovanDataGridView).Name
                    Case grdLieferanten.Name
                        intLastSelectedRowIndexLieferant = e.RowIndex
                    Case grdWarengruppen.Name
                        intLastSelectedRowIndexWarengruppe = e.RowIndex
                    Case grdArtikel.Name
                        If e.Button = Windows.Forms.MouseButtons.Right Then 'Rechtsklick?
                            ' Marks the right-clicked row so that the SelectedRows counts used to
                            ' build the menu include it.
                            grdArtikel.Rows(e.RowIndex).Selected = True ' Zeile makieren 
                        End If
                        intLastSelectedRowIndexArtikel = e.RowIndex
                        lastSelectedRowIndex = e.RowIndex
                        ' lastSelectedRowIndexRechtsklick is set only here, so menu actions can
                        ' return to this row even after lastSelectedRowIndex has moved.
                        lastSelectedRowIndexRechtsklick = e.RowIndex
                End Select
            End If
        Catch ex As Exception

        End Try

        ' Popup-Menü anzeigen
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then 'Rechtsklick?
                If ObjectHandler.GlobaleVariablen.BenutzerModus <> Benutzergruppenmodus.Kunde Then
                    If e.RowIndex > -1 Then
                        If CType(sender, EvrovanDataGridView).RowCount > 0 Then
                            Dim popUpMenu As New Quatero.Basis.Forms.PopUp(Me)

                            ' Internetsuchebegriff zuweisen
                            If CType(sender, EvrovanDataGridView).Name = grdArtikel.Name Then

                                ' In the Autor column, a "Last, First" value becomes "First Last"
                                ' for the web search term. For example, "B, A" splits into "B" and
                                ' " A" and becomes " A B", keeping the space after the comma.
                                ' Splitting a value that contains a comma always yields at least
                                ' two parts, and the Catch falls back to the raw cell text.
                                If e.ColumnIndex = grdArtikel.Rows(e.RowIndex).Cells("Autor").ColumnIndex Then
                                    If grdArtikel.Rows(e.RowIndex).Cells("Autor").Value.Contains(",") Then
                                        Try
                                            Dim arr As String() = grdArtikel.Rows(e.RowIndex).Cells("Autor").Value.ToString().Split(New Char() {","c})
                                            ObjectHandler.InternetSuchbegriff = arr(1) & " " & arr(0)
                                        Catch ex As Exception
                                            ObjectHandler.InternetSuchbegriff = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                                        End Try
                                    Else
                                        ObjectHandler.InternetSuchbegriff = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                                    End If
                                Else
                                    ObjectHandler.InternetSuchbegriff = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                                End If
                            Else
                                Try
                                    ' For the supplier and group grids only the search term is
                                    ' set. popUpMenu.Show lies inside the article-grid branch, so
                                    ' these grids show no menu.
                                    ObjectHandler.InternetSuchbegriff = objStrings.nz(CType(sender, EvrovanDataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString(), "")
                                Catch ex As Exception
                                    ObjectHandler.InternetSuchbegriff = ""
                                End Try
                            End If

                            If CType(sender, EvrovanDataGridView).Name = grdArtikel.Name Then

                                ' Exactly one selected row gives the full single-article menu, and
                                ' two or more give the bulk actions.
                                If grdArtikel.SelectedRows.Count = 1 Then
                                    ' Artikel in den Warenkorb legen 
                                    popUpMenu.AddItem("Artikel in den Warenkorb legen", "BuchenAuf", AddressOf ArtikelToWarenkorb)

                                    ' Artikel direkt exportieren
                                    popUpMenu.AddItem("Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf", AddressOf directExport)

                                    ' Artikel zu Notizzettel hinzufügen
                                    popUpMenu.AddItem("Artikel zu Notizzettel hinzufügen", "Notizen", AddressOf ArtikelToNotizzettel)

                                    ' Bestandsabfrage durchführen
                                    popUpMenu.AddItem("Bestandsabfrage starten", AddressOf checkBestaende)

                                    Dim curArtikel As clsBaseArtikel
                                    ' The article behind the clicked row is fetched by the
                                    ' internal number in cell 0. If it is not in fertigeArtikel,
                                    ' the property reads that follow throw, the outer Catch
                                    ' swallows the exception, and no menu appears.
                                    curArtikel = ArtikelHandler.getArtikelViaInterneNummer(CType(grdArtikel.Rows(e.RowIndex).Cells(0).Value, Long), ArtikelHandler.fertigeArtikel, True)

                                    ' Placing an offer is hidden for articles from
                                    ' DB_BELLETRA_LIBRASANGEBOTE, DB_BELLETRA_GESUCHE or
                                    ' DB_BELLETRA_ANGEBOTE.
                                    If ObjectHandler.Grunddaten.BelletraZugang.propUseDB_AngeboteAllgemein <> UseDBArt.Deaktiviert And ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot And curArtikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_LIBRASANGEBOTE And curArtikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_GESUCHE And curArtikel.DatenbankHerkunft <> SuchArt.DB_BELLETRA_ANGEBOTE Then
                                        ' Angebot einstellen
                                        popUpMenu.AddItem("Angebot einstellen", AddressOf addAngebot)
                                    End If

                                    ' Changing and deleting an offer share one condition: the
                                    ' article has an offer GUID and belongs to the logged-in
                                    ' online customer with the fixed KundenGruppe used throughout
                                    ' this form.
                                    If curArtikel.BELLETRA_AngebotsGUID <> "" AndAlso curArtikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID AndAlso curArtikel.BELLETRA_KundenGruppe = BelleTra.WebService.WebService.KundenGruppe.Galrivik Then
                                        ' Angebot ändern
                                        popUpMenu.AddItem("Angebot ändern", AddressOf alterAngebot)
                                    End If

                                    If curArtikel.BELLETRA_AngebotsGUID <> "" AndAlso curArtikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID AndAlso curArtikel.BELLETRA_KundenGruppe = BelleTra.WebService.WebService.KundenGruppe.Galrivik Then
                                        ' Angebot löschen
                                        popUpMenu.AddItem("Angebot löschen", AddressOf DeleteAngebot)
                                    End If


                                    ' Changing and deleting a request use the same customer test
                                    ' as offers, keyed on the request GUID instead.
                                    If curArtikel.BELLETRA_GesuchsGUID <> "" AndAlso curArtikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID AndAlso curArtikel.BELLETRA_KundenGruppe = BelleTra.WebService.WebService.KundenGruppe.Galrivik Then
                                        ' Gesuch ändern
                                        popUpMenu.AddItem("Gesuch ändern", AddressOf alterGesuch)
                                    End If

                                    If curArtikel.BELLETRA_GesuchsGUID <> "" AndAlso curArtikel.BELLETRA_KundenNr = ObjectHandler.GlobaleVariablen.Online_KundenID AndAlso curArtikel.BELLETRA_KundenGruppe = BelleTra.WebService.WebService.KundenGruppe.Galrivik Then
                                        ' Gesuch Löschen
                                        popUpMenu.AddItem("Gesuch Löschen", AddressOf DeleteGesuch)
                                    End If

                                    ' The print submenu is always added. The order submenu below
                                    ' is added only when one of its branches adds an item.
                                    Dim druckFunktionen As New Quatero.Basis.Forms.PopUpMenuItem("Druckfunktionen")
                                    popUpMenu.AddItemMenue(druckFunktionen)

                                    ' Schnelldruck
                                    druckFunktionen.AddItem("Schnelldruck", "Drucken", AddressOf printQuickArtikelList)

                                    'Artikel alle 
                                    druckFunktionen.AddItem("Artikeldetails ausdrucken", "Drucken", AddressOf printArtikelDetaills)

                                    ' Artikelliste
                                    druckFunktionen.AddItem("Gesamte Artikelliste ausdrucken", "Drucken", AddressOf printArtikelList)

                                    'Artikel bei Umbreit ordern
                                    Dim bestellfunktionen As New Quatero.Basis.Forms.PopUpMenuItem("Bestellfunktionen")

                                    ' Only the first matching branch runs. The two provider e-book
                                    ' branches test DatenbankHerkunft with Contains and Produkttyp
                                    ' by exact text; after them come buying an offer and selling
                                    ' to a request, and both of those also need
                                    ' online_AddAndBuyAngebot.
                                    If curArtikel.DatenbankHerkunft.Contains("Umbreit") And (curArtikel.Produkttyp = "EBOOK" Or curArtikel.Produkttyp = "HÖRBUCH-DOWNLOAD") Then
                                        bestellfunktionen.AddItem("Diesen Artikel bei Umbreit als " & objStrings.CapitalizeString(curArtikel.Produkttyp) & " bestellen", AddressOf UmbreitOrderEbook)
                                        popUpMenu.AddItemMenue(bestellfunktionen)
                                    ElseIf curArtikel.DatenbankHerkunft.Contains("KNV") And curArtikel.Produkttyp = "EBOOK" Then
                                        ' Artikel bei KNV als Ebook bestellen
                                        bestellfunktionen.AddItem("Diesen Artikel bei KNV als Ebook bestellen", AddressOf KNVOrderEbook)
                                        popUpMenu.AddItemMenue(bestellfunktionen)
                                    ElseIf curArtikel.BELLETRA_AngebotsGUID <> "" AndAlso ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot Then
                                        bestellfunktionen.AddItem("Diesen Artikel beim Anbieter kaufen", AddressOf WebserviceAngebotKaufen)
                                        popUpMenu.AddItemMenue(bestellfunktionen)
                                    ElseIf curArtikel.BELLETRA_GesuchsGUID <> "" AndAlso ObjectHandler.GlobaleVariablen.online_AddAndBuyAngebot Then
                                        bestellfunktionen.AddItem("Diesen Artikel an den Suchenden verkaufen", AddressOf WebserviceGesuchVerkaufen)
                                        popUpMenu.AddItemMenue(bestellfunktionen)
                                    End If

                                    'Sonderfunktionen
                                    Dim sonderfunktionen As New Quatero.Basis.Forms.PopUpMenuItem("Sonderfunktionen")
                                    popUpMenu.AddItemMenue(sonderfunktionen)
                                    'Artikelliste als Stapeldatei exportieren
                                    sonderfunktionen.AddItem("Artikelliste als Stapeldatei exportieren", AddressOf exportISBNList)

                                    'Derzeitige Tabelle in eine Exceldatei exportieren
                                    sonderfunktionen.AddItem("Aktuelle Tabelle in eine Exceldatei exportieren", AddressOf objUtil.exportToExcel)

                                    'Umsätze eines Artikels in Libras in einem extra Fenster anzeigen
                                    If ObjectHandler.Grunddaten.LibrasZugang.LiBrasBenutzen Or ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver And ObjectHandler.LiBraSSQL.ConnectOK Then
                                        ' In the condition above, And binds tighter than Or, so it
                                        ' reads LiBrasBenutzen Or (propUseLibrasLagerserver And
                                        ' ConnectOK). LiBrasBenutzen alone therefore shows this
                                        ' item even when ConnectOK is False. Or and And evaluate
                                        ' all operands.
                                        sonderfunktionen.AddItem("Artikelumsätze aus LiBraS anzeigen", AddressOf ArtikelUmsatzAnzeigen)
                                    End If

                                    ' Standart PopUp Items anzeigen
                                    If objUtil.checkStandardPopUpAktiv = True Then
                                        ' Appends the shared standard menu items when objUtil
                                        ' reports them as active.
                                        objUtil.addPopUpStandardItems(popUpMenu)
                                    End If

                                ElseIf grdArtikel.SelectedRows.Count > 1 Then

                                    ' Bulk actions; each handler picks list or single behaviour
                                    ' from SelectedRows.Count at the moment it runs.
                                    popUpMenu.AddItem("Markierte Artikel in den Warenkorb legen", "BuchenAuf", AddressOf ArtikelToWarenkorb)
                                    popUpMenu.AddItem("Markierte Artikel direkt in die Warenwirtschaft exportieren", "BuchenAuf", AddressOf directExport)
                                    popUpMenu.AddItem("Markierte Artikel zu Notizzettel hinzufügen", "Notizen", AddressOf ArtikelToNotizzettel)
                                    popUpMenu.AddItem("Markierte Artikel als Detailseiten ausdrucken", "Drucken", AddressOf printArtikelDetaills)
                                    popUpMenu.AddItem("Markierte Artikel als Artikelliste ausdrucken", "Drucken", AddressOf printMarkierteArtikelList)
                                    popUpMenu.AddItem("Gesamte Artikelliste ausdrucken", "Drucken", AddressOf printArtikelList)

                                    'Derzeitige Tabelle in eine Exceldatei exportieren
                                    popUpMenu.AddItem("Aktuelle Tabelle in eine Exceldatei exportieren", AddressOf objUtil.exportToExcel)
                                End If
                                ' Shown for the article grid whatever was added, so with no
                                ' selected row an empty menu appears.
                                popUpMenu.Show()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Opens the sales window modally for the ISBN of the first selected row. Errors, such as
    ''' having no selection, are swallowed.
    ''' </summary>
    Private Sub ArtikelUmsatzAnzeigen()
        Try
            Dim objNeueUmsätze As Artikel_Umsätze = New Artikel_Umsätze(CType(grdArtikel.SelectedRows(0).Cells("ISBN").Value, String))
            objUtil.setlocation(objNeueUmsätze, ObjectHandler.MainForm)
            objNeueUmsätze.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The offer and request handlers down to DeleteGesuch share one pattern: objUtil.getInterneNr
    ''' supplies the internal number, the article is looked up in fertigeArtikel, and the matching
    ''' objUtil method does the work.
    ''' </summary>
    Private Sub addAngebot(sender As Object, e As EventArgs)
        Dim objArt As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.addAngebot(objArt)
    End Sub

    Private Sub alterAngebot(sender As Object, e As EventArgs)
        Dim objArt As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.alterAngebot(objArt)
    End Sub

    Private Sub alterGesuch(sender As Object, e As EventArgs)
        Dim objArt As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.alterGesuch(objArt)
    End Sub

    Private Sub DeleteAngebot(sender As Object, e As EventArgs)
        Dim objArt As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.deleteAngebot(objArt)
    End Sub

    Private Sub DeleteGesuch(sender As Object, e As EventArgs)
        Dim objArt As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        objUtil.deleteGesuch(objArt)
    End Sub

    ''' <summary>
    ''' Buys the offer through a web service client created for offer searches, on behalf of the
    ''' logged-in online customer.
    ''' </summary>
    Private Sub WebserviceAngebotKaufen()
        Dim objArt As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)

        Dim clWSAPI As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Angebote, "", False, False)
        clWSAPI.buyAngebot(objArt, ObjectHandler.GlobaleVariablen.Online_KundenID, BelleTra.WebService.WebService.KundenGruppe.Galrivik)
    End Sub

    ''' <summary>
    ''' Sells to the request through a client created for request searches, for the same customer
    ''' and customer group.
    ''' </summary>
    Private Sub WebserviceGesuchVerkaufen()
        Dim objArt As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)

        Dim clWSAPI As New clsBelletraWebserviceAPI(BelletraWebserviceSuchtyp.Gesuche, "", False, False)
        clWSAPI.sellGesuch(objArt, ObjectHandler.GlobaleVariablen.Online_KundenID, BelleTra.WebService.WebService.KundenGruppe.Galrivik)
    End Sub

    ''' <summary>
    ''' Opens the e-book order form for the article and initialises it with the matching provider
    ''' API object; KNVOrderEbook does the same with the other provider's API.
    ''' </summary>
    Private Sub UmbreitOrderEbook()
        'Hole Artikel aus dem globalen Dataset
        Dim objArticle As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        Dim objfrmOrderEbook As New frmOrderEbook(objArticle, ObjectHandler.MainForm)
        objfrmOrderEbook.initOrderUmbreit(New clsUmbreitAPI)
    End Sub

    Private Sub KNVOrderEbook()
        'Hole Artikel aus dem globalen Dataset
        Dim objArticle As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True)
        Dim objfrmOrderEbook As New frmOrderEbook(objArticle, ObjectHandler.MainForm)
        objfrmOrderEbook.InitOrderKNV(New clsKNVAPI)
    End Sub

    ''' <summary>
    ''' Exports the main form's current list for the selected source, not just the selected rows.
    ''' </summary>
    Private Sub exportISBNList()
        objUtil.ExportISBNList(ObjectHandler.MainForm.getCurArtikelListBySelectedDB)
    End Sub

    ''' <summary>
    ''' Shows the stock query for the article looked up by objUtil.getInterneNr, with the main form
    ''' as owner.
    ''' </summary>
    Private Sub checkBestaende()
        objUtil.ShowArtikelBestaende(ArtikelHandler.getArtikelViaInterneNummer(objUtil.getInterneNr, ArtikelHandler.fertigeArtikel, True), ObjectHandler.MainForm)
    End Sub

    ''' <summary>
    ''' lastSelectedRowIndex is reset to the right-clicked row before delegating, because mouse
    ''' moves and arrow keys may have changed it since the menu opened. More than one selected row
    ''' passes True for list mode, a single row passes False, and no selection does nothing.
    ''' </summary>
    Private Sub ArtikelToWarenkorb()
        lastSelectedRowIndex = lastSelectedRowIndexRechtsklick
        If grdArtikel.SelectedRows IsNot Nothing Then
            If grdArtikel.SelectedRows.Count > 1 Then
                objUtil.addToWarenkorb(True)
            ElseIf grdArtikel.SelectedRows.Count = 1 Then
                objUtil.addToWarenkorb(False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restores the right-clicked row index the same way, then adds one article (False) or all
    ''' selected ones (True) to the notes.
    ''' </summary>
    Private Sub ArtikelToNotizzettel()
        lastSelectedRowIndex = lastSelectedRowIndexRechtsklick
        If grdArtikel.SelectedRows IsNot Nothing Then
            If grdArtikel.SelectedRows.Count = 1 Then
                objUtil.addToNotizzettel(False)
            ElseIf grdArtikel.SelectedRows.Count > 1 Then
                objUtil.addToNotizzettel(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One selected row prints details of the current row's article; several rows print every
    ''' article whose internal number objUtil.getListInterneNr returns. Any exception is swallowed.
    ''' </summary>
    Public Sub printArtikelDetaills()
        Try
            Dim objPRint As New clsPrintingService

            If grdArtikel.SelectedRows IsNot Nothing Then
                If grdArtikel.SelectedRows.Count = 1 Then
                    Dim objArt As clsBaseArtikel = ArtikelHandler.getArtikelViaInterneNummer(CType(grdArtikel.CurrentRow.Cells(0).Value, Long), ArtikelHandler.fertigeArtikel, True)
                    objPRint.printArtikelDetails(ObjectHandler.Grunddaten.Allgemein.PfadArtikelDetails, objArt)
                ElseIf grdArtikel.SelectedRows.Count > 1 Then

                    objPRint.printArtikelDetails(ObjectHandler.Grunddaten.Allgemein.PfadArtikelDetails, objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel))
                End If
            End If

            objPRint = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prints only when more than one row is selected; the menu item exists only in the
    ''' multi-selection menu.
    ''' </summary>
    Private Sub printMarkierteArtikelList()
        Dim objPRint As New clsPrintingService

        If grdArtikel.SelectedRows IsNot Nothing Then
            If grdArtikel.SelectedRows.Count > 1 Then
                objPRint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadArtikelliste, objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel), Printformat.A4, False, "", True, False)
            End If
        End If

        objPRint = Nothing
    End Sub

    ''' <summary>
    ''' Prints the main form's whole current list, regardless of which rows are selected.
    ''' </summary>
    Private Sub printArtikelList()
        Dim objPRint As New clsPrintingService
        objPRint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadArtikelliste, ObjectHandler.MainForm.getCurArtikelListBySelectedDB, Printformat.A4, False, "", True, False)
        objPRint = Nothing
    End Sub

    ''' <summary>
    ''' Quick print with the PfadSchnellDruck template. Several selected rows print those articles,
    ''' and a single selected row prints the main form's whole current list.
    ''' </summary>
    Private Sub printQuickArtikelList()
        Dim objPRint As New clsPrintingService
        If grdArtikel.SelectedRows IsNot Nothing Then
            If grdArtikel.SelectedRows.Count > 1 Then
                objPRint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadSchnellDruck, objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel), Printformat.A4, False, "", True, True)
            ElseIf grdArtikel.SelectedRows.Count = 1 Then
                objPRint.printArtikelList(ObjectHandler.Grunddaten.Allgemein.PfadSchnellDruck, ObjectHandler.MainForm.getCurArtikelListBySelectedDB, Printformat.A4, False, "", True, True)
            End If
        End If
        objPRint = Nothing
    End Sub

    ''' <summary>
    ''' Exports one article through objUtil.getCurArtikelFromView or, when several rows are
    ''' selected, the whole list. With no selection nothing is exported.
    ''' </summary>
    Public Sub directExport()
        Dim objExport As New clsExport
        If grdArtikel.SelectedRows.Count = 1 Then
            objExport.exportSingleArtikel(objUtil.getCurArtikelFromView, True, False)
        ElseIf grdArtikel.SelectedRows.Count > 1 Then
            objExport.ExportListArtikel(objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel))
        End If
        objExport = Nothing
    End Sub

    ''' <summary>
    ''' Looks up the current row's article. On a miss it reports in the info bar and returns a new
    ''' empty clsBaseArtikel, so it never returns Nothing.
    ''' </summary>
    Private Function getArtikelVonLieferant() As clsBaseArtikel
        Dim artikel As clsBaseArtikel
        Dim DB = ""
        Dim Sucharten = ""
        artikel = ArtikelHandler.getArtikelViaInterneNummer(CType(grdArtikel.CurrentRow.Cells(0).Value, Long), ArtikelHandler.fertigeArtikel, True)

        If artikel Is Nothing Then
            ObjectHandler.MainForm.InfoLeisteSetzen("Der Artikel konnte nicht gefunden werden. Bitte wenden Sie sich an den Muster Support.", HinweisTyp.Bad)
            Return New clsBaseArtikel
        End If

        Return artikel
    End Function

#End Region

    ''' <summary>
    ''' Keyboard actions on the article grid. Enter and the note shortcut do nothing in Kunde user
    ''' mode.
    ''' </summary>
    Private Sub grdArtikel_KeyDown(sender As Object, e As KeyEventArgs) Handles grdArtikel.KeyDown
        ' Laptop Tasten versehentlich buchen verhindern
        If e.KeyCode = Keys.Enter And Not ObjectHandler.GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Kunde Then
            Try
                lastSelectedRowIndex = CType(sender, EvrovanDataGridView).CurrentRow.Index

                If grdArtikel.SelectedRows IsNot Nothing Then
                    If grdArtikel.SelectedRows.Count > 1 Then
                        objUtil.addToWarenkorb(True)
                    ElseIf grdArtikel.SelectedRows.Count = 1 Then
                        objUtil.addToWarenkorb(False)
                    End If
                End If

                'Wenn es noch Zeilen gibt wird lastSelectedRowIndex im Datagrid um eine Zeile hochgesetzt
                If CType(sender, EvrovanDataGridView).Rows.Count - 1 >= CType(sender, EvrovanDataGridView).CurrentRow.Index + 1 Then
                    ' After adding to the cart, the stored index moves to the next row if one
                    ' exists. With 5 rows and current index 2, 4 >= 3 holds, so it becomes 3; at
                    ' index 4, 4 >= 5 fails and it stays 4.
                    lastSelectedRowIndex = CType(sender, EvrovanDataGridView).CurrentRow.Index + 1
                Else
                    lastSelectedRowIndex = CType(sender, EvrovanDataGridView).CurrentRow.Index
                End If

                grdArtikel.Focus()
            Catch ex As Exception

            End Try
        ElseIf e.KeyCode = Keys.Up Then
            ' Scroll up
            If CType(sender, EvrovanDataGridView).CurrentRow.Index > 0 Then
                ' Arrow keys update both stored indices by hand, since KeyDown arrives before the
                ' grid moves its current row.
                lastSelectedRowIndex = CType(sender, EvrovanDataGridView).CurrentRow.Index - 1
                intLastSelectedRowIndexArtikel = CType(sender, EvrovanDataGridView).CurrentRow.Index - 1
            End If
        ElseIf e.KeyCode = Keys.Down Then
            ' Scroll down
            If CType(sender, EvrovanDataGridView).CurrentRow.Index < CType(sender, EvrovanDataGridView).Rows.Count Then
                lastSelectedRowIndex = CType(sender, EvrovanDataGridView).CurrentRow.Index + 1
                intLastSelectedRowIndexArtikel = CType(sender, EvrovanDataGridView).CurrentRow.Index + 1
            End If
        ElseIf e.KeyCode = Keys.N And e.Modifiers = Keys.Control Or e.KeyCode = Keys.Insert Then
            If Not ObjectHandler.GlobaleVariablen.BenutzerModus = Benutzergruppenmodus.Kunde Then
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
        ElseIf e.Modifiers = Keys.Control Then
            ' Any other key pressed with Ctrl alone turns multi-selection on.
            grdArtikel.MultiSelect = True
        End If

    End Sub

    ''' <summary>
    ''' Gives the article grid focus on load so its key handlers receive the first keystrokes.
    ''' </summary>
    Private Sub Artikel_Suchen_Spalten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Focus für KeyPress 
        grdArtikel.Focus()
    End Sub

    ''' <summary>
    ''' Opens the current row's article in the single-article view: the main form records its
    ''' internal number and switches view, then the single search opens and selects the article.
    ''' </summary>
    Private Sub grdArtikel_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseDoubleClick
        'Neue Artikelanzeige in Einzelansicht öffnen

        Dim curArtikel As clsBaseArtikel = getArtikelVonLieferant()

        If curArtikel IsNot Nothing Then

            'Letzte geöffneten Artikel aktualisieren
            ObjectHandler.MainForm.lastSelectedArtikelEinzel = curArtikel.LfdNrIntern

            ObjectHandler.MainForm.setAnsicht_Einzel()

            'Artikel in Einzelsuche neu öffnen
            ObjectHandler.propArtikel_Suche_Einzel.OpenAndSelectArtikel(curArtikel)

        End If


    End Sub

    ''' <summary>
    ''' Dragging with the left button starts a copy drag that carries the internal number from cell
    ''' 0, provided the cell under the mouse is not empty. DoDragDrop blocks until the drop ends.
    ''' </summary>
    Private Sub grdArtikel_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseMove
        If e.Button = MouseButtons.Left Then
            If CType(sender, EvrovanDataGridView).Name = grdArtikel.Name Then
                If e.RowIndex > -1 Then
                    lastSelectedRowIndex = e.RowIndex
                    If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString <> "" Then
                        grdArtikel.DoDragDrop(grdArtikel.Rows(e.RowIndex).Cells(0).Value, DragDropEffects.Copy)

                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets a tooltip with the group name when the mouse enters a group code cell. The code must
    ''' convert with CInt, so the "Unbekannt" row fails and the Catch skips it.
    ''' </summary>
    Private Sub grdWarengruppen_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWarengruppen.CellMouseEnter
        If e.RowIndex >= 0 Then

            If e.ColumnIndex = grdWarengruppen.Columns("Warengruppe").Index Then

                Try

                    If grdWarengruppen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                        grdWarengruppen.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Warengruppen(CInt(grdWarengruppen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
                        grdWarengruppen.ShowCellToolTips = True
                    End If
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Custom sort applies only to the LagerBestand column; other columns keep the default
    ''' comparison because Handled stays False.
    ''' </summary>
    Private Sub grdArtikel_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) Handles grdArtikel.SortCompare
        Try

            If e.Column.Name = "LagerBestand" Then
                ' Compares the part before the first "/" as a number formatted to four digits,
                ' with "-" replaced by "-9999". For example, "3/0/1" gives "0003", "12/0/0" gives
                ' "0012" and "-/-/-" gives "-9999". Ordinally "-" sorts before digits, so rows
                ' without stock come first in ascending order. Ties fall back to LfdIntern
                ' formatted to five digits, and if a conversion throws, the default comparison is
                ' used.
                e.SortResult = String.CompareOrdinal(Format(CInt(e.CellValue1.ToString.Split("/"c)(0).Replace("-", "-9999")), "0000"), Format(CInt(e.CellValue2.ToString.Split("/"c)(0).Replace("-", "-9999")), "0000"))
                If e.SortResult = 0 Then
                    If Not e.Column.Name = "LfdIntern" Then
                        e.SortResult = String.CompareOrdinal(Format(CInt(grdArtikel.Rows(e.RowIndex1).Cells("LfdIntern").Value.ToString), "00000"), Format(CInt(grdArtikel.Rows(e.RowIndex2).Cells("LfdIntern").Value.ToString), "00000"))
                    End If
                End If
                e.Handled = True
            End If

        Catch ex As Exception

        End Try
    End Sub


End Class
