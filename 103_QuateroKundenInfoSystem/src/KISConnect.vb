' Builds and runs the SQL queries the customer information tree needs for one address, and returns
' counts, sums, DataTables or lists of KIS item objects. Each query starts from NeuerBefehl, which
' binds the address number as @KdNr. ArtikelFilter can append an EXISTS clause over the document's
' position table, joined to this computer's KIS_ArtikelAuswahl rows that are marked Ausgewählt.
' The article search must run in order: KISArtikelSuchen clears and refills that table,
' KISArtikelSuche_Auswählen marks rows, and only after that do filtered queries or
' KISArtikelSuche_GetAuswahl see a choice. The Get...Liste functions return the raw table, and the
' matching Get... functions map its rows to objects.
Imports System.Data.SqlClient
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datentypen

''' <summary>
''' Reads what the customer information shows about one address: its orders, small orders, cash
''' receipts, price comparisons, debtors, creditors, purchase orders, appointments and letters.
''' The shared connector and the cash turnover come from the base class in 050; the class is
''' also the one 050's KISConnect loads from this assembly by name.
''' With the article filter on, a query keeps only the documents that hold one of the articles
''' chosen in KISArtikelSuche (table KIS_ArtikelAuswahl, one list per computer).
''' </summary>
Public Class KISConnect
    Inherits Allgemein.KISConnect

    ''' <summary>
    ''' Chooses which condition BestellungenBedingung puts on BestellKopf: the address as supplier,
    ''' or as customer of a linked order or small order.
    ''' </summary>
    Public Enum GetBestellungenOption
        Lieferant
        Projekt
        Regie
    End Enum

    ''' <summary>
    ''' An article chosen in the article search dialog.
    ''' </summary>
    Public Class KISArtikel
        Public Property HKZ As String
        Public Property BestellNr As String
    End Class

    ''' <summary>
    ''' Result of GetBestellungenSummen. Its amounts and quotes stay 0 when the query yields no row
    ''' or when the order sums are 0.
    ''' </summary>
    Public Class BestellungenSummenResult
        Public Property SummeBestellungen As Double
        Public Property SummeBestellungenJahr As Double
        Public Property SummePreisanfragen As Double
        Public Property SummePreisanfragenJahr As Double
        Public Property SummeReklamationen As Double
        Public Property SummeReklamationenJahr As Double
        Public Property ReklamationsQuote As Double
        Public Property ReklamationsQuoteJahr As Double
    End Class

    ''' <summary>
    ''' These booking kinds count as invoice amount. They are booked negative, so the queries negate
    ''' their sum. The text starts with the column name, so it can follow an alias, as in "b." &amp;
    ''' BUCHUNG_RECHNUNG, or stand alone inside a CASE.
    ''' </summary>
    Private Const BUCHUNG_RECHNUNG As String = "KontoEvrovan IN ('Schlussrechnung','Abschlagrechnung','Gutschrift')"

#Region "Hilfsfunktionen"

    Private Shared Function NeuerBefehl(ByVal Sql As String, ByVal KdNr As Integer) As SqlCommand
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        cmd.CommandText = Sql
        cmd.Parameters.AddWithValue("@KdNr", KdNr)
        Return cmd
    End Function

    ''' <summary>
    ''' Returns an empty table instead of Nothing, so callers can read Rows.Count and loop without a
    ''' null check.
    ''' </summary>
    Private Shared Function Tabelle(ByVal cmd As SqlCommand) As DataTable
        Dim dt As DataTable = SqlConnector.GetData(cmd)
        If dt Is Nothing Then dt = New DataTable
        Return dt
    End Function

    ''' <summary>
    ''' Opens the connection only when it is not open yet, so the command can also run on a
    ''' connection that is already open.
    ''' </summary>
    Private Shared Sub Ausführen(ByVal cmd As SqlCommand)
        If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Reads the query's single value as a Double. The count functions turn it back into an Integer
    ''' with CInt.
    ''' </summary>
    Private Shared Function Wert(ByVal cmd As SqlCommand) As Double
        Return UtilDouble.NZ(SqlConnector.GetOneValue(cmd))
    End Function

    ''' <summary>
    ''' The condition that a document holds one of the chosen articles: Positionen is the
    ''' position table (alias p), Verknüpfung joins it to the document.
    ''' </summary>
    Private Shared Function ArtikelFilter(ByVal cmd As SqlCommand, ByVal MitArtikelSucheFilter As Boolean, ByVal Positionen As String, ByVal Verknüpfung As String, Optional ByVal BestellNrSpalte As String = "p.BestellNummer") As String
        ' Without the filter the clause is empty and the query stays unchanged.
        If Not MitArtikelSucheFilter Then Return ""
        ' The parameter is added only once. Several filter clauses in one command, as in
        ' KISArtikelSuche_GetAuswahl, then share it instead of declaring it twice.
        If Not cmd.Parameters.Contains("@KIS_ComputerID") Then cmd.Parameters.AddWithValue("@KIS_ComputerID", SqlConnector.GetSqlComputerId)
        ' Example: Positionen "KleinteilElemente" and Verknüpfung "p.KopfNummer=k.Nummer" give "
        ' AND EXISTS (SELECT 1 FROM KleinteilElemente p INNER JOIN KIS_ArtikelAuswahl s ON
        ' s.HKZ=p.HKZ AND s.BestellNr=p.BestellNummer WHERE p.KopfNummer=k.Nummer AND
        ' s.ComputerID=@KIS_ComputerID AND s.Ausgewählt=1) ". BestellNrSpalte exists because the
        ' position tables name this column differently.
        Return String.Format(" AND EXISTS (SELECT 1 FROM {0} p INNER JOIN KIS_ArtikelAuswahl s ON s.HKZ=p.HKZ AND s.BestellNr={2} " &
                             "WHERE {1} AND s.ComputerID=@KIS_ComputerID AND s.Ausgewählt=1) ", Positionen, Verknüpfung, BestellNrSpalte)
    End Function

#End Region

