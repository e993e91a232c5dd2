' Written for a gap: the order list prints (namespace Quatero.Projektauftrag.Listenausdrucke) stand in
' no file of the first commit. In their plainest working form: each print data provider hands the
' print engine (092) the rows its caller narrows down, every column as a field, on the form of the
' order lists (cAuftrag_Listenausdrucke); clsListenausdruckeModel selects the orders and sets up
' the form type.
Imports quatero.Druckengine
Imports Quatero.Basis.Datenbank
Imports Quatero.Projektauftrag.Datenzugriff

Namespace Global.Quatero.Projektauftrag.Listenausdrucke

    Friend Module ListenDaten

        ''' <summary>
        ''' The positions of the order, status and key, within the running numbers of E (an empty
        ''' bound is open).
        ''' </summary>
        Friend Function Positionen(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String) As DataSet
            Dim ds As DataSet = SqlConnect.OpenDataset(evrovanProjektauftrag.AB_GetPositionenSourceSQL(AuftragNr, AuftragStatus, SonstKey, False))
            For Each R As DataRow In ds.Tables(0).Select()
                Dim strLfd As String = R("LfdNummer").ToString
                If (VonLfdNummer <> "" AndAlso strLfd < VonLfdNummer) OrElse (BisLfdNummer <> "" AndAlso strLfd > BisLfdNummer) Then R.Delete()
            Next
            ds.AcceptChanges()
            Return ds
        End Function

        ''' <summary>
        ''' Each column of the row as a field Prefix.Column; in design mode (no row) empty.
        ''' </summary>
        Friend Sub FelderSetzen(ByVal D As clsLLDruckDatenEmpfänger, ByVal Prefix As String, ByVal T As DataTable, ByVal R As DataRow)
            For Each C As DataColumn In T.Columns
                Dim W As Object = If(R Is Nothing, Nothing, R(C))
                If W Is Nothing OrElse IsDBNull(W) OrElse TypeOf W Is String Then
                    D.SetField(Prefix & C.ColumnName, If(W Is Nothing OrElse IsDBNull(W), "", CStr(W)))
                Else
                    D.SetField(Prefix & C.ColumnName, W)
                End If
            Next
        End Sub

    End Module

    ''' <summary>
    ''' Base of the order list providers: the order's header and addresses from
    ''' clsBaseProjekauftragAuswertung, the rows in DetailDaten as fields "Position.*". The purchase
    ''' price, remark, selection and export choices are left to the form.
    ''' </summary>
    Public Class clsAuftragBaseDetaillisteDP
        Inherits clsBaseProjekauftragAuswertung

        Public Sub New(ByVal VorlageNr As Integer, ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal Bezeichnung As String,
                       ByVal Gesamtkalkulation As Boolean, ByVal Hierarchiestufen As Boolean, ByVal EKBerechnung As Boolean, ByVal EURZuschlaege As Boolean,
                       ByVal Unterpositionen As Boolean, ByVal Zuschlaege As Boolean, ByVal Zwischensumme As Boolean, ByVal PosBemerkung As Boolean,
                       ByVal Eingrenzung As clsPositionenEingrenzung, ByVal NurGewaehlte As Boolean, ByVal Export As Boolean)
            MyBase.New(DruckengineConst.cAuftrag_Listenausdrucke, VorlageNr, Quatero.Basis.App.Globals.ProgID, AuftragNr, AuftragStatus, SonstKey, If(Bezeichnung <> "", Bezeichnung, "Kalkulationsliste"))
            Me.AuftragNr = AuftragNr
            DetailDaten = Positionen(AuftragNr, AuftragStatus, SonstKey, Eingrenzung.VonLfdNummer, Eingrenzung.BisLfdNummer)
            If Not Unterpositionen Then WeglassenWo("ISNULL(Posi,'') <> ''")
            If Not Zuschlaege Then WeglassenWo("ZeilenTyp = " & evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag)
            If Not EURZuschlaege Then WeglassenWo("ZeilenTyp = " & evrovanProjektauftrag.AuftragPositionsarten.Z_EUR_Zuschlag)
            If Not Zwischensumme Then WeglassenWo("ZeilenTyp = " & evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme)
            If Not Gesamtkalkulation Then WeglassenWo("ZeilenTyp = " & evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation)
            If Not Hierarchiestufen Then WeglassenWo("ZeilenTyp IN (10,20,30,40)")
        End Sub

        Protected Sub New(ByVal FormNr As Integer, ByVal VorlageNr As Integer, ByVal AuftragNr As String, ByVal Bezeichnung As String)
            MyBase.New(FormNr, VorlageNr, Quatero.Basis.App.Globals.ProgID, AuftragNr, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", Bezeichnung)
            Me.AuftragNr = AuftragNr
        End Sub

        Protected Sub WeglassenWo(ByVal Filter As String)
            For Each R As DataRow In DetailDaten.Tables(0).Select(Filter)
                R.Delete()
            Next
            DetailDaten.AcceptChanges()
        End Sub

        Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
            MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
            FelderSetzen(DatenEmpfänger, "Position.", DetailDaten.Tables(0), If(DesignModus, Nothing, GetCurrentDetailRow()))
        End Sub

    End Class

    ''' <summary>
    ''' Blank measurement sheet: the order's positions (status order confirmation) with the given
    ''' number of empty lines to write on.
    ''' </summary>
    Public Class clsAuftragAufmassBlankoDP
        Inherits clsAuftragBaseDetaillisteDP

        Public Sub New(ByVal AuftragNr As String, ByVal VorlageNr As Integer, ByVal Eingrenzung As clsPositionenEingrenzung, ByVal Startseite As Integer, ByVal Druckdatum As Date,
                       ByVal StrichZeilenProPos As Integer, ByVal KurztextDrucken As Boolean, ByVal LangtextDrucken As Boolean)
            MyBase.New(DruckengineConst.cAuftrag_Listenausdrucke, VorlageNr, AuftragNr, "Aufmaß blanko")
            DetailDaten = Positionen(AuftragNr, Eingrenzung.AuftragStatus, Eingrenzung.SonstKey, Eingrenzung.VonLfdNummer, Eingrenzung.BisLfdNummer)
            SeitenOffset = Math.Max(Startseite - 1, 0)
            datDruckdatum = Druckdatum
            LeerzeilenZwischenPositionen = StrichZeilenProPos
            If Not KurztextDrucken Then DetailDaten.Tables(0).Columns.Remove("Kurz1")
            If Not LangtextDrucken Then DetailDaten.Tables(0).Columns.Remove("Langtext")
        End Sub

        Private datDruckdatum As Date

        Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)
            MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
            DatenEmpfänger.SetVariable("Aufmass.Druckdatum", Format(datDruckdatum, "dd.MM.yyyy"), "", True, True)
        End Sub

    End Class

    ''' <summary>
    ''' Column measurement: the order's measured quantities per sheet (Auftrag_Aufmaß_Mengen) with
    ''' their positions, within the running numbers and sheet numbers. Which columns show is left to
    ''' the form.
    ''' </summary>
    Public Class clsAuftragBaseAufmassDP
        Inherits clsAuftragBaseDetaillisteDP

        Public Sub New(ByVal VorlageNr As Integer, ByVal AuftragNr As String, ByVal Bezeichnung As String, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String,
                       ByVal VonBlattNr As String, ByVal BisBlattNr As String, ByVal NurAufgemessene As Boolean, ByVal AuchIgnorierte As Boolean,
                       ByVal MitKurztext As Boolean, ByVal MitLangtext As Boolean, ByVal MitPreisen As Boolean, ByVal MitMengen As Boolean,
                       ByVal MitEinheit As Boolean, ByVal MitOZ As Boolean, ByVal MaxBlaetter As Integer)
            MyBase.New(DruckengineConst.cAuftrag_Listenausdrucke, VorlageNr, AuftragNr, Bezeichnung)
            Dim cmd As New SqlClient.SqlCommand("SELECT P.LfdNummer, P.Kurz1, P.EINHEIT, P.MENGE, M.BlattNr, M.Menge AS MengeAufmass, M.BerechnungsFeld" &
                " FROM Auftrag_Positionen AS P " & If(NurAufgemessene, "INNER", "LEFT") & " JOIN Auftrag_Aufmaß_Mengen AS M" &
                " ON M.Aufmaß_Mengen_AuftragNr = P.AuftragNr AND M.Position_LfdZaehler = P.LfdZaehler" &
                " WHERE P.AuftragNr = @AuftragNr ORDER BY P.LfdNummer, M.BlattNr", SqlConnect.GetSqlCon)
            cmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
            DetailDaten = New DataSet
            Call New SqlClient.SqlDataAdapter(cmd).Fill(DetailDaten)
            WeglassenWo(String.Format("(LfdNummer < '{0}') OR ('{1}' <> '' AND LfdNummer > '{1}')", VonLfdNummer.Replace("'", "''"), BisLfdNummer.Replace("'", "''")))
            If VonBlattNr <> "" OrElse BisBlattNr <> "" Then WeglassenWo(String.Format("BlattNr IS NOT NULL AND ((BlattNr < '{0}') OR ('{1}' <> '' AND BlattNr > '{1}'))", VonBlattNr.Replace("'", "''"), BisBlattNr.Replace("'", "''")))
        End Sub

    End Class

    ''' <summary>
    ''' Overview of the orders in Auftraege (e.g. work in progress), one row an order.
    ''' </summary>
    Public Class clsAuftragBaseUebersichtenDP
        Inherits clsBaseLLDatenProvider

        Public Property Listenbezeichnung As String
        Public Property Sortierung As String

        Public Sub New(ByVal Auftraege As DataTable, ByVal VorlageNr As Integer, ByVal Bezeichnung As String, ByVal Listenbezeichnung As String, ByVal Sortierung As String)
            MyBase.New(DruckengineConst.cAuftrag_Listenausdrucke, VorlageNr, Nothing, Nothing, Bezeichnung)
            DetailDaten = New DataSet
            DetailDaten.Tables.Add(Auftraege.Copy)
            Me.Listenbezeichnung = Listenbezeichnung
            Me.Sortierung = Sortierung
        End Sub

        Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)
            DatenEmpfänger.SetVariable("Listenbezeichnung", Listenbezeichnung, "", True, True)
            DatenEmpfänger.SetVariable("Sortierung", Sortierung, "", True, True)
            MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
        End Sub

        Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
            MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
            FelderSetzen(DatenEmpfänger, "Auftrag.", DetailDaten.Tables(0), If(DesignModus, Nothing, GetCurrentDetailRow()))
        End Sub

    End Class

    ''' <summary>
    ''' The choices of the order lists: what the detail list prints and which orders the
    ''' overviews take.
    ''' </summary>
    Public Class clsListenausdruckeModel

        Public Property AusgabeGesamtkalkulation As Boolean = True
        Public Property AusgabeHierarchiestufen As Boolean = True
        Public Property AusgabeEURZuschlaege As Boolean = True
        Public Property AusgabeUnterpositionen As Boolean = True
        Public Property AusgabeZuschlaege As Boolean = True
        Public Property AusgabeZwischensumme As Boolean = True

        ''' <summary>Only orders whose final invoice is not yet printed.</summary>
        Public Property SchlussrechnungUngedruckt As Boolean
        Public Property VonDruckdatum As Date = Date.MinValue
        Public Property BisDruckdatum As Date = Date.MaxValue
        Public Property GewaehlteSortierung As String = "AuftragNr"
        Public Property DTAuftraege As DataTable

        Private blnAlleBearbeitungsstatus As Boolean

        ''' <summary>
        ''' True takes orders of every processing status, False only those without one.
        ''' </summary>
        Public Sub SelectBearbeitungsstatus(ByVal Alle As Boolean)
            blnAlleBearbeitungsstatus = Alle
        End Sub

        ''' <summary>
        ''' Fills DTAuftraege: the orders whose order confirmation was printed between VonDruckdatum
        ''' and BisDruckdatum, narrowed as chosen, sorted by GewaehlteSortierung.
        ''' </summary>
        Public Sub AufträgeSelektieren()
            Dim cmd As New SqlClient.SqlCommand("SELECT A.AuftragNr, A.LVBEZ, A.Datum, A.BearbeitungsStatus, A.RechnungGedruckt, D.DruckDatum" &
                " FROM Auftrag AS A INNER JOIN Auftrag_Druckdatum AS D ON D.AuftragNr = A.AuftragNr AND D.Status = " & CInt(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung) &
                " WHERE D.DruckDatum BETWEEN @Von AND @Bis" &
                If(SchlussrechnungUngedruckt, " AND ISNULL(A.RechnungGedruckt, 0) = 0", "") &
                If(blnAlleBearbeitungsstatus, "", " AND ISNULL(A.BearbeitungsStatus, 0) = 0"), SqlConnect.GetSqlCon)
            cmd.Parameters.AddWithValue("@Von", If(VonDruckdatum < New Date(1753, 1, 1), New Date(1753, 1, 1), VonDruckdatum))
            cmd.Parameters.AddWithValue("@Bis", If(BisDruckdatum > New Date(9999, 12, 30), New Date(9999, 12, 30), BisDruckdatum))
            DTAuftraege = New DataTable("Auftraege")
            Call New SqlClient.SqlDataAdapter(cmd).Fill(DTAuftraege)
            If DTAuftraege.Columns.Contains(GewaehlteSortierung) Then DTAuftraege.DefaultView.Sort = GewaehlteSortierung
            DTAuftraege = DTAuftraege.DefaultView.ToTable
        End Sub

        ''' <summary>
        ''' Brings the form type of the order lists and its templates into the database (missing rows only).
        ''' </summary>
        Public Shared Sub CreateFormulartypen()
            For Each V As DruckengineConst.Auftrag_Listenausdrucke_Vorlagen In [Enum].GetValues(GetType(DruckengineConst.Auftrag_Listenausdrucke_Vorlagen))
                clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(DruckengineConst.cAuftrag_Listenausdrucke, "Auftrag.Listenausdrucke", V, V.ToString, "Auftrag_" & V.ToString & ".lst")
            Next
        End Sub

    End Class

End Namespace
