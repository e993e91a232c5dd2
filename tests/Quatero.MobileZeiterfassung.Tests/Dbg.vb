Public Class Dbg
    Implements Xunit.IClassFixture(Of ServerFixture)
    Public Sub New(server As ServerFixture)
    End Sub
    <Xunit.Fact>
    Public Sub D()
        Quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO ZF_Personal_SollArbeitszeiten (AdrGruppe, AdrNummer, ModellID, Jahr, FeiertageBezahlen) VALUES (4, 802, 9, 2026, 0)")
        Quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO ZeitErf_Arbeitszeiten (FID_Modell) VALUES (9)")
        Try
            Dim z As New Quatero.MobileZeiterfassung.ZeitenAufbereiten(802, 4, #3/10/2026 7:30:00 AM#, #3/10/2026 4:15:00 PM#)
            Console.WriteLine("ctor ok " & New Quatero.MobileZeiterfassung.functions().GetLohnkosten(802))
            Try : Console.WriteLine("U=" & Quatero.Basis.ZugriffRecht.GetCurrentUserName) : Catch ex As Exception : Console.WriteLine(ex.ToString) : End Try
            Try : Console.WriteLine("C=" & Quatero.MobileZeiterfassung.MZeitConnect.SqlConnector.GetSqlComputerId) : Catch ex As Exception : Console.WriteLine(ex.ToString) : End Try
            Dim c As New Quatero.MobileZeiterfassung.ImportCollection
            c.Add(New Quatero.MobileZeiterfassung.Import With {.Datum = #3/10/2026 7:30:00 AM#, .HandyNr = "0171", .MonteurID = 802, .ProjektNr = "P-55", .Kostenstelle = "Info", .GPS = "51.3,9.5", .FileName = "a.txt"})
            c.Add(New Quatero.MobileZeiterfassung.Import With {.Datum = #3/10/2026 4:15:00 PM#, .HandyNr = "0171", .MonteurID = 802, .ProjektNr = "P-55", .Info = "ENDE", .FileName = "b.txt"})
            Console.WriteLine(c.newBuchen("/tmp/mzdbg"))
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO ZeitErf_TOMTOMBuchungen (Art,VorgangsNr,MonteurNr,Datum,ZeitVon,ZeitBis,Lohnkosten,Stunden,Kostenstelle,Bemerkung,RechnerID)VALUES (@Art,@VorgangsNr,@MonteurNr,@Datum,@ZeitVon,@ZeitBis,@Lohnkosten,@Stunden,@Kostenstelle,@Bemerkung,@RechnerID)", Quatero.Basis.Datenbank.SqlConnect.GetSqlCon)
            cmd.Parameters.AddWithValue("@Art", "P")
            cmd.Parameters.AddWithValue("@VorgangsNr", "55")
            cmd.Parameters.AddWithValue("@MonteurNr", 802)
            cmd.Parameters.AddWithValue("@Datum", #3/10/2026#)
            cmd.Parameters.AddWithValue("@ZeitVon", New DateTime(1899, 12, 30, 7, 30, 0))
            cmd.Parameters.AddWithValue("@ZeitBis", New DateTime(1899, 12, 30, 16, 15, 0))
            cmd.Parameters.AddWithValue("@Lohnkosten", 0.0)
            cmd.Parameters.AddWithValue("@Stunden", 8.75)
            cmd.Parameters.AddWithValue("@Kostenstelle", "")
            cmd.Parameters.AddWithValue("@Bemerkung", "")
            cmd.Parameters.AddWithValue("@RechnerID", "x")
            cmd.ExecuteNonQuery()
            For Each t In {"SELECT * FROM MZeitImport", "SELECT CONVERT(VARCHAR(10), Datum, 104) AS D FROM MZeitImport", "SELECT * FROM MZeitHistory", "SELECT * FROM ZeitErf_TOMTOMBuchungen"}
                For Each r As System.Data.DataRow In Quatero.Basis.Datenbank.SqlConnect.GetData(t).Rows
                    Console.WriteLine(t & ": " & String.Join("|", r.ItemArray))
                Next
            Next
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub
End Class
