' Builds the grid contents of the article search window from the rows that the owning ArtikelSuche
' writes into ArtikelUGS for its m_ProgId. It can also reorder the rows selected for takeover, and
' the nested NotizZettel class keeps named note lists of articles. A caller first passes grids,
' binding sources and navigators to an ArtikelSuchFensterBesetzen overload, which stores them in
' fields. That overload pushes the VK statistic settings to the search and lets the search fill
' ArtikelUGS. SuchGridsAktualisieren then reloads the grids picked by GridsInSuchFenster flags,
' both as a callback after each search batch and once at the end. Within ArtikelUGS, rows with
' Uebernehmen = 0 feed the result grid and rows with Uebernehmen <> 0 feed the takeover grid,
' ordered by Sortierung.
Option Compare Text
Imports System.Data.SqlClient
Imports Quatero.Basis.IxmeTo
Imports Quatero.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Partial Public Class ArtikelSuche


    ''' <summary>
    ''' Works only through the ArtikelSuche given to the constructor; every ArtikelUGS query and
    ''' update here is restricted to that search's m_ProgId, so two windows with different ProgIds
    ''' do not see each other's rows.
    ''' </summary>
    Public Class ArtikelSuchFenster_Evrovan


        ''' <summary>
        ''' Set once in the constructor; its m_ProgId, m_HKZ, sort settings, MakroNummer and
        ''' EkPreiseAnzeigen drive all loading and formatting in this class.
        ''' </summary>
        Private m_ArtikelSuche As ArtikelSuche
        Dim m_AlleAnzeigen As Boolean
        Dim m_MitAnzahlBeiAlle As Boolean

        Public WriteOnly Property AlleAnzeigen As Boolean
            Set(ByVal Value As Boolean)
                m_AlleAnzeigen = Value
            End Set
        End Property

        Public WriteOnly Property MitAnzahlBeiAlle As Boolean
            Set(ByVal Value As Boolean)
                m_MitAnzahlBeiAlle = Value
            End Set
        End Property

        Enum WarengruppenSourceFestlegen
            Warengruppen
            ArtikelUGS
        End Enum
        ''' <summary>
        ''' With the default, GetWarenGruppenSourceAusSuche sends the text "ArtikelUGS" as the
        ''' source table.
        ''' </summary>
        Public Property WarengruppenDatenSource As WarengruppenSourceFestlegen = WarengruppenSourceFestlegen.ArtikelUGS

        ''' <summary>
        ''' Handed to the Händler grid in grdHändlerSetzen before that grid reloads itself.
        ''' </summary>
        Public Property HändlerDatenSource As EvrovanHändlerGridView.SourceFestlegen = EvrovanHändlerGridView.SourceFestlegen.ArtikelUGS

        ''' <summary>
        ''' Sets ArtikelUGS_Schreiben on the search so that its runs write their hits into
        ''' ArtikelUGS, the table every grid of this class reads.
        ''' </summary>
        Public Sub New(ByVal clsArtikelSuche As ArtikelSuche)
            MyBase.New()

            m_ArtikelSuche = clsArtikelSuche
            m_AlleAnzeigen = True
            m_MitAnzahlBeiAlle = False
            m_ArtikelSuche.ArtikelUGS_Schreiben = True

        End Sub

        ''' <summary>
        ''' Asks the stored procedure for the Warengruppen found in the current result, scoped by
        ''' ProgId and the search's HKZ, optionally with counts; the table comes back unchanged to
        ''' grdWarengruppenSetzen.
        ''' </summary>
        Public Function GetWarenGruppenSourceAusSuche() As DataTable

            Dim cmd As New SqlCommand
            Dim HändlerAkt As String

            HändlerAkt = m_ArtikelSuche.m_HKZ
            ' Under Option Compare Text this match ignores case, so the "ALL" that
            ' SuchParameterbesetzen stores for an empty HKZ is also sent as "Alle".
            If HändlerAkt = "All" Then
                HändlerAkt = "Alle"
            End If

            cmd.Connection = DatenHandling_Tools.SqlConnector.GetSqlCon
            ' The timeout is in seconds, so the procedure may run up to five minutes before the
            ' command fails.
            cmd.CommandTimeout = 300
            cmd.CommandType = System.Data.CommandType.StoredProcedure
            cmd.CommandText = "Artikel_GetWarengruppenInSuchErgebnis"
            cmd.Parameters.AddWithValue("@IN_Tabelle", [Enum].GetName(GetType(WarengruppenSourceFestlegen), WarengruppenDatenSource))
            cmd.Parameters.AddWithValue("@IN_ProgId", m_ArtikelSuche.m_ProgId)
            cmd.Parameters.AddWithValue("@IN_AnzahlAusgeben", m_MitAnzahlBeiAlle)
            cmd.Parameters.AddWithValue("@IN_HKZ", UtilString.NZ(HändlerAkt))

            Dim dt As DataTable = DatenHandling_Tools.SqlConnector.GetData(cmd)

            Return dt
        End Function

        ''' <summary>
        ''' Does nothing for an empty grid; with rows it relies on the result containing the columns
        ''' Anzahl and Sortierung, and it leaves every column read-only.
        ''' </summary>
        Private Sub WarenGruppenGridFormatieren(ByRef grdWarengruppen As EvrovanDataGridView)
            If grdWarengruppen.Rows.Count > 0 Then
                grdWarengruppen.Columns("Anzahl").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdWarengruppen.SetColumnsReadOnly()
                grdWarengruppen.Columns("Sortierung").Visible = False
            End If
        End Sub

        ''' <param name="grdArtikelÜbernahme"></param>
        ''' <param name="Akt_UGS_ID">Wenn angegeben, dann soll für diese ID die Adresse ausgewählt werden</param>
        Private Sub ArtikelÜbernahmeGridFormatieren(ByRef grdArtikelÜbernahme As EvrovanDataGridView, Optional ByVal Akt_UGS_ID As Integer = 0)

            ' Expects the columns of GetArtikelÜbernahmeSource; ID, ProgID, Nummer and Sortierung
            ' are hidden, EK is hidden unless the search allows EK prices, and after all columns
            ' are made read-only only Menge and OK are named as editable.
            If grdArtikelÜbernahme.Rows.Count > 0 Then
                grdArtikelÜbernahme.Columns("Menge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdArtikelÜbernahme.Columns("Menge").DefaultCellStyle.Format = "0.00"
                grdArtikelÜbernahme.Columns("EK").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The format shows two decimals with at least one integer digit, e.g. 12.5 shows
                ' as 12.50 and 0.3 as 0.30.
                grdArtikelÜbernahme.Columns("EK").DefaultCellStyle.Format = "#####0.00"
                grdArtikelÜbernahme.Columns("ListenVk").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdArtikelÜbernahme.Columns("ListenVk").DefaultCellStyle.Format = "#####0.00"
                If Not m_ArtikelSuche.EkPreiseAnzeigen Then
                    grdArtikelÜbernahme.Columns("EK").Visible = False
                End If
                grdArtikelÜbernahme.Columns("ID").Visible = False
                grdArtikelÜbernahme.Columns("ProgID").Visible = False
                grdArtikelÜbernahme.Columns("Nummer").Visible = False
                grdArtikelÜbernahme.SetColumnsReadOnly()
                grdArtikelÜbernahme.EvrovanDGVEditColumns = New String() {"Menge", "OK"}
                grdArtikelÜbernahme.Columns("Sortierung").Visible = False
                ' Sorts by the hidden Sortierung column so the takeover list keeps the order that
                ' grdWarenkorb_Verschieben and NotizZettelÜbetragen write into ArtikelUGS.
                grdArtikelÜbernahme.Sort(grdArtikelÜbernahme.Columns("Sortierung"), System.ComponentModel.ListSortDirection.Ascending)

                ' An Akt_UGS_ID of 0 means no preselection; otherwise the first row whose ID cell
                ' equals it, e.g. 17, is selected and the search stops there.
                If Akt_UGS_ID <> 0 Then
                    For Each row As DataGridViewRow In grdArtikelÜbernahme.Rows
                        If UtilString.NZ(row.Cells("ID").Value, "") = Akt_UGS_ID Then
                            row.Selected = True
                            Exit For
                        End If
                    Next row
                End If

            End If
        End Sub

        ''' <summary>
        ''' Formats the result grid only when it has rows; AnzahlVerkauft is only switched on here
        ''' when VKZahlenAnzeigen is set and is never hidden by this method.
        ''' </summary>
        Private Sub ArtikelGridFormatieren(ByRef grdArtikel As EvrovanDataGridView)

            If grdArtikel.Rows.Count > 0 Then
                grdArtikel.Columns("EK").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdArtikel.Columns("EK").DefaultCellStyle.Format = "#####0.00"
                grdArtikel.Columns("ListenVk").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grdArtikel.Columns("ListenVk").DefaultCellStyle.Format = "#####0.00"
                If Not m_ArtikelSuche.EkPreiseAnzeigen Then
                    grdArtikel.Columns("EK").Visible = False
                End If
                If VKZahlenAnzeigen Then
                    grdArtikel.Columns("AnzahlVerkauft").Visible = True
                End If
                grdArtikel.SetColumnsReadOnly()
                
            End If
        End Sub

        ''' <summary>
        ''' Loads the search hits not yet taken over (Uebernehmen = 0) of this ProgId; Kurztext
        ''' joins Text1 to Text3 with single spaces and null parts as empty, e.g. "Kabel", null,
        ''' "3m" gives "Kabel  3m", and AnzahlVerkauft is 0 where no statistic exists.
        ''' </summary>
        Public Function GetArtikelSourceAusSuche() As DataTable

            Dim SqlString As String
            Dim dt As DataTable

            SqlString = "SELECT Uebernehmen as OK,Menge, HKZ, Händler.Name as Händlerbez,BestellNr," & _
                        "isnull(Text1,'') + ' ' + isnull(Text2,'') " & _
                        " + ' ' + isnull(Text3,'') as Kurztext," & _
                        "Lagerbestand, Lager, ArtikelNummer,Matchcode,EuroArtikelNr,AlternativeArtikelNr,HerstellerNr," & _
                        "EK, ListenVK, ArtikelUGS.Nummer, ID, ProgID, Zeile, Ebene, Anlagedatum, " & _
                        "Aenderungsdatum,Preisaenderungsdatum, " & _
                        "isnull(Statistik_StueckVK, 0) AS AnzahlVerkauft FROM ArtikelUGS LEFT JOIN Händler ON (ArtikelUGS.HKZ=Händler.Nummer)" & _
                        " WHERE Uebernehmen = 0 AND PROGID='" & m_ArtikelSuche.m_ProgId & "'"
            ' The LEFT JOIN keeps articles whose HKZ has no Händler row, with an empty Händlerbez;
            ' grdArtikelSetzen later looks up sort columns in this table by name.
            dt = DatenHandling_Tools.SqlConnector.GetData(SqlString)
            Return dt

        End Function

        ''' <summary>
        ''' Loads the rows marked for takeover (Uebernehmen &lt;&gt; 0) of this ProgId, ordered by
        ''' Sortierung with a null Sortierung treated as empty so those rows sort first.
        ''' </summary>
        Public Function GetArtikelÜbernahmeSource() As DataTable
            Dim SqlString As String
            Dim dt As DataTable

            SqlString = "SELECT Uebernehmen as OK, Menge, HKZ, Händler.Name as Händlerbez,BestellNr," & _
                        "isnull(Text1,'') + ' ' + isnull(Text2,'') " & _
                        " + ' ' + isnull(Text3,'') as Kurztext," & _
                        "ListenVK, EK, ArtikelUGS.Nummer, ID, ProgID, isnull(ArtikelUGS.Sortierung,'') as Sortierung" & _
                        " FROM ArtikelUGS LEFT JOIN Händler ON (ArtikelUGS.HKZ=Händler.Nummer)" & _
                        " WHERE  Uebernehmen <> 0 AND PROGID='" & m_ArtikelSuche.m_ProgId & "'" & _
                        " ORDER BY isnull(ArtikelUGS.Sortierung,'')"
            dt = DatenHandling_Tools.SqlConnector.GetData(SqlString)
            Return dt

        End Function

        ''' <summary>
        ''' Position of the row to move; the caller sets it before calling grdWarenkorb_Verschieben,
        ''' which reads it but does not update it.
        ''' </summary>
        Public Property Sortierung As Integer
        Public Property UGSID As Integer


        ''' <summary>
        ''' Verschiebt eine gewählte Zeile im Grid nach oben oder unten
        ''' </summary>
        ''' <param name="Richtung">Hoch = nach oben, Runter = nach unten</param>
        Public Sub grdWarenkorb_Verschieben(ByVal Richtung As String, ByVal grd As EvrovanDataGridView, Optional ByVal EinfügenAuf As Integer = 0)
            ' Moves one row by swapping Sortierung values through a parking value: for Hoch with
            ' Sortierung = 3, row 3 goes to 999999, row 2 becomes 3, then the parked row becomes
            ' 2; without parking, the second update would also catch the row already set to 3.
            Dim blnResult As Boolean
            'Tabelle wur MaxSort = Max(Sortierung) where Art = Art

            '1 Bestimmung der Vorgängersatzes: Bestimmung SortierungVorherRunter
            'Durch die Sortierung aufsteigend kann bestimmt werden ob ein Update notwendig ist. Durch das Anklicken des Hochpfeils
            'braucht nur festgestellt zu werden ob der Vorgängerwert =1. Bei runter kann die Selektion abgebrochen werden wenn
            'Vorgänger = MaxSortierung ist. Sonst muss der Vorgängersatz festgestellt werden. (SortierungVorherRunter)
            '2 Setzen des Vorgängersatzes und des aktuellen Satzes um eine Position. Wert für Aktsatz ist der des Nachgängers
            Dim strSQL As String
            ' EinfügenAuf = 0 selects the one-step move up or down; any other value runs the
            ' insert branch below.
            If EinfügenAuf = 0 Then
                If Richtung = "Hoch" Then
                    ' Position 1 is the top, so Hoch on it only shows a message and changes
                    ' nothing.
                    If Sortierung > 1 Then
                        strSQL = "UPDATE ArtikelUGS SET Sortierung=999999 WHERE ProGID='" & m_ArtikelSuche.m_ProgId & "' And Sortierung = " & Sortierung
                        blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)
                        strSQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=" & Sortierung - 1
                        blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)
                        strSQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung - 1 & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=999999"
                        blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)
                    Else
                        EvrovanMsgBox.Show("Anfang erreicht", EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                ElseIf Richtung = "Runter" Then
                    ' The highest Sortierung of this ProgId (0 if none) decides whether a next row
                    ' exists, e.g. with a maximum of 5, Runter on 5 shows "Ende erreicht" while
                    ' Runter on 4 swaps rows 4 and 5.
                    If UtilInt.NZ(DatenHandling_Tools.SqlConnector.DMax("Sortierung", "ArtikelUGS", "ProgID='" & m_ArtikelSuche.m_ProgId & "'"), 0) > Sortierung Then
                        strSQL = "UPDATE ArtikelUGS SET Sortierung=999999 WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=" & Sortierung.ToString
                        blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)
                        strSQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung & " WHERE ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=" & Sortierung + 1
                        blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)
                        strSQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung + 1 & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=999999"
                        blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)
                    Else
                        EvrovanMsgBox.Show("Ende erreicht", EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                End If
            Else

                strSQL = "UPDATE ArtikelUGS SET Sortierung=999999 WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=" & Sortierung
                blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)

                strSQL = "UPDATE ArtikelUGS SET Sortierung=" & Sortierung + 1 & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung>" & EinfügenAuf.ToString
                blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)

                strSQL = "UPDATE ArtikelUGS SET Sortierung=" & EinfügenAuf & " WHERE  ProGID='" & m_ArtikelSuche.m_ProgId & "' AND Sortierung=999999"
                blnResult = DatenHandling_Tools.SqlConnector.RunSql(strSQL)
            End If
        End Sub

        ''' <summary>
        ''' Reloads the takeover rows, binds them and formats the grid, reselecting Akt_UGS_ID when
        ''' given; dtArtikel is ByRef so the caller receives the new table.
        ''' </summary>
        Public Sub grdArtikelÜbernehmenSetzen(ByRef grdArtikelÜbernahme As EvrovanDataGridView, _
                                                                 ByRef bNavArtikelÜbernahme As EvrovanBindingNavigator, _
                                                                 ByRef bsArtikelÜbernahme As BindingSource, _
                                                                 ByRef dtArtikel As DataTable, _
                                                                 Optional ByVal Akt_UGS_ID As Integer = 0)

            dtArtikel = GetArtikelÜbernahmeSource()
            bsArtikelÜbernahme.DataSource = dtArtikel
            grdArtikelÜbernahme.DataSource = bsArtikelÜbernahme.DataSource
            bNavArtikelÜbernahme.BindingSource = bsArtikelÜbernahme
            ArtikelÜbernahmeGridFormatieren(grdArtikelÜbernahme, Akt_UGS_ID)

        End Sub

        ''' <summary>
        ''' Reloads the Warengruppen grid; OhneFormatierung is True when SuchGridsAktualisieren runs
        ''' as the per-batch callback and False for the final refresh.
        ''' </summary>
        Public Sub grdWarengruppenSetzen(ByRef grdWarengruppen As EvrovanDataGridView, _
                                   ByRef bNavWarengruppen As EvrovanBindingNavigator, _
                                   ByRef bsWarenGruppen As BindingSource, Optional ByVal OhneFormatierung As Boolean = False)

            Dim dt As DataTable = GetWarenGruppenSourceAusSuche()

            bsWarenGruppen.DataSource = dt
            grdWarengruppen.DataSource = bsWarenGruppen.DataSource
            bNavWarengruppen.BindingSource = bsWarenGruppen

            If Not OhneFormatierung Then WarenGruppenGridFormatieren(grdWarengruppen)

        End Sub

        ''' <summary>
        ''' The Händler grid loads its own data; it only gets the source table choice and the
        ''' search's current HKZ before Refresh_Grid.
        ''' </summary>
        Public Sub grdHändlerSetzen(ByRef grdHaendler As EvrovanHändlerGridView)

            grdHaendler.DatenSourceFestlegen = HändlerDatenSource
            grdHaendler.HKZ = m_ArtikelSuche.HKZ
            grdHaendler.Refresh_Grid()
        End Sub


        ''' <summary>
        ''' Reloads the result grid and sorts it; dtArtikel is ByRef so the caller and m_dtArtikel
        ''' can receive the new table.
        ''' </summary>
        Public Sub grdArtikelSetzen(ByRef grdArtikel As EvrovanDataGridView, _
                                            ByRef bNavArtikel As EvrovanBindingNavigator, _
                                               ByRef bsArtikel As BindingSource, _
                                                ByRef dtArtikel As DataTable, Optional ByVal OhneFormatierung As Boolean = False)

            Dim strSort As String

            dtArtikel = GetArtikelSourceAusSuche()

            bsArtikel.DataSource = dtArtikel

            'Grid Initialisierung
            grdArtikel.DataSource = bsArtikel.DataSource
            bNavArtikel.BindingSource = bsArtikel


            If Not OhneFormatierung Then ArtikelGridFormatieren(grdArtikel)

            ' Without a macro, the sort column is the name of the search's sort member, e.g.
            ' SucheSortieren.BestellNr sorts by the "BestellNr" column; with a macro the column is
            ' Zeile and ascending order is forced.
            If UtilString.IsStringLeer(m_ArtikelSuche.MakroNummer) Then
                strSort = [Enum].GetName(GetType(ArtikelSuche.SucheSortieren), m_ArtikelSuche.m_SucheSortieren)
            Else
                ' Bei der Makro-Suche kann nicht nach Preis sortiert werden
                strSort = "Zeile"
                ' This writes back to the search object, so later searches on it also run
                ' ascending until the flag is set again.
                m_ArtikelSuche.SucheSortieren_Absteigend = False
            End If
            If m_ArtikelSuche.m_SucheSortieren_Absteigend Then
                grdArtikel.Sort(grdArtikel.Columns(strSort), System.ComponentModel.ListSortDirection.Descending)
            Else
                grdArtikel.Sort(grdArtikel.Columns(strSort), System.ComponentModel.ListSortDirection.Ascending)
            End If
        End Sub

        ''' <summary>
        ''' Mit diesem Control können die Grids für Händler, Warengruppen, und Artikelsuche besetzt werden.
        ''' Der Grid ArtikelÜbernahme wird in der Form zwar mit besetzt. Es fehlen aber dort weitere Funktionen
        ''' wie z.B. die Suchansteuerung (Neue Suche etc. und der Zuschlag ArtikelPreiswahl.
        ''' Die jeweiligen Objektvariablen m_grdHaendler, m_grdWarengruppen, m_bNavWarengruppen, m_bsWarenGruppen,
        ''' m_grdArtikel, m_bNavArtikel, m_bsArtikel, m_dtArtikel 
        ''' </summary>
        ''' <remarks>Bei einfachem free suchen wird richtigerweise kein Warenkorb mitgegeben</remarks>
        Public Sub ArtikelSuchFensterBesetzen(ByRef grdArtikel As EvrovanDataGridView, _
                                       ByRef bNavArtikel As EvrovanBindingNavigator, _
                                       ByRef bsArtikel As BindingSource, _
                                       ByRef dtArtikel As DataTable)

            ' This overload has no callback and only fills the result grid, once after the search;
            ' the VK settings must be copied first so the search uses the window's statistic
            ' range.
            VkStatistikVorgabenSetzen()
            m_ArtikelSuche.Artikel_UGSTabelleFüllen()
            grdArtikelSetzen(grdArtikel, bNavArtikel, bsArtikel, dtArtikel)

        End Sub

        Public Sub ArtikelSuchFensterBesetzen(ByRef grdHaendler As EvrovanHändlerGridView, _
                                   ByRef grdWarengruppen As EvrovanDataGridView, _
                                   ByRef bNavWarengruppen As EvrovanBindingNavigator, _
                                   ByRef bsWarenGruppen As BindingSource, _
                                   ByRef grdArtikel As EvrovanDataGridView, _
                                   ByRef bNavArtikel As EvrovanBindingNavigator, _
                                   ByRef bsArtikel As BindingSource, _
                                   ByRef dtArtikel As DataTable, _
                                   ByRef ZuAktualisierendeGrids As GridsInSuchFenster, Optional ByVal ArtikelGridRefreshOhneSuche As Boolean = False)

            ' The controls are kept in fields first because SuchGridsAktualisieren, also called
            ' back from inside Artikel_UGSTabelleFüllen, only reads these fields.
            m_grdHaendler = grdHaendler

            m_grdWarengruppen = grdWarengruppen
            m_bNavWarengruppen = bNavWarengruppen
            m_bsWarenGruppen = bsWarenGruppen

            m_grdArtikel = grdArtikel
            m_bNavArtikel = bNavArtikel
            m_bsArtikel = bsArtikel
            m_dtArtikel = dtArtikel
            m_ZuAktualisierendeGrids = ZuAktualisierendeGrids

            'Bei ArtikelgridRefreshOhneSuche wird nur der Grid erneuert, Z.B. nach ArtikelÜbernahme
            If Not ArtikelGridRefreshOhneSuche Then
                VkStatistikVorgabenSetzen()
                ' The search calls SuchGridsAktualisieren with True after each batch, so the grids
                ' fill progressively without formatting; the call below then formats them once.
                m_ArtikelSuche.Artikel_UGSTabelleFüllen(AddressOf SuchGridsAktualisieren)
                m_ZuAktualisierendeGrids = ZuAktualisierendeGrids
                SuchGridsAktualisieren(False)
            Else
                ' Refresh without searching: the grids reload from the current ArtikelUGS rows and
                ' stay unformatted.
                SuchGridsAktualisieren(True)
            End If

        End Sub

        Public Sub ArtikelSuchFensterBesetzen(ByRef grdHaendler As EvrovanHändlerGridView, _
                                       ByRef grdArtikel As EvrovanDataGridView, _
                                       ByRef bNavArtikel As EvrovanBindingNavigator, _
                                       ByRef bsArtikel As BindingSource, _
                                       ByRef dtArtikel As DataTable, _
                                       ByRef ZuAktualisierendeGrids As GridsInSuchFenster, Optional ByVal ArtikelGridRefreshOhneSuche As Boolean = False)

            ' This overload does not set the Warengruppen fields, so ZuAktualisierendeGrids may
            ' include the Warengruppen flag only if an earlier call already stored those controls.
            m_grdHaendler = grdHaendler

            m_grdArtikel = grdArtikel
            m_bNavArtikel = bNavArtikel
            m_bsArtikel = bsArtikel
            m_dtArtikel = dtArtikel
            m_ZuAktualisierendeGrids = ZuAktualisierendeGrids

            'Bei ArtikelgridRefreshOhneSuche wird nur der Grid erneuert, Z.B. nach ArtikelÜbernahme
            If Not ArtikelGridRefreshOhneSuche Then
                VkStatistikVorgabenSetzen()
                m_ArtikelSuche.Artikel_UGSTabelleFüllen(AddressOf SuchGridsAktualisieren)
                m_ZuAktualisierendeGrids = ZuAktualisierendeGrids
                SuchGridsAktualisieren(False)
            Else
                SuchGridsAktualisieren(True)
            End If

        End Sub

        ''' <summary>
        ''' Bit flags tested with And in SuchGridsAktualisieren; the combined members are sums, e.g.
        ''' SuchFensterSpalten = 7 refreshes all three grids, SuchFensterHändler = 5 refreshes
        ''' Artikel and Händler, and SuchFensterListe and SuchFensterEinzel refresh Artikel only.
        ''' </summary>
        Enum GridsInSuchFenster
            Artikel = 1
            Warengruppen = 2
            Händler = 4
            SuchFensterSpalten = Artikel + Warengruppen + Händler
            SuchFensterListe = Artikel
            SuchFensterEinzel = Artikel
            SuchFensterHändler = Artikel + Händler
        End Enum

        ''' <summary>
        ''' Controls both the AnzahlVerkauft column and, through VkStatistikVorgabenSetzen, whether
        ''' the search recalculates sales statistics.
        ''' </summary>
        Public Property VKZahlenAnzeigen As Boolean = False

        Private m_VonVkDatum As Date
        Public Property VonVkDatum() As Date
            Get
                ' Passes the stored date to UtilDate.NZ with a fallback of 365 days before Now,
                ' evaluated at each read, so the default range moves with the clock.
                Return UtilDate.NZ(m_VonVkDatum, DateAdd(DateInterval.Day, -365, Now))
            End Get
            Set(ByVal Value As Date)
                m_VonVkDatum = Value
            End Set
        End Property

        Private m_BisVkDatum As Date
        Public Property BisVkDatum() As Date
            Get
                Return UtilDate.NZ(m_BisVkDatum, Now)
            End Get
            Set(ByVal Value As Date)
                m_BisVkDatum = Value
            End Set
        End Property

        ''' <summary>
        ''' The controls below are set by ArtikelSuchFensterBesetzen and read only by
        ''' SuchGridsAktualisieren.
        ''' </summary>
        Private m_grdHaendler As EvrovanHändlerGridView

        Private m_grdWarengruppen As EvrovanDataGridView
        Private m_bNavWarengruppen As EvrovanBindingNavigator
        Private m_bsWarenGruppen As BindingSource

        Private m_grdArtikel As EvrovanDataGridView
        Private m_bNavArtikel As EvrovanBindingNavigator
        Private m_bsArtikel As BindingSource
        Private m_dtArtikel As DataTable
        Private m_ZuAktualisierendeGrids As GridsInSuchFenster

        ''' <summary>
        ''' Matches ArtikelSuchFensterGridsCallBack so the search can call it; it reloads
        ''' Warengruppen, Händler and Artikel in that order for each flag set, e.g. flags 5 reload
        ''' Händler and Artikel only.
        ''' </summary>
        Private Sub SuchGridsAktualisieren(ByVal OhneFormatierung As Boolean)

            If (m_ZuAktualisierendeGrids And GridsInSuchFenster.Warengruppen) <> 0 Then
                grdWarengruppenSetzen(m_grdWarengruppen, m_bNavWarengruppen, m_bsWarenGruppen, OhneFormatierung)
                m_grdWarengruppen.Refresh()
            End If
            If (m_ZuAktualisierendeGrids And GridsInSuchFenster.Händler) <> 0 Then
                grdHändlerSetzen(m_grdHaendler)
            End If
            If (m_ZuAktualisierendeGrids And GridsInSuchFenster.Artikel) <> 0 Then
                grdArtikelSetzen(m_grdArtikel, m_bNavArtikel, m_bsArtikel, m_dtArtikel, OhneFormatierung)
                m_grdArtikel.Refresh()
            End If
        End Sub

        ''' <summary>
        ''' Copies the window's statistic settings to the search; the fill calls above run it just
        ''' before Artikel_UGSTabelleFüllen.
        ''' </summary>
        Private Sub VkStatistikVorgabenSetzen()
            m_ArtikelSuche.MitVKZahlen = VKZahlenAnzeigen
            m_ArtikelSuche.VonVkDatum = VonVkDatum
            m_ArtikelSuche.BisVkDatum = BisVkDatum
        End Sub


        ''' <summary>
        ''' All note operations work on the current KopfID and ElementID; KopfID is set by
        ''' NotizZettelAnlegen, NotizZettelLöschen or the caller.
        ''' </summary>
        Public Class NotizZettel
            ' Notizen zum Einkauf, Artikel, die für eine bestimmte Zeit entschieden sind können als Notizen abgelegt werden
            ' Eine Notiz hat eine Bezeichnung als Kopf und beinhaltet alle als gut empfundenen Artikel,
            ' Notizen können mehrdem mit neuen Einträgen bedacht werden.
            ' Für Einträge in Notizzetteln wird der Artikelsuche mitgegeben.

            Dim m_clsSuche As ArtikelSuche

            Public Property Bezeichnung As String 'Titel/Bezeichnung einer Notiz
            Public Property UGSID As Integer ' Id / Dataset-Referenz zum Artikel welcher in Notiz aufgenommen werden soll
            ''' <summary>
            ''' ID of the note header row in Artikel_Suche_Notizen and the KopfID of its elements.
            ''' </summary>
            Public Property KopfID As Integer
            ''' <summary>
            ''' ID of one row in Artikel_Suche_Notizen_Elemente, used by NotizZettel_ElementLöschen
            ''' and by single-element transfer.
            ''' </summary>
            Public Property ElementID As Integer
            Public Property ArtikelID As Integer

            Public Property Kurztext As String
            Public Property Notiz As String 'Artikel-Notiz 

            ''' <summary>
            ''' Looks up the header by name with single quotes doubled for SQL, e.g. O'Neil is
            ''' searched as O''Neil; the result goes through UtilInt.NZ.
            ''' </summary>
            Private Function GetNotizZettelID() As Integer 'Liest zu Bezeichnung die ID (KopfId) aus
                Return UtilInt.NZ(DatenHandling_Tools.SqlConnector.DLookUp("ID", "Artikel_Suche_Notizen", "Bezeichnung='" & Replace(Bezeichnung, "'", "''") & "'"))
            End Function

            Public Sub New(ByVal clsArtikelSuche As ArtikelSuche)
                MyBase.New()
                m_clsSuche = clsArtikelSuche
                Bezeichnung = ""
                Notiz = ""

            End Sub
            ''' <summary>
            ''' Loads the elements of the current KopfID through GetDataEdit, so the caller gets an
            ''' editable result rather than a plain table.
            ''' </summary>
            Public Function GetNotizenSource() As SqlConnectResult
                Dim strSql As String

                strSql = "SELECT * FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID
                Return DatenHandling_Tools.SqlConnector.GetDataEdit(strSql)
            End Function
            Private Sub NotizZettelGridFormatieren(ByRef grdNotiz As EvrovanDataGridView)

                ' Hides the key columns; after all columns are made read-only only Notiz is named
                ' as editable.
                If grdNotiz.Rows.Count > 0 Then
                    grdNotiz.Columns("ID").Visible = False
                    grdNotiz.Columns("ArtikelID").Visible = False
                    grdNotiz.Columns("KopfID").Visible = False
                    grdNotiz.SetColumnsReadOnly()
                    grdNotiz.EvrovanDGVEditColumns = New String() {"Notiz"}
                End If
            End Sub


            ''' <summary>
            ''' NotizconRes is ByRef so the caller keeps the editable result behind the grid.
            ''' </summary>
            Public Sub grdNotizZettelSetzen(ByRef grdNotiz As EvrovanDataGridView, _
                                   ByRef bNavNotizen As EvrovanBindingNavigator, _
                                   ByRef bsNotizen As BindingSource, _
                                   ByRef dtNotizen As DataTable, _
                                        ByRef NotizconRes As SqlConnectResult)
                NotizconRes = GetNotizenSource()
                dtNotizen = NotizconRes.DataTable
                bsNotizen.DataSource = dtNotizen
                grdNotiz.DataSource = bsNotizen.DataSource
                bNavNotizen.BindingSource = bsNotizen

                NotizZettelGridFormatieren(grdNotiz)
            End Sub

            ''' <summary>
            ''' Asks for a name, refuses an empty one or one already in use, inserts the header and
            ''' then reads its ID back by name into KopfID; the early Exit Function returns False.
            ''' </summary>
            Public Function NotizZettelAnlegen() As Boolean
                Dim blnSuccess As Boolean = False
                Dim strBez As String

                strBez = EvrovanEingabeBox.Show("Bezeichnung:", "Bitte geben Sie die Bezeichnung an", "")


                If Not UtilString.IsStringLeer(strBez) Then
                    Bezeichnung = strBez

                    If Not UtilInt.NumLeer(GetNotizZettelID()) Then
                        EvrovanMsgBox.Show("Es ist bereits eine Notiz mit dieser Bezeichnung vorhanden, bitte wiederholen Sie den Vorgang mit einer neuen Bezeichnung")
                        blnSuccess = False
                        Exit Function
                    End If

                    DatenHandling_Tools.SqlConnector.RunSql("INSERT INTO Artikel_Suche_Notizen (Bezeichnung) Values ('" & Replace(Bezeichnung, "'", "''") & "')")
                    ' Reading back by Bezeichnung relies on the uniqueness checked above.
                    KopfID = GetNotizZettelID()

                    blnSuccess = True
                Else
                    EvrovanMsgBox.Show("Es wurde keine Bezeichnung angegegen, Notiz wurde nicht erzeugt")
                    blnSuccess = False
                End If
                Return blnSuccess
            End Function

            Public Sub NotizZettel_ElementLöschen()
                ' Needs both KopfID and ElementID set; with either unset, no matching row exists.
                DatenHandling_Tools.SqlConnector.RunSql("DELETE FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID & " AND ID=" & ElementID)
            End Sub

            ''' <summary>
            ''' Runs one exact BestellNr search per note element (or only the current ElementID)
            ''' that marks its hits for takeover and numbers them; AktSortWert is ByRef, so starting
            ''' at 4 with two elements gives 5 and 6 and the caller gets 6 back.
            ''' </summary>
            Public Sub NotizZettelÜbetragen(ByRef AktSortWert As Integer, Optional ByVal AlleArtikelÜbertragen As Boolean = False)
                ' Artikel aus Artikel_Suche_Notizen_Elemente aus einer Notiz (KopfID) in die Suchfunktion übertragen
                Dim strSql As String
                Dim dt As DataTable
                Try
                    If Not AlleArtikelÜbertragen Then
                        strSql = "SELECT * FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID & " AND ID=" & ElementID
                    Else
                        strSql = "SELECT * FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID
                    End If
                    dt = DatenHandling_Tools.SqlConnector.GetData(strSql)
                    For Each dr As DataRow In dt.Rows
                        ' These settings are made anew for every element because each row starts
                        ' an independent search on the shared ArtikelSuche.
                        m_clsSuche.NeuerSuchVorgang = True
                        m_clsSuche.ZurückBlättern = False
                        ' A null HKZ becomes "*".
                        m_clsSuche.HKZ = UtilString.NZ((dr("HKZ")), "*")
                        ' The "BN=" prefix makes SuchParameterbesetzen search only the BestellNr
                        ' index and strip the prefix, e.g. "BN=4711" searches "4711".
                        m_clsSuche.SuchBegriff = "BN=" & dr("BestellNr")
                        m_clsSuche.ArtikelID = UtilInt.NZ(dr("ArtikelID"), 0)
                        m_clsSuche.UnscharfeSuche = False
                        'Artikelsuche, in ASSuche_ArtikelUGS_Aktualisieren bzw Artikel_SuchenRs_PreisBerechnung jetzt Uebernehmenflag markieren

                        m_clsSuche.GefundeneZumUebernehmenMarkieren = True
                        ' Runs without a callback, so the grids are not refreshed here.
                        m_clsSuche.Artikel_UGSTabelleFüllen()

                        ' The following update stamps this value on every takeover row of this
                        ' ProgId whose Nummer is the element's ArtikelID.
                        AktSortWert = AktSortWert + 1

                        'Der Sortierungswert wir später berücksichtigt, 
                        'Nun Sortierung in Tabelle ArtikelUGS eintragen die Artikel werden in der Reihenfoge der Notizliste eingetragen
                        DatenHandling_Tools.SqlConnector.RunSql("UPDATE ArtikelUGS Set Sortierung=" & AktSortWert.ToString & _
                                                                " WHERE Nummer=" & UtilString.NZ(dr("ArtikelID"), 0) & _
                                                                " AND ProgID=" & m_clsSuche.m_ProgId.ToString & _
                                                                " AND Uebernehmen<>0")

                    Next
                Catch ex As Exception
                    ' An exception stops the loop; elements already handled keep their takeover
                    ' mark and Sortierung.
                    MsgBox(ex.ToString)
                End Try
            End Sub


            ''' <summary>
            ''' Resolves KopfID from Bezeichnung when it is not set, asks for confirmation and then
            ''' deletes the header and all of its elements.
            ''' </summary>
            Public Sub NotizZettelLöschen()
                Dim blnRes As Boolean

                If UtilInt.NumLeer(KopfID) Then
                    KopfID = GetNotizZettelID()
                End If
                blnRes = EvrovanMsgBox.Show("Notiz " & Bezeichnung & " mit allen Artikeln löschen", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation, "löschen", "nicht löschen", "Notiz löschen") = EvrovanMsgBoxResult.EvrovanYes

                If blnRes Then
                    DatenHandling_Tools.SqlConnector.RunSql("DELETE FROM Artikel_Suche_Notizen WHERE ID=" & KopfID)
                    DatenHandling_Tools.SqlConnector.RunSql("DELETE FROM Artikel_Suche_Notizen_Elemente WHERE KopfID=" & KopfID)
                End If
            End Sub

            ''' <summary>
            ''' Copies the ArtikelUGS row given by UGSID and ProgId into the current note; Nummer
            ''' becomes ArtikelID and Kurztext is Text1 and Text2 joined without a space, e.g.
            ''' "Kabel" and "NYM" give "KabelNYM"; nothing is written when the row is missing.
            ''' </summary>
            Public Sub NotizZettelFuellen()
                ' Übergabe der aktuellen Artikelzeile in einen Notizzettel
                Dim dtSrc As DataTable

                dtSrc = DatenHandling_Tools.SqlConnector.GetData("SELECT * FROM ArtikelUGS WHERE ProgID=" & m_clsSuche.m_ProgId & " AND ID=" & UGSID)

                If dtSrc.Rows.Count > 0 Then
                    DatenHandling_Tools.SqlConnector.RunSql("INSERT INTO Artikel_Suche_Notizen_Elemente (KopfID,ArtikelID,HKZ,BestellNr,Kurztext)" & _
                                                            " Values (" & KopfID & "," & UtilInt.NZ(dtSrc.Rows(0)("Nummer")) & ",'" & _
                                                            Replace(UtilString.NZ(dtSrc.Rows(0)("HKZ")), "'", "''") & "','" & _
                                                            Replace(UtilString.NZ(dtSrc.Rows(0)("BestellNr")), "'", "''") & "','" & _
                                                            Replace(UtilString.NZ(dtSrc.Rows(0)("Text1")) & UtilString.NZ(dtSrc.Rows(0)("Text2")), "'", "''") & "')")

                End If
            End Sub
        End Class
    End Class
End Class
