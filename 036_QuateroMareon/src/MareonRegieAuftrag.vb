' Holds one KleinteilKopf row in properties named exactly like its columns. They are read and
' written by name through CallByName over the field arrays, so a new column needs both a property
' and its name in an array. Anlegen inserts a new head, Nachlesen reads one back, and Speichern
' and ZuordnungSpeichern update either the invoice fields or the link fields of the row with this
' Nummer. Positions are built from a basket's lines or read from KleinteilElemente, numbered from
' Positionen, and written one at a time through the position's own Anlegen.
Imports Quatero.WebService.TelbeNia
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.WebService.TelbeNia.WarenkorbXML

''' <summary>
''' The head of a small order (KleinteilKopf) made from or linked to a Mareon order, with its
''' positions (KleinteilElemente). The fields carry the names of their columns.
''' </summary>
Public Class MareonRegieAuftrag

    ''' <summary>KleinteilKopf.Art of a work order (Arbeitsauftrag).</summary>
    Private Const ART_ARBEITSAUFTRAG As Integer = 5

    ''' <summary>The head fields an order is created with.</summary>
    Protected Shared ReadOnly KopfFelder As String() = {"Rabatt", "Skonto", "SkontoZiel", "ZahlungZiel", "SonderBemerkung", "ArbeitsauftragBemerkung",
        "Erteilt_Am", "GegenKonto", "InterneInfo", "KundenNummer", "Anrede", "Name1", "Name2", "Strasse", "Land", "PLZ", "Ort", "Telefon", "Suchname",
        "Konto", "VertretenDurch", "B_KundenNummer", "B_Name1", "B_Name2", "B_Strasse", "B_Land", "B_PLZ", "B_Ort", "B_Telefon", "Beschreibung", "StundenberichtPDF"}
    ''' <summary>The Mareon link fields, written on creation and on linking (ZuordnungSpeichern).</summary>
    Protected Shared ReadOnly MareonFelder As String() = {"InterneInfo", "Mareon_Auftrag", "Mareon_AuftragsTyp", "Mareon_Schätzkosten", "Mareon_EPSchlüssel",
        "Mareon_JobNummer", "Mareon_RealJobNummer", "Mareon_Barcode", "Mareon_estg35a", "Mareon_Mieterschaden", "Mareon_Versicherungsfall",
        "Mareon_RealSubUNR", "Mareon_UNR", "Mareon_PN", "Mareon_SubUNR"}
    ''' <summary>The invoice fields the invoice exchange writes back (Speichern).</summary>
    Protected Shared ReadOnly RechnungsFelder As String() = {"Mareon_RechnungGesendet", "Mareon_InvoiceMareon", "Mareon_InvoiceAmount"}
    ''' <summary>
    ''' The union of the three arrays plus read-only extras. Distinct drops the second InterneInfo,
    ''' which is in both KopfFelder and MareonFelder, so the SELECT in Nachlesen names each column
    ''' once.
    ''' </summary>
    Private Shared ReadOnly LeseFelder As String() = KopfFelder.Concat(MareonFelder).Concat(RechnungsFelder).Concat(
        {"Mareon_RechnungsTyp", "RechnungNummer", "RechnungsDatum", "LeistungsDatum", "MWST", "MwstDruck", "GesamtBetrag"}).Distinct().ToArray()

    ''' <summary>
    ''' The key of the head row; every read, update and new position uses it as KopfNummer.
    ''' </summary>
    Public Property Nummer As String
    Public Property Rabatt As Double
    Public Property Skonto As Double
    Public Property SkontoZiel As Integer
    Public Property ZahlungZiel As Integer
    Public Property SonderBemerkung As String
    Public Property ArbeitsauftragBemerkung As String
    Public Property Erteilt_Am As Date
    Public Property GegenKonto As String
    Public Property InterneInfo As String
    Public Property KundenNummer As Integer
    Public Property Anrede As String
    Public Property Name1 As String
    Public Property Name2 As String
    Public Property Strasse As String
    Public Property Land As String
    Public Property PLZ As String
    Public Property Ort As String
    Public Property Telefon As String
    Public Property Suchname As String
    Public Property Konto As String
    Public Property VertretenDurch As String
    Public Property B_KundenNummer As Integer
    Public Property B_Name1 As String
    Public Property B_Name2 As String
    Public Property B_Strasse As String
    Public Property B_Land As String
    Public Property B_PLZ As String
    Public Property B_Ort As String
    Public Property B_Telefon As String
    Public Property Beschreibung As String
    Public Property StundenberichtPDF As String
    Public Property Mareon_Auftrag As Boolean
    Public Property Mareon_AuftragsTyp As String
    Public Property Mareon_Schätzkosten As Double
    Public Property Mareon_EPSchlüssel As String
    Public Property Mareon_JobNummer As String
    Public Property Mareon_RealJobNummer As String
    Public Property Mareon_Barcode As String
    Public Property Mareon_estg35a As Integer
    Public Property Mareon_Mieterschaden As Boolean
    Public Property Mareon_Versicherungsfall As Boolean
    Public Property Mareon_RealSubUNR As String
    Public Property Mareon_UNR As String
    Public Property Mareon_PN As String
    Public Property Mareon_SubUNR As String
    Public Property Mareon_RechnungGesendet As Boolean
    Public Property Mareon_InvoiceMareon As String
    Public Property Mareon_InvoiceAmount As Double
    Public Property Mareon_RechnungsTyp As String
    Public Property RechnungNummer As String
    Public Property RechnungsDatum As Date
    Public Property LeistungsDatum As Date
    Public Property MWST As Double
    Public Property MwstDruck As Integer
    Public Property GesamtBetrag As Double
    ''' <summary>
    ''' Filled by NeuePosition or PositionenNachlesen; its count or highest number sets the number
    ''' of the next position.
    ''' </summary>
    Public Property Positionen As New List(Of MareonRegieAuftragPosition)

    Public Sub New()
    End Sub

    Public Sub New(ByVal nNummer As String)
        Nummer = nNummer
    End Sub

    ''' <summary>
    ''' q is typed Object so that SqlShortInsert and SqlShortUpdate both pass through late binding.
    ''' Each name serves as the column and as the property read by CallByName, so a name without a
    ''' matching property fails at run time.
    ''' </summary>
    Private Sub FelderSetzen(ByVal q As Object, ByVal Felder As String())
        For Each f As String In Felder
            q.AddFeldWithValue(f, CallByName(Me, f, CallType.Get))
        Next
    End Sub

    ''' <summary>Creates the head as a work order under a new number of the small-order range and returns the number.</summary>
    Public Function Anlegen() As String
        Dim nk As New Nummernkreise With {.MeldungAusgeben = False, .NurVorschlag = False, .ManuelleNummer = False, .BelegArt = Nummernkreise.Beleg.KleinteileVorgang}
        nk.NeueNummer()
        Nummer = UtilString.NZ(nk.NeueBelegNummer)
        ' When the number range yields no number, the method returns "" and inserts nothing.
        If UtilString.IsStringLeer(Nummer) Then Return ""
        Dim q As New SqlShortInsert("KleinteilKopf")
        q.AddFeldWithValue("Nummer", Nummer)
        q.AddFeldWithValue("Art", ART_ARBEITSAUFTRAG)
        ' Stores the customer address group as its integer value.
        q.AddFeldWithValue("Gruppe", CInt(Adressen.Allgemein.AdrGruppe.Kunde))
        q.AddFeldWithValue("ErfassungsDatum", Date.Today)
        FelderSetzen(q, KopfFelder)
        ' Except leaves out the MareonFelder names already written through KopfFelder, so
        ' InterneInfo is added once; SQL Server rejects a column named twice in one INSERT.
        FelderSetzen(q, MareonFelder.Except(KopfFelder).ToArray())
        q.Execute()
        Return Nummer
    End Function

    Public Sub Nachlesen()
        Dim cmd = MareonConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT " & String.Join(", ", LeseFelder.Select(Function(f) "[" & f & "]")) & " FROM KleinteilKopf WHERE Nummer=@Nummer"
        ' A Nothing Nummer is sent as "". When no row matches, every property keeps its value.
        cmd.Parameters.AddWithValue("@Nummer", If(Nummer, ""))
        Dim dt As DataTable = MareonConnect.SqlConnector.GetData(cmd)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        For Each f As String In LeseFelder
            ' DBNull columns are skipped, so such a property keeps its previous or default value
            ' instead of being set from DBNull.
            If Not IsDBNull(dt.Rows(0)(f)) Then CallByName(Me, f, CallType.Let, dt.Rows(0)(f))
        Next
    End Sub

    Private Sub Aktualisieren(ByVal Felder As String())
        ' The filter is a literal with quotes doubled: Nummer O'1 gives Nummer='O''1', and a
        ' Nothing Nummer matches Nummer=''.
        Dim q As New SqlShortUpdate("KleinteilKopf", "Nummer='" & If(Nummer, "").Replace("'", "''") & "'")
        FelderSetzen(q, Felder)
        q.Execute()
    End Sub

    ''' <summary>Writes the invoice state the portal returned.</summary>
    Public Sub Speichern()
        Aktualisieren(RechnungsFelder)
    End Sub

    ''' <summary>Writes the Mareon link fields of an order linked to (or loosed from) a Mareon order.</summary>
    Public Sub ZuordnungSpeichern()
        Aktualisieren(MareonFelder)
    End Sub

    Public Function GetAuftragsTyp() As AuftragsTyp
        ' Any value other than the two known codes, Nothing included, counts as an order without a
        ' unit price agreement.
        Select Case Mareon_AuftragsTyp
            Case MareonAuftrag.AuftragsTypMitEPA_Kürzel : Return AuftragsTyp.AuftragmitEinheitspreisabkommen
            Case MareonAuftrag.AuftragsTypProjekt_Kürzel : Return AuftragsTyp.Projektauftrag
            Case Else : Return AuftragsTyp.AuftragohneEinheitspreisabkommen
        End Select
    End Function

    Private Function NeuePosition(ByVal p As WarenkorbPosition) As MareonRegieAuftragPosition
        ' The next number follows the in-memory count: with three positions in Positionen, the new
        ' one gets 4 as LaufendeNummer, PositionsNummer and Zähler alike.
        Dim n As Integer = Positionen.Count + 1
        Dim pos As New MareonRegieAuftragPosition With {.KopfNummer = Nummer, .LaufendeNummer = n, .PositionsNummer = n, .Zähler = n,
            .Text1 = p.Kurztext, .Langtext = p.Langtext, .Stueck = p.Menge, .MengenEinheit = p.MengenEinheitText, .ArtikelNummer = p.ArtikelNr,
            .BestellNummer = p.BestellNr, .HKZ = p.HKZ}
        ' Without a net price on the line (NettoPreisSpecified False), Vk1 keeps its default.
        If p.NettoPreisSpecified Then pos.Vk1 = p.NettoPreis
        ' Added to the list here, so the next call already counts this position.
        Positionen.Add(pos)
        Return pos
    End Function

    ''' <summary>The order's lines as article positions (orders without a unit price agreement).</summary>
    Public Sub PositionenAnlegen(ByVal Auftrag As WarenkorbXML.Warenkorb)
        ' Null entries in the array are skipped, and each line is written at once.
        For Each p As WarenkorbPosition In Auftrag.Position
            If p IsNot Nothing Then NeuePosition(p).Anlegen()
        Next
    End Sub

    ''' <summary>
    ''' The lines of an order with a unit price agreement: each keeps the agreement's key (the
    ''' dealer position number) as MatchCode and service key, lines with a price are fixed-price positions.
    ''' </summary>
    Public Sub FPAPositionenAnlegen(ByVal Auftrag As WarenkorbXML.Warenkorb)
        ' An order without lines creates no positions.
        If Auftrag.Position Is Nothing Then Exit Sub
        For Each p As WarenkorbPosition In Auftrag.Position
            If p Is Nothing Then Continue For
            Dim pos = NeuePosition(p)
            pos.MatchCode = p.HaendlerPositionsNr
            pos.Mareon_LeistungsSchlüssel = p.HaendlerPositionsNr
            ' Lines without a price become service positions.
            pos.ArtType = If(p.NettoPreisSpecified, MareonRegieAuftragPosition.ARTTYPE_FREIE_POSITION, MareonRegieAuftragPosition.ARTTYPE_DIENSTLEISTUNG_POSITION)
            pos.Anlegen()
        Next
    End Sub

    Public Sub PositionenNachlesen()
        ' Cleared first, so the list mirrors the table's rows in Zähler order.
        Positionen.Clear()
        Dim cmd = MareonConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT * FROM KleinteilElemente WHERE KopfNummer=@Nummer ORDER BY Zähler"
        cmd.Parameters.AddWithValue("@Nummer", If(Nummer, ""))
        ' Each field is read by column name, so every column named here has to exist in
        ' KleinteilElemente; a missing one throws from the DataRow indexer.
        For Each r As DataRow In MareonConnect.SqlConnector.GetData(cmd).Rows
            Positionen.Add(New MareonRegieAuftragPosition With {.KopfNummer = Nummer, .LaufendeNummer = UtilInt.NZ(r("LaufendeNummer")),
                .PositionsNummer = UtilInt.NZ(r("PositionsNummer")), .Zähler = UtilInt.NZ(r("Zähler")), .Text1 = UtilString.NZ(r("Text1")),
                .Text2 = UtilString.NZ(r("Text2")), .Text3 = UtilString.NZ(r("Text3")), .Langtext = UtilString.NZ(r("Langtext")),
                .Vk1 = UtilDouble.NZ(r("Vk1")), .MengenEinheit = UtilString.NZ(r("MengenEinheit")), .Mareon_LeistungsSchlüssel = UtilString.NZ(r("Mareon_LeistungsSchlüssel")),
                .MWST = UtilString.NZ(r("Mwst")), .BestellNummer = UtilString.NZ(r("BestellNummer")), .ArtikelNummer = UtilString.NZ(r("ArtikelNummer")),
                .Stueck = UtilDouble.NZ(r("Stueck")), .Para35Anteil = UtilDouble.NZ(r("Para35Anteil")), .Kennziffer = UtilString.NZ(r("Kennziffer")),
                .MatchCode = UtilString.NZ(r("MatchCode")), .Rabatt = UtilDouble.NZ(r("Rabatt")), .HKZ = UtilString.NZ(r("HKZ"))})
        Next
    End Sub

    ''' <summary>Adds one position over Betrag that evens the order out with the portal's total; FreiePosition sends its price as a fixed price.</summary>
    Public Sub AusgleichsPositionAnlegen(ByVal Betrag As Double, ByVal FreiePosition As Boolean)
        ' Loads the stored positions when none are in memory, so the new number follows those
        ' already in the table.
        If Positionen.Count = 0 Then PositionenNachlesen()
        ' Uses the highest LaufendeNummer, not the count, so gaps cause no duplicate: with numbers
        ' 1, 2 and 5 the new position gets 6, and with no positions at all it gets 1.
        Dim n As Integer = If(Positionen.Count = 0, 1, Positionen.Max(Function(p) p.LaufendeNummer) + 1)
        Dim pos As New MareonRegieAuftragPosition With {.KopfNummer = Nummer, .LaufendeNummer = n, .PositionsNummer = n, .Zähler = n,
            .Text1 = "Ausgleichsposition Mareon", .Vk1 = Math.Round(Betrag, 2), .Stueck = 1,
            .ArtType = If(FreiePosition, MareonRegieAuftragPosition.ARTTYPE_FREIE_POSITION, "")}
        pos.Anlegen()
        ' Joins the list only after it has been written, unlike positions made through
        ' NeuePosition.
        Positionen.Add(pos)
    End Sub

End Class