#Region "Umsatz"

    ''' <summary>
    ''' Net turnover of the customer: the invoices of the debtor ledger (credit notes subtract)
    ''' and, with MitKasse, the cash sales; a range limits both to its dates.
    ''' </summary>
    Public Shared Function GetGesamtUmsatzKunde(ByVal Adr As Adresse, ByVal DatumEingrenzung As DateRange, ByVal MitDebitoren As Boolean, ByVal MitKasse As Boolean) As Double
        ' Stays 0 when MitDebitoren is off, so the result is then only the cash part.
        Dim Umsatz As Double
        If MitDebitoren Then
            ' Each invoice booking is made net by its invoice's VAT rate, with a missing rate
            ' counted as 0, and the sum is negated. Example: a booking of -119 with UST 19 gives
            ' -119*100/119 = -100, negated to 100. A credit note booked as +119 subtracts 100.
            Dim cmd As SqlCommand = NeuerBefehl("SELECT ISNULL(SUM(b.Betrag * 100 / (100 + ISNULL(r.UST, 0))), 0) * -1 FROM DebiVerw_Buchungen b " &
                                                "INNER JOIN DebiVerw_Rechnungen r ON r.RechNr=b.RechNr WHERE r.KdNr=@KdNr AND b." & BUCHUNG_RECHNUNG, Adr.Nummer)
            If DatumEingrenzung IsNot Nothing Then
                ' BETWEEN includes both ends, and RechDatum is compared with Von and Bis exactly
                ' as given, including any time part.
                cmd.CommandText &= " AND r.RechDatum BETWEEN @Von AND @Bis"
                cmd.Parameters.AddWithValue("@Von", DatumEingrenzung.Von)
                cmd.Parameters.AddWithValue("@Bis", DatumEingrenzung.Bis)
            End If
            Umsatz = Wert(cmd)
        End If
        ' The same DatumEingrenzung, possibly Nothing, is passed on to the base class's
        ' GetKasseJahresUmsatz.
        If MitKasse Then Umsatz += GetKasseJahresUmsatz(Adr, DatumEingrenzung)
        Return Umsatz
    End Function

#End Region

#Region "Projektaufträge"

    Public Shared Function GetAnzahlProjektaufträge(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As Integer
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        ' DISTINCT counts each order once, even though Auftrag_Adr can hold several address rows
        ' per order (groups, statuses).
        cmd.CommandText = "SELECT COUNT(DISTINCT a.AuftragNr) FROM Auftrag_Adr a WHERE a.AdrNummer=@KdNr" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "Auftrag_Positionen", "p.AuftragNr=a.AuftragNr")
        Return CInt(Wert(cmd))
    End Function

    ''' <summary>
    ''' One row per order of the customer with its invoice and site address; Art limits the list
    ''' to the orders whose current status is that document kind unless it is Alle.
    ''' </summary>
    Public Shared Function GetProjektaufträgeListe(ByVal Adr As Adresse, ByVal Art As KISProjektauftrag.ProjektArt.ProjektStatus, ByVal MitArtikelSucheFilter As Boolean, ByVal AlleStatusAnzeigen As Boolean) As DataTable
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        ' Join r picks the invoice address (Gruppe 1) and join b the site address (Gruppe 2), each
        ' for the order's current status and with an empty SonstKey. The INNER JOIN drops orders
        ' that have no invoice address row for that status. The LEFT JOIN leaves the B_ columns
        ' null when there is no site address.
        cmd.CommandText = "SELECT a.AuftragNr AS ProjektNr, a.Datum, a.Status, r.Name1, r.Straße AS Strasse, r.PLZ, r.Ort, r.Bemerkung, " &
                          "b.Name1 AS B_Name1, b.Straße AS B_Strasse, b.PLZ AS B_PLZ, b.Ort AS B_Ort, b.Bemerkung AS B_Bemerkung " &
                          "FROM Auftrag a INNER JOIN Auftrag_Adr r ON r.AuftragNr=a.AuftragNr AND r.Gruppe=1 AND r.AuftragStatus=a.Status AND r.SonstKey='' " &
                          "LEFT JOIN Auftrag_Adr b ON b.AuftragNr=a.AuftragNr AND b.Gruppe=2 AND b.AuftragStatus=a.Status AND b.SonstKey='' " &
                          "WHERE r.AdrNummer=@KdNr" & ArtikelFilter(cmd, MitArtikelSucheFilter, "Auftrag_Positionen", "p.AuftragNr=a.AuftragNr")
        ' Art is compared with a.Status by its integer value, so the enum values must match the
        ' stored status codes.
        If Art <> KISProjektauftrag.ProjektArt.ProjektStatus.Alle Then
            cmd.CommandText &= " AND a.Status=@Status"
            cmd.Parameters.AddWithValue("@Status", CInt(Art))
        End If
        cmd.CommandText &= " ORDER BY a.Datum DESC"
        Return Tabelle(cmd)
    End Function

#End Region

