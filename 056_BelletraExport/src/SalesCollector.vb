' Gathers unsent sales lines from till receipts and from invoices for a date range, and marks them
' as sent to a given recipient. Each receipt and invoice head carries a VerkaufsdatenGesendetAn
' bitmask. The two query functions return only rows whose bit for the recipient is still clear.
' AnlegenVerkaufGesendetAn sets that bit and logs the range in VerkaufsdatenSendeHistorie, which
' Verkaufsdaten_GetVonDatum reads to pick a start date. A run therefore picks the start, queries,
' exports and only then calls AnlegenVerkaufGesendetAn.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.App
Imports Quatero.Basis
Imports System.Data
Imports Belletra.Basis.Variables

Public MustInherit Class SalesCollector

#Region "Enums"
    ''' <summary>
    ''' Each recipient is a distinct power of two, so several can share one integer column, and
    ''' Nichts (0) has no bit. Example: a receipt sent to Anabel and SpiegelBestseller holds 1 + 64
    ''' = 65.
    ''' </summary>
    Public Enum VerkaufsdatenGesendetAn
        Nichts = 0
        Anabel = 1
        BücherGilde = 2
        LgBuch = 4
        TELNOREN = 8
        BratavanRegal = 16
        MediaControl = 32
        SpiegelBestseller = 64
    End Enum
#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns till sale lines (VorgangsArt 1) with a non-empty ISBN, dated between both bounds
    ''' inclusive, and falls back to the article's ISBN and matchcode and to country DE. A receipt
    ''' stays in the result only while its bit for Typ is unset: with Typ 64, a stored 65 gives 65
    ''' And 64 = 64 and is dropped, while a stored 1 gives 0 and is kept. Ordering by till, receipt
    ''' and line keeps a receipt's lines adjacent, which the caller's bundle merging relies on.
    ''' </summary>
    Public Shared Function getKassenDaten(VonDatum As DateTime, BisDatum As DateTime, Typ As VerkaufsdatenGesendetAn) As DataTable
        Dim SqlString As String = String.Format("SELECT kb.Datum, ISNULL(a.Warengruppe, '') AS Warengruppe, isnull(kv.ISBN, isnull(a.ISBN,'')) as ISBN, a.Bezeichnung AS Titel, isnull(kv.MatchCode, a.Matchcode) as Matchcode, kv.Menge, kv.VK, 
                    ISNULL(adr.Land, 'DE') AS Land, isnull(adr.Anrede, '') as Anrede, isnull(adr.PLZ,'') as Postleitzahl, isnull(kv.BundleArtikel,'') as BundleArtikel
                    FROM KassenVorgänge as kv INNER JOIN
                    KassenBelege as kb ON kv.KassenNr = kb.KassenNr AND kv.BelegNr = kb.BelegNr LEFT OUTER JOIN
                    Artikel as a ON kv.ArtikelIdent = a.Artikelident LEFT OUTER JOIN
                    Adressen as adr ON kb.AdrGruppe = adr.Gruppe AND kb.AdrNummer = adr.Nummer
                    WHERE kv.VorgangsArt = 1 AND isnull(kv.ISBN,'') <> '' 
                    AND kb.Datum >='{0}' AND kb.Datum <='{1}'
                    AND (kb.VerkaufsdatenGesendetAn & {2}) <> {3}
                    AND isnull(kv.ISBN,'') <> ''
                    ORDER BY kv.KassenNr, kv.BelegNr, kv.LfdNummer ASC",
                    UtilDate.DateToSQLFormat(VonDatum), UtilDate.DateToSQLFormat(BisDatum), CInt(Typ), CInt(Typ))
        Return SQLConnect.GetData(New SqlClient.SqlCommand(SqlString, SQLConnect.GetSqlCon), False)
    End Function

    ''' <summary>
    ''' Yields the same column names as getKassenDaten, so one model loader handles both tables. It
    ''' takes invoice heads of Art 1, 3 or 6 that are absent from KleinteilKopf_Storno, and skips
    ''' lines with zero VK1 or an ISBN starting with A.
    ''' </summary>
    Public Shared Function getRechnungsDaten(VonDatum As DateTime, BisDatum As DateTime, Typ As VerkaufsdatenGesendetAn) As DataTable
        Dim SqlString As String = String.Format("SELECT kk.RechungsDatum as Datum, ISNULL(a.Warengruppe, '') AS Warengruppe, isnull(ke.ISBN,a.ISBN) as ISBN, ke.Bezeichnung AS Titel, isnull(ke.MatchCode, a.Matchcode) as Matchcode, ke.Stueck as Menge, ke.VK1 as VK, 
                    ISNULL(adr.Land, 'DE') AS Land, isnull(adr.Anrede, '') as Anrede, isnull(adr.PLZ,'') as Postleitzahl, isnull(ke.BundleArtikel,'') as BundleArtikel
                    FROM Kleinteilelemente as ke INNER JOIN
                    KleinteilKopf as kk ON kk.Nummer = ke.Kopfnummer LEFT OUTER JOIN
                    Artikel as a ON ke.Artikelnummer = a.Artikelident LEFT OUTER JOIN
                    Adressen as adr ON kk.Gruppe = adr.Gruppe AND kk.KundenNummer = adr.Nummer
                    WHERE kk.Inaktiv<>0 AND (kk.Art = 1 OR kk.Art = 3 or kk.Art = 6) and kk.Nummer NOT IN (SELECT Nummer FROM KleinteilKopf_Storno) AND isnull(ke.ISBN,'') <> '' 
                    AND kk.RechungsDatum >='{0}' AND kk.RechungsDatum <='{1}'
                    AND (kk.VerkaufsdatenGesendetAn & {2}) <> {3}
                    AND isnull(ke.ISBN,'') <> '' AND ke.VK1 <> 0 AND LEFT (ke.ISBN,1) <> 'A'
                    ORDER BY ke.KopfNummer, ke.LaufendeNummer ASC",
                    UtilDate.DateToSQLFormat(VonDatum), UtilDate.DateToSQLFormat(BisDatum), CInt(Typ), CInt(Typ))
        Return SQLConnect.GetData(New SqlClient.SqlCommand(SqlString, SQLConnect.GetSqlCon), False)
    End Function

    ''' <summary>
    ''' First logs the range for Verkaufsdaten_GetVonDatum, then adds the recipient bit to till
    ''' receipts selected by Datum and to invoice heads selected by Erfassungsdatum. The "bit = 0"
    ''' guard makes the addition act like setting a flag: 1 becomes 65 once, and a repeat call
    ''' cannot turn 65 into 129.
    ''' </summary>
    Public Shared Sub AnlegenVerkaufGesendetAn(VonDatum As DateTime, BisDatum As DateTime, GesendetAn As VerkaufsdatenGesendetAn)
        Dim SqlString = String.Format("INSERT INTO VerkaufsdatenSendeHistorie (VonDatum, BisDatum, GesendetAn)
               VALUES('{0}','{1}', {2})", UtilDate.DateToSQLFormat(VonDatum), UtilDate.DateToSQLFormat(BisDatum), CInt(GesendetAn))
        SQLConnect.RunSql(SqlString)

        SqlString = String.Format("UPDATE Kassenbelege SET VerkaufsdatenGesendetAn = VerkaufsdatenGesendetAn + {0}
                      WHERE Datum >= '{1}' AND Datum <= '{2}'
                      AND (Kassenbelege.VerkaufsdatenGesendetAn & {3} = 0)", CInt(GesendetAn), UtilDate.DateToSQLFormat(VonDatum), UtilDate.DateToSQLFormat(BisDatum), CByte(GesendetAn))
        SQLConnect.RunSql(SqlString)

        SqlString = String.Format("UPDATE KleinteilKopf SET VerkaufsdatenGesendetAN = VerkaufsDatenGesendetAN + {0}
                         WHERE Erfassungsdatum >= '{1}' AND Erfassungsdatum <= '{2}'
                         AND (KleinteilKopf.VerkaufsdatenGesendetAn & {3} = 0)", CInt(GesendetAn), UtilDate.DateToSQLFormat(VonDatum), UtilDate.DateToSQLFormat(BisDatum), CByte(GesendetAn))
        SQLConnect.RunSql(SqlString)
    End Sub


    ''' <summary>
    ''' Gibt das Verkaufsdatum zurück, das eine Sekunde nach dem letzten Senden liegt für diesen Typ
    ''' </summary>
    Public Shared Function Verkaufsdaten_GetVonDatum(Typ As VerkaufsdatenGesendetAn, DefaultVonDatum As Date, Optional MitMeldung As Boolean = False) As DateTime
        Dim SqlString = String.Format("SELECT TOP 1 * FROM VerkaufsdatenSendeHistorie where GesendetAn={0} ORDER BY BisDatum DESC", CByte(Typ))
        Dim dt = SQLConnect.GetData(New SqlClient.SqlCommand(SqlString, SQLConnect.GetSqlCon), False)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' The result is the earlier of DefaultVonDatum and one second after the latest
            ' BisDatum for Typ. Example: a last BisDatum of 31.01 23:59:59 gives 01.02 00:00:00; a
            ' default of 15.02 then yields 01.02, and a default of 15.01 stays 15.01. With no
            ' history row the default is returned.
            Dim dtAktueller As DateTime = DateAdd("s", 1, dt.Rows(0).Item("BisDatum"))
            If dtAktueller > DefaultVonDatum Then
                'das VonDatum ist kleiner als das letzte gesendete 
                'Defaulten auf das vordefinierte vonDatum
                Return DefaultVonDatum
            End If

            If MitMeldung Then EvrovanMsgBox.Show("Achtung: Es wurde festgestellt, dass zuletzt am " & dt.Rows(0).Item("BisDatum").ToString() & " Daten gesendet wurde. Das VonDatum wird auf den " & dtAktueller & " gesetzt", EvrovanMsgBoxStyle.ButtonOKOnly, "Abverkaufsdaten")
            Logging.Info(Logging.LibrasModul.Export, "Verkaufsdaten senden - " & Typ.ToString() & " - Es wurde festgestellt, dass zuletzt am " & dt.Rows(0).Item("BisDatum").ToString() & " Daten gesendet wurde. Das VonDatum wird auf den " & dtAktueller & " gesetzt")
            Return dtAktueller
        End If
        Return DefaultVonDatum
    End Function
#End Region

End Class
