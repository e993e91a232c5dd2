Imports System.IO
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine
Imports Quatero.Regieauftrag.Datenzugriff
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The print engine on the SQL Server stand-in: form types and their templates as
''' clsCreateFormulartyp stores them, and a small order printed through evrovanDruckengine as the
''' front end calls it: the request is queued, the engine's timer hands it to List &amp; Label,
''' whose stand-in writes the variables and rows it was given to the template's PDF file.
''' </summary>
Public Class DruckengineTests
    Implements IClassFixture(Of ServerFixture), IDisposable

    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "Druckengine" & Process.GetCurrentProcess().Id) & "/"

    Public Sub New(server As ServerFixture)
        Quatero.Basis.DataSets.clsDBConnect.SetDBConnectString(SqlConnect.ConnectionString)
        DBConnect.SetDBConnectString(SqlConnect.ConnectionString)
        Directory.CreateDirectory(Ordner & "FORMULAR")
        File.WriteAllText(Ordner & "FORMULAR/Regie.lst", "")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Ordner, True)
    End Sub

    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub EineRegierechnungGehtMitKopfKundeUndDrucktabelleAlsPdfAus()
        Dim ziel = Ordner & "R-10.pdf"
        clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(100, "Regie.Rechnung", 1, "1. Vorlage", "Regie.lst")
        ' The program's paths are Windows paths (MONO_IOMAP lets them stand).
        Sql("UPDATE Auftrag_Formular_Neu SET PDFDateinameMailVersand = '" & ziel.Replace("/", "\") & "' WHERE FormStatus = 100 AND FormNummer = 1")
        Sql("INSERT INTO KleinteilKopf (Nummer, KundenNummer, Art, ErfassungsDatum, Vortext, SchlussText, Beschreibung, Vor_ExterneBemerkungDrucken, Leerzeilen, MwstDruck, MWST, VorherAnrufen, ZuHändenDrucken, Name1, Ort, Gruppe, Mareon_Mieterschaden, Mareon_Versicherungsfall) VALUES ('R-10', 7, 1, '2026-03-02', 'Wir berechnen', 'Danke', 'Heizung Keller', 0, 0, 0, 0.19, 0, 0, 'Firma Muster', 'Köln', 1, 0, 0)")
        ' The print table as the front end fills it for its program instance before it calls the engine.
        Sql("INSERT INTO tmpRegieDrucktabelle (ProgID, VorgangNr, LfdNr, SortID, Zeilentyp, ControlString, Position, Bezeichnung, Bez2, Menge, Einheit, EP, GP, IsPaketPos, IsUnterPos) VALUES ('TEST', 'R-10', 1, 1, 0, '{}', '1', 'Thermostat', '', 3, 'Stk', 12.5, 37.5, 0, 0)")

        Dim engine As New evrovanDruckengine With {.Datenpfad = Ordner, .LokalerPfad = Ordner}
        engine.AusgabeRegievorgang("TEST", "R-10", 1, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.PDFExport, 100, 1, Nothing)
        Dim bis = Date.Now.AddSeconds(60)
        While Not File.Exists(ziel) AndAlso Date.Now < bis
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While

        ' The order's head and customer from KleinteilKopf, and the one line of the print table.
        Dim text = File.ReadAllText(ziel)
        Assert.Contains("Vortext=Wir berechnen", text)
        Assert.Contains("Adresse1.Name1=Firma Muster", text)
        Assert.Contains("AnzahlDatensätze=1", text)
        ' The position goes out as a table row: the empty template names no KeineDetailsAusgeben.
        Assert.Matches("\[Row \d+\][^\[]*Bezeichnung=Thermostat", text)
    End Sub

    ''' <summary>
    ''' The print preview's branches "an Craftnote senden" and "an MemoMeister senden" ask the
    ''' print data for ICraftnoteQuelle / IMemoMeisterQuelle: a project's print data answer through
    ''' the project, for a project that the digital folder knows (Typ 1 Craftnote, Typ 0 MemoMeister).
    ''' </summary>
    <Fact>
    Public Sub DieDruckdatenEinesProjektsSindQuelleFürCraftnoteUndMemoMeister()
        For Each Name In {"CraftnoteGlobal", "CraftnoteAktiv", "MemoMeisterAktiv", "MemoMeisterLoggedIn"}
            Quatero.Basis.Vorgaben.Vorgabe.SaveVorgabewert(Name, "True")
        Next
        Sql("INSERT INTO MeMe_ProjektInfos (Typ, Art, ProjektNummer) VALUES (1, 'P', 'P-7')")
        Dim Druckdaten = Function(Nr As String) As Object
                             Return New clsProjektauftragDatenProvider(Nr, "", Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, 1,
                                                                       Quatero.Basis.evrovanProjektauftrag.TypMengenHerkunft.MengeAusMengenSpalte, Nothing)
                         End Function
        Dim P7 = Druckdaten("P-7")
        Assert.True(CType(P7, Interfaces.ICraftnoteQuelle).CraftDatenVorhanden)
        Assert.Equal("P-7", CType(P7, Interfaces.ICraftnoteQuelle).AuftragNr)
        Assert.False(CType(P7, Interfaces.IMemoMeisterQuelle).MemoMeisterDatenVorhanden)
        Assert.False(CType(Druckdaten("P-8"), Interfaces.ICraftnoteQuelle).CraftDatenVorhanden)
        Sql("DELETE FROM Auftrag_StandardTexte_Details")   ' the print data store their standard texts when made
    End Sub

    <Fact>
    Public Sub EinFormulartypWirdMitVorlageUndSchachtAngelegtUndNurUmbenannt()
        clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(5001, "Test.Formular", 1, "1. Vorlage", "Test.lst")
        clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(5001, "Test.Formular neu", 1, "Erste Vorlage", "Anders.lst")

        Dim typ = SqlConnect.GetData("SELECT Bezeichnung, Flags FROM Druck_Formulartypen WHERE FormTypID = 5001")
        Assert.Equal({"Test.Formular neu", "56"}, {typ.Rows(0)(0).ToString, typ.Rows(0)(1).ToString})
        ' The template keeps the format file of its first creation; only its name follows.
        Dim vorlage = SqlConnect.GetData("SELECT Formatdatei, VorlagenBez FROM Auftrag_Formular_Neu WHERE FormStatus = 5001 AND FormNummer = 1")
        Assert.Equal({"$Daten$FORMULAR\Test.lst", "Erste Vorlage"}, {vorlage.Rows(0)(0).ToString, vorlage.Rows(0)(1).ToString})
        ' The two global tray rows (page 1, pages 2 on) are written once.
        Dim schacht = SqlConnect.GetData("SELECT VonSeite, BisSeite FROM Auftrag_Formular_Druckerschacht_Neu WHERE RechnerName = '$GLOBAL$' AND FormStatus = 5001 AND FormNummer = 1 ORDER BY VonSeite")
        Assert.Equal({"1-1", "2-99999"}, schacht.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & "-" & r(1).ToString).ToArray())
    End Sub

    ''' <summary>
    ''' A new set of print texts (frmEditHierarchieSettings, "Anlegen"): the dialog copies the
    ''' standard set SDE under the new code and name.
    ''' </summary>
    <Fact>
    Public Sub EinNeuerDrucktextsatzÜbernimmtDieStandardtexte()
        Sql("INSERT INTO Auftrag_StandardTexte_Details (Feldname, Wert) VALUES ('DRK_133_SDE', 'Angebot')")
        Using Dialog As New frmEingabeDruckStandardTextBez
            Dialog.SetAnlegenModus()
            Dim timer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       Dialog.Controls.Find("strZielLKZ", True)(0).Text = "ENG"
                                       Dialog.Controls.Find("strZielBez", True)(0).Text = "Englisch"
                                       CType(Dialog.Controls.Find("cmdOK", True)(0), Windows.Forms.Button).PerformClick()
                                   End Sub
            timer.Start()
            Dialog.ShowDialog()
        End Using
        Assert.Equal("Angebot", evrovanDruckStandardTexte.GetStandardText("ENG", "133"))
        Assert.Equal("Englisch", CStr(SqlConnect.GetOneValue("SELECT Bezeichnung FROM Auftrag_StandardTexte WHERE ID = 'ENG'")))
    End Sub

    ''' <summary>
    ''' An order of goods, its head and line stored through 102's data classes, printed through
    ''' AusgabeBestellung: its form type has no stored fields yet, so a line's empty column takes
    ''' its type's default.
    ''' </summary>
    <Fact>
    Public Sub EineWarenbestellungGehtMitIhrenPositionenAus()
        Dim ziel = Ordner & "B-1.pdf"
        clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(90, "Bestellung", 1, "1. Vorlage", "Regie.lst")
        Sql("UPDATE Auftrag_Formular_Neu SET PDFDateinameMailVersand = '" & ziel.Replace("/", "\") & "' WHERE FormStatus = 90 AND FormNummer = 1")
        Dim kopf As New Quatero.Bestellwesen.Daten.clsDaten_BestellKopf With {.Nummer = "Frei_0901"}
        kopf.Nachlesen()
        kopf.NeuerVorgang()
        kopf.Rows(0).HKZ = "GH1"
        kopf.Rows(0).BestellInfo = "Baustelle Nord"
        kopf.Rows(0).Speichern()
        Dim elemente As New Quatero.Bestellwesen.Daten.clsDaten_BestellElemente With {.KopfNummer = "Frei_0901"}
        elemente.Neu()
        elemente.Rows(0).BestellNummer = "RV-22"
        elemente.Rows(0).Stueck = 4
        elemente.Rows(0).Ek = 7.5
        elemente.Rows(0).Speichern()

        Dim provider As New clsAllgemeinerLLDatenProvider(90, 1, SqlConnect.OpenDataset("SELECT * FROM BestellKopf WHERE Nummer = 'Frei_0901'"),
                                                          SqlConnect.OpenDataset("SELECT * FROM BestellElemente WHERE KopfNummer = 'Frei_0901'"), "Bestellung Frei_0901")
        Dim engine As New evrovanDruckengine With {.Datenpfad = Ordner, .LokalerPfad = Ordner}
        engine.AusgabeBestellung(provider, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.PDFExport, 90, 1, 1, Date.Today)
        Dim bis = Date.Now.AddSeconds(60)
        While Not File.Exists(ziel) AndAlso Date.Now < bis
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While

        Dim text = File.ReadAllText(ziel)
        Assert.Contains("BestellInfo=Baustelle Nord", text)
        Assert.Matches("\[Row \d+\][^\[]*BestellNummer=RV-22", text)
        Assert.Matches("\[Row \d+\][^\[]*Stueck=4", text)
    End Sub

    ''' <summary>The cost report (form 1605): the target/actual sums of the projects' cost lines, one row a project.</summary>
    <Fact>
    Public Sub DieKostenauswertungGibtJedesProjektAus()
        Dim ziel = Ordner & "KUE.pdf"
        File.WriteAllText(Ordner & "FORMULAR/KÜ_SollIstÜbersicht.lst", "")
        clsSollIstSummenUebersicht.CreateFormulartyp(SqlConnect.GetSqlCon)
        Sql("UPDATE Auftrag_Formular_Neu SET PDFDateinameMailVersand = '" & ziel.Replace("/", "\") & "' WHERE FormStatus = 1605 AND FormNummer = 1")
        Sql("INSERT INTO Projekt_Kostenstellen (Art, ProjektNr, LfdNr, KostenArt, Einzelpreis, Menge) VALUES ('P', 'K-1', 1, 1, 12.5, 4), ('P', 'K-1', 2, 0, 50, 2), ('P', 'K-2', 1, 5, 80, 1)")
        Dim engine As New evrovanDruckengine With {.Datenpfad = Ordner, .LokalerPfad = Ordner}
        engine.KostenueberwachungAuswertung("TEST", 1605, 1, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.PDFExport)
        Dim bis = Date.Now.AddSeconds(60)
        While Not File.Exists(ziel) AndAlso Date.Now < bis
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While

        Dim text = File.ReadAllText(ziel)
        Assert.Matches("\[Row \d+\][^\[]*ProjektNr=K-1[^\[]*Ist.Material=50", text)
        Assert.Matches("\[Row \d+\][^\[]*ProjektNr=K-2", text)
    End Sub
End Class
