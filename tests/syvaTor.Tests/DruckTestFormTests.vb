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

    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "syvaTor" & Process.GetCurrentProcess().Id) & "/"

    Public Sub New(db As LibrasFixture)
        RegistryStr.RegistryFirma = "SqlServerTest"
        Dim odbc = RegistryStr.GetSetting(RegistrySection.Pfade, "ODBC_Connect").Replace("DATABASE=evrovan", "DATABASE=libras")
        RegistryStr.RegistryFirma = "DORDEREL-Buch"
        RegistryStr.SaveSetting(RegistrySection.Programm, "ODBC_Connect", odbc)
        RegistryStr.SaveSetting(RegistrySection.Programm, "DatenMDB", Ordner & "daten.mdb")
        RegistryStr.SaveSetting(RegistrySection.Programm, "ProgrammMDE", Ordner & "programm.mde")
        Directory.CreateDirectory(Ordner & "Formular")
        File.WriteAllText(Ordner & "Formular/KasseVorgangsListe.LST", "")
    End Sub

    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub VorgangslisteVorschau_ZeigtDieVorgaengeDerKasseDesTages()
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege")
        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum) VALUES (2, 7, '2020-03-03 12:00:00'), (1, 8, '2020-03-03 12:00:00')")
        Sql("INSERT INTO KassenVorgänge (KassenNr, BelegNr, LfdNummer, VorgangsArt, MatchCode, Menge, VK) VALUES (2, 7, 1, 1, 'Kasse zwei', 1, 5), (1, 8, 1, 1, 'Kasse eins', 1, 6)")
        Dim typ = GetType(Global.syvaTor.Form1).Assembly.GetTypes().Single(Function(t) t.Name = "MyApplication")
        Dim app = Activator.CreateInstance(typ)
        typ.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim form = DirectCast(typ.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), Form)

        form.GetType().GetMethod("cmdPreviewVorgangListe_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {form, EventArgs.Empty})

        Dim text = File.ReadAllText(Ordner & "KasseVorgangsListe.txt")
        Assert.Contains("MatchCode=Kasse zwei", text)
        Assert.DoesNotContain("Kasse eins", text)
        form.Dispose()
    End Sub
End Class
