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
            Dim c As New Quatero.MobileZeiterfassung.ImportCollection
            c.Add(New Quatero.MobileZeiterfassung.Import With {.Datum = #3/10/2026 7:30:00 AM#, .HandyNr = "0171", .MonteurID = 802, .ProjektNr = "P-55", .Kostenstelle = "Info", .GPS = "51.3,9.5", .FileName = "a.txt"})
            Console.WriteLine(c.newBuchen("/tmp/mzdbg"))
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
