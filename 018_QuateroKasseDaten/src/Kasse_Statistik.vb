Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

''' <summary>
''' The register's statistics of a receipt's customer and day: the customer's turnover of the
''' current year, and the daily turnover that the statistics screens (026, procedure
''' TagesUmsätzeErzeugen) build from the receipts, renewed from the receipt's day on.
''' </summary>
Public Class Kasse_Statistik
    Public Property KassenNr As Integer
    Public Property BelegNr As Integer
    Public Property AdrGruppe As Short
    Public Property AdrNummer As Integer

    ''' <summary>
    ''' The sales lines of the customer's receipts of this calendar year, by the rules of the
    ''' closing totals (Kasse_AbschlussSummen): not parked, not cancelled.
    ''' </summary>
    Public Function UmsatzEinesKunden() As Double
        Dim Command As New SqlCommand("SELECT ISNULL(SUM(v.Gesamt), 0) FROM KassenVorgänge v JOIN KassenBelege b ON b.KassenNr = v.KassenNr AND b.BelegNr = v.BelegNr " &
                                      "WHERE b.AdrNummer = @AdrNummer AND b.AdrGruppe = @AdrGruppe AND b.Datum >= @VonDatum " &
                                      "AND ISNULL(b.Geparkt, 0) = 0 AND ISNULL(b.Storno, 0) = 0 AND v.VorgangsArt = '1'", Vorgabewerte.SqlConnector.GetSqlCon())
        Command.Parameters.AddWithValue("@AdrNummer", AdrNummer)
        Command.Parameters.AddWithValue("@AdrGruppe", AdrGruppe)
        Command.Parameters.AddWithValue("@VonDatum", New Date(Now.Year, 1, 1))
        Return UtilDouble.NZ(Command.ExecuteScalar(), 0)
    End Function

    ''' <summary>Renews the daily turnover from the day of the receipt (or from Datum when one is given).</summary>
    Public Sub TagesUmsatzSchreiben(Optional Datum As Object = Nothing)
        Dim VonDatum As Date = UtilDate.NZ(Datum)
        If VonDatum = Date.MinValue Then
            Dim Lesen As New SqlCommand("SELECT Datum FROM KassenBelege WHERE KassenNr = @KassenNr AND BelegNr = @BelegNr", Vorgabewerte.SqlConnector.GetSqlCon())
            Lesen.Parameters.AddWithValue("@KassenNr", KassenNr)
            Lesen.Parameters.AddWithValue("@BelegNr", BelegNr)
            VonDatum = UtilDate.NZ(Lesen.ExecuteScalar())
            If VonDatum = Date.MinValue Then VonDatum = Now
        End If
        Dim Command As New SqlCommand("TagesUmsätzeErzeugen", Vorgabewerte.SqlConnector.GetSqlCon())
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandTimeout = 60 * 30
        Command.Parameters.AddWithValue("@VonDatum", VonDatum.Date)
        Command.ExecuteNonQuery()
    End Sub
End Class
