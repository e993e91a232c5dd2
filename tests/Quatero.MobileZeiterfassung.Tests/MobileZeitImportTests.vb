' Tests the import of phone time entries and the fitter groups of the mobile time recording. The
' first test pairs a start entry and an ENDE entry through `ImportCollection.newBuchen`. It then
' checks the single booking row, the GPS kept in the history and the emptied staging table. The
' second test opens `frmMain`, reads its non-public grids by reflection and calls its private
' drag-drop handler to put a fitter into a group. Tests in this assembly run one at a time.
Imports Quatero.Basis.Datenbank
Imports Quatero.MobileZeiterfassung
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The phones' time entries imported and booked by the mobile time recording (059), on the SQL Server stand-in.</summary>
Public Class MobileZeitImportTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        ' The user who books comes from the Access host in the program; here from the test mode.
        Quatero.Basis.App.IsTest = True
    End Sub

    <Fact>
    Public Sub StartUndEnde_WerdenAlsEineBuchungGebucht()
        ' Fitter 801 in group 4 with an hourly labour cost of 30. The next rows tie him to working
        ' time model 9 for the year.
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, LohnkostenProStunde) VALUES (801, 4, 'Monteur', 30)")
        SqlConnect.RunSql("INSERT INTO ZF_Personal_SollArbeitszeiten (AdrGruppe, AdrNummer, ModellID, Jahr, FeiertageBezahlen) VALUES (4, 801, 9, 2026, 0)")
        SqlConnect.RunSql("INSERT INTO ZeitErf_Arbeitszeiten (FID_Modell) VALUES (9)")
        ' A new GUID in the name gives each run its own path for newBuchen.
        Dim pfad As String = IO.Path.Combine(IO.Path.GetTempPath(), "mzeit" & Guid.NewGuid().ToString("N"))
        Dim eintraege As New ImportCollection
        ' The start entry carries project P-55, the text "Info" as cost centre and the GPS
        ' position; the end entry is marked by Info "ENDE".
        eintraege.Add(New Import With {.Datum = #3/10/2026 7:30:00 AM#, .HandyNr = "0170", .MonteurID = 801, .ProjektNr = "P-55", .Kostenstelle = "Info", .GPS = "51.3,9.5", .FileName = "a.txt"})
        eintraege.Add(New Import With {.Datum = #3/10/2026 4:15:00 PM#, .HandyNr = "0170", .MonteurID = 801, .ProjektNr = "P-55", .Info = "ENDE", .FileName = "b.txt"})

        Assert.True(eintraege.newBuchen(pfad))

        Dim buchung As DataTable = SqlConnect.GetData("SELECT Art, VorgangsNr, Stunden, Lohnkosten, Kostenstelle FROM ZeitErf_TOMTOMBuchungen WHERE MonteurNr = 801")
        Assert.Equal(1, buchung.Rows.Count)
        ' The project number "P-55" is booked as Art "P" with VorgangsNr "55".
        Assert.Equal("P", buchung.Rows(0)("Art"))
        Assert.Equal("55", buchung.Rows(0)("VorgangsNr"))
        ' From 7:30 to 16:15 is 8 hours 45 minutes, that is 8.75 hours.
        Assert.Equal(8.75, CDbl(buchung.Rows(0)("Stunden")))
        Assert.Equal(30.0, CDbl(buchung.Rows(0)("Lohnkosten")))
        ' The start entry's cost centre text is not taken over as the booking's cost centre.
        Assert.Equal("", buchung.Rows(0)("Kostenstelle"))
        ' The start entry's GPS is kept in the history as GPS_Start.
        Assert.Equal("51.3,9.5", SqlConnect.DLookUp("GPS_Start", "MZeitHistory", "MonteurID = 801"))
        ' Both entries are paired, so none stays in the staging table.
        Assert.Equal(0, SqlConnect.DCount("ID", "MZeitImport", "HandyNr = '0170'"))
    End Sub

    <Fact>
    Public Sub EinMonteur_AufEineGruppeGezogen_StehtInDerenListe()
        ' 811 and 812 have mobile numbers. The 813 row below has none and must not show up as a
        ' fitter.
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Handy) VALUES (811, 4, 'Kurz', '0171')")
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Handy) VALUES (812, 4, 'Lang', '0172')")
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName) VALUES (813, 4, 'Büro')")   ' no mobile, no fitter
        ' Group 0 is the list of all fitters; group 5 is the drop target.
        SqlConnect.RunSql("INSERT INTO MZeitGruppe (Nr, Name) VALUES (0, 'Alle')")
        SqlConnect.RunSql("INSERT INTO MZeitGruppe (Nr, Name) VALUES (5, 'Bau')")
        Using Fenster As New frmMain
            Fenster.Show()   ' the groups and, as group 0, all fitters
            ' Reads a non-public instance property of the form by name and casts it to a
            ' DataGridView.
            Dim Grid = Function(Name As String) CType(GetType(frmMain).GetProperty(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Fenster), DataGridView)
            ' Numbers above 810 limit the list to the rows this test created.
            Dim Monteure = Function() Grid("GridMonteur").Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("Nummer").Value)).Where(Function(n) n > 810)
            Assert.Equal({811, 812}, Monteure().OrderBy(Function(n) n))

            ' Selecting group 5's row makes it the group the drop goes to.
            Grid("GridGruppe").Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("Nr").Value) = 5).Selected = True
            For i = 1 To 2   ' dropped twice, he is in it once
                ' Calls the handler directly, with sender Nothing and the fitter number "812" as a
                ' text payload.
                GetType(frmMain).GetMethod("GridMonteur_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Fenster,
                    {Nothing, New DragEventArgs(New DataObject(DataFormats.Text, "812"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
            Next
            ' After the drops, the fitter grid shows group 5's single member.
            Assert.Equal({812}, Monteure())
        End Using
        ' Two drops leave a single MZeitMonteur row for group 5.
        Assert.Equal(1, SqlConnect.DCount("ID", "MZeitMonteur", "MZGruppe = 5"))
    End Sub

End Class
