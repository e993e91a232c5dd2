' Checks the sales export of MediaControlAPI and the sent-marks of SalesCollector against till
' receipts and invoices inserted into the shared database. Test parallelisation is off for the
' assembly. Each test first clears the tables it reads and then builds a small March of data. The
' first test follows the export into the JSON file it writes, and shows that a failed upload
' leaves VerkaufsdatenSendeHistorie empty. The second writes the marks directly, then reads back
' which receipts each target still sees and where its next period starts.
Imports System.IO
Imports Newtonsoft.Json.Linq
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Belletra.Export
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Sales exports of 056 over till and invoice rows put into the LiBraS database.</summary>
Public Class VerkaufsdatenTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
    End Sub

    ''' <summary>
    ''' Runs an unparameterised batch on SqlConnect's connection; several statements may be joined
    ''' with semicolons.
    ''' </summary>
    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub MediaControl_SchreibtVerkaeufeDesZeitraums_BundleZusammen_OhneHochladenKeinSendevermerk()
        Sql("DELETE FROM KassenVorgänge; DELETE FROM KassenBelege; DELETE FROM Kleinteilelemente; DELETE FROM KleinteilKopf; DELETE FROM VerkaufsdatenSendeHistorie")
        Sql("INSERT INTO Adressen (Gruppe, Nummer, Anrede, Land, PLZ) VALUES (1, 100, 'Frau', 'D', '80331')")
        Sql("INSERT INTO Artikel (ISBN, Warengruppe, Bezeichnung, Matchcode, Zeitmarke) VALUES ('9783161484100', '110', 'Der Titel', 'Autor', 0x01)")
        ' Receipt 1 lies in March and receipt 2 in May, so only receipt 1 and the March invoice
        ' below fall into the exported period.
        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, AdrGruppe, AdrNummer) VALUES (1, 1, '2026-03-10 10:00:00', 1, 100), (1, 2, '2026-05-02 10:00:00', 1, 100)")
        Sql("INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, ArtikelIdent, ISBN, Menge, VK, BundleArtikel) VALUES " &
            "(1, 1, 1, 1, 1, '9783161484100', 1, 20, ''), (1, 1, 2, 1, 1, '9783000000002', 1, 5, 'B1'), (1, 1, 3, 1, 1, '9783000000019', 1, 7, 'B1'), " &
            "(1, 2, 1, 1, 1, '9783161484100', 1, 20, '')")
        Sql("INSERT INTO KleinteilKopf (Nummer, Art, Gruppe, KundenNummer, Inaktiv, Erfassungsdatum, RechungsDatum) VALUES (5, 1, 1, 100, 1, '2026-03-12 09:00:00', '2026-03-12 09:00:00')")
        ' The second invoice line is free (VK1 0). Only three sales are expected in the file, so
        ' it does not appear as a sale of its own.
        Sql("INSERT INTO Kleinteilelemente (KopfNummer, LaufendeNummer, Artikelnummer, ISBN, Bezeichnung, Stueck, VK1) VALUES (5, 1, 1, '9783161484100', 'Der Titel', 2, 15), (5, 2, 1, '9783161484100', 'Gratis', 1, 0)")
        VorgabeBool.SaveVorgabewert("MediaControl_aktiv", True)
        Vorgabe.SaveVorgabewert("mediacontrol_LokalerDateiname", "mc/verkauf_[ts]_[shopid].json")
        Vorgabe.SaveVorgabewert("mediacontrol_ShopID", "Shop7")
        Vorgabe.SaveVorgabewert("mediacontrol_Username", "u")
        Vorgabe.SaveVorgabewert("mediacontrol_Password", "p")
        Vorgabe.SaveVorgabewert("MediaControl_Hostname", "localhost")
        Dim dir = Path.Combine(Path.GetTempPath(), "mc" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(dir)
        ' The local file name is relative, so the working directory decides where it is written.
        Environment.CurrentDirectory = dir

        ' The stand-in of the FTP library has no SFTP: the file is written, the upload fails.
        Assert.False(MediaControlAPI.ExportVerkaufsdaten(#2026-03-01#, #2026-03-31 23:59:59#))

        ' The expected name shows the pattern in upper case. [ts] becomes the period start as
        ' yyyyMMddHHmmss, and [shopid] keeps the case of Shop7.
        Dim datei = Path.Combine(dir, "MC", "VERKAUF_20260301000000_Shop7.JSON")
        Dim verkaeufe = JArray.Parse(File.ReadAllText(datei))
        Assert.Equal({"B", "B", "R"}, verkaeufe.Select(Function(v) CStr(v("ArtVerkauf"))))
        Assert.Equal({20.0, 12.0, 15.0}, verkaeufe.Select(Function(v) CDbl(v("Einzelpreis"))))
        Assert.Equal("9783000000002", CStr(verkaeufe(1)("GTIN")))
        Assert.Equal("2026-03-12", CStr(verkaeufe(2)("Verkaufsdatum")))
        ' W comes from Anrede 'Frau', and 803 from the first three digits of PLZ 80331.
        Assert.Equal("W", CStr(verkaeufe(0)("GeschlechtKaeufer")))
        Assert.Equal("803", CStr(verkaeufe(0)("Postleitgebiet")))
        Assert.Equal("Shop7", CStr(verkaeufe(0)("ShopID")))
        Assert.Equal(0, SqlConnect.GetData("SELECT * FROM VerkaufsdatenSendeHistorie").Rows.Count)
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub Sendevermerk_NimmtBelegeNurFuerDiesesZielHeraus_UndNaechsterStartFolgtDemZeitraum()
        Sql("DELETE FROM KassenVorgänge; DELETE FROM KassenBelege; DELETE FROM VerkaufsdatenSendeHistorie")
        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum) VALUES (2, 1, '2026-03-10 10:00:00')")
        Sql("INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, ISBN, Menge, VK) VALUES (2, 1, 1, 1, '9783161484100', 1, 20)")

        ' After the same period is marked twice, the column is expected to hold 32. The receipt is
        ' then expected to be hidden from MediaControl's selection only.
        SalesCollector.AnlegenVerkaufGesendetAn(#2026-03-01#, #2026-03-31 23:59:59#, SalesCollector.VerkaufsdatenGesendetAn.MediaControl)
        SalesCollector.AnlegenVerkaufGesendetAn(#2026-03-01#, #2026-03-31 23:59:59#, SalesCollector.VerkaufsdatenGesendetAn.MediaControl)

        Assert.Equal(32, CInt(SqlConnect.GetData("SELECT VerkaufsdatenGesendetAn FROM KassenBelege").Rows(0)(0)))
        Assert.Equal(0, SalesCollector.getKassenDaten(#2026-03-01#, #2026-03-31#, SalesCollector.VerkaufsdatenGesendetAn.MediaControl).Rows.Count)
        Assert.Equal(1, SalesCollector.getKassenDaten(#2026-03-01#, #2026-03-31#, SalesCollector.VerkaufsdatenGesendetAn.LgBuch).Rows.Count)
        ' A later start is pulled back to one second after the last period sent; an earlier one stays.
        Assert.Equal(#2026-04-01#, SalesCollector.Verkaufsdaten_GetVonDatum(SalesCollector.VerkaufsdatenGesendetAn.MediaControl, #2026-04-05#))
        Assert.Equal(#2026-03-15#, SalesCollector.Verkaufsdaten_GetVonDatum(SalesCollector.VerkaufsdatenGesendetAn.MediaControl, #2026-03-15#))
        ' Only MediaControl was marked, so LgBuch's start date comes back unchanged.
        Assert.Equal(#2026-04-05#, SalesCollector.Verkaufsdaten_GetVonDatum(SalesCollector.VerkaufsdatenGesendetAn.LgBuch, #2026-04-05#))
    End Sub
End Class
