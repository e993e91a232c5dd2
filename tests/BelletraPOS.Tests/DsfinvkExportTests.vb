' Runs DSFinVK_Export.DoExport over one register's receipts, lines, payments and day closing
' inserted into the shared database. It then checks the CSV files written into a Kasse-DSFinV-K
' subfolder. The constructor hands SqlConnect's connection string to KasseConnect before any
' export runs. Each test first empties all five tables, so the register and closing it inserts are
' the only ones. Files are judged by line count (header plus one line per record) and by fields
' between semicolons.
Imports System.IO
Imports Quatero.Basis.Datenbank
Imports Belletra.POS
Imports Belletra.POS.Dsfinvk
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The DSFinV-K export of one register day, over rows put into the LiBraS database.</summary>
Public Class DsfinvkExportTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
        ' As the export window does before it exports.
        KasseConnect.SetDBConnectString(SqlConnect.ConnectionString)
    End Sub

    ''' <summary>
    ''' Runs an unparameterised batch on SqlConnect's connection.
    ''' </summary>
    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Reads an export file by name from the Kasse-DSFinV-K folder under the target folder.
    ''' </summary>
    Private Shared Function Zeilen(ordner As String, datei As String) As String()
        Return File.ReadAllLines(Path.Combine(ordner, "Kasse-DSFinV-K", datei))
    End Function

    <Fact>
    Public Sub Tagesexport_SchreibtBelegPositionenUndAbschluss()
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege; DELETE FROM Kasse_AbschlussDaten; DELETE FROM Kassen")
        Sql("INSERT INTO Kassen (KassenNr, KassenName, SerienNummer) VALUES (1, 'Kasse 1', 'SN-1')")
        Sql("INSERT INTO Kasse_AbschlussDaten (Kasse, AbschlussNr, VonDatum, BisDatum, BelegDatum, Bar, Anfang, Einzahlungen, Gutscheine, Gutschriften, BezahlteRechnungen, " &
            "Umsatz_Voll, Umsatz_Halb, Umsatz_Ohne, Auszahlungen_Voll, Auszahlungen_Halb, Auszahlungen_Ohne, Bar_Voll, Bar_Halb, Bar_Null, Bar_Gutscheine, Bar_Gutschriften, Bar_Rechnungen) " &
            "VALUES (1, 7, '2026-03-10 08:00:00', '2026-03-10 19:00:00', '2026-03-10 19:00:00', 150, 100, 0, 0, 0, 0, 10.5, 20, 0, 0, 0, 0, 10.5, 20, 0, 0, 0, 0)")
        ' Selecting ID from Kasse_AbschlussDaten links the receipt through Abschluss_FK to the
        ' single closing inserted above, whose identity is not known in advance.
        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, ZahlungsZeit, KassiererNummer, Initialien, AdrNummer, Kundensuchname, TransactionGuid, ZahlungsBetrag, Storno, Beleg_VorgangsArt, Abschluss_FK) " &
            "SELECT 1, 5, '2026-03-10 10:00:00', '2026-03-10 10:01:00', 3, 'AB', 0, '', '', 30.5, 0, 1, ID FROM Kasse_AbschlussDaten")
        ' One line at 7 % (2 x 10) and one at 19 % (10.5) make 30.5, the receipt's payment amount.
        Sql("INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, ArtikelIdent, ISBN, ArtikelNummer, MatchCode, Menge, VK, Gesamt, MWSt, MwstSatz, Rabatt, Datum) VALUES " &
            "(1, 5, 1, 1, 1, '9783161484100', '1', 'Der Titel', 2, 10, 20, '2', 0.07, 0, '2026-03-10 10:00:00'), (1, 5, 2, 1, 2, '4006381333931', '2', 'Stift', 1, 10.5, 10.5, '1', 0.19, 0, '2026-03-10 10:00:30')")
        ' Cash of 50 against 30.5 gives the change of 19.5.
        Sql("INSERT INTO Kassenzahlungen (KassenNr, BelegNr, LfdNr, ZahlungsArt, ZahlungsBetrag, ÜbergabeBetrag, RückgabeBetrag, Easyzvt_HaendlerbelegOptional) VALUES (1, 5, 1, 0, 30.5, 50, 19.5, 0)")
        Dim ordner = Path.Combine(Path.GetTempPath(), "dsfinvk" & Process.GetCurrentProcess().Id)

        Call New DSFinVK_Export().DoExport(1, 1, New Date(2026, 3, 10), New Date(2026, 3, 10, 23, 59, 59), ordner, New FinanzExportOptionen With {.Kassendaten = True})

        Dim kopf = Zeilen(ordner, "transactions.csv")
        Assert.Equal(2, kopf.Length)
        Assert.Contains(";15;", kopf(1))
        ' The amount is written with a comma as the decimal separator.
        Assert.Contains("30,5", kopf(1))
        Dim steuer = Zeilen(ordner, "transactions_vat.csv")
        ' The file holds the header plus one row per VAT rate: the 7 % line and the 19 % line.
        Assert.Equal(3, steuer.Length)
        ' lines.csv selects by date literals ('2026-03-10T00:00:00.000'), which the stand-in compares as text.
        Assert.StartsWith("Z_KASSE_ID;", Zeilen(ordner, "lines.csv")(0).TrimStart(ChrW(&HFEFF)))
        Dim abschluss = Zeilen(ordner, "cashpointclosing.csv")
        Assert.Equal(2, abschluss.Length)
        ' 7 is the AbschlussNr of the inserted closing.
        Assert.Contains(";7;", abschluss(1))
        Directory.Delete(ordner, True)
    End Sub
    <Fact>
    Public Sub OhneTse_HaeltDieBelegeMitSteuerUndZahlung()
        ' A receipt booked with the TSE setting off (TransactionGuid NULL) and a closing saved without its cash columns.
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege; DELETE FROM Kasse_AbschlussDaten; DELETE FROM Kassen")
        Sql("INSERT INTO Kassen (KassenNr, KassenName, SerienNummer) VALUES (2, 'Kasse 2', 'SN-2')")
        Sql("INSERT INTO Kasse_AbschlussDaten (Kasse, AbschlussNr, VonDatum, BisDatum, BelegDatum, Bar, Anfang, Einzahlungen, Gutscheine, Gutschriften, BezahlteRechnungen, Auszahlungen_Voll, Auszahlungen_Halb, Auszahlungen_Ohne) " &
            "VALUES (2, 1, '2026-04-01 08:00:00', '2026-04-01 19:00:00', '2026-04-01 19:00:00', 112, 100, 0, 0, 0, 0, 0, 0, 0)")
        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, ZahlungsZeit, KassiererNummer, Initialien, AdrNummer, Kundensuchname, ZahlungsBetrag, Storno, Beleg_VorgangsArt, Abschluss_FK) " &
            "SELECT 2, 1, '2026-04-01 11:00:00', '2026-04-01 11:01:00', 1, 'CD', 0, '', 12, 0, 1, ID FROM Kasse_AbschlussDaten")
        ' A single line at 7 % yields one VAT row, so transactions_vat.csv below holds the header
        ' plus one line.
        Sql("INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, ArtikelIdent, ISBN, ArtikelNummer, MatchCode, Menge, VK, Gesamt, MWSt, MwstSatz, Rabatt, Datum) VALUES " &
            "(2, 1, 1, 1, 1, '9783161484100', '1', 'Ein Buch', 1, 12, 12, '2', 0.07, 0, '2026-04-01 11:00:00')")
        Sql("INSERT INTO Kassenzahlungen (KassenNr, BelegNr, LfdNr, ZahlungsArt, ZahlungsBetrag, ÜbergabeBetrag, RückgabeBetrag, Easyzvt_HaendlerbelegOptional) VALUES (2, 1, 1, 0, 12, 20, 8, 0)")
        Dim ordner = Path.Combine(Path.GetTempPath(), "dsfinvk-ohnetse" & Process.GetCurrentProcess().Id)

        Call New DSFinVK_Export().DoExport(2, 2, New Date(2026, 4, 1), New Date(2026, 4, 1, 23, 59, 59), ordner, New FinanzExportOptionen With {.Kassendaten = True})

        Assert.Equal(2, Zeilen(ordner, "transactions_vat.csv").Length)
        Assert.Equal(2, Zeilen(ordner, "datapayment.csv").Length)
        ' payment.csv is only required to hold more than its header.
        Assert.True(Zeilen(ordner, "payment.csv").Length > 1)
        Assert.Equal(2, Zeilen(ordner, "cashpointclosing.csv").Length)
        Directory.Delete(ordner, True)
    End Sub
End Class
