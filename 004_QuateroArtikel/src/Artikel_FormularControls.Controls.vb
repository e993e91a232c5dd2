' Fills combo boxes and grids on the article forms and wraps the article search dialogs. Most fill
' routines either run a SELECT through Artikel_SqlConnector.SqlConnector and bind the result with
' DisplayMember/ValueMember, or build a semicolon-separated string of alternating value and text
' for ComboBoxWert.GetComboBoxDataTable and bind its "Display" and "Value" columns. The
' multi-column combos are filled by MehrspaltigeComboBoxSetzen, which takes a query or manually
' added items, a column count, column names and a semicolon list of widths. The nested
' MakroControlls class loads macro headers and macro lines into grids, and needs the macro HKZ and
' number set before the lines are loaded. Option Compare Text makes string comparisons with =
' case-insensitive, including the enum-name test in the stock-list sort routine.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Quatero.Basis.DataSets
Imports Quatero.Controls
Imports Quatero.Artikel.Daten
Imports System.Drawing.Drawing2D

Public Class Artikel_FormularControls
    Inherits Quatero.Artikel.Suchen.Artikel_FormularControls

    Public Sub IDSCombo_Setzen(ByRef cbo As EvrovanComboBox, Optional ByVal SQLEingrenzung As String = "1=1")

        ' A row with evrovan_Benutzer=-1 is shared by all users and is listed only when the
        ' current user has no row of their own for the same HKZ, so a personal entry replaces the
        ' shared one. Suppliers are listed only when IDS user, password and customer number are
        ' all non-empty. SQLEingrenzung is inserted as raw SQL and joined with AND, so it must be
        ' a complete boolean expression; the default "1=1" keeps the WHERE clause valid.
        Dim strSQL As String = "SELECT FirmenBez, FirmenNummer FROM Händler_DATANORMOnline WHERE " & SQLEingrenzung & " AND Benutzer_IDS<>'' AND Passwort_IDS<>'' AND Kundennummer_IDS<>''" & _
        " AND (evrovan_Benutzer=" & ZugriffRecht.GetCurrentUserID & " OR (evrovan_Benutzer=-1 AND (NOT EXISTS(SELECT HKZ FROM HÄNDLER_DatanormOnline AS B WHERE B.HKZ=HÄNDLER_DatanormOnline.HKZ AND B.evrovan_Benutzer=" & ZugriffRecht.GetCurrentUserID & "))))"

        ' The combo keeps the table as its DataSource, so the company name is what the user sees
        ' and FirmenNummer is what SelectedValue returns.
        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData(strSQL)
        cbo.DisplayMember = "FirmenBez"
        cbo.ValueMember = "FirmenNummer"
    End Sub
    Public Sub grdMerkmaleCmbSetzen(ByVal grd As EvrovanDataGridView, ByVal SpaltenName As String)
        Dim dtlMerkmale As DataTable
        Dim dgvCmb As DataGridViewComboBoxColumn

        ' This query goes through Utilities.Artikel_GlobalVar.SqlConnector, not the
        ' Artikel_SqlConnector used elsewhere in this class, and it reads the same feature-header
        ' table as MerkmaleComboSetzen.
        dtlMerkmale = Utilities.Artikel_GlobalVar.SqlConnector.GetData("SELECT ID,Bezeichnung FROM Artikel_Merkmale_Kopf Order BY Bezeichnung")

        ' The named column must exist and be a DataGridViewComboBoxColumn. A missing column yields
        ' Nothing and then fails on the DataSource assignment, and any other column type fails in
        ' the CType.
        dgvCmb = CType(grd.Columns(SpaltenName), DataGridViewComboBoxColumn)
        ' The data source is set on the column, not on single cells, so every row of the grid
        ' offers the same feature list, sorted by Bezeichnung, and stores the feature ID.
        dgvCmb.DataSource = dtlMerkmale
        dgvCmb.ValueMember = "ID"
        dgvCmb.DisplayMember = "Bezeichnung"

    End Sub

    Public Sub HeatingLabel_LieferantSetzen(ByRef cbo As EvrovanComboBox)

        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT LieferantenID, Bezeichnung FROM Heizungslabel_LieferantenID;")
        cbo.ValueMember = "LieferantenID"
        cbo.DisplayMember = "Bezeichnung"
        ' Clearing both SelectedValue and Text after binding means the form opens with no supplier
        ' shown, instead of the first row that binding would otherwise select.
        cbo.SelectedValue = ""
        cbo.Text = ""

    End Sub

    Public Sub HeatingLabel_ProduktTypSetzen(ByRef cbo As EvrovanComboBox)

        Dim ComboFeldnamen As String() = {"Nummer", "Bezeichnung"}
        Dim ResultString As String

        Dim hlProduktTyp As New HeatingLabel_Produkttypen
        ResultString = ""
        ' Each product type adds "ID;Beschreibung;", so two types give "a;TextA;b;TextB;" with a
        ' trailing semicolon. An empty collection leaves the string empty.
        For Each myItem As HeatingLabelProdukttyp In hlProduktTyp
            ResultString = ResultString & myItem.ID & ";" & myItem.Beschreibung & ";"
        Next


        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable(ResultString)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
        cbo.SelectedValue = ""

    End Sub

    Public Sub StatistikArtComboSetzen(ByRef cbo As EvrovanComboBox)

        Dim ComboFeldnamen As String() = {"Nummer", "Bezeichnung"}

        ' The literal holds five value/label pairs with keys 0 to 4, so SelectedValue returns the
        ' key as text and the long label is only for display.
        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable("0;fakturierte Vorgängen(Regie,Auftrag,Kasse);1;verrechnete LS,ABA,WA(Regie);2;offene LS,ABA,WA(Regie);3;alle LS,ABA,WA(Regie,Auftrag);4;alle Vorgänge(Regie,Auftrag,Kasse)")
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"
        cbo.SelectedValue = ""

    End Sub
    Public Sub RohstoffComboSetzen(ByRef cbo As ComboBox)

        Dim ComboFeldnamen As String() = {"InterneID", "Rohstoff"}

        ' The pairs are listed in the order written, not sorted by key, and that order is the
        ' order the user sees.
        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable("18;CU;19;PB;20;AL;22;AU;26;GM;27;CD;28;MG;29;MS;30;NI;23;PL;21;AG;24;W;31;ZN;32;SN")
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"

    End Sub
    Public Sub CUComboSetzen(ByRef cbo As ComboBox)

        Dim ComboFeldnamen As String() = {"Nummer", "Bezeichnung"}

        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable("0;keine Kupferverarbeitung;1;pro 100m;2;pro 1000m")
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"

    End Sub
    Public Sub PreisPerComboSetzen(ByRef cbo As EvrovanComboBox)

        Dim ComboFeldnamen As String() = {"PreiPer"}

        ' Value and text are equal here (1, 10, 100, 1000), so SelectedValue and the displayed
        ' text always match.
        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable("1;1;10;10;100;100;1000;1000")
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"

    End Sub

    Public Sub MwstComboSetzen(ByRef cbo As EvrovanMCComboBox)

        Dim ComboFeldnamen As String() = {"Nummer", "Mwst"}
        ' The entries for keys 1 and 2 show the factor read from the global defaults at the moment
        ' the combo is filled. A later change to the defaults does not reach an already filled
        ' combo.
        cbo.Items.Add(New EvrovanMCComboBoxItem("1", CStr(VorgabenVerwalten.globalVorgaben.GetMwstFaktor("1", False, True)), "", ""))
        cbo.Items.Add(New EvrovanMCComboBoxItem("2", CStr(VorgabenVerwalten.globalVorgaben.GetMwstFaktor("2", False, True)), "", ""))
        ' Key 3 is fixed at 0 and is not read from the defaults.
        cbo.Items.Add(New EvrovanMCComboBoxItem("3", CStr(0), "", ""))

        ' No query is passed because the items were added above. The same pattern, an empty query
        ' with True as the last argument, appears in SortierungComboSetzen, while the query-based
        ' combos pass False.
        cbo.MehrspaltigeComboBoxSetzen("", 2, ComboFeldnamen, "0;50", True)

    End Sub

    Public Sub Lager_ListenDruckSortierungSetzen(ByRef cbo As EvrovanComboBox, Optional ByVal MitEingangsDatum As Boolean = True)

        Dim ComboFeldnamen As String() = {"Nummer", "Sortierung"}
        Dim SortierungsMerkmale As Integer
        Dim Sortierung As String = ""
        ' The loop below assumes the enum members are numbered 1 to N, because it asks for names
        ' by number from 1 up to the member count.
        SortierungsMerkmale = System.Enum.GetValues(GetType(Lager_Listen.DruckSortierung)).Length

        For x As Integer = 1 To SortierungsMerkmale
            If Not MitEingangsDatum Then
                ' With Option Compare Text this match ignores case. Skipping the member leaves a
                ' gap in the numbers rather than renumbering.
                If System.Enum.GetName(GetType(Lager_Listen.DruckSortierung), x) = "EingangsDatum" Then Continue For
            End If
            ' Example: if the members are numbered 1 to 3 and 2 is EingangsDatum, passing False
            ' gives "1;<name1>;3;<name3>;". The stored value stays the enum number, so it can be
            ' cast straight back to the enum.
            Sortierung = Sortierung & x.ToString & ";" & CStr(System.Enum.GetName(GetType(Lager_Listen.DruckSortierung), x)) & ";"
        Next

        cbo.DataSource = ComboBoxWert.GetComboBoxDataTable(Sortierung)
        cbo.DisplayMember = "Display"
        cbo.ValueMember = "Value"

    End Sub

    Public Sub SortierungComboSetzen(ByRef cbo As EvrovanMCComboBox)

        Dim strSQL As String
        Dim DtTableDaten As DataTable
        Dim col As DataColumn
        Dim ComboFeldnamen As String() = {""}

        ' Only the column list of the result matters. TOP 1 keeps the transfer to at most one row,
        ' and every column name of Artikel becomes a selectable sort field.
        strSQL = "SELECT TOP 1 * FROM Artikel"
        DtTableDaten = Artikel_SqlConnector.SqlConnector.GetData(strSQL)

        For Each col In DtTableDaten.Columns
            cbo.Items.Add(New EvrovanMCComboBoxItem(col.ColumnName, "", "", ""))
        Next
        ' The row data is discarded after the names are copied, and the column definitions are
        ' left unchanged.
        DtTableDaten.Clear()

        cbo.MehrspaltigeComboBoxSetzen("", 1, ComboFeldnamen, "100", True)

    End Sub

    Public Sub RegieNummerComboSetzen(ByRef cbo As EvrovanMCComboBox)

        Dim ComboFeldnamen As String() = {"Nummer", "Bezeichnung", "Suchname", "Status"}

        ' The CASE turns the Art code of each small-parts document into a readable status. An Art
        ' value outside '0' to '8' has no WHEN branch and no ELSE, so its Status comes back as
        ' NULL. The four names and the four widths match the four selected columns one to one.
        cbo.MehrspaltigeComboBoxSetzen("SELECT Nummer, Bezeichnung, Suchname," & vbCrLf & _
"        case When KleinteilKopf.ARt='0' THEN 'Angebot'" & vbCrLf & _
vbTab & "      When KleinteilKopf.ARt='1' THEN 'Rechnung'" & vbTab & vbTab & vbTab & vbCrLf & _
vbTab & "      When KleinteilKopf.ARt='2' THEN 'Lieferschein'" & vbCrLf & _
vbTab & "      When KleinteilKopf.ARt='3' THEN 'Sammelrechnung'" & vbCrLf & _
vbTab & "      When KleinteilKopf.ARt='4' THEN 'Gutschrift'" & vbCrLf & _
vbTab & "      When KleinteilKopf.ARt='5' THEN 'Arbeitsauftrag'" & vbCrLf & _
vbTab & "      When KleinteilKopf.ARt='6' THEN 'Wartungsauftrag'" & vbCrLf & _
vbTab & "      When KleinteilKopf.ARt='7' THEN 'Wartungsrechnung'" & vbTab & vbTab & vbTab & vbCrLf & _
vbTab & "      When KleinteilKopf.ARt='8' THEN 'Auftrag'" & vbCrLf & _
"        END AS Status" & vbCrLf & _
"        FROM KleinteilKopf ORDER BY KleinteilKopf.Nummer;", 4, ComboFeldnamen, "75;200;200;100", False)

    End Sub


    Public Sub ProjektNummerComboSetzen(ByRef cbo As EvrovanMCComboBox)

        Dim ComboFeldnamen As String() = {"ProjektNr", "Bezeichnung", "KundenSuchName", "StatusText"}
        ' Both joins are inner joins, so a project is listed only if an order with the same number
        ' exists and that order's status is in Auftrag_Status.
        cbo.MehrspaltigeComboBoxSetzen("SELECT ProjektNr, Bezeichnung, KundenSuchName, StatusText FROM Projekte Inner join Auftrag ON Projekte.ProjektNr=Auftrag.AuftragNr Inner join Auftrag_Status ON Auftrag.Status=Auftrag_Status.StatusNr order By Projekte.ProjektNr;", 4, ComboFeldnamen, "75;200;200;100", False)


    End Sub


    Public Sub KostenstelleComboSetzen(ByRef cbo As EvrovanComboBox)

        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT DISTINCT Kostenstellen.KostenStelle, Kostenstellen.Bezeichnung FROM Kostenstellen;")
        cbo.DisplayMember = "Bezeichnung"
        cbo.ValueMember = "KostenStelle"

    End Sub

    Public Sub FormVorlageComboSetzen(ByVal cbo As ComboBox, Optional ByVal Formstatus As Integer = 0)
        'Füllt cbo mit Nummer und Bezeichnung Auftrag-Formular 
        If Formstatus <> 0 Then
            ' Any non-zero Formstatus filters on that status, and 0 means no filter. DISTINCT
            ' removes template rows that repeat the same number and name.
            cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT DISTINCT FormNummer, VorlagenBez FROM Auftrag_Formular_Neu WHERE FormStatus=" & Formstatus)
        Else
            cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT DISTINCT FormNummer, VorlagenBez FROM Auftrag_Formular_Neu;")
        End If
        cbo.DisplayMember = "VorlagenBez"
        cbo.ValueMember = "FormNummer"

    End Sub

    Public Sub MerkmaleComboSetzen(ByRef cbo As ComboBox)
        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT ID, Bezeichnung FROM Artikel_Merkmale_Kopf ORDER BY Bezeichnung;")
        cbo.DisplayMember = "Bezeichnung"
        cbo.ValueMember = "ID"
    End Sub

    Public Sub PreisGruppenComboSetzen(ByRef cbo As EvrovanMCComboBox)

        'Füllt cbo mit Nummer und Bezeichnung
        Dim ComboFeldnamen As String() = {"Nummer", "Bezeichung"}
        ' Two columns are shown, the number at width 75 and the name at width 200, ordered by
        ' number.
        cbo.MehrspaltigeComboBoxSetzen("SELECT Nummer, Bezeichnung FROM PreisGruppen ORDER BY PreisGruppen.Nummer;", 2, ComboFeldnamen, "75;200", False)

    End Sub

    Public Sub KostenstellenComboSetzen(ByRef cbo As EvrovanMCComboBox)

        'Füllt cbo mit Nummer und Bezeichnung
        Dim ComboFeldnamen As String() = {"Kostenstelle", "Bezeichnung"}
        ' This runs the same query as KostenstelleComboSetzen, but for the multi-column combo
        ' type, with widths 50 and 100.
        cbo.MehrspaltigeComboBoxSetzen("SELECT DISTINCT Kostenstellen.KostenStelle, Kostenstellen.Bezeichnung FROM Kostenstellen;", 2, ComboFeldnamen, "50;100", False)

    End Sub

    Public Sub KennungComboSetzen(ByRef cbo As ComboBox)

        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT DISTINCT ArtikelKennung.Nummer, ArtikelKennung.Bezeichnung FROM ArtikelKennung;")
        cbo.DisplayMember = "Bezeichnung"
        cbo.ValueMember = "Nummer"

    End Sub
    Public Sub MengenEinheitenComboSetzen(ByRef cbo As EvrovanMCComboBox)

        'Füllt cbo mit Bezeichnung Mengeneinheiten
        Dim ComboFeldnamen As String() = {"Bezeichnung"}

        ' This overload and the next one share a name and are told apart by the combo type. Both
        ' read the same unit list.
        cbo.MehrspaltigeComboBoxSetzen("SELECT Bezeichnung FROM MengenEinheiten ORDER BY Bezeichnung;", 1, ComboFeldnamen, "100", False)

    End Sub
    Public Sub MengenEinheitenComboSetzen(ByRef cbo As EvrovanComboBox)
        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT Bezeichnung FROM MengenEinheiten ORDER BY Bezeichnung;")
        cbo.DisplayMember = "Bezeichnung"
        ' The unit's text serves as both display and value, so SelectedValue is the unit name
        ' itself.
        cbo.ValueMember = "Bezeichnung"

    End Sub

    Public Sub ZuschlagGruppeComboSetzen(ByRef cbo As EvrovanMCComboBox)

        'Füllt cbo mit Nummer und Bezeichnung
        Dim ComboFeldnamen As String() = {"Nummer", "Bezeichnung", "Zuschlag", "KleinZuschlag"}

        ' There is no ORDER BY, so the row order is whatever the database returns.
        cbo.MehrspaltigeComboBoxSetzen("SELECT ZuschlagGruppen.Nummer, ZuschlagGruppen.Bezeichnung, ZuschlagGruppen.Zuschlag, ZuschlagGruppen.KleinZuschlag FROM ZuschlagGruppen;", 4, ComboFeldnamen, "75;100;100;100", False)

    End Sub

    Public Sub UnterWarenGruppeComboSetzen(ByRef cbo As EvrovanComboBox, ByVal HauptWarenGruppe As String, ByVal HKZ As String)

        ' Single quotes in both filter values are doubled so the text stays inside the SQL string
        ' literals. For example, a name with one apostrophe is sent with two. The sub-group code
        ' is used both as display and as value.
        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT WarenGruppen.Unter, WarenGruppen.Bezeichnung FROM WarenGruppen WHERE HKZ='" & Replace(HKZ, "'", "''") & "' AND WarenGruppen.Haupt='" & Replace(HauptWarenGruppe, "'", "''") & "'")
        cbo.DisplayMember = "Unter"
        cbo.ValueMember = "Unter"

    End Sub

    Public Sub KommissionComboSetzen(ByRef cbo As EvrovanComboBox)

        ' isnull(...,'') <> '' drops rows whose Kommission is NULL as well as rows where it is
        ' empty, so the list holds only real commission names, each once.
        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT DISTINCT Lagerbewegungsdaten.Kommission FROM Lagerbewegungsdaten WHERE isnuLL(Kommission,'') <> '' ORDER BY Lagerbewegungsdaten.Kommission")
        cbo.DisplayMember = "Kommission"
        cbo.ValueMember = "Kommission"
        ' Setting an empty value after binding is meant to leave the combo without a preselected
        ' commission.
        cbo.SelectedValue = ""

    End Sub

    Public Sub MobilerScannerComboSetzen(ByRef cbo As EvrovanComboBox)

        cbo.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT Artikel_MobilScannerImport.ID, Artikel_MobilScannerImport.ImportArt FROM Artikel_MobilScannerImport")
        cbo.DisplayMember = "ImportArt"
        cbo.ValueMember = "ID"

    End Sub

    ''' <summary>
    ''' Both parameters are ByRef: their values on entry are handed to the search dialog as start
    ''' values, and on return they hold the HKZ and order number the user picked. NZ turns a missing
    ''' result into "".
    ''' </summary>
    Public Sub Suchen_Dialog_GetArtikelKey(ByRef Hkz As String, ByRef Bestellnr As String)

        Dim ArtFinder As New Artikel_Finder(ArtikelMaskenModus.Finder_Artikelbearbeitung)

        ' Only this wrapper and FinderÖffnen set TopMost on the finder window.
        ArtFinder.TopMost = True
        ArtFinder.ArtikelSucheDialog(Hkz, Bestellnr)
        Bestellnr = UtilString.NZ(ArtFinder.GetBestellnr, "")
        Hkz = UtilString.NZ(ArtFinder.GetHKZ, "")


    End Sub

    Public Function Suchen_Dialog_GetBestellnr(ByRef Hkz As String, Optional ByVal Bestellnummer As String = "") As String


        Dim ArtFinder As New Artikel_Finder(ArtikelMaskenModus.Finder_Artikelbearbeitung)
        ArtFinder.ArtikelSucheDialog(Hkz, Bestellnummer)

        ' The HKZ goes back to the caller by reference, while the order number is the return
        ' value.
        Hkz = UtilString.NZ(ArtFinder.GetHKZ)
        Return UtilString.NZ(ArtFinder.GetBestellnr, "")


    End Function

    Public Function Suchen_Dialog_GetHkz() As String


        Dim ArtFinder As New Artikel_Finder(ArtikelMaskenModus.Finder_Artikelbearbeitung)
        ArtFinder.ArtikelSucheDialog("", "")
        Return UtilString.NZ(ArtFinder.GetHKZ, "")


    End Function

    Public Function Suchen_Dialog_GetArtikelIdent() As String

        Dim ArtFinder As New Artikel_Finder(ArtikelMaskenModus.Finder_Artikelbearbeitung)
        ArtFinder.ArtikelSucheDialog("", "")
        ' The ident is read as an integer with 0 as the fallback and then converted to the
        ' function's String return type.
        Return UtilInt.NZ(ArtFinder.GetArtikelIdent, 0)

    End Function
    Public Sub FinderÖffnen()

        Dim ArtFinder As New Artikel_Finder(ArtikelMaskenModus.Finder_Artikelbearbeitung)
        ArtFinder.TopMost = True
        ' This opens the finder without reading anything back from it, unlike the Suchen_Dialog_*
        ' wrappers.
        ArtFinder.ArtikelSucheFinder()

    End Sub
    ''' <summary>
    ''' Gives an object a rounded-rectangle clipping region by building a closed path of four edges
    ''' and four corner arcs. "was" is Object, so the Region assignment is late-bound and the object
    ''' must expose a settable Region property, such as a control. Example: x=0, y=0, width=100,
    ''' height=40, radius=10 gives a top edge from (10,0) to (90,0) and a top-right arc drawn in the
    ''' 10x10 square at (90,0).
    ''' </summary>
    Public Sub abrunden(ByVal was As Object, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal radius As Integer)

        Dim gp As New GraphicsPath
        gp.AddLine(x + radius, y, x + width - radius, y)
        ' Each arc sweeps 90 degrees inside a radius-by-radius square. The start angles 270, 0, 90
        ' and 180 trace the top-right, bottom-right, bottom-left and top-left corners clockwise,
        ' following the edge order.
        gp.AddArc(x + width - radius, y, radius, radius, 270, 90)
        gp.AddLine(x + width, y + radius, x + width, y + height - radius)
        gp.AddArc(x + width - radius, y + height - radius, radius, radius, 0, 90)
        gp.AddLine(x + width - radius, y + height, x + radius, y + height)
        gp.AddArc(x, y + height - radius, radius, radius, 90, 90)
        gp.AddLine(x, y + height - radius, x, y + radius)
        gp.AddArc(x, y, radius, radius, 180, 90)
        gp.CloseFigure()
        ' The Region is built from the path before the path is disposed, so the path is no longer
        ' needed after this line.
        was.region = New Region(gp)
        gp.Dispose()

    End Sub

    Public Class MakroControlls
        ''' <summary>
        ''' Loads one row per HKZ and macro number into the header grid. Max() picks a single text
        ''' per group and isnull turns a missing text into an empty string. The grid and the
        ''' navigator share BS, so moving in one moves the other. Any exception is shown in a
        ''' message box and not passed to the caller.
        ''' </summary>
        Public Sub grd_MakroKopfSetzen(ByRef grd As EvrovanDataGridView, ByRef sqlRe As SqlConnectResult, ByRef BS As BindingSource, ByRef bNavMakro As EvrovanBindingNavigator, ByRef MakroDatenAnzeigen As enumAnzeige)

            Try
                Dim dtTable As DataTable
                ' Only Alle lists every HKZ. Any other value, including Eigene, shows only macros
                ' with HKZ '0000'.
                If MakroDatenAnzeigen = enumAnzeige.Alle Then
                    dtTable = Artikel_SqlConnector.SqlConnector.GetData("SELECT DISTINCT ArtikelMakros.MakroNummer, isnull(Max(ArtikelMakros.Text),'') AS Bezeichnung01, IsNull(Max(ArtikelMakros.Text2),'') as Bezeichnung02, ArtikelMakros.HKZ FROM ArtikelMakros Group By HKZ,MakroNummer ORDER BY ArtikelMakros.MakroNummer;")
                Else
                    dtTable = Artikel_SqlConnector.SqlConnector.GetData("SELECT DISTINCT ArtikelMakros.MakroNummer, isnull(Max(ArtikelMakros.Text),'') AS Bezeichnung01, IsNull(Max(ArtikelMakros.Text2),'') as Bezeichnung02, ArtikelMakros.HKZ FROM ArtikelMakros WHERE HKZ='0000' Group By HKZ,MakroNummer ORDER BY ArtikelMakros.MakroNummer;")
                End If
                BS.DataSource = dtTable
                grd.DataSource = BS
                grd.Sort(grd.Columns("MakroNummer"), System.ComponentModel.ListSortDirection.Ascending)
                bNavMakro.BindingSource = BS

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End Sub
        ''' <summary>
        ''' KopfID, MakroHKZ, MakroNummer and ZeilenNummer are write-only and are set by the caller
        ''' before a grid is loaded. HKZ and number pick the macro whose lines are read, and a
        ''' non-zero ZeilenNummer names the row to highlight afterwards.
        ''' </summary>
        Private m_KopfID As Long
        Private m_ZeilenNummer As Long = 0
        Private m_MakroHKZ As String
        Private m_MakroNummer As String

        Public WriteOnly Property KopfID() As Long
            Set(ByVal value As Long)
                m_KopfID = value
            End Set
        End Property

        Public WriteOnly Property MakroHKZ() As String
            Set(ByVal value As String)
                m_MakroHKZ = value
            End Set
        End Property

        Public WriteOnly Property MakroNummer() As String
            Set(ByVal value As String)
                m_MakroNummer = value
            End Set
        End Property

        Public WriteOnly Property ZeilenNummer() As Long
            Set(ByVal value As Long)
                m_ZeilenNummer = value
            End Set
        End Property

        Public MakroAnzeigeArt As enumAnzeige

        ''' <summary>
        ''' Setzt das TabellenGrid
        ''' </summary>
        Public Sub grd_MakroElementeSetzen(ByRef grd As EvrovanDataGridView, ByVal DatenQuelle As MakroDatenQuelle, ByVal BS As BindingSource)

            Dim dtElementeTable As DataTable
            Dim ColumnName As String

            ' MakroElemente reads the macro's own lines. Any other source reads the ArtikelUGS
            ' rows of this instance's ProgId, with Zeile renamed to ZeilenNummer so both branches
            ' feed the same grid columns.
            If DatenQuelle = MakroDatenQuelle.MakroElemente Then
                ColumnName = "Zeilennummer"

                ' The left join keeps macro lines whose article no longer exists in Artikel, and
                ' those lines show empty text and price.
                dtElementeTable = Artikel_SqlConnector.SqlConnector.GetData("SELECT ArtikelMakros.ZeilenNummer, ArtikelMakros.Menge, " & _
                                                       "Artikel.Text1, Artikel.Text2, Artikel.Brutto, Artikel.Nummer  " & _
                                                       "FROM ArtikelMakros Left Join Artikel ON (ArtikelMakros.Haendler=Artikel.HKZ AND ArtikelMakros.ArtikelNr=Artikel.BestellNr) " & _
                                                       "WHERE ArtikelMakros.HKZ='" & Replace(m_MakroHKZ, "'", "''") & "' AND MakroNummer='" & Replace(m_MakroNummer, "'", "''") & "' ORDER BY ArtikelMakros.ZeilenNummer;")

                ' The macro articles are checked only for the MakroElemente source, not for
                ' ArtikelUGS rows.
                SharedFunktionen.MakroArtikelPrüfen(m_MakroHKZ, m_MakroNummer, True)

            Else
                ColumnName = "Zeile"

                dtElementeTable = Artikel_SqlConnector.SqlConnector.GetData("SELECT ArtikelUGS.Zeile as ZeilenNummer, ArtikelUGS.Menge, " & _
                                                       "Artikelugs.Text1, Artikelugs.Text2, Artikelugs.Brutto, ArtikelUGS.Nummer  " & _
                                                       "FROM ArtikelUGS  " & _
                                                       "WHERE ArtikelUGS.PROGID='" & Replace(ProgId, "'", "''") & "' ORDER BY ArtikelUGS.MakroNummer, ArtikelUGS.Zeile;")

            End If

            ' With AutoGenerateColumns off, only columns already defined in the grid are shown,
            ' and the column settings below rely on those names being present.
            grd.AutoGenerateColumns = False
            grd.DataSource = dtElementeTable
            If dtElementeTable IsNot Nothing Then
                ' Sorting, read-only mode and column formats are applied only when there are rows,
                ' and BS receives the table only in that case.
                If dtElementeTable.Rows.Count > 0 Then
                    BS.DataSource = dtElementeTable
                    grd.Sort(grd.Columns("ZeilenNummer"), System.ComponentModel.ListSortDirection.Ascending)

                    grd.EvrovanAllowUsersToSortColumns = True
                    grd.SetColumnsReadOnly()
                    grd.Columns("Brutto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The "#####0.00" format shows at least one integer digit and exactly two
                    ' decimals, so 12.5 appears as "12.50".
                    grd.Columns("Brutto").DefaultCellStyle.Format = "#####0.00"
                    grd.Columns("ZeilenNummer").Visible = False
                    grd.Columns("Nummer").Visible = False
                End If

            End If
        End Sub

        ''' <summary>
        ''' Setzt das TabellenGrid
        ''' </summary>
        Public Sub grd_MakroElementeSetzen(ByRef grd As EvrovanDataGridView, ByRef sqlDataTable As DataTable, ByVal bNavMakroartikel As EvrovanBindingNavigator, ByRef lblMakroGesamt As ToolStripLabel)
            Dim BS As BindingSource

            ' sqlDataTable is ByRef, so the caller gets back the same table the grid is bound to
            ' and can read or change its rows.
            sqlDataTable = Artikel_SqlConnector.SqlConnector.GetData("SELECT ArtikelMakros.Haendler as Händler, ArtikelMakros.ZeilenNummer, ArtikelMakros.ArtikelNr as Bestellnummer, ArtikelMakros.Menge, " & _
                                                       "ArtikelMakros.VKZ, ArtikelMakros.VKZ_String as Steuerung, ArtikelMakros.Kennziffer, ArtikelMakros.VonPos, ArtikelMakros.HKZ,ArtikelMakros.Makronummer,  " & _
                                                       "ArtikelMakros.Aufrufmerker,ArtikelMakros.Matchcode,ArtikelMakros.BisPos, ArtikelMakros.Kennung,ArtikelMakros.Ident, ArtikelMakros.SetMerker, Artikel.Brutto, Artikel.Text1, Artikel.Text2, " & _
                                                       "Artikel.Lohnminuten, Artikel.EigeneLohnminuten " & _
                                                       "FROM ArtikelMakros Left Join Artikel ON (ArtikelMakros.Haendler=Artikel.HKZ AND ArtikelMakros.ArtikelNr=Artikel.BestellNr) " & _
                                                       "WHERE ArtikelMakros.HKZ='" & Replace(m_MakroHKZ, "'", "''") & "' AND MakroNummer='" & Replace(m_MakroNummer, "'", "''") & "' ORDER BY ArtikelMakros.ZeilenNummer;")

            ' The old binding is dropped before the new BindingSource is attached. The grid and
            ' the navigator then share that BindingSource, so they stay on the same row.
            grd.DataSource = Nothing
            BS = New BindingSource
            BS.DataSource = sqlDataTable
            grd.DataSource = BS
            bNavMakroartikel.BindingSource = BS

            If grd.DataSource IsNot Nothing Then
                ' Each column is checked for Nothing before use because this overload does not
                ' turn off AutoGenerateColumns, so the grid's columns depend on how it was built.
                If grd.Columns("ZeilenNummer") IsNot Nothing Then
                    grd.Sort(grd.Columns("ZeilenNummer"), System.ComponentModel.ListSortDirection.Ascending)
                End If

                grd.EvrovanAllowUsersToSortColumns = True
                grd.SetColumnsReadOnly()
                ' This list is set right after SetColumnsReadOnly and names Steuerung and Menge,
                ' the two columns the user is meant to edit in this grid.
                grd.EvrovanDGVEditColumns = {"Steuerung", "Menge"}
                If grd.Columns("Brutto") IsNot Nothing Then
                    grd.Columns("Brutto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grd.Columns("Brutto").DefaultCellStyle.Format = "#####0.00"
                End If

                If grd.Columns("Lohnminuten") IsNot Nothing Then
                    grd.Columns("Lohnminuten").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grd.Columns("Lohnminuten").DefaultCellStyle.Format = "#####0.00"
                End If
                If grd.Columns("EigeneLohnminuten") IsNot Nothing Then
                    grd.Columns("EigeneLohnminuten").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grd.Columns("EigeneLohnminuten").DefaultCellStyle.Format = "#####0.00"
                End If

                ' The totals come from a separate MakroBearbeitungWinform given the same macro
                ' number and HKZ, not from summing the grid rows.
                Dim myMakroControl As New MakroBearbeitungWinform
                myMakroControl.MakroNummer = m_MakroNummer
                myMakroControl.MakroHkz = m_MakroHKZ
                ' Both totals are set to two decimals and formatted with "0.00", so a whole number
                ' such as 5 appears as "5.00".
                lblMakroGesamt.Text = "Gesamtpreis brutto: " & Format(UtilDouble.SetNachkomma(myMakroControl.GetMakroBruttoWert(), 2), "0.00") & _
                                      "   Summe Lohnminuten: " & Format(UtilDouble.SetNachkomma(myMakroControl.GetLohnminutenSumme(), 2), "0.00")

                ' A ZeilenNummer of 0 means no row is highlighted. Otherwise the row whose
                ' ZeilenNummer matches is marked.
                If m_ZeilenNummer <> 0 Then
                    If grd.Columns("ZeilenNummer") IsNot Nothing Then
                        SharedFunktionen.ZeileInGridMarkieren(grd, "ZeilenNummer", m_ZeilenNummer)
                    End If
                End If
                SharedFunktionen.MakroArtikelPrüfen(m_MakroHKZ, m_MakroNummer, True)
            End If

        End Sub
        ''' <summary>
        ''' The ArtikelUGS branch of grd_MakroElementeSetzen filters on the ProgId set here, so each
        ''' new instance reads only the rows stored under its own ProgId.
        ''' </summary>
        Public Sub New()
            ' Progid setzen; für Hintergrundfertigung der Makros
            ProgId = SharedFunktionen.GetProgId()
        End Sub

        ''' <summary>
        ''' Chooses the data source in grd_MakroElementeSetzen: MakroElemente takes the
        ''' ArtikelMakros branch, and any other value takes the ArtikelUGS branch.
        ''' </summary>
        Public Enum MakroDatenQuelle As Byte
            MakroElemente = 1
            ArtikelUGS = 2
        End Enum

        ''' <summary>
        ''' In grd_MakroKopfSetzen only Alle lifts the HKZ filter, and Eigene restricts the list to
        ''' HKZ '0000'.
        ''' </summary>
        Public Enum enumAnzeige As Integer
            Eigene = 1
            Alle = 2
        End Enum

        ''' <summary>
        ''' ProgId von form
        ''' </summary>
        Public Property ProgId As String

    End Class

End Class
