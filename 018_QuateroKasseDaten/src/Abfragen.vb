' Builds SQL queries over the till receipt tables KassenBelege and KassenVorgänge and returns the
' results as DataTables. Callers set the filter properties first, then call one of the Get
' methods. Each method reads those properties, builds the SQL text by concatenation, points
' SqlConnect at the configured connection string and hands the text to SqlConnect.GetData. The
' receipt lists join each receipt header to its item rows and group by register and receipt
' number, so each receipt comes back as a single row.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank


Public Class Abfragen

    Property KassenNr As Integer
    Property BelegNr As Integer
    ''' <summary>
    ''' A value of -1 turns off the customer filter. GetAlleBelgeDT adds the address condition only
    ''' for values above -1, and AdrGrp is used only together with it.
    ''' </summary>
    Property AdrNr As Integer = -1
    Property AdrGrp As Short = 1

    Property VonDatum As Date
    Property BisDatum As Date
    Property AlleKassen As Boolean
    Property AuchBereitsGebuchteAnzeigen As Boolean
    Property AuchGeparktAnzeigen As Boolean
    Property AuchStornoAnzeigen As Boolean
    ''' <summary>
    ''' When nonzero, GetAlleBelgeDT keeps only receipts that have at least one item row of this
    ''' type. A value of 0 turns the filter off.
    ''' </summary>
    Property VorgangsArtEnthalten As clsDaten_Vorgänge.eVorgangsArt

    ''' <summary>
    ''' Returns the item rows of the one receipt given by KassenNr and BelegNr, in entry order by
    ''' LfdNummer.
    ''' </summary>
    Function GetBelegePositionsDT() As DataTable
        SqlConnect.ConnectionString = My.MySettings.Default.DBConnect
        Dim sSQL As String
        sSQL = "SELECT KassenVorgänge.LfdNummer, KassenVorgänge.ISBN, KassenVorgänge.Bestellnr, KassenVorgänge.MatchCode, KassenVorgänge.Bezeichnung, KassenVorgänge.Menge, KassenVorgänge.VK "
        sSQL += " FROM KassenVorgänge "
        sSQL += "WHERE (KassenVorgänge.KassenNr =" & KassenNr & ") AND (KassenVorgänge.BelegNr =" & BelegNr & ") ORDER BY LfdNummer"
        GetBelegePositionsDT = SqlConnect.GetData(sSQL)
        Return GetBelegePositionsDT


    End Function

    ''' <summary>
    ''' The LEFT JOIN keeps receipts that have no item rows, and ISNULL turns their missing
    ''' MatchCode into an empty string.
    ''' </summary>
    Function GetAlleBelgeDT() As DataTable
        SqlConnect.ConnectionString = My.MySettings.Default.DBConnect
        Dim sSQL As String
        sSQL = "SELECT MAX(KassenBelege.KassenNr) AS KassenNr" _
       & ",MAX(KassenBelege.BelegNr) AS BelegNr" _
       & ", MAX(ISNULL(KassenVorgänge.MatchCode, '')) AS Matchcode" _
       & ", MAX(ISNULL(KassenBelege.Kundensuchname, '')) AS Kunde, MAX(KassenBelege.Datum) AS Datum" _
       & ", MAX(KassenBelege.ZahlungsArt) as ZahlungsArt, MAX(KassenBelege.ZahlungsArt2) as ZahlungsArt2, MAX(KassenBelege.ZahlungsBetrag) as ZahlungsBetrag, Max(KassenBelege.ÜbergabeBetrag) As ÜbergabeBetrag, Max(KassenBelege.ÜbergabeBetrag2) As ÜbergabeBetrag2 , Max(KassenBelege.RückgabeBetrag) As RückgabeBetrag" _
        & " FROM  KassenBelege" _
              & " LEFT OUTER JOIN KassenVorgänge" _
              & " ON KassenBelege.KassenNr = KassenVorgänge.KassenNr And KassenBelege.BelegNr = KassenVorgänge.BelegNr" _
              & " WHERE "

        ' Each optional condition ends in "And ", so the clause added last, either the receipt
        ' number or the date range, closes the WHERE.
        If AlleKassen = False Then sSQL += "(KassenBelege.KassenNr =" & KassenNr & ") And "
        If Not Datentypen.UtilInt.NumLeer(BelegNr) Then
            sSQL += "(KassenBelege.Belegnr =" & BelegNr & ") "
        Else
            ' wenn Beleg spezifiziert, alle folgenden Einschränkungen nicht!
            If AuchGeparktAnzeigen = False Then sSQL += "(KassenBelege.Geparkt = 0) And "
            If AuchStornoAnzeigen = False Then sSQL += "(KassenBelege.Storniert = 0 And KassenBelege.Storno = 0) And "
            If AuchBereitsGebuchteAnzeigen = False Then sSQL += "(KassenBelege.AbschlussGebucht = 0) And "
            Dim dBisDatum As Date = Me.BisDatum
            ' If both dates are midnight of the same day, the upper bound moves to midnight of the
            ' next day, so that day's receipts are included.
            If VonDatum = Me.BisDatum Then dBisDatum = Me.BisDatum.AddDays(1)
            If AdrNr > -1 Then sSQL += " (KassenBelege.AdrNummer =" & AdrNr & " AND KassenBelege.AdrGruppe=" & AdrGrp & ") And "
            ' This filter acts on the joined item rows, so MAX(MatchCode) is taken only from
            ' matching items.
            If Not VorgangsArtEnthalten = 0 Then sSQL += " (KassenVorgänge.VorgangsArt ='" & Datentypen.UtilInt.NZ(VorgangsArtEnthalten) & "') And "
            sSQL += " (KassenBelege.Datum >='" & UtilDate.DateToSQLFormat(VonDatum) & "' AND KassenBelege.Datum<='" & UtilDate.DateToSQLFormat(dBisDatum) & "') "
        End If

        ' Grouping by register and receipt merges the item rows into one row, and MAX over the
        ' header columns just returns the header value.
        sSQL += "GROUP BY KassenBelege.KassenNr, KassenBelege.BelegNr ORDER BY Datum DESC, KassenBelege.BelegNr DESC"
        GetAlleBelgeDT = SqlConnect.GetData(sSQL)
        Return GetAlleBelgeDT
    End Function
    ''' <summary>
    ''' Lists parked receipts from every register, newest first, one row per receipt. KassenNr and
    ''' the other filter properties are not used here.
    ''' </summary>
    Function GetGeparkteBelgeDT() As DataTable
        SqlConnect.ConnectionString = My.MySettings.Default.DBConnect
        Dim sSQL As String
        sSQL = "Select MAX(KassenBelege.BelegNr) As BelegNr" _
                          & ", MAX(ISNULL(KassenVorgänge.MatchCode, '')) AS Matchcode" _
                          & ", MAX(ISNULL(KassenBelege.Kundensuchname, '')) AS Kundensuchname" _
                       & ", MAX(KassenBelege.Datum) AS Datum" _
                       & " FROM  KassenBelege" _
                       & " LEFT OUTER JOIN KassenVorgänge" _
                             & " ON KassenBelege.KassenNr = KassenVorgänge.KassenNr" _
                             & " AND KassenBelege.BelegNr = KassenVorgänge.BelegNr" _
                       & " WHERE (KassenBelege.Geparkt <> 0)" _
                            & " GROUP BY KassenBelege.KassenNr, KassenBelege.BelegNr, KassenBelege.Geparkt" _
                    & " ORDER BY Datum DESC"
        GetGeparkteBelgeDT = SqlConnect.GetData(sSQL)
        Return GetGeparkteBelgeDT
    End Function

    ''' <summary>
    ''' The defaults select register 1, from midnight today up to the moment the object is created.
    ''' </summary>
    Private Sub Init()

        KassenNr = 1
        VonDatum = Date.Today
        BisDatum = DateTime.Now
        AlleKassen = False
        AuchStornoAnzeigen = False
        AdrNr = -1
    End Sub
    Public Sub New()
        Init()
    End Sub
End Class
