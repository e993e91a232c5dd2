' Tests the address module through its forms and `AdrConnect`. The tests cover creating, finding
' and editing in the address window, and the import from a file and its line splitting. They also
' cover the issue list, contact numbering, phone lookup, copying, batch selection, statistics and
' the contacts export. Three helpers find controls: `Feld` by name over all child controls, and
' `Knopf` for tool strip items, walking every nested control with `AlleControls`. `Warten` pumps
' messages so that timers and posted work run. The constructor sets test mode before each test,
' and the tests run one at a time.
Imports Quatero.Adressen
Imports AdrGruppe = Quatero.Adressen.Allgemein.AdrGruppe
Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The address module (071) on the SQL Server stand-in: the address window, the import, the issue list.</summary>
Public Class AdressenTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True
    End Sub

    ''' <summary>
    ''' 30 rounds of DoEvents with 20 ms pauses, about 0.6 seconds, give timers and queued messages
    ''' a chance to run.
    ''' </summary>
    Private Shared Sub Warten()
        For i = 1 To 30 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
    End Sub

    ''' <summary>
    ''' Find with True searches all descendants; (0) throws when no control has that name.
    ''' </summary>
    Private Shared Function Feld(frm As Control, Name As String) As Control
        Return frm.Controls.Find(Name, True)(0)
    End Function

    ''' <summary>
    ''' Tool strip items are not controls, so Controls.Find cannot reach them. Every ToolStrip among
    ''' all descendants is searched instead, and First throws if none holds the name.
    ''' </summary>
    Private Shared Function Knopf(frm As Control, Name As String) As ToolStripItem
        Return AlleControls(frm).OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Find(Name, True)).First()
    End Function

    Private Shared Function AlleControls(c As Control) As IEnumerable(Of Control)
        ' Depth first: each child, then its own descendants. The starting control itself is not
        ' included.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(AlleControls(k)))
    End Function

    <Fact>
    Public Sub AdressfensterLegtAnFindetUndAendert()
        Dim frm = AdrMain.CreateNeuÖffnen(AdrGruppe.Kunde)
        Try
            frm.Show()
            ' Creates a new address and gives it a number; Warten lets the window finish setting
            ' up.
            frm.AnlegenClick()
            Warten()
            Dim Nummer = frm.AdrCurrentAdresse.Nummer
            Feld(frm, "txtSuchName").Text = "Quittenhof"
            Feld(frm, "txtName1").Text = "Quittenhof KG"
            Feld(frm, "txtOrt").Text = "Ulm"
            ' Saves the entry; the window goes back to viewing, as the assert shows.
            frm.FunktionenClick(False)
            Assert.Equal(AdressenuebersichtStatus.Ansehen, frm.AnsichtStatus)

            ' The wildcard search finds the address, and the first tree node is named after its
            ' number.
            frm.AdrBaum.SucheStarten("Quittenh*")
            Warten()
            Assert.Equal(CStr(Nummer), CType(Feld(frm, "trvNavigation"), TreeView).Nodes(0).Name)

            frm.AdrBaum.ShowDetailForm(Nummer, AdrBaum.AdressDetail.Grunddaten)
            ' In viewing mode the same call switches to editing; the next call saves the changed
            ' town.
            frm.FunktionenClick(False)
            Assert.Equal(AdressenuebersichtStatus.Bearbeiten, frm.AnsichtStatus)
            Feld(frm, "txtOrt").Text = "Neu-Ulm"
            frm.FunktionenClick(False)

            ' A new object read from the database shows what was really saved.
            Dim gelesen As New Adresse(Nummer, AdrGruppe.Kunde)
            gelesen.Nachlesen()
            Assert.Equal("Quittenhof|Quittenhof KG|Neu-Ulm", gelesen.SuchName & "|" & gelesen.Name1 & "|" & gelesen.Ort)
        Finally
            ' Closed in Finally, so a failed assert does not leave the window open.
            frm.Close()
        End Try
    End Sub
    <Fact>
    Public Sub ImportLegtDieFreienAdressenDerDateiAn()
        Dim vorhanden As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(vorhanden.AnlegenLeerSatz())
        vorhanden.SuchName = "Bestand"
        vorhanden.Speichern()
        ' A profile with ";" as separator, a double quote as quote sign and a title line. Field
        ' templates combine columns, e.g. Name1 is "[Feld2] [Feld3]" and the internal note is
        ' "Vorname [Feld3]".
        SqlConnect.RunSql("INSERT INTO AdrImportProfile (Profilname, Trennzeichen, Umschlusszeichen, ErsteZeileTitel, SpaltenVonBisStelle, Feld_NummerDefinition, Feld_SuchnameDefinition, " &
                          "Feld_AnredeDefinition, Feld_Name1Definition, Feld_Name2Definition, Feld_Name3Definition, Feld_StraßeDefinition, Feld_LandDefinition, Feld_PLZDefinition, Feld_OrtDefinition, " &
                          "Feld_TelefonDefinition, Feld_FaxDefinition, Feld_MobilDefinition, Feld_EMailDefinition, Feld_WebsiteDefinition, Feld_InterneBemerkungDefinition, Feld_ExterneBemerkungDefinition) " &
                          "VALUES ('CSV', ';', '""', 1, 0, '[Feld1]', '[Feld2]', '', '[Feld2] [Feld3]', '', '', '', '', '[Feld4]', '[Feld5]', '', '', '', '', '', 'Vorname [Feld3]', 'aus [Feld5]')")
        Dim datei = IO.Path.GetTempFileName()
        ' Data rows: a new number with a quoted name that holds a semicolon, the existing
        ' address's number, and number 97002 twice.
        IO.File.WriteAllLines(datei, {"Nr;Name;Vorname;PLZ;Ort",
                                      "97001;""Birn; Gut"";Eva;89073;Ulm",
                                      vorhanden.Nummer & ";Fremd;Max;89073;Ulm",
                                      "97002;Zwilling;A;1;X", "97002;Zwilling;B;2;Y"})
        Using frm As New AdrImport
            frm.Show()
            frm.DateiLesen(datei)
            Dim liste = CType(CType(Feld(frm, "grdImport"), DataGridView).DataSource, BindingSource)
            ' Per row, the new number gets status 2, the existing number 1, and both 97002 rows 3;
            ' only one address is imported.
            Assert.Equal({2, 1, 3, 3}, liste.List.Cast(Of DataRowView).Select(Function(r) CInt(r("TempStatus"))))
            Assert.Equal(1, frm.AdressenImportieren())
        End Using
        Dim neu As New Adresse(97001, AdrGruppe.Kunde)
        neu.Nachlesen()
        ' The quoted semicolon stays in the name. Name1 is the name column, a space and the
        ' first-name column.
        Assert.Equal("Birn; Gut|Birn; Gut Eva|89073|Ulm", neu.SuchName & "|" & neu.Name1 & "|" & neu.PLZ & "|" & neu.Ort)
        Assert.Equal("Vorname Eva|aus Ulm", neu.InterneBemerkung & "|" & neu.ExterneBemerkung)
        vorhanden.Nachlesen()
        ' The row with the existing number left that address as it was.
        Assert.Equal("Bestand", vorhanden.SuchName)
        ' Neither duplicate row was created.
        Assert.False(Adresse.Exists(97002, AdrGruppe.Kunde))
    End Sub

    <Fact>
    Public Sub ImportTeiltZeilenNachTrennzeichenOderFestenStellen()
        Using frm As New AdrImport
            Dim csv As New AdrImportProfil With {.Trennzeichen = ",", .Umschlusszeichen = """"}
            ' Inside quotes the comma is kept and a doubled quote becomes one. The trailing comma
            ' gives an empty third field.
            Assert.Equal({"a", "b,""c""", ""}, frm.ZeileTeilen("a,""b,""""c"""""",", csv))
            Dim fest As New AdrImportProfil With {.SpalteVonBisStelle = True}
            ' The positions are added out of order, yet the result follows FeldNummer. Positions
            ' count from 1, both ends included.
            fest.AdrImportProfilStellen.Add(New AdrImportProfil.AdrImportProfilStelle With {.FeldNummer = 2, .VonStelle = 6, .BisStelle = 9})
            fest.AdrImportProfilStellen.Add(New AdrImportProfil.AdrImportProfilStelle With {.FeldNummer = 1, .VonStelle = 1, .BisStelle = 5})
            fest.AdrImportProfilStellen.Add(New AdrImportProfil.AdrImportProfilStelle With {.FeldNummer = 3, .VonStelle = 10, .BisStelle = 20})
            ' Positions 1 to 5 give "4711 " and 6 to 9 give "Ulm ", both trimmed. Positions 10 to
            ' 20 hold only the line's last space, so they give an empty field.
            Assert.Equal({"4711", "Ulm", ""}, frm.ZeileTeilen("4711 Ulm  ", fest))
        End Using
    End Sub

    <Fact>
    Public Sub BuglisteNimmtEintraegeAufUndErledigteFallenHeraus()
        Dim frm = AdrBugListe.Create()
        Try
            frm.Show()
            Knopf(frm, "btnAlleBugs").PerformClick()
            ' After all entries are shown, a new entry is added as the binding source's last row.
            Knopf(frm, "btnAnlegen").PerformClick()
            Dim grid = CType(Feld(frm, "grdBugs"), DataGridView)
            Dim bs = CType(grid.DataSource, BindingSource)
            bs.Position = bs.Count - 1
            CType(bs.Current, DataRowView)("Bemerkung") = "Drucker streikt"
            ' Refreshing stores the edited row, so its ID can be read from the table.
            Knopf(frm, "btnRefresh").PerformClick()
            Dim id = CInt(SqlConnect.GetOneValue("SELECT ID FROM AdrBugListe WHERE Bemerkung='Drucker streikt' AND Erledigt=0"))

            bs.Position = bs.Find("ID", id)
            Knopf(frm, "btnErledigt").PerformClick()
            ' Once done, the entry drops out of the list (Find gives -1) but stays in the table
            ' with Erledigt set.
            Assert.Equal(-1, bs.Find("ID", id))
            Assert.True(CBool(SqlConnect.GetOneValue("SELECT Erledigt FROM AdrBugListe WHERE ID=" & id)))
        Finally
            frm.Close()
        End Try
    End Sub
    <Fact>
    Public Sub NeueKontakteEinerAdresseWerdenDurchnummeriert()
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        ' AnlegenLeerSatz gives the address its number before contacts are attached.
        Assert.True(adr.AnlegenLeerSatz())
        ' As the address window's contact panel takes two new lines, then saves with the address.
        Using frm As New AdrDetailsKontakt(adr, Nothing)
            frm.Show()
            ' The contact lines are the DataTable behind the grid's binding source.
            Dim Zeilen = CType(CType(CType(Feld(frm, "grdListe"), DataGridView).DataSource, BindingSource).DataSource, DataTable)
            For Each name In {"Frau Kern", "Herr Laub"}
                Dim Zeile = Zeilen.NewRow()
                Zeile("Bezeichnung") = name
                Zeilen.Rows.Add(Zeile)
            Next
            frm.SetDataChangesToMain()
        End Using
        Assert.Equal("Frau Kern|Herr Laub", SqlConnect.GetOneValue("SELECT MIN(Bezeichnung) + '|' + MAX(Bezeichnung) FROM Telefon WHERE AdrGruppe=1 AND AdrNummer=" & adr.Nummer))
        ' Two distinct ZeilenNr show that each new contact got its own line number.
        Assert.Equal(2, CInt(SqlConnect.GetOneValue("SELECT COUNT(DISTINCT ZeilenNr) FROM Telefon WHERE AdrGruppe=1 AND AdrNummer=" & adr.Nummer)))
    End Sub
    <Fact>
    Public Sub TelefonnummerFindetIhreAdresseNurNachZiffern()
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = "Anrufer"
        adr.Telefon = "0731 / 96-1234"
        adr.Speichern()
        ' "0731 / 96-1234" and "07319 61234" have the same digits, 0731961234, so the lookup
        ' matches.
        Assert.Equal(adr.Nummer, AdrConnect.AdrTelefonNrSuchen("07319 61234", AdrGruppe.Kunde).Nummer)
        ' The same digits find nothing in the personnel group.
        Assert.Null(AdrConnect.AdrTelefonNrSuchen("07319 61234", AdrGruppe.Personal))
    End Sub
    <Fact>
    Public Sub KopieErhaeltNeueNummerMitTelefonUndNotizen()
        Dim alt As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(alt.AnlegenLeerSatz())
        alt.SuchName = "Vorlage"
        alt.Name1 = "Vorlage GmbH"
        alt.Speichern()
        ' One phone row and one log entry for the original, to see both carried over.
        SqlConnect.RunSql("INSERT INTO Telefon (AdrNummer, AdrGruppe, ZeilenNr, Bezeichnung, Telefon) VALUES (" & alt.Nummer & ", 1, 1, 'Büro', '0731 1')")
        SqlConnect.RunSql("INSERT INTO AdressenLogbuch (AdrGruppe, AdrNummer, Bemerkung) VALUES (1, " & alt.Nummer & ", 'angerufen')")

        Dim kopie As New Adresse(alt.Nummer, AdrGruppe.Kunde)
        ' Kopieren works on an object loaded with the original's number and gives it a new number.
        Assert.True(kopie.Kopieren())
        Assert.NotEqual(alt.Nummer, kopie.Nummer)
        kopie.Nachlesen()
        Assert.Equal("Vorlage GmbH", kopie.Name1)
        Assert.Equal("0731 1|angerufen", SqlConnect.GetOneValue("SELECT Telefon FROM Telefon WHERE AdrGruppe=1 AND AdrNummer=" & kopie.Nummer) & "|" &
                     SqlConnect.GetOneValue("SELECT Bemerkung FROM AdressenLogbuch WHERE AdrGruppe=1 AND AdrNummer=" & kopie.Nummer))
    End Sub

    <Fact>
    Public Sub StapelListetDieAdressenImBereichUndSpeichertDieAuswahl()
        ' "STAPLER" does not begin with "STAPEL", so it stays out; only "STAPEL B" is in Ulm.
        For Each s In {"STAPEL A", "STAPEL B", "STAPELN", "STAPLER"}
            Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
            Assert.True(adr.AnlegenLeerSatz())
            adr.SuchName = s
            adr.Ort = If(s = "STAPEL B", "Ulm", "Bonn")
            adr.Speichern()
        Next
        ' "STAPEL" to "STAPEL" takes each search name that begins with it; the field criterion narrows further.
        Dim filter As New AdrEingrFilter With {.SuchnameVon = "STAPEL", .SuchnameBis = "STAPEL"}
        Dim stapel = AdrConnect.DatenSucheStapel(filter, False)
        Assert.Equal({"STAPEL A", "STAPEL B", "STAPELN"}, stapel.DataTable.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("SuchName"))).OrderBy(Function(x) x))
        Assert.True(stapel.DataTable.Rows.Cast(Of DataRow).All(Function(r) CBool(r("Auswahl"))))
        stapel.DataTable.Rows(0)("Auswahl") = False
        stapel.SaveChanges()
        ' The saved selection is kept per computer, so the count is limited to this computer's id.
        Dim RechnerId = AdrConnect.SqlConnector.GetSqlComputerId()
        Assert.Equal(2, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM AdrAuswahlStapel WHERE Auswahl=1 AND RechnerId='" & RechnerId & "'")))

        ' The field criterion Ort = Ulm leaves only one of the three addresses.
        filter.Selektion = New Allgemein.AdrEingrenzFilterFeldEingrenzung With {.FilterFeldName = "Ort", .FilterVergleich = Allgemein.AdrEingrenzFilterVergleichOption.Gleich, .FilterVergleichMit = "Ulm"}
        stapel = AdrConnect.DatenSucheStapel(filter, True)
        Assert.Equal("STAPEL B", CStr(stapel.DataTable.Rows.Cast(Of DataRow).Single()("SuchName")))
        Assert.False(CBool(stapel.DataTable.Rows(0)("Auswahl")))
    End Sub
    <Fact>
    Public Sub StatistikZeigtDenOffenenBetragDerRechnung()
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = "Zahler"
        adr.Speichern()
        ' Net 100, gross 119, against an invoice with a 14-day term.
        SqlConnect.RunSql("INSERT INTO Adressenstatistik (AdrGruppe, AdrNummer, Datum, Quelle, VorgangsTyp, RechnungsNr, Netto, Brutto) VALUES (1, " & adr.Nummer & ", '2024-03-01', 1, 1, 'RS4711', 100, 119)")
        SqlConnect.RunSql("INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, RechDatum, Zahlungsziel) VALUES ('RS4711', " & adr.Nummer & ", '2024-03-01', 14)")
        ' The invoice booking of -119 and a payment of 19 leave 100 open. The term ran out long
        ' ago, so the invoice is overdue.
        SqlConnect.RunSql("INSERT INTO DebiVerw_Buchungen (KdNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, OPBerechnung, FiBuGebucht) VALUES (" & adr.Nummer & ", 'V1', 'RS4711', '2024-03-01', -119, '', 'Rechnung', 1, 0), (" & adr.Nummer & ", 'V1', 'RS4711', '2024-03-20', 19, '', 'Zahlung', 1, 0)")

        Dim frm = AdrMain.CreateNeuÖffnen(AdrGruppe.Kunde)
        Try
            frm.Show()
            ' Opening the statistics detail fills grdStatistik; Warten lets it load.
            frm.AdrBaum.ShowDetailForm(adr.Nummer, AdrBaum.AdressDetail.Statistik)
            Warten()
            Dim zeile = CType(Feld(frm, "grdStatistik"), DataGridView).Rows(0)
            Assert.Equal(100.0, CDbl(zeile.Cells("Offen").Value))
            Assert.Equal(14, CInt(zeile.Cells("Ziel").Value))
            Assert.True(CBool(zeile.Cells("Überfällig").Value))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OutlookExportSchreibtDieAdresseNachDerFeldzuordnung()
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = "Outlook Otto"
        adr.Name1 = "Otto"
        adr.Ort = "Kiel"
        adr.Speichern()
        ' The export writes contact files into this folder. The lambda returns the lines of the
        ' first file that names this address number, or Nothing while none exists.
        Dim ordner = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Outlook", "Kontakte")
        Dim kontakt = Function() If(IO.Directory.Exists(ordner), IO.Directory.GetFiles(ordner).Select(Function(f) IO.File.ReadAllLines(f)).
                                        FirstOrDefault(Function(z) z.Contains("Department=KdNr: " & adr.Nummer)), Nothing)
        ' The question before exporting every address of the group is answered yes.
        Dim uhr As New Timer With {.Interval = 50}
        ' Every 50 ms the first visible message box, if any, gets its yes button clicked.
        AddHandler uhr.Tick, Sub()
                                 Dim box = Application.OpenForms.OfType(Of Quatero.Basis.Forms.EvrovanMsgBox)().FirstOrDefault(Function(f) f.Visible)
                                 If box IsNot Nothing Then CType(Feld(box, "btnJa"), Button).PerformClick()
                             End Sub
        uhr.Start()
        Dim frm As New AdrOutlookExport
        Try
            frm.Show()
            Warten()
            ' The field map of a fresh installation: each field of the address batch.
            Assert.Equal(25, CType(Feld(frm, "GridOutlookFelder"), DataGridView).Rows.Count)
            CType(Feld(frm, "btnStart"), Button).PerformClick()
            Dim bis = Now.AddSeconds(30)
            ' Polls for the contact file for up to 30 seconds.
            While kontakt() Is Nothing AndAlso Now < bis : Warten() : End While
        Finally
            ' Disposed in Finally, so the timer stops clicking once the test is over.
            uhr.Dispose()
            frm.Close()
        End Try
        Assert.Contains("LastName=Otto", kontakt())
        Assert.Contains("BusinessAddressCity=Kiel", kontakt())
    End Sub
End Class
