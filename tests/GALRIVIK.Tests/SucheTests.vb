' Runs each search source of the program's search window against a local test server and checks
' the titles it returns. The private Suchen helper creates a fresh application domain and builds a
' Suchfenster in it. Suchfenster writes the settings and access data, opens Artikel_Suchen, types
' the term, clicks the named source button and waits for the result. Each search gets its own
' domain, which is unloaded afterwards, so shared static state such as ObjectHandler,
' ArtikelHandler.fertigeArtikel and the settings starts anew every time. The first test instead
' drives the settings dialog in the test's own domain and reads the saved XML back.
Imports Xunit
Imports GALRIVIK
Imports WholesalerSoap
Imports AbeBooksSearch
Imports BuchfreundSearch
Imports BratavanKatalog

''' <summary>The search window's source buttons, each searching its service's stand-in.</summary>
Public Class SucheTests

    ''' <summary>
    ''' The search window in an application domain of its own: the program reads its service
    ''' addresses from its .config once per start, so each search starts as the program would
    ''' after the setting was written.
    ''' </summary>
    Public Class Suchfenster
        Inherits MarshalByRefObject

        ''' <summary>Sets up the sources' access (the web services' address as given), clicks the button with the term and gives the titles found.</summary>
        Public Function Suchen(knopf As String, begriff As String, url As String, librasVerbindung As String) As String()
            ' The catalogue service's address is a setting of the program.
            Dim einstellungen = GetType(Artikel_Suchen).Assembly.GetType("GALRIVIK.My.MySettings").GetProperty("Default").GetValue(Nothing)
            ' The settings object is reached late-bound through its Default property, so the
            ' setting name is checked only at run time. The URL is the test server's address, or
            ' empty when the caller gave none.
            einstellungen("GALRIVIK_Bratavan_Katalog") = url
            ObjectHandler.Grunddaten.LibrasZugang.LiBrasConnectionString = librasVerbindung
            ' Only a non-empty connection string turns this source on, so every search that passes
            ' no librasVerbindung leaves it off.
            ObjectHandler.Grunddaten.LibrasZugang.LiBrasBenutzen = librasVerbindung <> ""
            ' All five accesses get the same online flag, login, URL and hit limit, so whichever
            ' button is clicked finds its access ready. The login matches the one the test servers
            ' are built with.
            For Each zugang As clsBaseZugang In {ObjectHandler.Grunddaten.KNVZugang, ObjectHandler.Grunddaten.UmbreitZugang, ObjectHandler.Grunddaten.ZVABZugang, ObjectHandler.Grunddaten.BuchfreundZugang, ObjectHandler.Grunddaten.KOEZugang}
                zugang.propOnlineBenutzen = True : zugang.propBenutzer = "buchladen" : zugang.propPassword = "geheim" : zugang.propVerkehrsnummer = "10815"
                zugang.propURL = url : zugang.propMaxHits = "20"
            Next
            ' As after a passed registration check (initBib): the window enters the sources that are set up.
            Using fenster As New Artikel_Suchen()
                ObjectHandler.MainForm = fenster
                ObjectHandler.propArtikel_Filter = New Artikel_Filter()
                ' The insert delegate is bound by method name through reflection, so renaming
                ' InsertArtikelIntoForm breaks this only at run time, with an ArgumentException
                ' from CreateDelegate.
                fenster.AddArtikelToForm = CType([Delegate].CreateDelegate(GetType(Artikel_Suchen.Delegate_ArtikeltoForm), fenster, "InsertArtikelIntoForm"), Artikel_Suchen.Delegate_ArtikeltoForm)
                fenster.SetInfoLeiste = AddressOf fenster.InfoLeisteSetzen
                fenster.setHighlight = AddressOf fenster.highlightAnzahlGefunden
                fenster.StopSearch = AddressOf fenster.sucheAnhalten
                fenster.Maskenmodus = ObjectHandler.Grunddaten.Allgemein.StandardAnsicht
                fenster.Show()
                ' The non-public setup steps are invoked by reflection after Show and in this
                ' order: first the sources are entered, then the sub form is set.
                GetType(Artikel_Suchen).GetMethod("DatenbankenEintragen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fenster, Nothing)
                GetType(Artikel_Suchen).GetMethod("SubFormSetzen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fenster, {True, False})
                ' Controls.Find with True also searches nested containers, and Single throws
                ' unless exactly one control carries that name.
                fenster.Controls.Find("Suchbegriff", True).Single().Text = begriff
                ' knopf is the name of a ToolStrip item, for example cmd_KNV, and the Items
                ' indexer looks it up by that key.
                CType(fenster.Controls.Find("SuchAnbieter", True).Single(), ToolStrip).Items(knopf).PerformClick()
                ' Calls DoEvents every 50 ms so the window keeps handling its messages, until all
                ' search threads have stopped and at least one article is finished, or until 30
                ' seconds have passed. A search that finds nothing therefore always runs the full
                ' 30 seconds, and whatever titles exist by then are returned.
                Dim ende = Date.Now.AddSeconds(30)
                Do
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                Loop Until (ThreadHandler.checkAllThreadsStoppedBool() AndAlso ArtikelHandler.fertigeArtikel.Count > 0) OrElse Date.Now > ende
                ' Only the titles cross back to the calling domain, and a string array is
                ' serialised by value across the domain boundary.
                Return ArtikelHandler.fertigeArtikel.Select(Function(a) a.Titel).ToArray()
            End Using
        End Function
    End Class

    Private Shared Function Suchen(knopf As String, begriff As String, Optional url As String = "", Optional librasVerbindung As String = "") As String()
        ' The new domain reuses the current setup information, so it has the same base folder and
        ' configuration file. It reads that file afresh on first access, which picks up whatever
        ' the test wrote just before.
        Dim bereich = AppDomain.CreateDomain("Suche", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            ' CreateInstanceAndUnwrap returns a proxy because Suchfenster derives from
            ' MarshalByRefObject, so its Suchen runs inside the new domain.
            Return CType(bereich.CreateInstanceAndUnwrap(GetType(Suchfenster).Assembly.FullName, GetType(Suchfenster).FullName), Suchfenster).Suchen(knopf, begriff, url, librasVerbindung)
        Finally
            ' Unloading in Finally discards the domain's statics and its window even when the
            ' search throws.
            AppDomain.Unload(bereich)
        End Try
    End Function

    <Fact>
    Public Sub Einstellungen_speichern_einen_Anbieter_den_der_ISBN_Stapel_anbietet()
        ' A unique temporary file receives the saved settings, so nothing is written to the
        ' program's own settings file and no earlier run affects the read-back.
        clsGrunddaten.SaveXMLPath = IO.Path.Combine(IO.Path.GetTempPath(), "galrivik_" & Guid.NewGuid().ToString("N") & ".xml")
        ObjectHandler.GlobaleVariablen.REG.setNetStart(False)
        Using fenster As New Artikel_Suchen()
            ObjectHandler.MainForm = fenster
            ObjectHandler.propArtikel_Filter = New Artikel_Filter()
            fenster.Show()
            Using einstellungen As New frmSettings()
                einstellungen.Show()
                ' Each tuple pairs a control name with the text typed into it.
                For Each feld In {("txt_KNV_Benutzername", "buchladen"), ("txt_KNV_Passwort", "geheim"), ("txt_KNV_Verkehrsnummer", "10815")}
                    einstellungen.Controls.Find(feld.Item1, True).Single().Text = feld.Item2
                Next
                CType(einstellungen.Controls.Find("check_KNV_OnlineBenutzen", True).Single(), CheckBox).Checked = True
                CType(einstellungen.Controls.Find("cmd_Save", True).Single(), Button).PerformClick()
            End Using
            ' The file is parsed again with clsXML, independently of the dialog, so the check
            ' covers what was written rather than what the form still holds.
            Dim gespeichert = New clsXML().getPropertiesFromXML(clsGrunddaten.SaveXMLPath).KNVZugang
            Assert.Equal({"buchladen", "geheim", "10815"}, {gespeichert.propBenutzer, gespeichert.propPassword, gespeichert.propVerkehrsnummer})
            Assert.True(gespeichert.propOnlineBenutzen)

            ' The search window enters the provider (as initBib does after the settings), and the ISBN stack offers its catalogue.
            GetType(Artikel_Suchen).GetMethod("DatenbankenEintragen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fenster, Nothing)
            Using stapel As New ISBNStapel(fenster, New clsUtils)
                stapel.Show()
                Assert.Equal("KNV", stapel.Controls.Find("cmb_Datenbank", True).Single().Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub KNV_findet_Titel_des_Grossisten()
        ' The server accepts only the login that Suchfenster writes into every access.
        Using server As New KnvServer("buchladen", "geheim", "10815")
            ' The title is registered under both its EAN and its ISBN-10, together with the record
            ' fragment the server hands back.
            server.AddTitel("9783161484100", "316148410X", "<Titel ID=""08"">Der Process</Titel><EAN ID=""95"">9783161484100</EAN><Verlag ID=""17"">MOHR SIEBECK</Verlag><PreisEurD ID=""A6"">24.90</PreisEurD>")
            ' The program's setting of the service address (its .config), pointed at this machine.
            Call New clsApplicationSettings().UpdateServiceReference("KNVSoapBinding", server.Url)
            Assert.Equal({"Der Process"}, Suchen("cmd_KNV", "9783161484100"))
        End Using
    End Sub

    <Fact>
    Public Sub Umbreit_findet_Titel_nach_Stichwort()
        Using server As New UmbreitServer("buchladen", "geheim")
            ' Two titles are held so that the check shows the keyword search returns only the
            ' matching one.
            server.AddTitel(New Dictionary(Of Integer, String) From {{2, "3-10-048170-9"}, {8, "Mann, Thomas"}, {9, "Der Zauberberg"}, {33, "S. Fischer"}, {67, "9783100481702"}})
            server.AddTitel(New Dictionary(Of Integer, String) From {{2, "3-16-148410-X"}, {8, "Kafka, Franz"}, {9, "Der Process"}, {67, "9783161484100"}})
            Assert.Equal({"Der Zauberberg"}, Suchen("cmd_Umbreit", "Zauberberg", server.Url))
        End Using
    End Sub

    <Fact>
    Public Sub Libras_findet_Artikel_der_Warenwirtschaft()
        Using server As New ServerFixture()
            ' The shop's LiBraS database (database/Belletra.sql) beside the stand-in's database.
            Dim root = AppDomain.CurrentDomain.BaseDirectory
            ' Walks up parent folders from the base directory until the SQL script is found.
            ' TrimEnd drops the trailing slash because GetDirectoryName of a path ending in a
            ' slash returns that same folder.
            While Not IO.File.Exists(IO.Path.Combine(root, "database", "Belletra.sql")) : root = IO.Path.GetDirectoryName(root.TrimEnd("/"c)) : End While
            ' Runs the database tool under mono with create, a database file in a per-process temp
            ' folder and the script, and waits for it to finish before connecting.
            Using p = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(root, "bin", "SqlServer", "SqlServer.exe") & """ create """ & IO.Path.Combine(IO.Path.GetTempPath(), "SqlServerTests" & Process.GetCurrentProcess().Id, "libras.db") & """ """ & IO.Path.Combine(root, "database", "Belletra.sql") & """") With {.UseShellExecute = False})
                p.WaitForExit()
            End Using
            ' The connection string is the fixture's own with one database name swapped, so it
            ' points at the database just created.
            Dim verbindung = Quatero.Basis.Datenbank.SqlConnect.ConnectionString.Replace("evrovan", "libras")
            Using con As New SqlClient.SqlConnection(verbindung)
                con.Open()
                ' The second statement copies the EAN onto every row of Artikel, which assumes the
                ' article just inserted is the only one.
                Using cmd As New SqlClient.SqlCommand("INSERT INTO Artikel (ISBN, Matchcode, Bezeichnung, Autor, Verlag, VK, MWST) VALUES ('3100481709', 'ZAUBERBERG', 'Der Zauberberg', 'Mann, Thomas', 'S. Fischer', 28, '2'); " &
                                                      "INSERT INTO Artikel_EAN (Artikelident, EAN) SELECT Artikelident, '9783100481702' FROM Artikel", con)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            ' The connection string is passed by name, so url stays empty. Because it is
            ' non-empty, it also switches this source on inside Suchfenster.
            Assert.Equal({"Der Zauberberg"}, Suchen("cmd_Libras", "Zauberberg", librasVerbindung:=verbindung))
        End Using
    End Sub

    <Fact>
    Public Sub AbeBooks_findet_Angebote_der_Antiquariate()
        Using server As New AbeBooksServer()
            server.AddBuch(New Dictionary(Of String, String) From {{"bookId", "4711"}, {"title", "Der Zauberberg"}, {"author", "Mann, Thomas"}, {"publisherName", "S. Fischer"}, {"isbn13", "9783100481702"}, {"totalListingPrice", "12.50"}, {"vendorCurrency", "EUR"}, {"vendorName", "Antiquariat am Markt"}})
            ' The second offer has no publisher or ISBN, so only its title decides that it is left
            ' out of the result.
            server.AddBuch(New Dictionary(Of String, String) From {{"bookId", "4712"}, {"title", "Der Process"}, {"author", "Kafka, Franz"}, {"totalListingPrice", "8.00"}, {"vendorCurrency", "EUR"}})
            Assert.Equal({"Der Zauberberg"}, Suchen("cmd_AbeBooks", "Zauberberg", server.Url))
        End Using
    End Sub

    <Fact>
    Public Sub Buchfreund_findet_Angebote_des_Marktplatzes()
        Using server As New BuchfreundServer()
            ' Offers are keyed by column number, and only the first one's title contains the
            ' search term.
            server.AddAngebot(New Dictionary(Of Integer, String) From {{0, "9783100481702"}, {1, "Mann, Thomas"}, {2, "Der Zauberberg"}, {5, "S. Fischer"}, {9, "12.50"}, {10, "EUR"}, {14, "Antiquariat am Markt"}})
            server.AddAngebot(New Dictionary(Of Integer, String) From {{0, "9783161484100"}, {1, "Kafka, Franz"}, {2, "Der Process"}, {9, "8.00"}, {10, "EUR"}})
            Assert.Equal({"Der Zauberberg"}, Suchen("cmd_Buchfreund", "Zauberberg", server.Url))
        End Using
    End Sub

    <Fact>
    Public Sub KOE_findet_Titel_im_Katalog()
        Using server As New KatalogServer("buchladen", "geheim")
            ' The URL passed to Suchen reaches the catalogue setting as well as every access URL
            ' inside Suchfenster.
            server.AddTitel(New LiBraSBiblio.Bratavan.XkatInfo With {.Id = "4711", .Text = "Der Zauberberg", .Vlg = "S. Fischer", .Ean = "9783100481702"})
            server.AddTitel(New LiBraSBiblio.Bratavan.XkatInfo With {.Id = "4712", .Text = "Der Process", .Vlg = "Mohr Siebeck", .Ean = "9783161484100"})
            Assert.Equal({"Der Zauberberg"}, Suchen("cmd_KOE", "Zauberberg", server.Url))
        End Using
    End Sub
End Class