#Region "Regieaufträge"

    Public Shared Function GetAnzahlRegieaufträge(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As Integer
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        ' Counts every small order of the customer, of any kind.
        cmd.CommandText = "SELECT COUNT(*) FROM KleinteilKopf k WHERE k.KundenNummer=@KdNr" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "KleinteilElemente", "p.KopfNummer=k.Nummer")
        Return CInt(Wert(cmd))
    End Function

    ''' <summary>
    ''' Sum of the positions (quantity times price less rebate) of the customer's small orders;
    ''' Art -1 takes every kind, an empty Nummer every order.
    ''' </summary>
    Public Shared Function GetRegieJahresUmsatz(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean, ByVal Art As Integer, ByVal Nummer As String) As Double
        Return GetRegieJahresUmsatz(Adr.Nummer, MitArtikelSucheFilter, Art, Nummer)
    End Function

    ''' <summary>
    ''' This Integer overload does the work; the Adresse overload passes only Adr.Nummer.
    ''' </summary>
    Public Shared Function GetRegieJahresUmsatz(ByVal AdrNummer As Integer, ByVal MitArtikelSucheFilter As Boolean, ByVal Art As Integer, ByVal Nummer As String) As Double
        Dim cmd As SqlCommand = NeuerBefehl("", AdrNummer)
        ' Per position: quantity times Vk1 times (100 - Rabatt)/100, with nulls as 0. Example: 3
        ' pieces at 20 with 10 % rebate give 3*20*90/100 = 54. The filter here joins on the
        ' position itself, so only positions that hold a chosen article are summed, not whole
        ' orders.
        cmd.CommandText = "SELECT SUM(ISNULL(e.Stueck, 0) * ISNULL(e.Vk1, 0) * (100 - ISNULL(e.Rabatt, 0)) / 100) FROM KleinteilElemente e " &
                          "INNER JOIN KleinteilKopf k ON k.Nummer=e.KopfNummer WHERE k.KundenNummer=@KdNr AND (@Art=-1 OR k.Art=@Art) AND (@Nummer='' OR k.Nummer=@Nummer)" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "KleinteilElemente", "p.KopfNummer=e.KopfNummer AND p.LaufendeNummer=e.LaufendeNummer")
        ' Parameters can be added after the text is built because they are bound by name. @Art -1
        ' and an empty @Nummer switch their conditions off.
        cmd.Parameters.AddWithValue("@Art", Art)
        cmd.Parameters.AddWithValue("@Nummer", UtilString.NZ(Nummer))
        Return Wert(cmd)
    End Function

    Public Shared Function GetRegieArtenZuKunde(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As List(Of KISRegieauftrag.RegieArt)
        Return GetRegieArtenZuKunde(Adr.Nummer, MitArtikelSucheFilter)
    End Function

    Public Shared Function GetRegieArtenZuKunde(ByVal AdrNummer As Integer, ByVal MitArtikelSucheFilter As Boolean) As List(Of KISRegieauftrag.RegieArt)
        Dim cmd As SqlCommand = NeuerBefehl("", AdrNummer)
        ' ISNULL(k.Art, 0) puts orders without a kind into kind 0. GetRegieaufträgeZuKundeUndArt
        ' uses the same expression, so the counts and the lists agree.
        cmd.CommandText = "SELECT ISNULL(k.Art, 0) AS Art, COUNT(*) AS Anzahl FROM KleinteilKopf k WHERE k.KundenNummer=@KdNr" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "KleinteilElemente", "p.KopfNummer=k.Nummer") &
                          " GROUP BY ISNULL(k.Art, 0) ORDER BY ISNULL(k.Art, 0)"
        Dim Arten As New List(Of KISRegieauftrag.RegieArt)
        For Each rw As DataRow In Tabelle(cmd).Rows
            ' One RegieArt is created per kind found, carrying how many orders of that kind exist;
            ' kinds without orders get no entry.
            Arten.Add(New KISRegieauftrag.RegieArt(UtilInt.NZ(rw("Art"))) With {.AnzahlVorhanden = UtilInt.NZ(rw("Anzahl"))})
        Next
        Return Arten
    End Function

    Public Shared Function GetRegieaufträgeZuKundeUndArt(ByVal Adr As Adresse, ByVal Art As Integer, ByVal MitArtikelSucheFilter As Boolean) As List(Of KISRegieauftrag)
        Return GetRegieaufträgeZuKundeUndArt(Adr.Nummer, Art, MitArtikelSucheFilter)
    End Function

    Public Shared Function GetRegieaufträgeZuKundeUndArt(ByVal AdrNummer As Integer, ByVal Art As Integer, ByVal MitArtikelSucheFilter As Boolean) As List(Of KISRegieauftrag)
        Dim cmd As SqlCommand = NeuerBefehl("", AdrNummer)
        cmd.CommandText = "SELECT k.Nummer, k.Art, k.AngebotsNummer, k.LieferscheinNummer, k.RechnungNummer, k.ErfassungsDatum, k.RechnungsDatum, k.InterneInfo " &
                          "FROM KleinteilKopf k WHERE k.KundenNummer=@KdNr AND ISNULL(k.Art, 0)=@Art" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "KleinteilElemente", "p.KopfNummer=k.Nummer") & " ORDER BY k.ErfassungsDatum DESC"
        cmd.Parameters.AddWithValue("@Art", Art)
        Dim Aufträge As New List(Of KISRegieauftrag)
        For Each rw As DataRow In Tabelle(cmd).Rows
            ' The number by kind is the offer, delivery note or invoice number the order carries.
            Dim NummerNachArt As String = UtilString.NZ(rw("RechnungNummer"))
            ' The invoice number wins, then the delivery note number, then the offer number. For
            ' example, an order that carries only an offer number shows that number.
            If UtilString.IsStringLeer(NummerNachArt) Then NummerNachArt = UtilString.NZ(rw("LieferscheinNummer"))
            If UtilString.IsStringLeer(NummerNachArt) Then NummerNachArt = UtilString.NZ(rw("AngebotsNummer"))
            ' Null dates become 12/31/1899, the same default KISBrief uses.
            Aufträge.Add(New KISRegieauftrag(UtilString.NZ(rw("Nummer"))) With {
                         .Art = UtilInt.NZ(rw("Art")), .NummerNachArt = NummerNachArt, .InterneInfo = UtilString.NZ(rw("InterneInfo")),
                         .ErfassungsDatum = UtilDate.NZ(rw("ErfassungsDatum"), #12/31/1899#), .RechnungsDatum = UtilDate.NZ(rw("RechnungsDatum"), #12/31/1899#)})
        Next
        Return Aufträge
    End Function

    Public Shared Function GetRegieaufträgeListe(ByVal Adr As Adresse, ByVal Art As Integer, ByVal MitArtikelSucheFilter As Boolean) As DataTable
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        ' Betrag is a subquery over all positions of the order, using the same formula as
        ' GetRegieJahresUmsatz. The article filter therefore only decides which orders appear, not
        ' what is summed. Betrag is null for orders without positions.
        cmd.CommandText = "SELECT k.Nummer, k.Art, k.Bezeichnung, k.ErfassungsDatum AS Datum, k.RechnungNummer, k.RechnungsDatum, k.InterneInfo, " &
                          "(SELECT SUM(ISNULL(e.Stueck, 0) * ISNULL(e.Vk1, 0) * (100 - ISNULL(e.Rabatt, 0)) / 100) FROM KleinteilElemente e WHERE e.KopfNummer=k.Nummer) AS Betrag " &
                          "FROM KleinteilKopf k WHERE k.KundenNummer=@KdNr AND (@Art=-1 OR ISNULL(k.Art, 0)=@Art)" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "KleinteilElemente", "p.KopfNummer=k.Nummer") & " ORDER BY k.ErfassungsDatum DESC"
        cmd.Parameters.AddWithValue("@Art", Art)
        Return Tabelle(cmd)
    End Function

#End Region

#Region "Kassenbelege"

    ''' <summary>
    ''' Receipt total as quantity times VK over its entries. It refers to alias b, so it works only
    ''' in queries over KassenBelege b.
    ''' </summary>
    Private Const KASSE_BETRAG As String = "(SELECT SUM(ISNULL(v.Menge, 0) * ISNULL(v.VK, 0)) FROM KassenVorgänge v WHERE v.KassenNr=b.KassenNr AND v.BelegNr=b.BelegNr)"

    Public Shared Function GetAnzahlKassenbelege(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As Integer
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        ' Receipts are matched on both the number and the group of the address. Cash entries name
        ' the article number column BestellNr, hence the last argument.
        cmd.CommandText = "SELECT COUNT(*) FROM KassenBelege b WHERE b.AdrNummer=@KdNr AND b.AdrGruppe=@Gruppe" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "KassenVorgänge", "p.KassenNr=b.KassenNr AND p.BelegNr=b.BelegNr", "p.BestellNr")
        cmd.Parameters.AddWithValue("@Gruppe", CInt(Adr.Gruppe))
        Return CInt(Wert(cmd))
    End Function

    Public Shared Function GetKassenBelegeListe(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As DataTable
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        cmd.CommandText = "SELECT b.KassenNr, b.BelegNr, b.Datum, " & KASSE_BETRAG & " AS ZahlungsBetrag FROM KassenBelege b " &
                          "WHERE b.AdrNummer=@KdNr AND b.AdrGruppe=@Gruppe" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "KassenVorgänge", "p.KassenNr=b.KassenNr AND p.BelegNr=b.BelegNr", "p.BestellNr") &
                          " ORDER BY b.Datum DESC"
        cmd.Parameters.AddWithValue("@Gruppe", CInt(Adr.Gruppe))
        Return Tabelle(cmd)
    End Function

    Public Shared Function GetKassenBelege(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As List(Of KISKassenbeleg)
        Dim Belege As New List(Of KISKassenbeleg)
        ' Built from GetKassenBelegeListe, so the list and the objects hold the same receipts in
        ' the same order.
        For Each rw As DataRow In GetKassenBelegeListe(Adr, MitArtikelSucheFilter).Rows
            Belege.Add(New KISKassenbeleg(UtilInt.NZ(rw("KassenNr")), UtilInt.NZ(rw("BelegNr"))) With {
                       .Datum = UtilDate.NZ(rw("Datum")), .ZahlungsBetrag = UtilDouble.NZ(rw("ZahlungsBetrag"))})
        Next
        Return Belege
    End Function

#End Region

#Region "Preisspiegel"

    Public Shared Function GetAnzahlPreisspiegelVorgänge(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As Integer
        ' Counts by loading the whole list, so the count and the list apply the same filter.
        Return GetPreisspiegelVorgängeListe(Adr, MitArtikelSucheFilter).Rows.Count
    End Function

    Public Shared Function GetPreisspiegelVorgängeListe(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As DataTable
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        cmd.CommandText = "SELECT k.Nummer, k.Bezeichnung, k.ErfassungsDatum AS Datum FROM PreisSpiegelKopf k WHERE k.KundenNummer=@KdNr" &
                          ArtikelFilter(cmd, MitArtikelSucheFilter, "PreisSpiegelElemente", "p.KopfNummer=k.Nummer") & " ORDER BY k.ErfassungsDatum DESC"
        Return Tabelle(cmd)
    End Function

    Public Shared Function GetPreisspiegelVorgänge(ByVal Adr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As List(Of KISPreisspiegelVorgang)
        Dim Vorgänge As New List(Of KISPreisspiegelVorgang)
        For Each rw As DataRow In GetPreisspiegelVorgängeListe(Adr, MitArtikelSucheFilter).Rows
            Vorgänge.Add(New KISPreisspiegelVorgang(UtilString.NZ(rw("Nummer"))) With {
                         .Bezeichnung = UtilString.NZ(rw("Bezeichnung")), .ErfassungsDatum = UtilDate.NZ(rw("Datum"))})
        Next
        Return Vorgänge
    End Function

#End Region

#Region "Debitoren"

    Public Shared Function GetAnzahlDebitoren(ByVal Adr As Adresse) As Integer
        ' Not narrowed by the article filter; the debtor and creditor functions take no such
        ' parameter.
        Return CInt(Wert(NeuerBefehl("SELECT COUNT(*) FROM DebiVerw_Rechnungen WHERE KdNr=@KdNr", Adr.Nummer)))
    End Function

    ''' <summary>
    ''' Open amount of all the customer's invoices: per invoice the negated sum of the bookings
    ''' that count for it (as DebitorBase.GetOPBetrag), added up.
    ''' </summary>
    Public Shared Function GetDebitorenOffenKunde(ByVal Adr As Adresse) As Double
        ' Example: an invoice booked -500 and a flagged payment of +300 sum to -200, which is
        ' shown as 200 open.
        Return Wert(NeuerBefehl("SELECT ISNULL(SUM(b.Betrag), 0) * -1 FROM DebiVerw_Buchungen b INNER JOIN DebiVerw_Rechnungen r ON r.RechNr=b.RechNr " &
                                "WHERE r.KdNr=@KdNr AND b.OPBerechnung=1", Adr.Nummer))
    End Function

    ''' <summary>
    ''' One row per invoice of the customer: amounts from its bookings (invoices are booked
    ''' negative, payments and deductions positive), net through the invoice's VAT rate.
    ''' </summary>
    Public Shared Function GetDebitorenListe(ByVal Adr As Adresse) As DataTable
        ' Subquery x groups all bookings by invoice and picks each amount with a CASE per booking
        ' kind. Invoice kinds and revenue parts are negated to show positive, while payment kinds
        ' keep their sign. Net and VAT come from the gross: gross 119 at UST 19 gives net 100 and
        ' VAT 19. The LEFT JOIN keeps invoices without bookings, whose x columns are then null.
        ' ZahlDatum is the latest payment date, and Gutschriften counts credit-note bookings.
        Return Tabelle(NeuerBefehl(
            "SELECT r.RechNr, r.KdNr, r.VorgNr, r.RechDatum, x.Bruttobetrag * 100 / (100 + ISNULL(r.UST, 0)) AS Nettobetrag, " &
            "x.Bruttobetrag - x.Bruttobetrag * 100 / (100 + ISNULL(r.UST, 0)) AS USTBetrag, x.Bruttobetrag, x.ZahlDatum, " &
            "x.ZahlungGebucht, x.SkontoGebucht, x.MinderungGebucht, x.SicherheitGebucht, x.MahngebührGebucht, x.OPBetrag, " &
            "x.Material, x.Lohn, x.Wartung, x.Sonderwartung, x.Fremdleistung, x.Gutschriften, r.Sachbearbeiter " &
            "FROM DebiVerw_Rechnungen r LEFT JOIN (SELECT RechNr, " &
            "ISNULL(SUM(CASE WHEN " & BUCHUNG_RECHNUNG & " THEN -Betrag END), 0) AS Bruttobetrag, " &
            "MAX(CASE WHEN KontoEvrovan='Zahlungseingang' THEN Datum END) AS ZahlDatum, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Zahlungseingang' THEN Betrag END), 0) AS ZahlungGebucht, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Skonto' THEN Betrag END), 0) AS SkontoGebucht, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Minderung' THEN Betrag END), 0) AS MinderungGebucht, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Sicherheit' THEN Betrag END), 0) AS SicherheitGebucht, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Mahngebühr' THEN Betrag END), 0) AS MahngebührGebucht, " &
            "ISNULL(SUM(CASE WHEN OPBerechnung=1 THEN Betrag END), 0) * -1 AS OPBetrag, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Material' THEN -Betrag END), 0) AS Material, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Lohn' THEN -Betrag END), 0) AS Lohn, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Wartung' THEN -Betrag END), 0) AS Wartung, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Sonderwartung' THEN -Betrag END), 0) AS Sonderwartung, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Fremdleistung' THEN -Betrag END), 0) AS Fremdleistung, " &
            "COUNT(CASE WHEN KontoEvrovan='Gutschrift' THEN 1 END) AS Gutschriften " &
            "FROM DebiVerw_Buchungen GROUP BY RechNr) x ON x.RechNr=r.RechNr WHERE r.KdNr=@KdNr ORDER BY r.RechDatum DESC", Adr.Nummer))
    End Function

    Public Shared Function GetDebitoren(ByVal Adr As Adresse) As List(Of KISDebitor)
        Dim Debitoren As New List(Of KISDebitor)
        For Each rw As DataRow In GetDebitorenListe(Adr).Rows
            ' IsGutschrift is true when the invoice has at least one credit-note booking.
            Debitoren.Add(New KISDebitor(UtilString.NZ(rw("RechNr"))) With {
                          .KdNr = UtilInt.NZ(rw("KdNr")), .RechDatum = UtilDate.NZ(rw("RechDatum")),
                          .IsGutschrift = UtilInt.NZ(rw("Gutschriften")) > 0,
                          .BetragBrutto = UtilDouble.NZ(rw("Bruttobetrag")), .BetragNetto = UtilDouble.NZ(rw("Nettobetrag"))})
        Next
        Return Debitoren
    End Function

#End Region

#Region "Kreditoren"

    Public Shared Function GetAnzahlKreditoren(ByVal Adr As Adresse) As Integer
        ' For creditors the address number is compared with LiefNr.
        Return CInt(Wert(NeuerBefehl("SELECT COUNT(*) FROM KrediVerw_Rechnungen WHERE LiefNr=@KdNr", Adr.Nummer)))
    End Function

    Public Shared Function GetKreditorenOffenLieferant(ByVal Adr As Adresse) As Double
        ' Negated sum of the flagged bookings over all the supplier's invoices, read straight from
        ' the bookings by LiefNr without the invoice table.
        Return Wert(NeuerBefehl("SELECT ISNULL(SUM(Betrag), 0) * -1 FROM KrediVerw_Buchungen WHERE LiefNr=@KdNr AND OPBerechnung=1", Adr.Nummer))
    End Function

    Public Shared Function GetKreditorenListe(ByVal Adr As Adresse) As DataTable
        ' Same scheme as GetDebitorenListe, applied to supplier invoices. Bookings are grouped and
        ' joined by both RechNr and LiefNr, so equal invoice numbers of different suppliers stay
        ' apart. Incoming invoices and credit notes together make up the gross amount.
        Return Tabelle(NeuerBefehl(
            "SELECT r.RechNr, r.LiefNr, r.BelegNr, r.RechDatum, r.ValutaDatum, x.Bruttobetrag * 100 / (100 + r.UST) AS Nettobetrag, " &
            "x.Bruttobetrag - x.Bruttobetrag * 100 / (100 + r.UST) AS USTBetrag, x.Bruttobetrag, x.ZahlungGebucht, x.SkontoGebucht, " &
            "x.MinderungGebucht, x.OPBetrag, x.Gutschriften, r.Kommission, r.Sachbearbeiter " &
            "FROM KrediVerw_Rechnungen r LEFT JOIN (SELECT RechNr, LiefNr, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan IN ('Eingangsrechnung','Gutschrift') THEN -Betrag END), 0) AS Bruttobetrag, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Zahlungsausgang' THEN Betrag END), 0) AS ZahlungGebucht, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Skonto' THEN Betrag END), 0) AS SkontoGebucht, " &
            "ISNULL(SUM(CASE WHEN KontoEvrovan='Minderung' THEN Betrag END), 0) AS MinderungGebucht, " &
            "ISNULL(SUM(CASE WHEN OPBerechnung=1 THEN Betrag END), 0) * -1 AS OPBetrag, " &
            "COUNT(CASE WHEN KontoEvrovan='Gutschrift' THEN 1 END) AS Gutschriften " &
            "FROM KrediVerw_Buchungen GROUP BY RechNr, LiefNr) x ON x.RechNr=r.RechNr AND x.LiefNr=r.LiefNr WHERE r.LiefNr=@KdNr ORDER BY r.RechDatum DESC", Adr.Nummer))
    End Function

    Public Shared Function GetKreditoren(ByVal Adr As Adresse) As List(Of KISKreditor)
        Dim Kreditoren As New List(Of KISKreditor)
        For Each rw As DataRow In GetKreditorenListe(Adr).Rows
            ' KISKreditor is keyed by invoice number and supplier number together, matching the
            ' join above.
            Kreditoren.Add(New KISKreditor(UtilString.NZ(rw("RechNr")), UtilInt.NZ(rw("LiefNr"))) With {
                           .RechDatum = UtilDate.NZ(rw("RechDatum")), .IsGutschrift = UtilInt.NZ(rw("Gutschriften")) > 0,
                           .BetragBrutto = UtilDouble.NZ(rw("Bruttobetrag")), .BetragNetto = UtilDouble.NZ(rw("Nettobetrag"))})
        Next
        Return Kreditoren
    End Function

#End Region

#Region "Bestellungen"

    ''' <summary>
    ''' Lieferant: the orders placed with the address as supplier; Projekt and Regie: the orders
    ''' whose elements are linked (Bestellwesen_OÜ_Link, kind P or R) to an order or small order
    ''' of the address as customer.
    ''' </summary>
    Private Shared Function BestellungenBedingung(ByVal cmd As SqlCommand, ByVal BArt As GetBestellungenOption, ByVal MitArtikelSucheFilter As Boolean) As String
        Dim Bedingung As String
        Select Case BArt
            Case GetBestellungenOption.Lieferant
                Bedingung = "k.KundenNummer=@KdNr"
            Case GetBestellungenOption.Projekt
                ' Matches any address row of the linked order, whatever its group or status.
                Bedingung = "EXISTS (SELECT 1 FROM Bestellwesen_OÜ_Link l INNER JOIN Auftrag_Adr a ON a.AuftragNr=l.ProjektNr " &
                            "WHERE l.KopfNummer=k.Nummer AND l.Art='P' AND a.AdrNummer=@KdNr)"
            ' Case Else covers Regie and any other value.
            Case Else
                Bedingung = "EXISTS (SELECT 1 FROM Bestellwesen_OÜ_Link l INNER JOIN KleinteilKopf r ON r.Nummer=l.ProjektNr " &
                            "WHERE l.KopfNummer=k.Nummer AND l.Art='R' AND r.KundenNummer=@KdNr)"
        End Select
        ' Order elements name the article number column Bestellnummer.
        Return Bedingung & ArtikelFilter(cmd, MitArtikelSucheFilter, "BestellElemente", "p.KopfNummer=k.Nummer", "p.Bestellnummer")
    End Function

    Public Shared Function GetBestellungenListe(ByVal Adr As Adresse, ByVal BArt As GetBestellungenOption, ByVal MitArtikelSucheFilter As Boolean) As DataTable
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        ' BestellungenBedingung adds the filter parameter to cmd while the text is built, which is
        ' why cmd must exist before its text.
        cmd.CommandText = "SELECT k.Nummer, k.Art, k.Bezeichnung, k.BestellDatum AS Datum, k.BestellStatus, k.KommissionsNr, k.BestellBetrag " &
                          "FROM BestellKopf k WHERE " & BestellungenBedingung(cmd, BArt, MitArtikelSucheFilter) & " ORDER BY k.BestellDatum DESC"
        Return Tabelle(cmd)
    End Function

    Public Shared Function GetBestellungen(ByVal Adr As Adresse, ByVal BArt As GetBestellungenOption, ByVal MitArtikelSucheFilter As Boolean) As List(Of KISBestellung)
        Dim Bestellungen As New List(Of KISBestellung)
        For Each rw As DataRow In GetBestellungenListe(Adr, BArt, MitArtikelSucheFilter).Rows
            Bestellungen.Add(New KISBestellung(UtilString.NZ(rw("Nummer"))) With {
                             .Bezeichnung = UtilString.NZ(rw("Bezeichnung")), .BestellDatum = UtilDate.NZ(rw("Datum")),
                             .BestellArt = UtilString.NZ(rw("Art")), .KommissionsNr = UtilString.NZ(rw("KommissionsNr"))})
        Next
        Return Bestellungen
    End Function

    ''' <summary>
    ''' Order amounts of the address, in all and in the given year, split into orders, price
    ''' requests and complaints by what was printed; the quote is complaints per order amount
    ''' in percent.
    ''' </summary>
    Public Shared Function GetBestellungenSummen(ByVal Jahr As Integer, ByVal Adr As Adresse, ByVal BArt As GetBestellungenOption, ByVal MitArtikelSucheFilter As Boolean) As BestellungenSummenResult
        Dim cmd As SqlCommand = NeuerBefehl("", Adr.Nummer)
        ' Produces one aggregate row. A head counts towards every printed kind it has, so one head
        ' can add to orders, price requests and complaints at once. The year columns also require
        ' YEAR(BestellDatum)=@Jahr.
        cmd.CommandText = "SELECT " &
            "SUM(CASE WHEN k.Bestellung_Gedruckt=1 THEN k.BestellBetrag ELSE 0 END) AS B, SUM(CASE WHEN k.Bestellung_Gedruckt=1 AND YEAR(k.BestellDatum)=@Jahr THEN k.BestellBetrag ELSE 0 END) AS BJ, " &
            "SUM(CASE WHEN k.Preisanfrage_Gedruckt=1 THEN k.BestellBetrag ELSE 0 END) AS P, SUM(CASE WHEN k.Preisanfrage_Gedruckt=1 AND YEAR(k.BestellDatum)=@Jahr THEN k.BestellBetrag ELSE 0 END) AS PJ, " &
            "SUM(CASE WHEN k.Reklamation_Gedruckt=1 THEN k.BestellBetrag ELSE 0 END) AS R, SUM(CASE WHEN k.Reklamation_Gedruckt=1 AND YEAR(k.BestellDatum)=@Jahr THEN k.BestellBetrag ELSE 0 END) AS RJ " &
            "FROM BestellKopf k WHERE " & BestellungenBedingung(cmd, BArt, MitArtikelSucheFilter)
        cmd.Parameters.AddWithValue("@Jahr", Jahr)
        Dim Ergebnis As New BestellungenSummenResult
        Dim dt As DataTable = Tabelle(cmd)
        ' An aggregate without GROUP BY returns one row even when no head matches; its sums are
        ' then null.
        If dt.Rows.Count > 0 Then
            Dim rw As DataRow = dt.Rows(0)
            Ergebnis.SummeBestellungen = UtilDouble.NZ(rw("B"))
            Ergebnis.SummeBestellungenJahr = UtilDouble.NZ(rw("BJ"))
            Ergebnis.SummePreisanfragen = UtilDouble.NZ(rw("P"))
            Ergebnis.SummePreisanfragenJahr = UtilDouble.NZ(rw("PJ"))
            Ergebnis.SummeReklamationen = UtilDouble.NZ(rw("R"))
            Ergebnis.SummeReklamationenJahr = UtilDouble.NZ(rw("RJ"))
            ' Example: complaints of 50 on orders of 1000 give 50*100/1000 = 5 %. With no order
            ' sum the quote stays 0 instead of dividing by zero.
            If Ergebnis.SummeBestellungen <> 0 Then Ergebnis.ReklamationsQuote = Ergebnis.SummeReklamationen * 100 / Ergebnis.SummeBestellungen
            If Ergebnis.SummeBestellungenJahr <> 0 Then Ergebnis.ReklamationsQuoteJahr = Ergebnis.SummeReklamationenJahr * 100 / Ergebnis.SummeBestellungenJahr
        End If
        Return Ergebnis
    End Function

#End Region

#Region "Termine"

    ''' <summary>
    ''' The appointments linked to the customer's small orders (pm_Termin_Regie_Verknüpfung).
    ''' </summary>
    Public Shared Function GetTermineListe(ByVal Adr As Adresse) As DataTable
        ' Tasks in pm_ProjektTeilaufgaben are reached through the link table to small orders. The
        ' AbStelle_ columns come from the small order head. The Rech_ columns come from the
        ' customer's address row and are null when it is missing.
        Return Tabelle(NeuerBefehl(
            "SELECT t.ProjektID, t.LfdNr, k.KundenNummer AS KdNr, t.Anfang AS Datum, t.Anfang, t.Ende, v.VorgangNr_Regie AS VorgangNr, " &
            "CAST(t.Beschreibung AS NVARCHAR(MAX)) AS Beschreibung, t.Sachbearbeiter, " &
            "k.Name1 AS AbStelle_KdName1, a.Name1 AS Rech_KdName1, k.Strasse AS AbStelle_KdStrasse, k.PLZ AS AbStelle_KdPLZ, k.Ort AS AbStelle_KdOrt, " &
            "a.Strasse AS Rech_KdStrasse, a.PLZ AS Rech_KdPLZ, a.Ort AS Rech_KdOrt " &
            "FROM pm_ProjektTeilaufgaben t INNER JOIN pm_Termin_Regie_Verknüpfung v ON v.ProjektID=t.ProjektID AND v.LfdNr=t.LfdNr " &
            "INNER JOIN KleinteilKopf k ON k.Nummer=v.VorgangNr_Regie LEFT JOIN Adressen a ON a.Nummer=k.KundenNummer AND a.Gruppe=k.Gruppe " &
            "WHERE k.KundenNummer=@KdNr ORDER BY t.Anfang DESC", Adr.Nummer))
    End Function

    Public Shared Function GetAnzahlTermine(ByVal Adr As Adresse) As Integer
        ' Counting the loaded list keeps the count equal to what GetTermine returns.
        Return GetTermineListe(Adr).Rows.Count
    End Function

    Public Shared Function GetTermine(ByVal Adr As Adresse) As List(Of KISTermin)
        Dim Termine As New List(Of KISTermin)
        For Each rw As DataRow In GetTermineListe(Adr).Rows
            ' KISTermin is keyed by LfdNr and ProjektID, the two columns the link table joins on.
            Termine.Add(New KISTermin(UtilInt.NZ(rw("LfdNr")), UtilInt.NZ(rw("ProjektID"))) With {
                        .Anfang = UtilDate.NZ(rw("Anfang")), .Beschreibung = UtilString.NZ(rw("Beschreibung"))})
        Next
        Return Termine
    End Function

