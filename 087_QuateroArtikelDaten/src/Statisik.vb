' Builds article sales statistics from SQL Server: the caller sets filters through write-only
' properties, starting from the defaults Init sets in the constructors, then calls one of the
' query methods, which reads the fields at call time. GetArtikel_VerkaufStatistikRS,
' Artikel_TopListe_Berechnen and Get_Artikel_WaregruppenAuswertung pass the fields to stored
' procedures. Get_Artikel_TopListeDataTable builds its own query on the Statistik table, filtered
' by the same ProgID that Artikel_TopListe_Berechnen normally sends. StatistikGridSetzen_Finder
' binds the sales statistic to a grid and formats it. Artikel_VerkaufSetzen flags the article
' identified by HKZ and BestellNR as sold.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Public Class Statisik
    Private m_ArtikelIdent As Int32
    ''' <summary>
    ''' The From/To range is passed to all three stored procedures. Init starts both at the current
    ''' moment.
    ''' </summary>
    Private m_VonDatum As DateTime
    Private m_BisDatum As DateTime

    ''' <summary>
    ''' HKZ and BestellNR identify the article for Artikel_VerkaufSetzen and the sales statistic.
    ''' HKZ also filters the product-group evaluation.
    ''' </summary>
    Private m_HKZ As String
    Private m_BestellNR As String
    ''' <summary>
    ''' The Regie, Auftrag and AbschlagsRg flags reach only Artikel_VerkaufStatistik. Init sets all
    ''' three to True.
    ''' </summary>
    Private m_MitRegie As Boolean
    Private m_MitAuftrag As Boolean
    Private m_MitAbschlagsRg As Boolean
    ''' <summary>
    ''' Read only by Get_Artikel_WaregruppenAuswertung. Init does not set it, so it stays False
    ''' unless the property is used.
    ''' </summary>
    Private m_MitGutschriften As Boolean
    ''' <summary>
    ''' No setter exists. Init fills it from SharedFunktionen.GetProgId, and it keys the Statistik
    ''' rows in the top-list query.
    ''' </summary>
    Private m_ProgId As String
    ''' <summary>
    ''' Lohn and Material go to both the top-list and the product-group procedures. Init sets both
    ''' to True.
    ''' </summary>
    Private m_MitLohn As Boolean
    Private m_MitMaterial As Boolean
    ''' <summary>
    ''' Passed only to the Artikel_TopListe procedure, defaulting to 0.
    ''' </summary>
    Private m_AuswertungNr As Int32

    ''' <summary>
    ''' -1 is the value Init and Artikel_TopListe_Berechnen store when no customer is chosen.
    ''' </summary>
    Private m_KundenNummer As Int32
    Private m_VonWarenGruppe As String
    Private m_BisWarenGruppe As String
    ''' <summary>
    ''' The comparison period is used only by Get_Artikel_WaregruppenAuswertung, next to the main
    ''' From/To range.
    ''' </summary>
    Private m_VonDatum_Vergl As DateTime
    Private m_BisDatum_Vergl As DateTime
    ''' <summary>
    ''' Init leaves this at 0. Artikel_TopListe_Berechnen turns an empty value into -1 before
    ''' sending it.
    ''' </summary>
    Private m_VonAdrGruppe As Int32
    ''' <summary>
    ''' Sent to Artikel_VerkaufStatistik after conversion with UtilString.NZ. Init defaults it to
    ''' Fakturierte_Vorgängen.
    ''' </summary>
    Private m_AnzeigeArt As eAnzeigeArt
    Public WriteOnly Property AnzeigeArt() As eAnzeigeArt
        Set(ByVal value As eAnzeigeArt)
            m_AnzeigeArt = value
        End Set
    End Property

    Public WriteOnly Property VonAdrGruppe() As Int32
        Set(ByVal Value As Int32)
            m_VonAdrGruppe = Value
        End Set
    End Property

    Public WriteOnly Property AuswertungsNr() As Int32
        Set(ByVal Value As Int32)
            m_AuswertungNr = Value
        End Set
    End Property
    Public WriteOnly Property MitAbschlagsRechnung() As Boolean
        Set(ByVal Value As Boolean)
            m_MitAbschlagsRg = Value
        End Set
    End Property

    Public WriteOnly Property MitMaterial() As Boolean
        Set(ByVal Value As Boolean)
            m_MitMaterial = Value
        End Set
    End Property

    Public WriteOnly Property MitLohn() As Boolean
        Set(ByVal Value As Boolean)
            m_MitLohn = Value
        End Set
    End Property

    Public WriteOnly Property MitAuftrag() As Boolean
        Set(ByVal Value As Boolean)
            m_MitAuftrag = Value
        End Set
    End Property

    Public WriteOnly Property MitRegie() As Boolean
        Set(ByVal Value As Boolean)
            m_MitRegie = Value
        End Set
    End Property

    Public WriteOnly Property MitGutschriften() As Boolean
        Set(ByVal Value As Boolean)
            m_MitGutschriften = Value
        End Set
    End Property

    ''' <summary>
    ''' Sent only to the Artikel_TopListe procedure. Get_Artikel_TopListeDataTable takes its own
    ''' MitLand argument instead.
    ''' </summary>
    Private m_MitLand As Boolean

    Public WriteOnly Property MitLand() As Boolean
        Set(ByVal Value As Boolean)
            m_MitLand = Value
        End Set
    End Property

    ''' <summary>
    ''' Like MitLand, this goes only to Artikel_TopListe, and the top-list query has its own
    ''' MitGewicht argument.
    ''' </summary>
    Private m_MitGewicht As Boolean

    Public WriteOnly Property MitGewicht() As Boolean
        Set(ByVal Value As Boolean)
            m_MitGewicht = Value
        End Set
    End Property

    Private m_eCIATss As String

    Public WriteOnly Property eCIATss() As String
        Set(ByVal Value As String)
            m_eCIATss = Value
        End Set
    End Property

    Private m_PraefUrsprung As String

    Public WriteOnly Property PraefUrsprung() As String
        Set(ByVal Value As String)
            m_PraefUrsprung = Value
        End Set
    End Property

    Private m_HandelUrsprung As String

    Public WriteOnly Property HandelUrsprung() As String
        Set(ByVal Value As String)
            m_HandelUrsprung = Value
        End Set
    End Property

    Public WriteOnly Property BisDatum() As DateTime
        Set(ByVal Value As DateTime)
            m_BisDatum = Value
        End Set
    End Property

    Public WriteOnly Property VonDatum() As DateTime
        Set(ByVal Value As DateTime)
            m_VonDatum = Value
        End Set
    End Property

    Public WriteOnly Property BisDatum_Vergleich() As DateTime
        Set(ByVal Value As DateTime)
            m_BisDatum_Vergl = Value
        End Set
    End Property

    Public WriteOnly Property VonDatum_Vergleich() As DateTime
        Set(ByVal Value As DateTime)
            m_VonDatum_Vergl = Value
        End Set
    End Property

    Public WriteOnly Property Ident() As Int64
        Set(ByVal Value As Int64)
            m_ArtikelIdent = Value
        End Set
    End Property

    Public WriteOnly Property Hkz() As String
        Set(ByVal Value As String)
            m_HKZ = Value
        End Set
    End Property

    Public WriteOnly Property BestellNr() As String
        Set(ByVal Value As String)
            m_BestellNR = Value
        End Set
    End Property

    Public WriteOnly Property VonWarengruppe() As String
        Set(ByVal Value As String)
            m_VonWarenGruppe = Value
        End Set
    End Property

    Public WriteOnly Property BisWarengruppe() As String
        Set(ByVal Value As String)
            m_BisWarenGruppe = Value
        End Set
    End Property

    Public Property KundenNummer() As Int32
        Get
            ' Get_Artikel_WaregruppenAuswertung reads the customer through this getter, so it gets
            ' UtilInt.NZ with -1 as fallback. The other methods read the field directly.
            Return UtilInt.NZ(m_KundenNummer, -1)
        End Get
        Set(ByVal Value As Int32)
            m_KundenNummer = UtilInt.NZ(Value, -1)
        End Set
    End Property

    ''' <summary>
    ''' Loads the sales statistic, binds it to grd and sets alignment, currency formats and footer
    ''' sums. Purchase-price columns and totals are shown only to users with the EKPreise_ansehen
    ''' right.
    ''' </summary>
    Public Sub StatistikGridSetzen_Finder(ByRef grd As EvrovanDataGridView, ByRef grdSummen As DataGridViewFooter)
        Dim objBinding As New BindingSource()
        objBinding.DataSource = GetArtikel_VerkaufStatistikRS()

        ' The grid is cleared before the null check, so an empty result leaves no rows from a
        ' previous run on screen.
        grd.DataSource = Nothing

        If objBinding.DataSource IsNot Nothing Then
            grd.DataSource = Nothing
            grd.DataSource = objBinding
            ' Formatting runs only when rows exist. The column names come from the procedure's
            ' result set, and a missing name would throw here.
            If grd.RowCount > 0 Then
                grd.Columns("Verkauf").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The format has no thousands separator. For example, 1234.5 shows as 1234.50 €
                ' with the current culture's decimal separator.
                grd.Columns("Verkauf").DefaultCellStyle.Format = "#####0.00 €"
                grd.Columns("Liste").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grd.Columns("Liste").DefaultCellStyle.Format = "#####0.00 €"
                grd.Columns("Stueck").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grd.Columns("VerkaufGesamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                grd.Columns("VerkaufGesamt").DefaultCellStyle.Format = "#####0.00 €"
                ' Purchase prices and margins are only shown with the EKPreise_ansehen right. Otherwise the
                ' four columns are hidden and listed in EvrovanDGVColsNotInvisible.
                If Not ZugriffRecht.Berechtigt(Basis.ZugriffRecht.ZurgriffsRechtTyp.EKPreise_ansehen) Then
                    grd.Columns("Einkauf").Visible = False
                    grd.Columns("EinkaufGesamt").Visible = False
                    grd.Columns("ZuAbschlag").Visible = False
                    grd.Columns("ZuAbschlag_Prozent").Visible = False
                    grd.EvrovanDGVColsNotInvisible = {"ZuAbschlag", "Einkauf", "EinkaufGesamt", "ZuAbschlag_Prozent"}
                Else
                    grd.Columns("Einkauf").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grd.Columns("Einkauf").DefaultCellStyle.Format = "#####0.00 €"

                    grd.Columns("EinkaufGesamt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grd.Columns("EinkaufGesamt").DefaultCellStyle.Format = "#####0.00 €"

                    grd.Columns("ZuAbschlag").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grd.Columns("ZuAbschlag").DefaultCellStyle.Format = "#####0.00 €"

                    grd.Columns("ZuAbschlag_Prozent").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The percentage margin keeps two decimals but, unlike the price columns, gets
                    ' no currency sign.
                    grd.Columns("ZuAbschlag_Prozent").DefaultCellStyle.Format = "#####0.00"
                End If
                ' Sums are set up only when the footer has cells. Otherwise the footer is hidden
                ' rather than showing empty totals.
                If grdSummen.DataGridViewFooterCells.Count > 0 Then
                    grdSummen.DataGridViewFooterCells("Stueck").SummeBilden = True
                    ' The piece total uses grouping plus two decimals. For example, 1234.5 shows
                    ' as 1,234.50 in an English culture.
                    grdSummen.DataGridViewFooterCells("Stueck").Style.Format = "#,##0.00"
                    ' The same right check as above guards the totals, so the purchase and margin
                    ' sums appear only where their columns are visible.
                    If ZugriffRecht.Berechtigt(Basis.ZugriffRecht.ZurgriffsRechtTyp.EKPreise_ansehen) Then
                        grdSummen.DataGridViewFooterCells("ZuAbschlag").SummeBilden = True
                        grdSummen.DataGridViewFooterCells("ZuAbschlag").Style.Format = "#,##0.00"
                        grdSummen.DataGridViewFooterCells("EinkaufGesamt").SummeBilden = True
                        grdSummen.DataGridViewFooterCells("EinkaufGesamt").Style.Format = "#####0.00 €"
                    End If
                    grdSummen.DataGridViewFooterCells("VerkaufGesamt").SummeBilden = True
                    grdSummen.DataGridViewFooterCells("VerkaufGesamt").Style.Format = "#####0.00 €"
                    grdSummen.Refresh()
                Else
                    grdSummen.Visible = False
                End If
            End If
        Else
            'Keine Statistik erstellt
        End If

    End Sub

    Public Enum eAnzeigeArt
        Fakturierte_Vorgängen = 0
        Verrechnete_LS_ABA_WA = 1
        Offene_LS_ABA_WA = 3
        Alle_LS_ABA_WA = 4
        Alle_Vorgänge = 5
    End Enum

    ''' <summary>
    ''' Runs Artikel_WarengruppenAuswertung with the customer, Lohn/Material/credit-note flags, both
    ''' date ranges, HKZ and the product-group range, and returns its rows.
    ''' </summary>
    Public Function Get_Artikel_WaregruppenAuswertung() As DataTable
        Dim Kommando As New SqlClient.SqlCommand()
        Kommando.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon

        Kommando.CommandType = CommandType.StoredProcedure
        Kommando.CommandText = "Artikel_WarengruppenAuswertung"
        Kommando.Parameters.AddWithValue("@KundenNr", KundenNummer)
        Kommando.Parameters.AddWithValue("@MitLohn", m_MitLohn)
        Kommando.Parameters.AddWithValue("@MitMaterial", m_MitMaterial)
        Kommando.Parameters.AddWithValue("@MitGutschriften", m_MitGutschriften)
        Kommando.Parameters.AddWithValue("@VonDatum", m_VonDatum)
        Kommando.Parameters.AddWithValue("@BisDatum", m_BisDatum)
        Kommando.Parameters.AddWithValue("@VonDatum_Vergl", m_VonDatum_Vergl)
        Kommando.Parameters.AddWithValue("@BisDatum_Vergl", m_BisDatum_Vergl)
        Kommando.Parameters.AddWithValue("@HKZ", m_HKZ)
        Kommando.Parameters.AddWithValue("@VonWarenGrp", m_VonWarenGruppe)
        Kommando.Parameters.AddWithValue("@BisWarenGrp", m_BisWarenGruppe)
        Return Artikel_GlobalVar.SqlConnector.GetData(Kommando)
    End Function

    Public Function Get_Artikel_TopListeDataTable(Optional ByVal MitGewicht As Boolean = False, Optional ByVal MitLand As Boolean = False, Optional ByVal eCIAtss As String = "", Optional ByVal PraefUrsprung As String = "", Optional ByVal HandelUrsprung As String = "") As DataTable

        Dim mstrSQL As String = ""

        ' Per group (HKZ, BestellNr), Einkauf and Verkauf are the summed material amounts divided
        ' by the summed pieces, or 0 when the pieces add up to 0. The Gesamt columns multiply that
        ' average back by the pieces. For example, pieces 2 and 3 with MaterialEinkauf 10 and 20
        ' give Einkauf 30/5 = 6 and EinkaufGesamt 6*5 = 30. Rohertrag is VerkaufGesamt minus
        ' EinkaufGesamt.
        mstrSQL = "SELECT Max(Statistik.Nummer) AS Nummer, Max(Statistik.HKZ) AS Händler, " & " Max(Statistik.BestellNr) AS BestellNummer, Max(Statistik.Bezeichnung) AS Bezeichnung, " & "Stueck = Sum(Statistik.Stueck), " & "Einkauf= isnull(case WHEN SUM(IsNull(Stueck,0))<> 0 THEN SUM(IsNull(MaterialEinkauf,0)) / SUM(ISNULL(Stueck,0)) ELSE 0 END,0), " & " EinkaufGesamt= isnull(case WHEN SUM(IsNull(Stueck,0))<> 0 THEN SUM(IsNull(MaterialEinkauf,0)) / SUM(ISNULL(Stueck,0)) ELSE 0 END,0) * Sum(isnull(Statistik.Stueck,0)), " & " Verkauf= isnull(case WHEN SUM(IsNull(Stueck,0))<> 0 THEN SUM(IsNull(Material,0)) / SUM(ISNULL(Stueck,0)) ELSE 0 END,0), " & " VerkaufGesamt= isnull(case WHEN SUM(IsNull(Stueck,0))<> 0 THEN SUM(IsNull(Material,0)) / SUM(ISNULL(Stueck,0)) ELSE 0 END,0) * Sum(isnull(Statistik.Stueck,0)), " & " Rohertrag= (isnull(case WHEN SUM(IsNull(Stueck,0))<> 0 THEN SUM(IsNull(Material,0)) / SUM(ISNULL(Stueck,0)) ELSE 0 END,0) * Sum(isnull(Statistik.Stueck,0))) - (isnull(case WHEN SUM(IsNull(Stueck,0))<> 0 THEN SUM(IsNull(MaterialEinkauf,0)) / SUM(ISNULL(Stueck,0)) ELSE 0 END,0) * Sum(isnull(Statistik.Stueck,0))) "
        ' Gewicht weights each row by its pieces. For example, 2 pieces of 1.5 plus 3 of 2 gives
        ' 9. The text columns take the Max of their non-null values within the group.
        mstrSQL = mstrSQL & ", Gewicht = Sum(isnull(Statistik.Stueck,0) * isnull(Statistik.Gewicht,0)), " & "Max(isnull(Statistik.ZollNummer,'')) as ZollNummer, " & "Max(isnull(Statistik.Land,'')) as Land, " & "Max(isnull(Statistik.eCIATss,'')) as eCIATss, " & "Max(isnull(Statistik.PraefUrsprung,'')) as PraefUrsprung, " & "Max(isnull(Statistik.HandelUrsprung,'')) as HandelUrsprung"
        ' Artikel is left-joined, so Rabattgruppe is NULL when no Artikel row matches the
        ' Statistik number.
        mstrSQL = mstrSQL & ", Max(Artikel.RabattGr) as Rabattgruppe"

        ' Only rows of the current ProgID with a non-zero piece count are summed.
        Dim strWhere As String = "Statistik.PROGID=@ProgID AND " & "IsNull(Statistik.Stueck,0)<>0 "

        ' Each optional filter is added only when its argument is non-empty. The parameter is
        ' added below under the same test, and both tests must stay in step so every referenced
        ' parameter is defined.
        If Not UtilString.IsStringLeer(eCIAtss) Then
            strWhere = strWhere & " AND Statistik.eCIATss=@eCIATss"
        End If
        If Not UtilString.IsStringLeer(PraefUrsprung) Then
            strWhere = strWhere & " AND Statistik.PraefUrsprung=@PraefUrsprung"
        End If
        If Not UtilString.IsStringLeer(HandelUrsprung) Then
            strWhere = strWhere & " AND Statistik.HandelUrsprung=@HandelUrsprung"
        End If
        mstrSQL = mstrSQL & " FROM Statistik Left Join Artikel ON (Statistik.Nummer=Artikel.Nummer) "
        Dim mstrJoin As String = ""
        ' The characteristic joins are added only when Artikel_Merkmale_Für_Auswertung has any
        ' rows (DCount with no criteria). Then only statistic rows whose article has a
        ' characteristic selected for this ProgID remain.
        If Artikel_GlobalVar.SqlConnector.DCount("KopfID", "Artikel_Merkmale_Für_Auswertung", "") > 0 Then
            mstrJoin = " INNER JOIN Artikel_Merkmale_Elemente ON (Statistik.Nummer=Artikel_Merkmale_Elemente.ArtikelID) "
            mstrJoin = mstrJoin & " INNER JOIN Artikel_Merkmale_Für_Auswertung ON (Artikel_Merkmale_Für_Auswertung.KopfID=Artikel_Merkmale_Elemente.KopfID AND Artikel_Merkmale_Für_Auswertung.ProgID=@ProgID) "
        End If
        mstrSQL = mstrSQL & mstrJoin

        ' With MitLand, Land becomes a grouping key, so one article yields a row per country.
        ' Without it, the Land column shows the group's Max value.
        If MitLand Then
            mstrSQL = mstrSQL & "  WHERE " & strWhere & " GROUP BY Statistik.Land, Statistik.HKZ, Statistik.BestellNr"
        Else
            mstrSQL = mstrSQL & "  WHERE " & strWhere & " GROUP BY Statistik.HKZ, Statistik.BestellNr"
        End If

        Dim mobjSql As SqlClient.SqlCommand
        Dim mobjRS As DataTable
        mobjSql = SqlConnect.CreateSqlCommand
        mobjSql.CommandType = CommandType.Text
        ' 7200 seconds allows the query up to two hours.
        mobjSql.CommandTimeout = 7200
        mobjSql.CommandText = mstrSQL
        ' The same @ProgID value serves both the WHERE clause and the characteristic join.
        mobjSql.Parameters.AddWithValue("@ProgID", UtilString.NZ(m_ProgId))
        If Not UtilString.IsStringLeer(eCIAtss) Then
            mobjSql.Parameters.AddWithValue("@eCIATss", eCIAtss)
        End If
        If Not UtilString.IsStringLeer(PraefUrsprung) Then
            mobjSql.Parameters.AddWithValue("@PraefUrsprung", PraefUrsprung)
        End If
        If Not UtilString.IsStringLeer(HandelUrsprung) Then
            mobjSql.Parameters.AddWithValue("@HandelUrsprung", HandelUrsprung)
        End If

        mobjRS = Artikel_GlobalVar.SqlConnector.GetData(mobjSql)
        Return mobjRS
    End Function

    ''' <summary>
    ''' Runs the Artikel_TopListe procedure without reading a result. With FÜrAllePlätze, it sends
    ''' the fixed ProgID "VKStueck-Alle" instead of the current one.
    ''' </summary>
    Public Sub Artikel_TopListe_Berechnen(Optional ByVal FÜrAllePlätze As Boolean = False)
        Dim Kommando As New SqlClient.SqlCommand()
        Kommando.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
        Kommando.CommandTimeout = 7200
        Kommando.CommandType = CommandType.StoredProcedure
        Kommando.CommandText = "Artikel_TopListe"
        If FÜrAllePlätze Then
            Kommando.Parameters.AddWithValue("@ProgID", "VKStueck-Alle")
        Else
            Kommando.Parameters.AddWithValue("@ProgID", m_ProgId)
        End If

        ' An empty customer or address group is replaced by -1 in the fields themselves, so later
        ' calls on this object also see -1.
        If UtilInt.NumLeer(m_KundenNummer) Then
            m_KundenNummer = -1
        End If
        If UtilInt.NumLeer(m_VonAdrGruppe) Then
            m_VonAdrGruppe = -1
        End If
        Kommando.Parameters.AddWithValue("@MitLohn", m_MitLohn)
        Kommando.Parameters.AddWithValue("@MitMaterial", m_MitMaterial)
        Kommando.Parameters.AddWithValue("@VonDatum", m_VonDatum)
        Kommando.Parameters.AddWithValue("@BisDatum", m_BisDatum)
        Kommando.Parameters.AddWithValue("@KundenNummer", m_KundenNummer)
        Kommando.Parameters.AddWithValue("@AuswertungNr", m_AuswertungNr)
        Kommando.Parameters.AddWithValue("@AdrGruppe", m_VonAdrGruppe)
        Kommando.Parameters.AddWithValue("@MitLand", m_MitLand)
        Kommando.Parameters.AddWithValue("@MitGewicht", m_MitGewicht)
        Kommando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs Artikel_VerkaufStatistik with the ProgID, the three document-type flags, the date
    ''' range, the article, customer and address-group filters and the display mode.
    ''' StatistikGridSetzen_Finder binds the resulting table.
    ''' </summary>
    Public Function GetArtikel_VerkaufStatistikRS() As DataTable
        Dim Kommando As New SqlClient.SqlCommand()
        Kommando.Connection = Artikel_GlobalVar.SqlConnector.GetSqlCon
        Kommando.CommandTimeout = 7200
        Kommando.CommandType = CommandType.StoredProcedure
        Kommando.CommandText = "Artikel_VerkaufStatistik"
        Kommando.Parameters.AddWithValue("@ProgID", UtilString.NZ(m_ProgId))
        Kommando.Parameters.AddWithValue("@Mit_Regie", m_MitRegie)
        Kommando.Parameters.AddWithValue("@Mit_Auftrag", m_MitAuftrag)
        Kommando.Parameters.AddWithValue("@Mit_AbschlagRechnung", m_MitAbschlagsRg)
        Kommando.Parameters.AddWithValue("@VonDatum", m_VonDatum)
        Kommando.Parameters.AddWithValue("@BisDatum", m_BisDatum)
        Kommando.Parameters.AddWithValue("@ArtikelIdent", Basis.Datentypen.UtilInt.NZ(m_ArtikelIdent))
        Kommando.Parameters.AddWithValue("@HKZ", UtilString.NZ(m_HKZ))
        Kommando.Parameters.AddWithValue("@BestellNr", UtilString.NZ(m_BestellNR))
        ' Customer, address group and display mode are converted with UtilString.NZ before being
        ' passed.
        Kommando.Parameters.AddWithValue("@ADRNummer", UtilString.NZ(m_KundenNummer))
        Kommando.Parameters.AddWithValue("@ADRGruppe", UtilString.NZ(m_VonAdrGruppe))
        Kommando.Parameters.AddWithValue("@AnzeigeArt", UtilString.NZ(m_AnzeigeArt))

        Return Artikel_GlobalVar.SqlConnector.GetData(Kommando)
    End Function

    Public Sub Artikel_VerkaufSetzen()
        ' Single quotes in HKZ and BestellNr are doubled so the values stay inside the SQL string
        ' literals. Every Artikel row matching both values gets WurdeVerkauft=1.
        Artikel_GlobalVar.SqlConnector.RunSql("Update Artikel SET WurdeVerkauft=1 WHERE HKZ='" & Replace(UtilString.NZ(m_HKZ), "'", "''") & "' AND BestellNr='" & Replace(UtilString.NZ(m_BestellNR), "'", "''") & "'")
    End Sub

    ''' <summary>
    ''' Sets the defaults that every constructor starts from. Fields not listed here keep their type
    ''' defaults (False, 0 or Nothing) until a property sets them.
    ''' </summary>
    Private Sub Init()

        m_ProgId = SharedFunktionen.GetProgId
        m_MitLohn = True
        m_MitMaterial = True
        m_AuswertungNr = 0
        m_HKZ = ""
        m_BestellNR = ""
        m_MitRegie = True
        m_MitAuftrag = True
        m_MitAbschlagsRg = True
        ' From and To both start at the same instant, so a caller that never sets them queries a
        ' range of a single moment.
        m_VonDatum = Now
        m_BisDatum = Now
        m_KundenNummer = -1
        m_AnzeigeArt = eAnzeigeArt.Fakturierte_Vorgängen
    End Sub

    ''' <summary>
    ''' Calls the parameterless constructor first so Init's defaults are in place, then overrides
    ''' HKZ and BestellNR. The reverse order would let Init reset them to empty strings.
    ''' </summary>
    Public Sub New(ByVal Hkz As String, ByVal BestellNummer As String)
        MyClass.New()
        m_HKZ = Hkz
        m_BestellNR = BestellNummer
    End Sub

    Public Sub New()
        Init()
    End Sub
End Class
