' Supplies cash-register data from KleinteilKopf vouchers: it lists open delivery notes and open
' invoices with an optional search term, reads the total of one invoice, and lists the item rows
' in KleinteilElemente of one voucher. The single-voucher methods depend on VorgangNummer, set
' through the constructor or the property. VorgangNummerSql checks that number as an integer
' before it enters the SQL text. The two shared POsitionMitLSDatenBesetzen overloads copy one item
' row into either of two article record types.
Imports Quatero.Basis.Sql
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen.UtilDateTime
Imports System.Globalization

Partial Public Class clsDaten_Rechnungen
    Public Property VorgangNummer As String
    Public Property RechnungNummer As String
    Public Property LieferscheinNummer As String

    Public Sub New()

    End Sub

    Public Sub New(vorgangNummer As String)
        Me.VorgangNummer = vorgangNummer

    End Sub

    ''' <summary>
    ''' NumberStyles.Integer allows surrounding white space and a sign, so " 42 " becomes "42" and
    ''' "-7" stays "-7"; an empty value or "12a" throws an ArgumentException before any query runs.
    ''' </summary>
    Private Function VorgangNummerSql() As String
        Dim Nummer As Long
        If Not Long.TryParse(VorgangNummer, NumberStyles.Integer, CultureInfo.InvariantCulture, Nummer) Then
            Throw New ArgumentException("Ungültige Vorgangsnummer: " & VorgangNummer)
        End If
        Return Nummer.ToString(CultureInfo.InvariantCulture)
    End Function

    Shared Sub POsitionMitLSDatenBesetzen(ByRef ArtikelDaten As ArtikelSatz_Evrovan, r As DataRow)

        ArtikelDaten.Menge = UtilDouble.NZ(r("Stueck"))
        ArtikelDaten.MwstKz = UtilString.NZ(r("Mwst"), eMwsSatz.Voll)
        ' A null Mwst already falls back to eMwsSatz.Voll; this line also covers a value that
        ' IsStringLeer treats as empty.
        If IsStringLeer(ArtikelDaten.MwstKz) Then ArtikelDaten.MwstKz = eMwsSatz.Voll
        ArtikelDaten.Text1 = UtilString.NZ(r("Text1"), "")
        ArtikelDaten.Matchcode = UtilString.NZ(r("Matchcode"), "")
        ArtikelDaten.ArtikelNummer = "LS_" & UtilString.NZ(r("KopfNummer"), "") & "_" & UtilInt.NZ(r("LaufendeNummer"), 0)
        ArtikelDaten.ArtikelID = UtilInt.NZ(r("ArtikelIdent"), 0)
        ArtikelDaten.BestellNr = UtilString.NZ(r("Bestellnummer"), "")
        ArtikelDaten.HKZ = UtilString.NZ(r("HKZ"), "")
        ArtikelDaten.ListenVk = UtilDouble.NZ(r("Vk1"), 0)
        ArtikelDaten.ZuschlagVk = UtilDouble.NZ(r("Vk1"), 0)

        ArtikelDaten.LagerBereitsGebucht = UtilBool.NZ(r("LagerGebucht"), 0)


    End Sub
    ''' <summary>
    ''' Same mapping for the other record type, with a few differences: the default VAT is
    ''' eMwsSatz.Halb, ArtikelId comes from the ArtikelNummer column, and Gebucht is converted with
    ''' CType, so it must hold a non-null value convertible to Boolean.
    ''' </summary>
    Shared Sub POsitionMitLSDatenBesetzen(ByRef ArtikelDaten As ArtikelSatz_DORDEREL, r As DataRow)

        ArtikelDaten.Menge = UtilDouble.NZ(r("Stueck"), 0)
        ArtikelDaten.MwstKz = UtilString.NZ(r("Mwst"), eMwsSatz.Halb)
        ArtikelDaten.Bezeichnung = UtilString.NZ(r("Bezeichnung"), "")
        ArtikelDaten.Matchcode = UtilString.NZ(r("MatchCode"), "")
        ArtikelDaten.ArtikelId = UtilInt.NZ(r("ArtikelNummer"), 0)
        ArtikelDaten.ArtikelNummer = "LS_" & UtilString.NZ(r("KopfNummer"), "") & "_" & UtilInt.NZ(r("LaufendeNummer"), 0)
        ArtikelDaten.ISBN = UtilString.NZ(r("ISBN"), "")
        ArtikelDaten.Vk1 = UtilDouble.NZ(r("Vk1"), 0)
        ArtikelDaten.Vk2 = UtilDouble.NZ(r("Vk1"), 0)
        ArtikelDaten.LagerBereitsGebucht = CType(r("Gebucht"), Boolean)

        ArtikelDaten.ReservierungsNummer = UtilString.NZ(r("ReservierungsNummer"), "")
        ArtikelDaten.VorgangsArtikel = UtilBool.NZ(r("VorgangsArtikel"), "")
        ' Kennziffer "GS" marks a voucher item; any other value, null included, counts as a
        ' regular article.
        If UtilString.NZ(r("Kennziffer"), "") = "GS" Then
            ArtikelDaten.VorgangsArt = clsDaten_Vorgänge.eVorgangsArt.Gutschein
        Else
            ArtikelDaten.VorgangsArt = clsDaten_Vorgänge.eVorgangsArt.Artikel
        End If

    End Sub


    ''' <summary>
    ''' Lists delivery notes that have a number, are neither closed nor paid, and have Art Auftrag
    ''' or Lieferschein, newest voucher number first; a search term narrows the list by substring
    ''' match on Name1, Name2 or LieferscheinNummer.
    ''' </summary>
    Public Function GetLieferschein_DT(Optional Suchbegriff As String = "") As DataTable
        Dim Ergebnis As DataTable
        Dim WhereClause As String


        WhereClause = "SELECT KleinteilKopf.LieferscheinNummer, KleinteilKopf.Nummer AS Vorgang, KleinteilKopf.Suchname AS Name, isnull(RechnungsBetrag,0) as Gesamtbetrag " &
            "FROM KleinteilKopf  WHERE isnull(LieferscheinNummer,'')<>'' AND Abgeschlossen=0 AND Bezahlt=0 AND (Art=" & CInt(eVorgangsArt.Auftrag) & " OR Art=" & CInt(eVorgangsArt.Lieferschein) & ") "

        If IsStringLeer(Suchbegriff) Then
            WhereClause = WhereClause & " ORDER BY KleinteilKopf.Nummer DESC"
            Ergebnis = SqlConnector.GetData(WhereClause)
        Else
            ' Doubling quotes keeps the term inside its SQL string literal; e.g. O'Neil becomes
            ' O''Neil.
            Dim UpperSuchbegriff As String = Suchbegriff.Replace("'", "''")
            WhereClause = WhereClause & " AND ("
            WhereClause = WhereClause & " Name1 Like '%" & UpperSuchbegriff & "%'"
            WhereClause = WhereClause & " OR Name2 Like '%" & UpperSuchbegriff & "%'"
            ' Only a numeric term is also compared with Nummer, so a name such as Meier is not
            ' placed bare into the SQL.
            If IsNumeric(UpperSuchbegriff) Then
                WhereClause = WhereClause & " OR Nummer=" & UpperSuchbegriff
            End If
            WhereClause = WhereClause & " OR LieferscheinNummer Like '%" & UpperSuchbegriff & "%'"
            WhereClause = WhereClause & ")"

            WhereClause = WhereClause & " ORDER BY KleinteilKopf.Nummer DESC"
            Ergebnis = SqlConnector.GetData(WhereClause)
        End If


        Return Ergebnis
    End Function


    ''' <summary>
    ''' Uses the exact filter "Nummer=&lt;n&gt;" with LikeSuche off, and keeps the two-decimal
    ''' result of UtilDouble.SetNachkomma; returns 0 when VorgangNummer is empty or no unpaid
    ''' invoice with a nonzero amount matches.
    ''' </summary>
    Public Function GetRechnungsBetrag() As Double
        Dim Ergebnis As Double = 0
        If Not IsStringLeer(VorgangNummer) Then
            Dim DT As DataTable
            DT = GetRechnungen_DT("Nummer=" & VorgangNummerSql(), False)

            If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                Ergebnis = UtilDouble.SetNachkomma(UtilDouble.NZ(DT.Rows(0)("Gesamtbetrag")), 2)
            End If
        End If

        Return Ergebnis
    End Function

    ''' <summary>
    ''' Lists unpaid vouchers with a nonzero amount that carry a normal or subscription invoice
    ''' number and have Art Rechnung, Bestellung or Kommisionierung, newest first. With LikeSuche
    ''' on, the term is a substring search; with it off, the term is inserted as a ready SQL
    ''' condition, as GetRechnungsBetrag does.
    ''' </summary>
    Public Function GetRechnungen_DT(Optional Suchbegriff As String = "", Optional LikeSuche As Boolean = True) As DataTable
        Dim Ergebnis As DataTable
        Dim WhereClause As String
        Dim UpperSuchbegriff As String = Suchbegriff

        WhereClause = "SELECT KleinteilKopf.Rechnungnummer, KleinteilKopf.Nummer AS Vorgang, KleinteilKopf.Suchname AS Name, isnull(RechnungsBetrag,0) as Gesamtbetrag, 0 as RechnungVon, KundenNummer, RechungsDatum as RechDatum" &
            " FROM KleinteilKopf  WHERE (isnull(RechnungNummer,'')<>'' OR isnull(AboRechnungsNummer,'')<>'') AND isnull(RechnungsBetrag, 0) <>0 " & " AND Bezahlt=0 AND (Art=" & CInt(eVorgangsArt.Rechnung) & " OR Art=" & CInt(eVorgangsArt.Bestellung) & " OR Art=" & CInt(eVorgangsArt.Kommisionierung) & ") "

        If IsStringLeer(UpperSuchbegriff) Then
            WhereClause = WhereClause & " ORDER BY KleinteilKopf.Nummer DESC"
            Ergebnis = SqlConnector.GetData(WhereClause)
        Else
            WhereClause = WhereClause & " AND ("
            If LikeSuche Then
                Dim LikeBegriff As String = UpperSuchbegriff.Replace("'", "''")
                WhereClause = WhereClause & " Name1 Like '%" & LikeBegriff & "%'"
                WhereClause = WhereClause & " OR Name2 Like '%" & LikeBegriff & "%'"

                ' The term is compared with Nummer as its integer value from UtilInt.NZ, with 0 as
                ' the fallback.
                WhereClause = WhereClause & " OR Nummer=" & UtilInt.NZ(UpperSuchbegriff, 0)
                WhereClause = WhereClause & " OR RechnungNummer Like '%" & LikeBegriff & "%'"
                WhereClause = WhereClause & " OR ABORechnungsNummer Like '%" & LikeBegriff & "%'"
                WhereClause = WhereClause & ")"
            Else
                WhereClause = WhereClause & UpperSuchbegriff & ")"

            End If

            WhereClause = WhereClause & " ORDER BY KleinteilKopf.Nummer DESC"
            Ergebnis = SqlConnector.GetData(WhereClause)
        End If


        Return Ergebnis
    End Function


    ''' <summary>
    ''' Returns the item rows of the voucher in VorgangNummer, and only unprocessed rows
    ''' (Verarbeitet=0) when OhneVerarbeitete is set; Suchbegriff does not filter, and only an empty
    ''' one adds the descending LaufendeNummer order.
    ''' </summary>
    Public Function GetRechnungen_Vorgänge_DT(Optional Suchbegriff As String = "", Optional OhneVerarbeitete As Boolean = False, Optional RechnungVon As Integer = 0) As DataTable
        Dim Ergebnis As DataTable

        Dim WhereClause As String


        WhereClause = "SELECT  ISBN, Matchcode, Bezeichnung, Stueck, VK1, Rabatt FROM KleinteilElemente  WHERE KopfNummer=" & VorgangNummerSql()
        If OhneVerarbeitete Then WhereClause = WhereClause & " AND Verarbeitet=0"

        If IsStringLeer(Suchbegriff) Then
            WhereClause = WhereClause & " ORDER BY LaufendeNummer DESC"
        End If
        Ergebnis = SqlConnector.GetData(WhereClause)
        Return Ergebnis
    End Function


    ''' <summary>
    ''' Works like GetRechnungen_Vorgänge_DT, but puts the Kopieren column first under the alias OK
    ''' and also returns Text1, Text2 and LaufendeNummer.
    ''' </summary>
    Public Function GetLieferschein_Vorgänge_DT(Optional Suchbegriff As String = "", Optional OhneVerarbeitete As Boolean = False, Optional RechnungVon As Integer = 0) As DataTable
        Dim Ergebnis As DataTable
        Dim Felder As String = ""
        Dim WhereClause As String

        Felder = "Kopieren as OK,"


        WhereClause = "SELECT " & Felder & "  ISBN, Matchcode, Text1, Text2,  Stueck, VK1, Rabatt, LaufendeNummer FROM KleinteilElemente  WHERE KopfNummer=" & VorgangNummerSql()
        If OhneVerarbeitete Then WhereClause = WhereClause & " AND Verarbeitet=0"

        If IsStringLeer(Suchbegriff) Then
            WhereClause = WhereClause & " ORDER BY LaufendeNummer DESC"
        End If
        Ergebnis = SqlConnector.GetData(WhereClause)
        Return Ergebnis
    End Function

End Class
