' Tests the online orders module. The first test writes a work order (Art 5) and an invoice (Art
' 1) into KleinteilKopf, opens the order form through `Create` and expects only the work order in
' its grid. The second test points the program paths at a temporary folder holding an empty
' template and registers a form type. It then stores an order with a work site and one position,
' prints it, and reads the print output text file. A timer clicks the print dialog's button
' meanwhile. Tests in this assembly run one at a time.
Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The online orders (097) on the SQL Server stand-in: the order form as the main program opens
''' it (AuftragFuerWebService.Create) lists the work orders of this program instance.
''' </summary>
Public Class OnlineAuftragTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
    End Sub

    ''' <summary>
    ''' Runs a statement on the connection from SqlConnect.GetSqlCon; only the command is disposed
    ''' here.
    ''' </summary>
    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub DieAuftragsmaskeListetDieArbeitsauftraege()
        ' A work order of Art 5 with today's date as a yyyy-MM-dd literal; it is the one the grid
        ' must list.
        Sql("INSERT INTO KleinteilKopf (Nummer, KundenNummer, Art, ErfassungsDatum, Beschreibung, Vor_ExterneBemerkungDrucken, Leerzeilen, MwstDruck, MWST, VorherAnrufen, ZuHändenDrucken, Name1, B_Name1, B_Ort, Gruppe, Mareon_Mieterschaden, Mareon_Versicherungsfall, ZurVerrechnungFreigegeben, VomMonteurFreigegeben, AktuelleTerminNr) VALUES ('W-97', 8, 5, '" & Date.Today.ToString("yyyy-MM-dd") & "', 'Heizung entlüften', 0, 0, 0, 0.19, 0, 0, 'Kunde Online', 'Haus am See', 'Bonn', 1, 0, 0, 0, 0, '01')")
        ' Art 1, an invoice, must not appear in the list.
        Sql("INSERT INTO KleinteilKopf (Nummer, KundenNummer, Art, ErfassungsDatum, Beschreibung, Vor_ExterneBemerkungDrucken, Leerzeilen, MwstDruck, MWST, VorherAnrufen, ZuHändenDrucken, Name1, Gruppe, Mareon_Mieterschaden, Mareon_Versicherungsfall, ZurVerrechnungFreigegeben, VomMonteurFreigegeben) VALUES ('R-97', 8, 1, '" & Date.Today.ToString("yyyy-MM-dd") & "', 'Rechnung', 0, 0, 0, 0.19, 0, 0, 'Kunde Online', 1, 0, 0, 0, 0)")

        Dim frm = Quatero.ABA_Online.AuftragFuerWebService.Create()
        frm.Show()
        ' Lets the form handle its pending messages before the grid is read.
        Windows.Forms.Application.DoEvents()
        Dim grd = CType(frm.Controls.Find("grdAufträge", True)(0), Windows.Forms.DataGridView)
        ' The new-row placeholder at the grid's end is skipped.
        Dim Vorgänge = (From r As Windows.Forms.DataGridViewRow In grd.Rows Where Not r.IsNewRow Select CStr(r.Cells("Vorgang").Value)).ToList()
        frm.Close()

        Assert.Equal({"W-97"}, Vorgänge)
    End Sub

    ''' <summary>
    ''' A small order printed by the print provider that the customer service loads by name: its
    ''' line and work site stored through 023's classes; the engine's print is the List &amp; Label
    ''' stand-in's text file of the template.
    ''' </summary>
    <Fact>
    Public Sub EinKleinauftragDrucktMengePreiseUndArbeitsstelle()
        ' The trailing "/" lets later names be appended by plain concatenation; the process id
        ' keeps the folder apart from other runs.
        Dim Ordner = IO.Path.Combine(IO.Path.GetTempPath(), "AbaDruck" & Process.GetCurrentProcess().Id) & "/"
        IO.Directory.CreateDirectory(Ordner & "FORMULAR")
        ' An empty template file is enough to register the form type.
        IO.File.WriteAllText(Ordner & "FORMULAR/Regie.lst", "")
        ' Data and local path both point at the folder; the print output Regie.txt is looked for
        ' there.
        Quatero.Basis.App.ProgPfad.DatenPfad = Ordner
        Quatero.Basis.App.ProgPfad.LokalerPfad = Ordner
        ' The data-set layer gets the test database's connection string.
        Quatero.Basis.DataSets.clsDBConnect.SetDBConnectString(SqlConnect.ConnectionString)
        ' Registers form type 100, "Regie.Rechnung", with Regie.lst as its first template.
        quatero.Druckengine.clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(100, "Regie.Rechnung", 1, "1. Vorlage", "Regie.lst")
        Sql("INSERT INTO KleinteilKopf (Nummer, KundenNummer, Art, ErfassungsDatum, Vortext, SchlussText, Beschreibung, Vor_ExterneBemerkungDrucken, Leerzeilen, MwstDruck, MWST, VorherAnrufen, ZuHändenDrucken, Name1, Ort, Gruppe, KalkulationsArt, Mareon_Mieterschaden, Mareon_Versicherungsfall, AktuelleTerminNr) VALUES ('R-98', 8, 1, '2026-03-02', 'Wir berechnen', 'Danke', 'Heizung', 0, 0, 0, 0.19, 0, 0, 'Kunde Online', 'Köln', 1, 'L', 0, 0, '01')")
        ' The work site turns up in the output as Adresse3.Name1.
        Dim Stelle As New Quatero.RegieDaten.Anschrift.Arbeitsstelle With {.Name1 = "Haus am See", .Ort = "Bonn"}
        Assert.True(Stelle.DatenSchreiben("R-98"))
        Dim Position As New Quatero.RegieDaten.Positionsdaten("R-98")
        Assert.True(Position.AddArtikel("AP"))
        Position.Text1 = "Thermostat"
        ' 3 pieces at 12.5 give the total price 37.50 checked at the end, with a comma or a point
        ' as the culture writes it.
        Position.Stueck = 3
        Position.Vk1 = 12.5
        Position.MengenEinheit = "Stk"
        Assert.True(Position.DatenSchreiben())

        ' The engine asks for the copies before it prints: its dialog's "Drucken".
        Dim Bestaetigen As New Windows.Forms.Timer With {.Interval = 100}
        ' Each tick clicks every button labelled "Drucken" in every open form. The ToList copies
        ' are taken because a click may close forms while they are being walked.
        AddHandler Bestaetigen.Tick, Sub()
                                         For Each f In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().ToList()
                                             For Each b In f.Controls.OfType(Of Windows.Forms.Button)().Where(Function(k) k.Text = "Drucken").ToList()
                                                 b.PerformClick()
                                             Next
                                         Next
                                     End Sub
        Bestaetigen.Start()
        Call New Quatero.ABA_Online.Drucken("R-98").KleinteileDrucken()
        ' Waits up to 60 seconds for the output file. DoEvents keeps the timer and the dialog
        ' running while it waits.
        Dim Druck = Ordner & "Regie.txt", Bis = Date.Now.AddSeconds(60)
        While Not IO.File.Exists(Druck) AndAlso Date.Now < Bis
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Bestaetigen.Stop()
        Dim Text = IO.File.ReadAllText(Druck)
        ' The folder is deleted before the asserts, so a failing assert does not leave it behind.
        IO.Directory.Delete(Ordner, True)

        Assert.Contains("Adresse3.Name1=Haus am See", Text)
        ' [^\[]* keeps each match inside one [Row n] section, so text and value must belong to the
        ' same row.
        Assert.Matches("\[Row \d+\][^\[]*Bezeichnung=Thermostat", Text)
        ' Menge=3 must be followed by a line end, so a value such as 30 would not match.
        Assert.Matches("\[Row \d+\][^\[]*Menge=3\r?\n", Text)
        Assert.Matches("\[Row \d+\][^\[]*DruckGP=37[,.]50", Text)
    End Sub

End Class
