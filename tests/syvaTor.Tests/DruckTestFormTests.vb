' Builds the print engine's test form the same way the application's startup does, then calls its
' button click handlers directly. Each test first seeds the cash, address or payout tables with
' plain SQL. It then reads the text file the engine writes next to the template of the same name
' in the per-process folder. The constructor must finish before any click, because it points the
' registry settings at that folder and the test database.
Imports System.IO
Imports System.Reflection
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The print engine's test form as its start makes it (My.Application's main form), on the paths
''' and the LiBraS database of the company's settings; its buttons hand the print to the engine.
''' </summary>
Public Class DruckTestFormTests
    Implements IClassFixture(Of LibrasFixture)

    ''' <summary>
    ''' A separate folder per process keeps parallel runs apart; the trailing slash lets later code
    ''' append file names directly.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "syvaTor" & Process.GetCurrentProcess().Id) & "/"

    ''' <summary>
    ''' RegistryFirma is a shared switch. The connection string has to be read while the first
    ''' company is active, and only then are the settings written under the second company.
    ''' </summary>
    Public Sub New(db As LibrasFixture)
        RegistryStr.RegistryFirma = "SqlServerTest"
        ' If "DATABASE=evrovan" does not occur exactly, Replace leaves the string unchanged and
        ' the connection keeps its original database.
        Dim odbc = RegistryStr.GetSetting(RegistrySection.Pfade, "ODBC_Connect").Replace("DATABASE=evrovan", "DATABASE=libras")
        RegistryStr.RegistryFirma = "DORDEREL-Buch"
        RegistryStr.SaveSetting(RegistrySection.Programm, "ODBC_Connect", odbc)
        RegistryStr.SaveSetting(RegistrySection.Programm, "DatenMDB", Ordner & "daten.mdb")
        RegistryStr.SaveSetting(RegistrySection.Programm, "ProgrammMDE", Ordner & "programm.mde")
        Directory.CreateDirectory(Ordner & "Formular")
        ' Empty templates are enough for the engine to find a form file for each print tested
        ' here.
        For Each vorlage In {"KasseVorgangsListe.LST", "AdrEtikett.lbl", "AdressenNotizblatt.LST", "KasseAusgabeKontenDetails.LST"}
            File.WriteAllText(Ordner & "Formular/" & vorlage, "")
        Next
    End Sub

    ''' <summary>
    ''' Semicolon-separated statements run as one batch on the shared connection.
    ''' </summary>
    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub VorgangslisteVorschau_ZeigtDieVorgaengeDerKasseDesTages()
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege")
        ' Both receipts are on the same day but in different registers. The preview is expected to
        ' list only register 2, so "Kasse zwei" must appear and "Kasse eins" must not.
        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum) VALUES (2, 7, '2020-03-03 12:00:00'), (1, 8, '2020-03-03 12:00:00')")
        Sql("INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, MatchCode, Menge, VK) VALUES (2, 7, 1, 1, 'Kasse zwei', 1, 5), (1, 8, 1, 1, 'Kasse eins', 1, 6)")
        Dim typ = GetType(Global.syvaTor.Form1).Assembly.GetTypes().Single(Function(t) t.Name = "MyApplication")
        Dim app = Activator.CreateInstance(typ)
        ' OnCreateMainForm and MainForm are non-public members of the application type, hence the
        ' NonPublic binding flags.
        typ.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim form = DirectCast(typ.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), Form)

        form.GetType().GetMethod("cmdPreviewVorgangListe_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {form, EventArgs.Empty})

        ' The output takes the template's base name with a .txt extension and lands in the folder
        ' root, not in Formular.
        Dim text = File.ReadAllText(Ordner & "KasseVorgangsListe.txt")
        Assert.Contains("MatchCode=Kasse zwei", text)
        Assert.DoesNotContain("Kasse eins", text)
        form.Dispose()
    End Sub
    ''' <summary>Runs the click handler of the test form's button as a click does.</summary>
    Private Shared Sub Klicken(handler As String)
        Dim typ = GetType(Global.syvaTor.Form1).Assembly.GetTypes().Single(Function(t) t.Name = "MyApplication")
        Dim app = Activator.CreateInstance(typ)
        typ.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim form = DirectCast(typ.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), Form)
        form.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {form, EventArgs.Empty})
        form.Dispose()
    End Sub

    ''' <summary>The address label (Button7) of customer 1010 with its hand-written label; the note sheet with the address's street.</summary>
    <Fact>
    Public Sub EtikettUndNotizblatt_DruckenDieAdresseDesKunden()
        Sql("DELETE FROM Adressen WHERE Gruppe = 1 AND Nummer = 1010")
        Sql("INSERT INTO Adressen (Gruppe, Nummer, SuchName, Name1, Strasse, PLZ, Ort) VALUES (1, 1010, 'Etikett', 'Ida Etikett', 'Hauptstr. 1', '53111', 'Bonn')")
        Sql("INSERT INTO Adressen_Anschrift (KundenGruppe, KundenNr, Anschrift) VALUES (1, 1010, 'Frau Ida Etikett, Postfach 7')")
        ' IDENTITY_INSERT is switched on only for this batch so the log row can get the explicit
        ' LogID 43.
        Sql("SET IDENTITY_INSERT AdressenLogbuch ON; INSERT INTO AdressenLogbuch (LogID, AdrGruppe, AdrNummer, Datum, Bemerkung) VALUES (43, 1, 1010, GETDATE(), 'Rückruf'); SET IDENTITY_INSERT AdressenLogbuch OFF")

        Klicken("Button7_Click")
        Assert.Contains("AnschriftManuell=Frau Ida Etikett, Postfach 7", File.ReadAllText(Ordner & "AdrEtikett.txt"))
        Klicken("cmd_PrintNotizblatt_Click")
        Dim notiz = File.ReadAllText(Ordner & "AdressenNotizblatt.txt")
        Assert.Contains("Straße=Hauptstr. 1", notiz)
        Assert.Contains("Bemerkung=Rückruf", notiz)
    End Sub

    ''' <summary>The payouts per FiBu account of the year (Ausgaben_Texte names the accounts).</summary>
    <Fact>
    Public Sub AusgabeKonten_SummiertDieAuszahlungenJeKonto()
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege")
        ' Two accounts are defined, but only 4910 receives a payout (4.5). The report should
        ' therefore name Porto and leave out Reinigung.
        Sql("INSERT INTO Ausgaben_Texte (Bezeichnung, Fibu_Konto, MwstKz) VALUES ('Porto', '4910', '2'), ('Reinigung', '4250', '1')")
        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, Geparkt) VALUES (1, 21, GETDATE(), 0)")
        Sql("INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, FiBu_Konto, MWSt, Menge, VK) VALUES (1, 21, 1, 7, '4910', '2', 1, 4.5)")

        Klicken("cmdPrintAusgabeKonten_Click")
        Dim text = File.ReadAllText(Ordner & "KasseAusgabeKontenDetails.txt")
        Assert.Contains("KontoBezeichnung=Porto", text)
        Assert.DoesNotContain("Reinigung", text)
    End Sub
End Class
