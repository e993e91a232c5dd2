' Tests the customer-service module: each test writes its own customers, plants, due dates,
' contracts or work orders, then checks what the tree view, the batch window, the batch builder,
' the searches or a contract reload return for them. Most tests build their data through
' AnlageMitFälligkeit, which chains an address node, a plant node and a due-date node in the tree,
' each new node ID becoming the parent of the next. Names differ per test so rows and hits can be
' picked out among records other tests leave behind. Parallel runs are disabled for the assembly,
' so tests run one after another.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Kundendienst
Imports Quatero.Kundendienst.Allgemein
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Plants, their due dates and the service batch, through the batch window of KDMain; the service searches.</summary>
Public Class KDStapelTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' Marks the run as a test and writes any exception thrown on the UI thread to the console,
    ''' instead of the default WinForms exception dialog, which would block a test that drives
    ''' windows.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True
        AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine(e.Exception.ToString())
    End Sub

    ''' <summary>A customer with one plant and its due date, as the tree holds them.</summary>
    Private Shared Function AnlageMitFälligkeit(name As String, fälligkeit As KDFälligkeit) As Adresse
        ' The customer is saved first because its Nummer is what the address node in the tree
        ' points at.
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = name
        adr.Name1 = name
        adr.Speichern()
        ' Parent ID 0 puts the address node at the top level; the returned node ID becomes the
        ' parent of the plant node.
        Dim adrBaum = KDBaumProviderBasis.AddChild(0, KDObjectTyp.Adresse, adr.Nummer)
        ' The plant's returned ID is stored on a Beschreibung node; its name is the customer name
        ' plus " Therme", which later searches look for.
        Dim anlBaum = KDBaumProviderBasis.AddChild(adrBaum, KDObjectTyp.Beschreibung, New KDAnlage With {.Bezeichnung = name & " Therme", .MakroID = 1}.Anlegen())
        ' An empty Fälligkeiten node under the plant receives the one due date passed in.
        KDFälligkeitProvider.FälligkeitenAnlegenFürBaumID(KDBaumProviderBasis.AddChild(anlBaum, KDObjectTyp.Fälligkeiten), New KDFälligkeitCollection From {fälligkeit})
        Return adr
    End Function

    ''' <summary>
    ''' Depth-first search of the control tree, the root included; returns the first control of type
    ''' T, or Nothing when none matches.
    ''' </summary>
    Private Shared Function Finde(Of T As Control)(wurzel As Control) As T
        If TypeOf wurzel Is T Then Return CType(wurzel, T)
        For Each c As Control In wurzel.Controls
            Dim f = Finde(Of T)(c)
            If f IsNot Nothing Then Return f
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub DerBaumZeigtDenVertragEinesKunden()
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = "Baum Vertrag"
        adr.Name1 = "Baum Vertrag"
        adr.Speichern()
        Dim vertrag As New KDVertrag With {.Bezeichnung = "Gold"}
        Assert.True(vertrag.Anlegen() > 0)
        ' The inner call places the customer at the top level and the outer one hangs the contract
        ' directly under it, with no plant in between.
        KDBaumProviderBasis.AddChild(KDBaumProviderBasis.AddChild(0, KDObjectTyp.Adresse, adr.Nummer), KDObjectTyp.Vertrag, vertrag.VertragsID)

        ' As the search of KDMain shows a customer: its tree is built in the background.
        Dim main = KDMain.Create()
        main.Show()
        main.ShowAdresse(adr)
        Dim baum = Finde(Of TreeView)(main)
        Dim texte As New List(Of String)
        ' The tree fills in the background, so the test polls for up to 30 seconds instead of
        ' reading it once.
        Dim bis = Now.AddSeconds(30)
        Do
            ' DoEvents lets the window process pending messages, including those that add tree
            ' nodes, while the test waits.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
            ' The list is rebuilt on each pass because nodes can be added or replaced between
            ' passes.
            texte.Clear()
            Sammeln(baum.Nodes, texte)
        Loop Until texte.Contains("Vertrag Gold") OrElse Now > bis
        ' On timeout the loop ends without the text and this assert fails, showing the texts that
        ' were found.
        Assert.Contains("Vertrag Gold", texte)
    End Sub

    ''' <summary>
    ''' Adds each node's text before those of its children, so nodes at every depth are searched.
    ''' </summary>
    Private Shared Sub Sammeln(nodes As TreeNodeCollection, texte As List(Of String))
        For Each n As TreeNode In nodes
            texte.Add(n.Text)
            Sammeln(n.Nodes, texte)
        Next
    End Sub

    <Fact>
    Public Sub EineFälligeAnlageStehtImStapel()
        ' One due date has passed and the other lies far ahead, so a filter up to today should
        ' take only the first.
        Dim fällig = AnlageMitFälligkeit("Stapel Fällig", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #10/1/2025#, .Intervall = 5, .Wartung = True})
        Dim später = AnlageMitFälligkeit("Stapel Später", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #10/1/2099#, .Intervall = 5, .Wartung = True})

        ' The main window the module button opens; its batch view holds this window.
        Assert.NotNull(KDMain.Create())
        Using vorschau As New KDStapelEingrVorschau(New KDStapelOption(KDStapelListeFunkAuswahl.Listen))
            vorschau.Show()
            ' The due-date filter (up to today) builds the batch.
            CType(vorschau.Controls.Find("btnStapelErstellen", True)(0), Button).PerformClick()
            ' Processes the messages the click queued before the grid is read.
            Application.DoEvents()

            ' The grid's empty new-row placeholder is left out so only batch rows are checked.
            Dim zeilen = CType(vorschau.Controls.Find("grdAuswahl", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
            ' Single also checks that the due customer appears exactly once.
            Dim zeile = zeilen.Single(Function(r) CInt(r.Cells("KdNr").Value) = fällig.Nummer)
            Assert.Equal({"Stapel Fällig Therme", "Wartung", "01.10.2025"}, {CStr(zeile.Cells("Ausstattung").Value), CStr(zeile.Cells("FälligkeitsBezeichnung").Value), CDate(zeile.Cells("Fälligkeit").Value).ToString("dd.MM.yyyy")})
            Assert.DoesNotContain(zeilen, Function(r) CInt(r.Cells("KdNr").Value) = später.Nummer)
        End Using
    End Sub

    <Fact>
    Public Sub DerWartungsstapelLässtReineRechnungsfälligkeitenAusUndHängtNurAufWunschAn()
        ' Both due dates are the same; they differ only in being flagged Wartung or Rechnung.
        Dim wartung = AnlageMitFälligkeit("Filter Wartung", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #3/1/2024#, .Intervall = 5, .Wartung = True})
        Dim rechnung = AnlageMitFälligkeit("Filter Rechnung", New KDFälligkeit With {.Bezeichnung = "Abrechnung", .Fälligkeit = #3/1/2024#, .Intervall = 5, .Rechnung = True})
        ' The range encloses the shared due date, so only the flags decide which customer is
        ' taken.
        Dim filter As New KDStapelProvider.KDEingrFilter With {.FälligDatum = New Quatero.Basis.Datentypen.DateRange(#2/1/2024#, #4/1/2024#)}
        ' A lambda, so each call rereads the batch table after the latest build.
        Dim nummern = Function() Quatero.Kundendienst.KDConnect.KD_GetArbeitsaufträgeStapel(KDStapelProvider.KDStapelErstellenOption.TabelleStapel).DataTable.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("KdNr"))).ToList()

        ' With NurWartung and the append flag False the batch is rebuilt and holds only the
        ' customer whose due date is flagged Wartung.
        Quatero.Kundendienst.KDConnect.KD_Arbeitsaufträge_StapelErzeugen(KDStapelProvider.KDStapelVerwendung.Eingrenzung, KDStapelProvider.KDStapelFilterTyp.WartungsAufträgeNachFälligkeit,
                                                    KDStapelProvider.KDStapelFilterFälligTyp.NurWartung, filter, False, KDStapelProvider.KDStapelErstellenOption.TabelleStapel)
        Assert.Equal({wartung.Nummer}, nummern())

        ' Appended, the invoice batch joins the service batch; rebuilt, it replaces it.
        Quatero.Kundendienst.KDConnect.KD_Arbeitsaufträge_StapelErzeugen(KDStapelProvider.KDStapelVerwendung.Eingrenzung, KDStapelProvider.KDStapelFilterTyp.WartungsRechnungenNachFälligkeit,
                                                    KDStapelProvider.KDStapelFilterFälligTyp.NurRechnung, filter, True, KDStapelProvider.KDStapelErstellenOption.TabelleStapel)
        ' Sorted because the order of appended rows is not what is checked.
        Assert.Equal({wartung.Nummer, rechnung.Nummer}, nummern().OrderBy(Function(n) n))
        Quatero.Kundendienst.KDConnect.KD_Arbeitsaufträge_StapelErzeugen(KDStapelProvider.KDStapelVerwendung.Eingrenzung, KDStapelProvider.KDStapelFilterTyp.WartungsRechnungenNachFälligkeit,
                                                    KDStapelProvider.KDStapelFilterFälligTyp.NurRechnung, filter, False, KDStapelProvider.KDStapelErstellenOption.TabelleStapel)
        ' Rebuilt with append False, the service row is gone and only the invoice customer
        ' remains.
        Assert.Equal({rechnung.Nummer}, nummern())
    End Sub

    <Fact>
    Public Sub DieSucheFindetDieAnlageEinesKunden()
        ' The second address shares the search word but has no plant, so the two searches below
        ' differ.
        Dim adr = AnlageMitFälligkeit("Sonnenhof", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #5/1/2026#, .Intervall = 5, .Wartung = True})
        Dim ohne As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(ohne.AnlegenLeerSatz())
        ohne.SuchName = "Sonnenhof Ohne"
        ohne.Speichern()

        ' One hit with a plant: the search returns it without opening its dialog.
        Dim anlage = KDAnlage.Suchen("Sonnenhof Therme", -1)
        ' The plant is found by name, and its AnlageAdresse leads back to the owning customer.
        Assert.Equal({"Sonnenhof Therme", CStr(adr.Nummer)}, {anlage.Bezeichnung, CStr(anlage.AnlageAdresse.Nummer)})

        Dim alle = Quatero.Kundendienst.Allgemein.KDConnect.DatenSuche("Sonnenhof", -1, AdrConnect.AdrSuchFelderOption.NummerUndSuchname)
        Assert.Equal({adr.Nummer, ohne.Nummer}, alle.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("AdrNummer"))).OrderBy(Function(n) n))
        ' With the extra True argument only addresses with a plant come back, one row per plant,
        ' keyed by AnlageID.
        Dim mitAnlage = Quatero.Kundendienst.Allgemein.KDConnect.DatenSuche("Sonnenhof", -1, AdrConnect.AdrSuchFelderOption.NummerUndSuchname, True)
        Assert.Equal({anlage.AnlageID}, mitAnlage.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("AnlageID"))))
    End Sub

    <Fact>
    Public Sub DieDetailsucheFindetEineFälligkeitImBaum()
        Dim adr = AnlageMitFälligkeit("Lindenweg", New KDFälligkeit With {.Bezeichnung = "Abgasmessung", .Fälligkeit = #6/1/2026#, .Intervall = 5, .Wartung = True})

        ' The search words come from the customer's name and the due date's name, in a search
        ' restricted to due-date nodes.
        Dim treffer = Quatero.Kundendienst.KDConnect.KD_SucheDetail("Lindenweg Abgas", Quatero.Kundendienst.KDConnect.KDSucheDetailBaumTyp.Fälligkeit, -1)
        Dim zeile = treffer.Rows.Cast(Of DataRow).Single()
        Assert.Equal(adr.Nummer, CInt(zeile("KdNr")))
        ' The row names the due-date node under the plant's node.
        Assert.Equal(CInt(zeile("AnlageBaumID")), CInt(Quatero.Kundendienst.Allgemein.KDConnect.SqlConnector.GetOneValue("SELECT ParentID FROM KD_Baum WHERE BaumID=" & CInt(zeile("TypBaumID")))))
        ' Restricted to plants, the same words find nothing, as the plant's name holds no "Abgas".
        Assert.Empty(Quatero.Kundendienst.KDConnect.KD_SucheDetail("Lindenweg Abgas", Quatero.Kundendienst.KDConnect.KDSucheDetailBaumTyp.Anlage, -1).Rows)
        Assert.Empty(Quatero.Kundendienst.KDConnect.KD_SucheDetail("Lindenweg", Quatero.Kundendienst.KDConnect.KDSucheDetailBaumTyp.Anlage, 2).Rows)
    End Sub

    <Fact>
    Public Sub DerÜbergabestapelHältDieAnlageDesRegieauftrags()
        Dim adr = AnlageMitFälligkeit("Regie Anlage", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #7/1/2026#, .Intervall = 5, .Wartung = True})
        Dim anlageID = KDAnlage.Suchen("Regie Anlage Therme", -1).AnlageID
        ' A work order head is written directly, naming customer and plant by number.
        Quatero.Kundendienst.Allgemein.KDConnect.SqlConnector.RunSql("INSERT INTO KleinteilKopf (Nummer, Art, KundenNummer, AusstattungsNummer) VALUES ('V26000101', 5, " & adr.Nummer & ", " & anlageID & ")")

        Assert.True(Quatero.Kundendienst.KDConnect.KD_Arbeitsaufträge_StapelErzeugenRegieÜbergabe("V26000101"))
        ' The handover table must hold exactly one row, naming the customer and the plant's
        ' description.
        Dim zeile = Quatero.Kundendienst.KDConnect.KD_GetArbeitsaufträgeStapel(KDStapelProvider.KDStapelErstellenOption.TabelleÜbergabe).DataTable.Rows.Cast(Of DataRow).Single()
        Assert.Equal({CStr(adr.Nummer), "Regie Anlage Therme"}, {CStr(zeile("KdNr")), CStr(zeile("Ausstattung"))})
    End Sub

    <Fact>
    Public Sub DerVertragEinerAnlageWirdGespeichertUndGefunden()
        Dim adr = AnlageMitFälligkeit("Eichenhof", New KDFälligkeit With {.Bezeichnung = "Wartung", .Fälligkeit = #8/1/2026#, .Intervall = 5, .Wartung = True})
        ' The plant's tree node ID is taken from the detail search to serve as the contract's
        ' parent.
        Dim anlBaum = CInt(Quatero.Kundendienst.KDConnect.KD_SucheDetail("Eichenhof", Quatero.Kundendienst.KDConnect.KDSucheDetailBaumTyp.Anlage, -1).Rows(0)("TypBaumID"))
        ' As the tree's menu adds a contract below the plant; its window fills in the name.
        Dim vertrag As New KDVertrag With {.Bezeichnung = "Vollwartung", .Enddatum = #12/31/2027#}
        KDBaumProviderBasis.AddChild(anlBaum, KDObjectTyp.Vertrag, vertrag.Anlegen())

        Dim zeile = Quatero.Kundendienst.KDConnect.KD_SucheDetail("Eichenhof Vollwartung", Quatero.Kundendienst.KDConnect.KDSucheDetailBaumTyp.Vertrag, -1).Rows.Cast(Of DataRow).Single()
        ' The hit reports it was found in the contract and points back at the plant node the
        ' contract sits under.
        Assert.Equal({CStr(adr.Nummer), "Vertrag", "Vollwartung", CStr(anlBaum)}, {CStr(zeile("KdNr")), CStr(zeile("Gefunden in")), CStr(zeile("Vertrag")), CStr(zeile("AnlageBaumID"))})
        ' A fresh object reads the contract by ID, so the assert checks what was stored.
        Dim gelesen As New KDVertrag(vertrag.VertragsID)
        gelesen.Nachlesen()
        ' The end date comes back as set; the closing date, never set, reads back as a fixed value
        ' rather than Date.MinValue.
        Assert.Equal({"Vollwartung", "31.12.2027", "02.01.1900"}, {gelesen.Bezeichnung, gelesen.Enddatum.ToString("dd.MM.yyyy"), gelesen.Abschlußdatum.ToString("dd.MM.yyyy")})
    End Sub

End Class