#End Region

#Region "Briefe"

    Public Shared Function GetBriefeListe(ByVal Adr As Adresse) As DataTable
        ' Starts from KurzBriefUser, so a letter appears once per recipient row of this customer.
        ' Only the fields the tree needs are read here; KISBrief.Nachlesen reads the rest.
        Return Tabelle(NeuerBefehl(
            "SELECT b.BriefID, u.KundenNr, b.Datum, b.Betreff, b.Sachbearbeiter, b.UnserZeichen, b.UnsereNachricht AS UnsereNachrichtVom, " &
            "u.IhrZeichen, u.IhreNachricht AS IhreNachrichtVom, b.RegieVorgang, b.ProjektVorgang, b.BestellVorgang " &
            "FROM KurzBriefUser u INNER JOIN KurzBriefBrief b ON b.BriefID=u.BriefId WHERE u.KundenNr=@KdNr ORDER BY b.Datum DESC", Adr.Nummer))
    End Function

    Public Shared Function GetAnzahlBriefe(ByVal Adr As Adresse) As Integer
        Return GetBriefeListe(Adr).Rows.Count
    End Function

    Public Shared Function GetBriefe(ByVal Adr As Adresse) As List(Of KISBrief)
        Dim Briefe As New List(Of KISBrief)
        For Each rw As DataRow In GetBriefeListe(Adr).Rows
            ' The group comes from the address because the letter rows carry none. The items hold
            ' only date and subject until Nachlesen runs.
            Briefe.Add(New KISBrief(UtilInt.NZ(rw("BriefID")), UtilInt.NZ(rw("KundenNr")), CInt(Adr.Gruppe)) With {
                       .Datum = UtilDate.NZ(rw("Datum")), .Betreff = UtilString.NZ(rw("Betreff"))})
        Next
        Return Briefe
    End Function

