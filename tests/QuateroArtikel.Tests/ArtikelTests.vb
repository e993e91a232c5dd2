' Drives the article module through its data classes and its forms against the shared
' ServerFixture database. Articles are created with ArtikelSatzVerarbeiten and stock rows are
' inserted by SQL. The forms are then worked by finding controls by name, raising their protected
' event methods through reflection and clicking buttons. Dialogs that a click opens modally are
' answered by WinForms timers, whose ticks run inside the dialog's own message loop. Test
' parallelization is switched off for the assembly, so tests that share the database and static
' settings such as App's paths and the current user never overlap.
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The article finder's search, the article screen's price fields and the lists of the stock evaluation.</summary>
Public Class ArtikelTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' Two different clsDBConnect classes both get the fixture's connection string, and user 1
    ''' becomes ZugriffRecht's current user for every test.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        clsDBConnect.SetDBConnectString(SqlConnect.ConnectionString)
        Quatero.Basis.DataSets.clsDBConnect.SetDBConnectString(SqlConnect.ConnectionString)
        App.IsTest = True
        ZugriffRecht.CurrentUserId = 1
    End Sub

    ''' <summary>
    ''' Saves a new article with EK 2 and unit m, then reads its Nummer back by HKZ and BestellNr;
    ''' each test uses a BestellNr of its own, so the first row is the new article.
    ''' </summary>
    Private Shared Function ArtikelAnlegen(HKZ As String, BestellNr As String, Text1 As String) As Integer
        Dim Neu As New ArtikelSatzVerarbeiten With {.DatenSourceFürOpenFestlegen = Sätze.DatenSourceBeimLesen.Artikel}
        With Neu.m_ArtikelSatz
            .HKZ = HKZ : .BestellNr = BestellNr : .Text1 = Text1 : .EK = 2 : .MengenEinheit = "m"
        End With
        Assert.True(Neu.AddArtikel())
        Return CInt(SqlConnect.GetData("SELECT Nummer FROM Artikel WHERE HKZ='" & HKZ & "' AND BestellNr='" & BestellNr & "'").Rows(0)(0))
    End Function

    ''' <summary>
    ''' Lists the finder's hits as "HKZ/BestellNr", comma-separated; no hit gives an empty string.
    ''' </summary>
    Private Shared Function Treffer(Begriff As String, HKZ As String) As String
        Return String.Join(",", Artikel_Finder.ArtikelSuchen(Begriff, HKZ).Rows.Cast(Of DataRow).Select(Function(r) r("HKZ") & "/" & r("BestellNr")))
    End Function

    <Fact>
    Public Sub TheFinderFindsAnArticleByNumberOrTextOfTheChosenDealer()
        ArtikelAnlegen("0001", "F-100", "Kupferrohr 15")
        ArtikelAnlegen("0002", "F-101", "Kupferrohr 18")
        ' F-101 is flagged deleted, so among the 0002 articles only F-102 may be found.
        SqlConnect.RunSql("UPDATE Artikel SET Gelöscht=1 WHERE BestellNr='F-101'")
        ArtikelAnlegen("0002", "F-102", "Kupferbogen")

        ' Worked cases: "Kupferrohr" with no dealer finds only F-100 because F-101 is deleted, and
        ' F-100 searched under dealer 0002 finds nothing.
        Assert.Equal("0001/F-100", Treffer("F-100", "0001"))
        Assert.Equal("0001/F-100", Treffer("Kupferrohr", ""))
        Assert.Equal("0002/F-102", Treffer("Kupfer", "0002"))
        Assert.Equal("", Treffer("F-100", "0002"))
    End Sub

    <Fact>
    Public Sub TheReceiptListShowsEachReceiptOrTheirSumPerArticle()
        Dim ID = ArtikelAnlegen("0001", "W-100", "Muffe")
        ' Stock 7 in store 1; the movements are receipts of 5 (1 March) and 4 (5 March) and an
        ' issue of 2 under K2.
        SqlConnect.RunSql("INSERT INTO LagerKopf (LagerArtikelIdent, Lagernummer, ArtikelIdent, BestellNr, HKZ, Lagerbestand) VALUES (9100, 1, " & ID & ", 'W-100', '0001', 7)")
        SqlConnect.RunSql("INSERT INTO LagerBewegungsDaten (Lagernummer, LagerArtikelIdent, ArtikelIdent, EK_PREIS, Eingangsdatum, Zugang, Abgang, Kommission) VALUES " &
                          "(1, 9100, " & ID & ", 2, '2026-03-01', 5, 0, 'K1'), (1, 9100, " & ID & ", 3, '2026-03-05', 4, 0, 'K2'), (1, 9100, " & ID & ", 3, '2026-03-06', 0, 2, 'K2')")
        Dim Liste As New Lager_Listen With {.WhereEingrenzung = "Artikel.BestellNr = 'W-100'"}

        ' "1=1" adds no filter; the expected "4,5" puts the later receipt first and leaves out the
        ' issue, whose Zugang is 0.
        Dim Einzeln = Liste.GetDruckDt_Wareneingang("1=1", Lager_Listen.DruckSortierung.EingangsDatum, True, False, False)
        Assert.Equal("4,5", String.Join(",", Einzeln.Rows.Cast(Of DataRow).Select(Function(r) r("Zugang"))))

        ' Filtered to K2 and summed per article, the receipt of 4 and the issue with Zugang 0 make
        ' the single row K2:4.
        Dim Summe = Liste.GetDruckDt_Wareneingang("b.Kommission = 'K2'", Lager_Listen.DruckSortierung.BestellNr, False, True, True)
        Assert.Equal("K2:4", String.Join(",", Summe.Rows.Cast(Of DataRow).Select(Function(r) r("Kommission") & ":" & r("GesamtZugang"))))
    End Sub

    ''' <summary>Types Text into a field of the screen as the user does: a key, then the focus leaves.</summary>
    Private Shared Function Tippen(frm As Form, Name As String, Text As String) As Control
        ' Controls.Find also searches nested containers; (0) throws if no control has that name.
        Dim Feld As Control = frm.Controls.Find(Name, True)(0)
        Feld.Text = Text
        Dim Art = Feld.GetType()
        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        ' OnKeyPress and OnLostFocus are protected, so they are reached through reflection;
        ' setting Text alone raises neither of them.
        Art.GetMethod("OnKeyPress", Flags).Invoke(Feld, {New KeyPressEventArgs("1"c)})
        Art.GetMethod("OnLostFocus", Flags).Invoke(Feld, {EventArgs.Empty})
        Return Feld
    End Function

    Private Shared Function Wert(frm As Form, Name As String) As Double
        ' The comma is turned into a point before the invariant parse, so "0,25" reads as 0.25
        ' whichever decimal sign the screen shows.
        Return Double.Parse(frm.Controls.Find(Name, True)(0).Text.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub TheArticleScreenKeepsEkListPriceAndMultiplierTogether()
        Using frm As New ArtikelMain
            ' Worked: list price 200 times multiplier 0.6 gives EK 120; then EK 50 gives the
            ' multiplier 50 / 200 = 0.25 and leaves the list price at 200. The last argument of
            ' each assertion is its number of decimal places.
            Tippen(frm, "Brutto", "200")
            Tippen(frm, "EKMulti", "0.6")
            Assert.Equal(120, Wert(frm, "EK"), 3)
            Tippen(frm, "EK", "50")
            Assert.Equal(0.25, Wert(frm, "EKMulti"), 4)
            Assert.Equal(200, Wert(frm, "Brutto"), 3)
        End Using
    End Sub

    <Fact>
    Public Sub TheStockPreviewShowsTheStockAtTheChosenPurchasePrice()
        Dim ID = ArtikelAnlegen("0001", "B-100", "Winkel")
        ' Stock 4 with AbgewertetAuf 1.5; the article's own EK is 2, set by ArtikelAnlegen.
        SqlConnect.RunSql("INSERT INTO LagerKopf (LagerArtikelIdent, Lagernummer, ArtikelIdent, BestellNr, HKZ, Lagerbestand, AbgewertetAuf) VALUES (9200, 1, " & ID & ", 'B-100', '0001', 4, 1.5)")
        Using frm As New Lager_Auswertung
            ' The form is shown so that it loads, because PerformClick does nothing on a button
            ' that cannot be selected.
            frm.Show()
            For Each Name In {"tbx_VonBestellNr", "tbx_BisBestellNr"}
                frm.Controls.Find(Name, True)(0).Text = "B-100"
            Next
            CType(frm.Controls.Find("btnVorschau", True)(0), Button).PerformClick()
            ' The preview binds a DataTable to the grid; the expected row holds the BestellNr,
            ' stock 4 and EK 2.
            Dim Daten = CType(CType(frm.Controls.Find("grdDruckDaten", True)(0), DataGridView).DataSource, DataTable)
            Assert.Equal("B-100:4:2", String.Join(",", Daten.Rows.Cast(Of DataRow).Select(Function(r) r("Bestellnr") & ":" & r("LagerBestand") & ":" & r("EK"))))
            ' Checking radioEkArt_abgewertet replaces the grid's data, so DataSource is read again
            ' and must now show EK 1.5.
            CType(frm.Controls.Find("radioEkArt_abgewertet", True)(0), RadioButton).Checked = True
            Daten = CType(CType(frm.Controls.Find("grdDruckDaten", True)(0), DataGridView).DataSource, DataTable)
            Assert.Equal(1.5, CDbl(Daten.Rows(0)("EK")))
        End Using
    End Sub

    ''' <summary>
    ''' Returns the BestellNr values of dealer 0003 that match the condition, in order and
    ''' comma-separated.
    ''' </summary>
    Private Shared Function Nummern(Where As String) As String
        Return String.Join(",", SqlConnect.GetData("SELECT BestellNr FROM Artikel WHERE HKZ='0003' AND " & Where & " ORDER BY BestellNr").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Function

    <Fact>
    Public Sub ADeletedArticleGoesToTheBinAndThenAwayButOneInStockStays()
        ArtikelAnlegen("0003", "D-100", "Nippel")
        Dim IDLager = ArtikelAnlegen("0003", "D-101", "Nippel lang")
        SqlConnect.RunSql("INSERT INTO LagerKopf (LagerArtikelIdent, Lagernummer, ArtikelIdent, BestellNr, HKZ, Lagerbestand) VALUES (9300, 1, " & IDLager & ", 'D-101', '0003', 3)")
        ' Deletes the range D-100 to D-101 of dealer 0003, leaving articles with stock alone, and
        ' at first only by flag.
        Dim Löschen As New Artikel_DatenHandling("0003") With {.VonBestellNummer = "D-100", .BisBestellNummer = "D-101", .MitLagerLöschen = False, .PhysikalischLöschen = False}
        Assert.True(Löschen.ArtikelLöschen(True))
        ' Only D-100 is flagged; D-101 has a stock row and is kept.
        Assert.Equal("D-100", Nummern("Gelöscht = 1"))

        ' The second, physical pass removes D-100 for good, while D-101 with its stock still
        ' stays.
        Löschen.PhysikalischLöschen = True
        Assert.True(Löschen.ArtikelLöschen(True))
        Assert.Equal("D-101", Nummern("1=1"))
    End Sub

    Private Shared Sub Klick(frm As Form, Name As String)
        CType(frm.Controls.Find(Name, True)(0), Button).PerformClick()
    End Sub

    Private Shared Function Feld(frm As Form, Name As String) As String
        Return frm.Controls.Find(Name, True)(0).Text
    End Function

    <Fact>
    Public Sub AnArticleIsCreatedWithItsPricesFoundEditedAndShownWithSubArticlesReferencesAndStock()
        ' Create gives the finder together with its own article screen, reached through
        ' ArtikelMainForm; showing the finder makes its buttons clickable.
        Using Finder = Artikel_Finder.Create()
            Finder.Show()
            Dim Artikel As ArtikelMain = Finder.ArtikelMainForm
            ' ArtikelDazu opens the screen on a new article, whose fields are then typed one by
            ' one as a user would type them.
            Klick(Finder, "ArtikelDazu")
            Tippen(Artikel, "HKZ", "0005")
            Tippen(Artikel, "BestellNr", "N-100")
            Tippen(Artikel, "Text1", "Rohrschelle")
            Dim Text3 = Artikel.Controls.Find("Text3", True)(0)
            ' Text3 only gets its Leave event, as when the user tabs past it; the MatchCode read
            ' back later equals Text1.
            Text3.GetType().GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Text3, {EventArgs.Empty})
            Tippen(Artikel, "Brutto", "200")
            Tippen(Artikel, "EKMulti", "0.6")
            ' Bearbeiten saves the new article and returns the screen to viewing; the saved EK is
            ' 200 × 0.6 = 120.
            Klick(Artikel, "Bearbeiten")
            Dim Satz = SqlConnect.GetData("SELECT Nummer, EK, Brutto, EKMulti, MatchCode FROM Artikel WHERE HKZ='0005' AND BestellNr='N-100'").Rows(0)
            Assert.Equal({120.0, 200.0, 0.6}, {CDbl(Satz("EK")), CDbl(Satz("Brutto")), CDbl(Satz("EKMulti"))})
            Assert.Equal("Rohrschelle", Satz("MatchCode"))
            Assert.Equal(ArtikelStatus.Ansehen, Artikel.BearbeitungsStatus)

            ArtikelAnlegen("0005", "N-101", "Dübel")
            ArtikelAnlegen("0005", "N-102", "Schelle verzinkt")
            ' N-101 becomes a sub-article of N-100 with quantity 2, and N-100 and N-102 share
            ' RevNummer R1, which the screen must list as two references.
            SqlConnect.RunSql("INSERT INTO Artikel_UnterArtikel (HauptHKZ, HauptBestellNr, LfdNr, UnterHKZ, UnterBestellNr, Menge) VALUES ('0005', 'N-100', 1, '0005', 'N-101', 2)")
            SqlConnect.RunSql("UPDATE Artikel SET RevNummer = 'R1' WHERE BestellNr IN ('N-100', 'N-102')")
            Artikel.ArtikelAnzeigen(0)
            ' Loading N-100 from outside must fill its text, the sub-article grid and the
            ' references just added by SQL.
            Finder.SucheVonAussenStarten("0005", "N-100", True)
            Assert.Equal("Rohrschelle", Feld(Artikel, "Text1"))
            Assert.Equal(1, CType(Artikel.Controls.Find("grdUnterArtikel", True)(0), DataGridView).Rows.Count)
            Assert.Equal(2, CType(Artikel.Controls.Find("grdReferenzen", True)(0), DataGridView).Rows.Count)

            ' Bearbeiten toggles: the first click starts editing and the second saves Text2 to the
            ' database.
            Klick(Artikel, "Bearbeiten")
            Tippen(Artikel, "Text2", "verzinkt")
            Klick(Artikel, "Bearbeiten")
            Assert.Equal("verzinkt", SqlConnect.GetData("SELECT Text2 FROM Artikel WHERE Nummer=" & CInt(Satz("Nummer"))).Rows(0)(0))
            ' An edit ended with btnAbbrechen must restore the saved text on the screen.
            Klick(Artikel, "Bearbeiten")
            Tippen(Artikel, "Text2", "blank")
            Klick(Artikel, "btnAbbrechen")
            Assert.Equal("verzinkt", Feld(Artikel, "Text2"))

            ' The stock button can only be reached through the finder's private _btnLager field;
            ' the stock window is the sub-form of sfhLagerBearbeitung and shows the current
            ' article.
            CType(Finder.GetType().GetField("_btnLager", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Finder), ToolStripButton).PerformClick()
            Dim Lager = CType(Finder.Controls.Find("sfhLagerBearbeitung", True)(0), Quatero.Controls.SubFormHolder).SubForm
            Assert.Equal("N-100", Feld(Lager, "tbxBestellNr"))
            Assert.StartsWith("Rohrschelle verzinkt", Feld(Lager, "tbxKurztext"))
        End Using
    End Sub

    ''' <summary>What the List &amp; Label stand-in printed for the template Name (its text file in the local folder), waiting up to 30 s.</summary>
    Private Shared Function Gedruckt(Name As String) As String
        ' Polls every 20 ms while pumping messages, so the print code and the dialog timer keep
        ' running; if the file is still missing after 30 s, ReadAllText throws and the test fails.
        Dim Datei = IO.Path.Combine(IO.Path.GetTempPath(), Name & ".txt")
        Dim Bis = Date.Now.AddSeconds(30)
        While Not IO.File.Exists(Datei) AndAlso Date.Now < Bis
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return IO.File.ReadAllText(Datei)
    End Function

    <Fact>
    Public Sub TheStockAndInventoryListsPrintThroughThePrintEngine()
        Dim ID = ArtikelAnlegen("0001", "P-100", "Flansch")
        ' Stock 6 and inventory 5 are the numbers the two printouts must carry.
        SqlConnect.RunSql("INSERT INTO LagerKopf (LagerArtikelIdent, Lagernummer, ArtikelIdent, BestellNr, HKZ, Lagerbestand, Inventurbestand) VALUES (9400, 1, " & ID & ", 'P-100', '0001', 6, 5)")
        ' The templates stand in the data folder's FORMULAR folder (the designer makes them; here empty ones).
        App.ProgPfad.DatenPfad = IO.Path.GetTempPath()
        ' Both paths point at the temp folder, where the FORMULAR folder gets empty templates and
        ' the printed text files are awaited.
        App.ProgPfad.LokalerPfad = IO.Path.GetTempPath()
        IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "FORMULAR"))
        For Each Liste In {"Lager_Bestandsliste", "Lager_Inventurliste"}
            ' Any output left from an earlier run is deleted, so Gedruckt waits for the file this
            ' print writes.
            IO.File.Delete(IO.Path.Combine(IO.Path.GetTempPath(), Liste & ".txt"))
            IO.File.WriteAllText(IO.Path.Combine(IO.Path.GetTempPath(), "FORMULAR", Liste & ".lst"), "")
        Next
        ' The printer dialog that a print opens is answered with "Drucken".
        Dim Dialog As New Timer With {.Interval = 100}
        ' Each tick clicks "Drucken" in every open frmDruckerauswahl; ToList copies OpenForms
        ' first because the click closes the form during the loop.
        AddHandler Dialog.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "frmDruckerauswahl").ToList()
                                        f.Controls.OfType(Of Button).First(Function(b) b.Text = "Drucken").PerformClick()
                                    Next
                                End Sub
        Dialog.Start()
        Using frm As New Lager_Auswertung
            frm.Show()
            For Each Name In {"tbx_VonBestellNr", "tbx_BisBestellNr"}
                frm.Controls.Find(Name, True)(0).Text = "P-100"
            Next
            Klick(frm, "btnDrucken")
            ' The pattern needs one "[Row n]" block that holds Bestellnr=P-100 followed by
            ' LagerBestand=6 with no "[" between them, so both values belong to the same row.
            Assert.Matches("\[Row \d+\][^\[]*Bestellnr=P-100[^\[]*LagerBestand=6", Gedruckt("Lager_Bestandsliste"))
            Dim Tabs = CType(frm.Controls.Find("Tabs", True)(0), TabControl)
            ' The inventory print button sits on tabInventur, so that tab is selected first to let
            ' the button be clicked.
            Tabs.SelectedTab = Tabs.TabPages("tabInventur")
            Klick(frm, "btn_Inventur_Drucken")
            Assert.Matches("\[Row \d+\][^\[]*Bestellnr=P-100[^\[]*InventurBestand=5", Gedruckt("Lager_Inventurliste"))
        End Using
        Dialog.Dispose()
    End Sub

    ''' <summary>The finder on the article of dealer 0001 with order number BestellNr, its stock window opened (btnLager).</summary>
    Private Shared Function LagerFenster(Finder As Artikel_Finder, BestellNr As String) As Form
        ' Loads the article into the finder from outside, opens its stock window through the
        ' private _btnLager button and returns the hosted sub-form.
        Finder.Show()
        Finder.SucheVonAussenStarten("0001", BestellNr, True)
        CType(Finder.GetType().GetField("_btnLager", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Finder), ToolStripButton).PerformClick()
        Return CType(Finder.Controls.Find("sfhLagerBearbeitung", True)(0), Quatero.Controls.SubFormHolder).SubForm
    End Function

    <Fact>
    Public Sub TheScannerReadBooksTheScannersReadingsIntoTheStore()
        Dim ID = ArtikelAnlegen("0001", "S-100", "Muffe")
        ' Stock 1 in store 1; the file's two readings of 4 and 2 must bring it to 7.
        SqlConnect.RunSql("INSERT INTO LagerKopf (LagerArtikelIdent, Lagernummer, ArtikelIdent, BestellNr, HKZ, Lagerbestand) VALUES (9500, 1, " & ID & ", 'S-100', '0001', 1)")
        ' The process id in the file name keeps it apart from the files of other test runs.
        Dim Datei = IO.Path.Combine(IO.Path.GetTempPath(), "scanner" & Process.GetCurrentProcess().Id & ".csv")
        IO.File.WriteAllLines(Datei, {"S-100;4", "S-100;2"})
        ' The file is registered as an MDE import, so the scanner combo box can offer it.
        SqlConnect.RunSql("INSERT INTO Artikel_MobilScannerImport (ImportArt, Datei) VALUES ('MDE', '" & Datei & "')")
        ' Store 1 is added only if it does not exist yet.
        SqlConnect.RunSql("IF NOT EXISTS (SELECT 1 FROM Lager WHERE Nummer = 1) INSERT INTO Lager (Nummer, Bezeichnung) VALUES (1, 'Hauptlager')")
        Using Finder = Artikel_Finder.Create()
            Dim Lager = LagerFenster(Finder, "S-100")
            ' The window's controls freed as Bearbeiten frees them (its movement grid names the
            ' column Ek_Preis, which Mono's grid, unlike Windows', looks up case-sensitively).
            CType(Lager, Quatero.Basis.Forms.EvrovanForm).EvrovanFormContorlsEnabledOption.ControlsEnabled = True
            CType(Lager.Controls.Find("cbxMobilerScanner", True)(0), ComboBox).SelectedIndex = 0
            CType(Lager.Controls.Find("EvrovanRadioButton11", True)(0), RadioButton).Checked = True
            Dim Tabs = CType(Lager.Controls.Find("TabLagerDaten", True)(0), TabControl)
            Tabs.SelectedTab = Tabs.TabPages("TabScanner")
            ' Each booking confirms itself ("Gebucht").
            Dim Gebucht As New Timer With {.Interval = 50}
            AddHandler Gebucht.Tick, Sub()
                                         For Each dlg In Application.OpenForms.OfType(Of Quatero.Basis.Forms.EvrovanMsgBox).Where(Function(f) f.Visible).ToList()
                                             dlg.Controls.Find("btnOK", True).OfType(Of Button).First().PerformClick()
                                         Next
                                     End Sub
            Gebucht.Start()
            ' The click runs the whole reading; afterwards the stock must be 1 + 4 + 2 = 7 and the
            ' file must exist with ".gelesen" appended.
            Klick(Lager, "btnScannerLesenStart")
            Gebucht.Dispose()
        End Using
        Assert.Equal(7.0, CDbl(SqlConnect.GetData("SELECT Lagerbestand FROM LagerKopf WHERE LagerArtikelIdent = 9500").Rows(0)(0)))
        Assert.True(IO.File.Exists(Datei & ".gelesen"))
    End Sub

    <Fact>
    Public Sub TheStockWindowOpensTheStoreSettingsAndShowsTheStoreAddedThere()
        ArtikelAnlegen("0001", "V-100", "Nippel")
        ' The timer is started just before the click that opens Lager_Vorgaben; it clicks
        ' btnLagerDazu there and closes the window, which lets that click return.
        Dim Vorgaben As New Timer With {.Interval = 100}
        AddHandler Vorgaben.Tick, Sub()
                                      For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is Lager_Vorgaben).ToList()
                                          Klick(f, "btnLagerDazu")
                                          f.Close()
                                      Next
                                  End Sub
        Using Finder = Artikel_Finder.Create()
            Dim Lager = LagerFenster(Finder, "V-100")
            Dim Läger = CType(Lager.Controls.Find("cbxLager", True)(0), ComboBox)
            ' The store combo box must gain exactly one entry once the settings window has closed.
            Dim Vorher = Läger.Items.Count
            Vorgaben.Start()
            Klick(Lager, "btnLagerDazu")
            Vorgaben.Dispose()
            Assert.Equal(Vorher + 1, Läger.Items.Count)
        End Using
    End Sub

End Class
