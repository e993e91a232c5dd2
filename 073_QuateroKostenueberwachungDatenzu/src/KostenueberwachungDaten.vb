' Reads cost-monitoring bookings from SQL Server and copies selected bookings into a temporary
' detail table, building each SQL statement as text from the parameters. GetDebitorBuchungen
' fetches split post-calculation debtor bookings, and DebitorInKostenüberwachungVorhanden reduces
' that result to a yes/no answer. KÜ_DatenVorselektieren clears and refills
' TMPKÜStatistikDaten_Detail for one ProgID, so selections for different ProgID values stay apart
' in the same table. Text values go through SqlText and dates through KonvertDatumforSQL before
' being embedded. Option Compare Text makes the string comparisons below case-insensitive, so an
' Art of "p" takes the same branch as "P".
Option Compare Text
Option Explicit On

Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis.Datentypen.Menge
Imports Quatero.Basis.Datentypen.Geld
Imports Quatero.Basis.DataSets.KostenueberwachungDataset
Imports Quatero.Artikel.Daten.Enums
Imports Quatero.Artikel.Daten

''' <summary>
''' Has only Shared members and no fields, so it keeps no state between calls; each method works on
''' the connection it is given or obtains itself.
''' </summary>
Public Class KostenueberwachungDaten

    ''' <summary>Liefert die Rechnungs- und Gutschrift-Buchungen für das übergebene Projekt, wenndiese schon mal in der Kostenüberwachung gebucht worden sind.</summary>
    ''' <param name="Con">SqlConnection</param>
    ''' <param name="Quelle">1=Rechnung, 2=Projekt</param>
    ''' <param name="AuftragNr">Projekt- bzw. Auftragsnummer, wenn Quelle=2</param>
    ''' <param name="RechGutschriftNr">Rechnung- und/oder Gutschriftnummer(n), wenn Quelle=1</param>
    Public Shared Function GetDebitorBuchungen(ByVal Con As SqlConnection, ByVal Quelle As Integer, ByVal AuftragNr As String,
                                               ByVal RechGutschriftNr As String) As DataSet
        Dim sSql As String

        ' RechNr and AufNr are both compared whatever Quelle is; Quelle only picks the Art code,
        ' with 1 giving 'R' and any other value giving 'P'. SqlText doubles embedded apostrophes
        ' so a value such as a'b stays inside its literal as 'a''b'.
        sSql = "SELECT * FROM Auftrag_Debitoren_SplittNachkalk WHERE RechNr='" & SqlText(RechGutschriftNr) & "' AND AufNr='" & SqlText(AuftragNr) & "' AND Art='" & IIf(Quelle = 1, "R", "P") & "'"
        ' Calls the imported SqlConnect helper, not the private OpenDataset further down, and
        ' returns its result without changes.
        Dim Ds As DataSet = SqlConnect.OpenDataset(Con, sSql)
        Return Ds
    End Function

    ''' <summary>Überprüft, ob zum übergebenen Projekt schon was in der Kostenüberwachung gebucht worden ist oder nicht?</summary>
    ''' <param name="Con">SqlConnection</param>
    ''' <param name="Quelle">1=Rechnung, 2=Projekt</param>
    ''' <param name="AuftragNr">Projekt- bzw. Auftragsnummer, wenn Quelle=2</param>
    ''' <param name="RechGutschriftNr">Rechnung- und/oder Gutschriftnummer(n), wenn Quelle=1</param>
    Public Shared Function DebitorInKostenüberwachungVorhanden(ByVal Con As SqlConnection,
                                                               ByVal Quelle As Integer, ByVal AuftragNr As String, ByVal RechGutschriftNr As String) As Boolean

        Dim Ds As DataSet
        Ds = GetDebitorBuchungen(Con, Quelle, AuftragNr, RechGutschriftNr)
        ' Expects the returned DataSet to hold at least one table; a zero row count means no
        ' booking exists for that invoice, project and Art combination.
        If Ds.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <param name="Con">SqlConnection</param>
    ''' <param name="Quelle">1=Rechnung, 2=Projekt</param>
    ''' <param name="AuftragNr">Projekt- bzw. Auftragsnummer, wenn Quelle=2</param>
    ''' <param name="RechGutschriftNr">Rechnung- und/oder Gutschriftnummer(n), wenn Quelle=1</param>
    Public Shared Function DeleteDebitorBuchung(ByVal Con As SqlConnection,
                                                ByVal Quelle As Integer, ByVal AuftragNr As String, ByVal RechGutschriftNr As String) As Boolean
        Dim Ds As DataSet

        Ds = GetDebitorBuchungen(Con, Quelle, AuftragNr, RechGutschriftNr)
    End Function

    Private Shared Function KonvertDatumforSQL(ByVal Datum As Date) As String
        ' Builds an ODBC timestamp escape with a 24-hour clock and whole seconds, so fractions of
        ' a second are dropped. Because the date filter uses BETWEEN, a BisDatum at midnight
        ' includes only bookings up to that exact moment, not the rest of that day.
        Return "{ ts '" & Format(Datum, "yyyy-MM-dd HH:mm:ss") & "'}"
    End Function

    Private Shared Function SqlText(ByVal Wert As String) As String
        ' Doubles every apostrophe so the value can sit between single quotes in generated SQL; it
        ' does not add the surrounding quotes, which the callers write themselves.
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' Runs a SELECT text on the given connection and returns all results in a new DataSet.
    ''' SqlDataAdapter.Fill opens a closed connection itself and returns it to the closed state
    ''' afterwards. In this class only KÜ_DatenVorselektieren calls it, for the status-selection
    ''' lookups.
    ''' </summary>
    Private Shared Function OpenDataset(ByVal objCon As SqlConnection, ByVal SelectCommand As String) As DataSet
        Dim objCmd As New SqlCommand
        Dim objDS As New DataSet
        Dim SqlDA As New SqlDataAdapter

        objCmd.Connection = objCon
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = SelectCommand
        SqlDA.SelectCommand = objCmd
        SqlDA.Fill(objDS)
        Return objDS
    End Function

    ''' <summary>
    ''' Fills TMPKÜStatistikDaten_Detail for one ProgID with Projekt_Kostenstellen bookings that
    ''' fall in the given ranges; Art picks which booking kind is copied ('P', 'R' or 'W'). Each
    ''' range becomes a fragment starting with AND, so the fragments can be appended in any order
    ''' after the fixed WHERE (Art=...) clause.
    ''' </summary>
    Public Shared Sub KÜ_DatenVorselektieren(ByVal ProgID As String, ByVal Art As String,
                                      ByVal VonProjektNr As String, ByVal BisProjektNr As String,
                                      ByVal VonDatum As Date, ByVal BisDatum As Date,
                                      ByVal VonKundenNr As Integer, ByVal BisKundenNr As Integer,
                                      ByVal VonPersonalNr As Integer, ByVal BisPersonalNr As Integer,
                                      ByVal VonKST As String, ByVal BisKST As String,
                                      ByVal VonGewerk As String, ByVal BisGewerk As String,
                                      ByVal VonVerkäufer As String, ByVal BisVerkäufer As String,
                                      ByVal VonBauleiter As String, ByVal BisBauleiter As String)
        Dim Con As SqlConnection
        Dim Cmd As New SqlCommand
        Dim Ds As DataSet
        Dim sTemp As String

        Dim ProjSel As String = ""
        Dim KSTSel As String = ""
        Dim DatumSel As String = ""
        Dim RessSel As String = ""
        Dim KdSel As String = ""
        Dim BauleitersSel As String = ""
        Dim VerkäuferSel As String = ""
        Dim GewerkSel As String = ""
        Dim ProjektMaskenSel As String = ""
        Dim AuftragStatusWahlSel As String = ""
        Dim BearbeitungsStatusWahlSel As String = ""

        ' ExecuteNonQuery needs an open connection, so this depends on GetSqlCon returning one
        ' ready to use; the same connection and command object serve every statement until the
        ' Close at the end.
        Con = GetSqlCon()
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "DELETE FROM TMPKÜStatistikDaten_Detail WHERE ProgID='" & SqlText(ProgID) & "'"
        ' Removes this ProgID's earlier selection first so that a repeated run replaces rows
        ' instead of adding to them; rows of other ProgID values are untouched.
        Cmd.ExecuteNonQuery()

        If VonKundenNr > 0 OrElse BisKundenNr > 0 Then
            ' The four templates differ in which link tables they check: '*' covers invoice header
            ' customers, address links, equipment links and project customers; 'P' covers address
            ' links and project customers; 'R' covers invoice header customers and address links;
            ' 'W' covers equipment links only. Each condition ends in the [Bedingung] marker where
            ' a customer comparison belongs.
            If Art = "*" Then ' Rechnungen zu Projekten + Rechnungspositionen + Wartungen
                KdSel = " AND ((EXISTS (SELECT Nummer FROM KleinteilKopf WHERE KleinteilKopf.Nummer=Projekt_Kostenstellen.ProjektNr" &
                        " AND Projekt_Kostenstellen.Art='R' AND KleinteilKopf.KundenNummer [Bedingung])) OR" &
                        " (EXISTS (SELECT ProjektNr FROM Projekt_KST_AdrVerknüpfung WHERE Projekt_KST_AdrVerknüpfung.Art=Projekt_Kostenstellen.Art AND Projekt_KST_AdrVerknüpfung.ProjektNr=Projekt_Kostenstellen.ProjektNr AND Projekt_KST_AdrVerknüpfung.LfdNr=Projekt_Kostenstellen.LfdNr AND Projekt_KST_AdrVerknüpfung.AdrNummer [Bedingung])) OR" &
                        " (EXISTS (SELECT ProjektNr FROM Projekt_KST_AusstattungVerknüpfung WHERE Projekt_KST_AusstattungVerknüpfung.Art=Projekt_Kostenstellen.Art AND Projekt_KST_AusstattungVerknüpfung.ProjektNr=Projekt_Kostenstellen.ProjektNr AND Projekt_KST_AusstattungVerknüpfung.LfdNr=Projekt_Kostenstellen.LfdNr AND Projekt_KST_AusstattungVerknüpfung.AdrNummer [Bedingung])) OR" &
                        " (EXISTS (SELECT ProjektNr FROM Projekte WHERE Projekt_Kostenstellen.Art='P' AND Projekte.ProjektNr=Projekt_Kostenstellen.ProjektNr AND Projekte.AdrKunde [Bedingung])))"

            ElseIf Art = "P" Then
                KdSel = " AND ((EXISTS (SELECT ProjektNr FROM Projekt_KST_AdrVerknüpfung WHERE Projekt_KST_AdrVerknüpfung.Art=Projekt_Kostenstellen.Art" &
                        " AND Projekt_KST_AdrVerknüpfung.ProjektNr=Projekt_Kostenstellen.ProjektNr AND Projekt_KST_AdrVerknüpfung.LfdNr=Projekt_Kostenstellen.LfdNr AND Projekt_KST_AdrVerknüpfung.AdrNummer [Bedingung]))" &
                        " OR (EXISTS (SELECT ProjektNr FROM Projekte WHERE Projekt_Kostenstellen.Art='P' AND Projekte.ProjektNr=Projekt_Kostenstellen.ProjektNr AND Projekte.AdrKunde [Bedingung])))"

            ElseIf Art = "R" Then
                KdSel = " AND ((EXISTS (SELECT Nummer FROM KleinteilKopf WHERE KleinteilKopf.Nummer=Projekt_Kostenstellen.ProjektNr" &
                        " AND Projekt_Kostenstellen.Art='R' AND KleinteilKopf.KundenNummer [Bedingung])) OR" &
                        " (EXISTS (SELECT ProjektNr FROM Projekt_KST_AdrVerknüpfung WHERE Projekt_KST_AdrVerknüpfung.Art=Projekt_Kostenstellen.Art AND Projekt_KST_AdrVerknüpfung.ProjektNr=Projekt_Kostenstellen.ProjektNr AND Projekt_KST_AdrVerknüpfung.LfdNr=Projekt_Kostenstellen.LfdNr AND Projekt_KST_AdrVerknüpfung.AdrNummer [Bedingung])))"

            ElseIf Art = "W" Then

                KdSel = " AND (EXISTS (SELECT ProjektNr FROM Projekt_KST_AusstattungVerknüpfung" &
                        " WHERE Projekt_KST_AusstattungVerknüpfung.Art=Projekt_Kostenstellen.Art" &
                        " AND Projekt_KST_AusstattungVerknüpfung.ProjektNr=Projekt_Kostenstellen.ProjektNr" &
                        " AND Projekt_KST_AusstattungVerknüpfung.LfdNr=Projekt_Kostenstellen.LfdNr" &
                        " AND Projekt_KST_AusstattungVerknüpfung.AdrNummer [Bedingung]))"
            End If

            sTemp = ""
            ' sTemp holds the customer comparison, with 0 counting as unset: Von 100 and Bis 0
            ' give ">= 100", Von 0 and Bis 250 give "<= 250", and both set give "BETWEEN 100 AND
            ' 250".
            If VonKundenNr > 0 AndAlso BisKundenNr > 0 Then
                sTemp = "BETWEEN " & VonKundenNr & " AND " & BisKundenNr
            ElseIf VonKundenNr > 0 Then
                sTemp = ">= " & VonKundenNr
            ElseIf BisKundenNr > 0 Then
                sTemp = "<= " & BisKundenNr
            Else
                KdSel = ""
            End If
        End If

        ' RessourcenAuswahl
        If VonPersonalNr > 0 OrElse BisPersonalNr <> 0 Then
            ' BETWEEN includes both ends, so Von 3 and Bis 7 keep RessID 3 through 7.
            RessSel = " AND (Projekt_Kostenstellen.RessID BETWEEN " & VonPersonalNr & " AND " & BisPersonalNr & ") "
        End If
        ' Kostenstellen-Auswahl
        If VonKST <> "" OrElse BisKST <> "" Then
            ' KST is compared as text, so the range follows string order rather than numeric
            ' order; for example '10' sorts before '9'.
            KSTSel = " AND (Projekt_Kostenstellen.KST BETWEEN '" & SqlText(VonKST) & "' AND '" & SqlText(BisKST) & "') "
        End If
        ' Datum-Auswahl
        DatumSel = "AND (Projekt_Kostenstellen.Buchungsdatum BETWEEN " & KonvertDatumforSQL(VonDatum) & " AND " & KonvertDatumforSQL(BisDatum) & ") "

        'ProjektAuswahl
        ProjSel = " AND (ProjektNr BETWEEN '" & SqlText(VonProjektNr) & "' AND '" & SqlText(BisProjektNr) & "') "

        ' VerkäuferAuswahl
        If VonVerkäufer <> "" OrElse BisVerkäufer <> "" Then
            VerkäuferSel = " AND Auftrag.Verkäufer BETWEEN '" & SqlText(VonVerkäufer) & "' AND '" & SqlText(BisVerkäufer) & "' "
        End If
        ' BauleiterAuswahl
        If VonBauleiter <> "" OrElse BisBauleiter <> "" Then
            BauleitersSel = " AND Auftrag.Bauleiter BETWEEN '" & SqlText(VonBauleiter) & "' AND '" & SqlText(BisBauleiter) & "' "
        End If
        ' GewerkAuswahl
        If VonGewerk <> "" OrElse BisGewerk <> "" Then
            GewerkSel = " AND Auftrag.Gewerk BETWEEN '" & SqlText(VonGewerk) & "' AND '" & SqlText(BisGewerk) & "' "
        End If
        ' ProjektMaskenSelektion
        If BauleitersSel <> "" OrElse VerkäuferSel <> "" OrElse GewerkSel <> "" Then
            ' The salesperson, site manager and trade filters all refer to Auftrag, so they are
            ' gathered inside one EXISTS that ties a project booking to its order through
            ' ProjektNr = AuftragNr. When none of them is set, no order lookup is added.
            ProjektMaskenSel = " AND (EXISTS (SELECT AuftragNr FROM Auftrag WHERE Projekt_Kostenstellen.Art='P' AND Projekt_Kostenstellen.ProjektNr=Auftrag.AuftragNr " &
                                   VerkäuferSel & BauleitersSel & GewerkSel & ")) "
        End If

        ' Only the project branch reads the status selections, which must already be stored in
        ' TMPKÜAuftragStatusWahl and TMPKÜBearbeitungsStatusWahl under the same ProgID.
        If Art = "P" Then ' Wenn Projekte würde es hier noch weitergehen mit Abfrage, ob Bearbeitungsstati im Projekt aktiviert worden sind.
            ' Wenn Projekt-Statuse von der Abfrage betroffen sind, diese für Zugriff in  Tabelle hinterlegen

            ' Projektstatusse bei Projekten prüfen
            Ds = OpenDataset(Con, "SELECT * FROM TMPKÜAuftragStatusWahl WHERE ProgID='" & SqlText(ProgID) & "'")
            ' An empty order status selection for this ProgID means no status restriction at all,
            ' rather than excluding every project.
            If Ds.Tables(0).Rows.Count > 0 Then
                AuftragStatusWahlSel = " AND EXISTS(SELECT AuftragNr FROM Auftrag INNER JOIN TMPKÜAuftragStatusWahl ON Auftrag.Status=TMPKÜAuftragStatusWahl.AuftragStatus AND TMPKÜAuftragStatusWahl.ProgID='" & SqlText(ProgID) & "' WHERE Auftrag.AuftragNr=Projekt_Kostenstellen.ProjektNr AND Projekt_Kostenstellen.Art='P') "
            End If

            ' Bearbeitungsstatusse bei Projekten prüfen
            Ds = OpenDataset(Con, "SELECT * FROM TMPKÜBearbeitungsStatusWahl WHERE ProgID='" & SqlText(ProgID) & "'")
            ' Processing statuses follow the same rule: the EXISTS is added only when at least one
            ' row was stored for this ProgID, and it joins only that ProgID's rows.
            If Ds.Tables(0).Rows.Count > 0 Then
                BearbeitungsStatusWahlSel = " AND EXISTS(SELECT AuftragNr FROM Auftrag INNER JOIN TMPKÜBearbeitungsStatusWahl ON Auftrag.Status=TMPKÜBearbeitungsStatusWahl.BearbeitungsStatus" &
                                             " AND TMPKÜBearbeitungsStatusWahl.ProgID='" & SqlText(ProgID) & "' WHERE Auftrag.AuftragNr=Projekt_Kostenstellen.ProjektNr" &
                                             " AND Projekt_Kostenstellen.Art='P') "
            End If

            ' Drops the reference to the last status lookup before the inserts run.
            Ds = Nothing

            ' Copies the project bookings. KST_Bez and Kostenart_Bez are left empty, and ParentArt
            ' and ParentProjektNr point back to the booking itself, so each project is its own
            ' parent. SortID is not written here.
            Cmd.CommandText = "INSERT INTO TMPKÜStatistikDaten_Detail([ProgID],[Art],[ProjektNr],[LfdNr],[Buchungsdatum],[KST]," &
                              "[KST_Bez],[Kostenart],[Kostenart_Bez],[Einzelpreis],[Menge],[RessID],[Bemerkung],[BemerkungIntern]," &
                              "[ParentArt],[ParentProjektNr]) SELECT '" & SqlText(ProgID) & "' AS ProgID,Art,ProjektNr,LfdNr,Buchungsdatum,KST,'' AS KST_Bez" &
                              ",Kostenart,'' AS Kostenart_Bez,Einzelpreis,Menge,RessID,Bemerkung,BemerkungIntern,Art AS ParentArt," &
                              "ProjektNr as ParentProjektNr FROM Projekt_Kostenstellen WHERE (Art='P') " & BearbeitungsStatusWahlSel & AuftragStatusWahlSel & ProjSel & KSTSel & RessSel & DatumSel & ProjektMaskenSel
            ' This insert must run before the next one, which looks up the project rows just
            ' written for this ProgID.
            Cmd.ExecuteNonQuery()

            ' Vorselektion Projekt mit Kostenstellen und Rechnungen
            Cmd.CommandText = "INSERT INTO TMPKÜStatistikDaten_Detail([ProgID],[Art],[ProjektNr],[LfdNr],[Buchungsdatum],[KST]," &
                              "[KST_Bez],[Kostenart],[Kostenart_Bez],[Einzelpreis],[Menge],[RessID],[Bemerkung],[BemerkungIntern]," &
                              "[ParentArt],[ParentProjektNr],[SortID]) " &
                              "SELECT '" & SqlText(ProgID) & "' AS ProgID,Projekt_Kostenstellen.Art,Projekt_Kostenstellen.ProjektNr," &
                              "Projekt_Kostenstellen.LfdNr,Projekt_Kostenstellen.Buchungsdatum,Projekt_Kostenstellen.KST" &
                              ",'' AS KST_Bez,Projekt_Kostenstellen.Kostenart,'' AS Kostenart_Bez,Projekt_Kostenstellen.Einzelpreis" &
                              ",Projekt_Kostenstellen.Menge,Projekt_Kostenstellen.RessID,Projekt_Kostenstellen.Bemerkung" &
                              ",Projekt_Kostenstellen.BemerkungIntern,'P' AS ParentArt,Kleinteilkopf.ProjektNummer as ParentProjektNr, 1 AS SortID" &
                              " FROM Projekt_Kostenstellen INNER JOIN KleinteilKopf ON Projekt_Kostenstellen.ProjektNr=KleinteilKopf.Nummer" &
                              " AND Projekt_Kostenstellen.Art='R' WHERE (EXISTS(SELECT ProjektNr FROM TMPKÜStatistikdaten_Detail " &
                              "WHERE ProgID='" & SqlText(ProgID) & "' AND TMPKÜStatistikdaten_Detail.Art='P' AND KleinteilKopf.ProjektNummer=TMPKÜStatistikdaten_Detail.ProjektNr)) " &
                              KSTSel & RessSel & DatumSel
            ' Adds invoice bookings whose invoice header in KleinteilKopf belongs to a project
            ' selected above. They get ParentArt 'P', the header's ProjektNummer as parent and
            ' SortID 1. The project range, status and order filters reach these rows only through
            ' that parent link, while the KST, resource and date filters apply to the invoice
            ' bookings directly.
            Cmd.ExecuteNonQuery()

        ElseIf Art = "R" Then
            ' Rechnungen bei Projekten!!! !
            Cmd.CommandText = "INSERT INTO TMPKÜStatistikDaten_Detail([ProgID],[Art],[ProjektNr],[LfdNr],[Buchungsdatum],[KST]," &
            "[KST_Bez],[Kostenart],[Kostenart_Bez],[Einzelpreis],[Menge],[RessID],[Bemerkung],[BemerkungIntern]," &
            "[ParentArt],[ParentProjektNr]) SELECT '" & SqlText(ProgID) & "' AS ProgID,Art,ProjektNr,LfdNr,Buchungsdatum,KST,'' AS KST_Bez" &
            ",Kostenart,'' AS Kostenart_Bez,Einzelpreis,Menge,RessID,Bemerkung,BemerkungIntern,Art AS ParentArt," &
            "ProjektNr as ParentProjektNr FROM Projekt_Kostenstellen WHERE (Art='R') " & ProjSel & KSTSel & RessSel & DatumSel & ProjektMaskenSel
            ' Invoice bookings in the requested ranges are copied first, each as its own parent,
            ' so the following statement can find them in the temp table.
            Cmd.ExecuteNonQuery()

            ' Vorselektion Rechnung mit Kostenstellen
            Cmd.CommandText = "INSERT INTO TMPKÜStatistikDaten_Detail([ProgID],[Art],[ProjektNr],[LfdNr],[Buchungsdatum],[KST]," &
                              "[KST_Bez],[Kostenart],[Kostenart_Bez],[Einzelpreis],[Menge],[RessID],[Bemerkung],[BemerkungIntern]," &
                              "[ParentArt],[ParentProjektNr],[SortID]) " &
                              "SELECT '" & SqlText(ProgID) & "' AS ProgID,Projekt_Kostenstellen.Art,Projekt_Kostenstellen.ProjektNr," &
                              "Projekt_Kostenstellen.LfdNr,Projekt_Kostenstellen.Buchungsdatum,Projekt_Kostenstellen.KST" &
                              ",'' AS KST_Bez,Projekt_Kostenstellen.Kostenart,'' AS Kostenart_Bez,Projekt_Kostenstellen.Einzelpreis" &
                              ",Projekt_Kostenstellen.Menge,Projekt_Kostenstellen.RessID,Projekt_Kostenstellen.Bemerkung" &
                              ",Projekt_Kostenstellen.BemerkungIntern,'R' AS ParentArt,Kleinteilkopf.SammelRgNr as ParentProjektNr, 1 AS SortID" &
                              " FROM Projekt_Kostenstellen INNER JOIN KleinteilKopf ON Projekt_Kostenstellen.ProjektNr=KleinteilKopf.Nummer" &
                              " AND Projekt_Kostenstellen.Art='R' WHERE NOT EXISTS(SELECT ProjektNr FROM TMPKÜStatistikdaten_Detail " &
                              "WHERE TMPKÜStatistikdaten_Detail.Art='R' AND Projekt_Kostenstellen.ProjektNr=TMPKÜStatistikdaten_Detail.ProjektNr)" &
                              " AND (EXISTS(SELECT ProjektNr FROM TMPKÜStatistikdaten_Detail WHERE ProgID='" & SqlText(ProgID) & "' AND TMPKÜStatistikdaten_Detail.Art='R'" &
                              " AND KleinteilKopf.SammelRgNr=TMPKÜStatistikdaten_Detail.ProjektNr)) " & KSTSel & RessSel & DatumSel
            ' Debug.Print is compiled only into builds that define DEBUG, so release builds
            ' produce no output here.
            System.Diagnostics.Debug.Print(Cmd.CommandText)
            ' Adds bookings of invoices whose header names a selected invoice as SammelRgNr, with
            ' ParentArt 'R' and that collective invoice as parent. The NOT EXISTS skips invoice
            ' numbers already present as 'R' rows in the temp table, so an invoice picked up by
            ' the first insert is not copied a second time.
            Cmd.ExecuteNonQuery()

        ElseIf Art = "W" Then
            ' Wartungen
            Cmd.CommandText = "INSERT INTO TMPKÜStatistikDaten_Detail([ProgID],[Art],[ProjektNr],[LfdNr],[Buchungsdatum],[KST]," &
            "[KST_Bez],[Kostenart],[Kostenart_Bez],[Einzelpreis],[Menge],[RessID],[Bemerkung],[BemerkungIntern]," &
            "[ParentArt],[ParentProjektNr]) SELECT '" & SqlText(ProgID) & "' AS ProgID,Art,ProjektNr,LfdNr,Buchungsdatum,KST,'' AS KST_Bez" &
            ",Kostenart,'' AS Kostenart_Bez,Einzelpreis,Menge,RessID,Bemerkung,BemerkungIntern,Art AS ParentArt," &
            "ProjektNr as ParentProjektNr FROM Projekt_Kostenstellen WHERE (Art='W') " & ProjSel & KSTSel & RessSel & DatumSel & ProjektMaskenSel
            ' Maintenance bookings get no follow-up pass; only 'W' rows from the requested ranges
            ' are copied, each as its own parent. Any Art other than P, R or W copies nothing,
            ' which leaves this ProgID's part of the table empty after the DELETE above.
            Cmd.ExecuteNonQuery()
        End If

        ' Closes the connection obtained at the start. The copied rows stay in the table until the
        ' next call with the same ProgID deletes them.
        Con.Close()
    End Sub

End Class
