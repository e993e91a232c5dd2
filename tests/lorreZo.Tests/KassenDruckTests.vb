' Tests the cash-desk prints of FormAusdrucke. Each test empties the cash tables, writes receipts
' with Beleg, runs an export into a per-process temp folder, and looks for the values the print
' component wrote into the target file. The engine finds its empty templates under Formular in
' that folder, which the constructor creates. Parallel runs are off because the tests share the
' database and the folder.
Imports System.IO
Imports Quatero.Basis.Datenbank
Imports lorreZo
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Cash-desk prints of the engine over rows put into the LiBraS database; List &amp; Label's stand-in writes what it is handed to the target file.</summary>
Public Class KassenDruckTests
    Implements IClassFixture(Of LibrasFixture)

    ''' <summary>
    ''' Ends with "/" so file names can be appended directly.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "lorreZo" & Process.GetCurrentProcess().Id) & "/"

    Public Sub New(db As LibrasFixture)
        ' As the program's start (ProgInit) hands the database to the form templates' adapters.
        Quatero.Basis.DataSets.clsDBConnect.SetDBConnectString(SqlConnect.ConnectionString)
        Directory.CreateDirectory(Ordner & "Formular")
        ' Empty template files for both prints: the receipt and the transaction list.
        For Each lst In {"Kassenbeleg.LST", "KasseVorgangsListe.LST"}
            File.WriteAllText(Ordner & "Formular/" & lst, "")
        Next
    End Sub

    ''' <summary>
    ''' Runs one statement or a ";" batch on SqlConnect's connection.
    ''' </summary>
    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Engine() As FormAusdrucke
        ' Both paths point at the temp folder, whose Formular subfolder holds the templates.
        Dim e As New FormAusdrucke(SqlConnect.ConnectionString, False)
        e.Datenpfad = Ordner
        e.LokalerPfad = Ordner
        Return e
    End Function

    ''' <summary>
    ''' Writes one receipt: a head without address, one line of quantity 1 at the amount, and one
    ''' payment of the amount with 50 handed over and 50 - amount given back. Str writes the numbers
    ''' with a decimal point whatever the culture.
    ''' </summary>
    Private Shared Sub Beleg(KassenNr As Integer, BelegNr As Integer, Datum As String, Titel As String, Zahlungsart As Integer, Betrag As Double)
        Sql(String.Format("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, AdrNummer, AdrGruppe) VALUES ({0}, {1}, '{2}', 0, 0)", KassenNr, BelegNr, Datum))
        Sql(String.Format("INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, ArtikelIdent, MatchCode, Menge, VK) VALUES ({0}, {1}, 1, 1, 1, '{2}', 1, {3})", KassenNr, BelegNr, Titel, Str(Betrag)))
        Sql(String.Format("INSERT INTO Kassenzahlungen (KassenNr, BelegNr, LfdNr, ZahlungsArt, ZahlungsBetrag, ÜbergabeBetrag, RückgabeBetrag, Easyzvt_HaendlerbelegOptional) VALUES ({0}, {1}, 1, {2}, {3}, 50, {4}, 0)", KassenNr, BelegNr, Zahlungsart, Str(Betrag), Str(50 - Betrag)))
    End Sub

    <Fact>
    Public Sub Kassenbeleg_AlsPdf_EnthältPositionenUndZahlung()
        ' Afterwards only this test's receipts are left to print.
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege")
        ' 20 paid from 50 gives 30 back, checked as Rückgabebetrag.
        Beleg(1, 42, "2026-03-10 10:00:00", "Der Titel", 0, 20)
        Dim ziel = Ordner & "Beleg42.pdf"

        Assert.True(Engine().PDFExportAutoSave(New clsKassenBelegDruck(1, 42, False, KassenBelegeVorlage.Bon, False), ziel))

        Dim text = File.ReadAllText(ziel)
        Assert.Contains("Details.MatchCode=Der Titel", text)
        Assert.Contains("Zahlung.ÜbergabeBetrag=50", text)
        Assert.Contains("Zahlung.Rückgabebetrag=30", text)
    End Sub
    <Fact>
    Public Sub Vorgangsliste_NurKassenUndZahlungsartDesFilters()
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege")
        Beleg(1, 1, "2026-03-10 10:00:00", "Bar bezahlt", 0, 5)
        Beleg(1, 2, "2026-03-10 11:00:00", "Mit Karte", 2, 7)
        Beleg(2, 3, "2026-03-10 11:00:00", "Andere Kasse", 2, 9)
        ' The filter covers all of 10 March and selects card payments; receipt 1 (payment type 0)
        ' and receipt 3 at register 2 must be left out.
        Dim filter As New clsKasseVorgangsListeParameter(New Date(2026, 3, 10), New Date(2026, 3, 10, 23, 59, 59), 1, 1, True) With {.SELECT_Kreditkarte = True}
        Dim ziel = Ordner & "Vorgaenge.txt"

        Assert.True(Engine().TxtExportAutoSave(New clsKasseVorgangsListeDruck(filter), ziel))

        Dim text = File.ReadAllText(ziel)
        Assert.Contains("MatchCode=Mit Karte", text)
        Assert.DoesNotContain("Bar bezahlt", text)
        Assert.DoesNotContain("Andere Kasse", text)
    End Sub

    <Fact>
    Public Sub KassenbelegEntwurf_LegtDieVorlageDesFormularsAn()
        ' Also removes the form templates and form types, so OpenDesign must create them.
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege; DELETE FROM Auftrag_Formular_Neu; DELETE FROM Druck_Formulartypen")
        Beleg(1, 5, "2026-03-10 10:00:00", "Muster", 0, 3)

        ' Opening the designer for the receipt print, form 1, stores its template under FormStatus
        ' 20000.
        Engine().OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegeDruck, 1)

        Dim vorlage = SqlConnect.GetData("SELECT Formatdatei, Absender, VorlagenBez FROM Auftrag_Formular_Neu WHERE FormStatus = 20000 AND FormNummer = 1")
        Assert.Equal(1, vorlage.Rows.Count)
        ' The stored path starts with the $Daten$ placeholder and uses backslashes.
        Assert.Equal("$Daten$Formular\Kassenbeleg.LST", vorlage.Rows(0)("Formatdatei"))
        Assert.Equal("Absender-Sichtfenster-Text", vorlage.Rows(0)("Absender"))
        Assert.Equal("Kasse.Kassenbeleg", SqlConnect.GetData("SELECT Bezeichnung FROM Druck_Formulartypen WHERE FormTypID = 20000").Rows(0)(0))
    End Sub
End Class