#End Region

#Region "Artikelsuche (Filter)"

    ''' <summary>
    ''' Fills this computer's list of candidate articles (Artikel, optionally only those the
    ''' given customer bought in small orders) and returns it; TempID identifies a row for the
    ''' choice.
    ''' </summary>
    Public Shared Function KISArtikelSuchen(ByVal BestellNr As String, ByVal HKZ As String, ByVal Kurztext1 As String, ByVal Adr As Adresse) As DataTable
        ' All three steps use this one computer ID, so each computer works on its own rows of
        ' KIS_ArtikelAuswahl.
        Dim ComputerID As String = SqlConnector.GetSqlComputerId
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' Clearing first drops the earlier list together with its marks, so after a new search no
        ' article is chosen until KISArtikelSuche_Auswählen runs again.
        cmd.CommandText = "DELETE FROM KIS_ArtikelAuswahl WHERE ComputerID=@ComputerID"
        cmd.Parameters.AddWithValue("@ComputerID", ComputerID)
        Ausführen(cmd)

        cmd = SqlConnector.CreateSqlCommand
        ' Empty search fields switch their condition off. BestellNr matches from the start, HKZ
        ' exactly and Text1 anywhere. Example: BestellNr "12" finds "123" but not "512".
        cmd.CommandText = "INSERT INTO KIS_ArtikelAuswahl (ComputerID, HKZ, BestellNr, Text1, Ausgewählt) " &
                          "SELECT @ComputerID, a.HKZ, a.BestellNr, a.Text1, 0 FROM Artikel a " &
                          "WHERE (@BestellNr='' OR a.BestellNr LIKE @BestellNr + '%') AND (@HKZ='' OR a.HKZ=@HKZ) AND (@Text1='' OR a.Text1 LIKE '%' + @Text1 + '%')"
        ' With an address, only articles that occur in that customer's small order positions are
        ' kept.
        If Adr IsNot Nothing Then
            cmd.CommandText &= " AND EXISTS (SELECT 1 FROM KleinteilElemente e INNER JOIN KleinteilKopf k ON k.Nummer=e.KopfNummer " &
                               "WHERE e.HKZ=a.HKZ AND e.BestellNummer=a.BestellNr AND k.KundenNummer=@KdNr)"
            cmd.Parameters.AddWithValue("@KdNr", Adr.Nummer)
        End If
        cmd.Parameters.AddWithValue("@ComputerID", ComputerID)
        cmd.Parameters.AddWithValue("@BestellNr", UtilString.NZ(BestellNr))
        cmd.Parameters.AddWithValue("@HKZ", UtilString.NZ(HKZ))
        cmd.Parameters.AddWithValue("@Text1", UtilString.NZ(Kurztext1))
        Ausführen(cmd)

        cmd = SqlConnector.CreateSqlCommand
        ' ID is returned as TempID, the value that KISArtikelSuche_Auswählen's filter compares
        ' against.
        cmd.CommandText = "SELECT ID AS TempID, HKZ, BestellNr, Text1 AS Kurztext1 FROM KIS_ArtikelAuswahl WHERE ComputerID=@ComputerID ORDER BY HKZ, BestellNr"
        cmd.Parameters.AddWithValue("@ComputerID", ComputerID)
        Return Tabelle(cmd)
    End Function

    ''' <summary>
    ''' Marks the chosen rows; IDFilter is the dialog's condition over TempID values it read
    ''' back as integers ("ID=1 OR ID=5").
    ''' </summary>
    Public Shared Sub KISArtikelSuche_Auswählen(ByVal IDFilter As String)
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' Only this computer's rows are marked. Marks add up over calls until the next
        ' KISArtikelSuchen clears the list.
        cmd.CommandText = "UPDATE KIS_ArtikelAuswahl SET Ausgewählt=1 WHERE ComputerID=@ComputerID AND (" & IDFilter & ")"
        cmd.Parameters.AddWithValue("@ComputerID", SqlConnector.GetSqlComputerId)
        Ausführen(cmd)
    End Sub

    ''' <summary>
    ''' The customers whose small orders, orders or cash receipts hold a chosen article.
    ''' </summary>
    Public Shared Function KISArtikelSuche_GetAuswahl() As AdresseCollection
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        ' Both halves pass True, so the filter is always on. ArtikelFilter adds @KIS_ComputerID
        ' once and the second half reuses it. UNION removes addresses found in both halves.
        cmd.CommandText = "SELECT DISTINCT k.KundenNummer AS Nummer FROM KleinteilKopf k WHERE k.KundenNummer IS NOT NULL" &
                          ArtikelFilter(cmd, True, "KleinteilElemente", "p.KopfNummer=k.Nummer") &
                          " UNION SELECT DISTINCT a.AdrNummer FROM Auftrag_Adr a WHERE a.AdrNummer IS NOT NULL" &
                          ArtikelFilter(cmd, True, "Auftrag_Positionen", "p.AuftragNr=a.AuftragNr")
        Dim Auswahl As New AdresseCollection
        For Each rw As DataRow In Tabelle(cmd).Rows
            ' Every number found is taken as a customer address (AdrGruppe.Kunde).
            Auswahl.Add(New Adresse(UtilInt.NZ(rw("Nummer")), AdrGruppe.Kunde))
        Next
        Return Auswahl
    End Function

    ''' <summary>
    ''' Lets the user pick one article in the article master's search dialog.
    ''' </summary>
    Public Shared Function ArtikelSuchenDialog() As KISArtikel
        Dim Finder As New Quatero.Artikel.Artikel_Finder(Quatero.Artikel.ArtikelMaskenModus.Finder_Artikelbearbeitung)
        Finder.ArtikelSucheDialog("", "")
        ' An empty order number counts as no choice and returns Nothing.
        If UtilString.IsStringLeer(Finder.GetBestellnr) Then Return Nothing
        Return New KISArtikel With {.HKZ = Finder.GetHKZ, .BestellNr = Finder.GetBestellnr}
    End Function

#End Region

End Class
