' Tests the time recording against the ServerFixture database, which all tests of the class share.
' The tests cover an imported booking, month closings, booking an employee and a crew with their
' cost-control links, the overlap check, target and actual hours from a weekly model, and the
' overtime pass over mobile times. They seed rows with plain SQL through SqlConnect and read
' results back the same way or through the module's query helpers. Each test uses its own employee
' numbers (701-704, 811/812, 821, 831, 832), so rows left by one test match no other test's
' queries. Parallel runs are off because the tests share the database, the thread culture and the
' open forms.
Imports Quatero.Basis.Datenbank
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Zeiterfassung
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Time bookings and month closings of the time recording (002), on the SQL Server stand-in.</summary>
Public Class ZeitErfassungTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' Empty: taking the fixture makes xUnit start the server and connect SqlConnect before any
    ''' test runs.
    ''' </summary>
    Public Sub New(server As ServerFixture)
    End Sub

    <Fact>
    Public Sub EineImportierteBuchung_WirdGespeichertUndWiedergefunden()
        ' Gives employee 701 an hourly labour cost of 42.5, which the saved booking must carry.
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, LohnkostenProStunde) VALUES (701, 4, 'Monteur', 42.5)")
        ' 07:00 to 15:30 less a 0.5 break is 8 hours, matching strStunden and the Menge checked
        ' below.
        Dim buchung As New ZeitErfImportKlasse With {.AdrNr = 701, .AdrGr = 4, .Datum = #3/10/2026#, .strArt = "P", .strProjektNr = "P-17",
            .strVon = #3/10/2026 7:00:00 AM#, .strBis = #3/10/2026 3:30:00 PM#, .strPause = 0.5, .strStunden = 8, .strMulti = 1, .strBemerkung = "Heizung"}
        Assert.True(buchung.InsertInto())

        ' GetDataAvailable takes a table and a WHERE condition and is true when some row meets it.
        Assert.True(ZeitErfAllgemein.GetDataAvailable("ZF_Personal_Zeiten", "AdrNummer = 701 AND ProjektNr = 'P-17' AND Menge = 8"))
        ' The employee's hourly labour cost replaces whatever the import brought along.
        Assert.Equal(42.5, CDbl(SqlConnect.GetOneValue("SELECT LohnkostenEinzel FROM ZF_Personal_Zeiten WHERE AdrNummer = 701")))
        ' A number never inserted must answer false, so the check above cannot pass by always
        ' answering true.
        Assert.False(ZeitErfAllgemein.GetDataAvailable("ZF_Personal_Zeiten", "AdrNummer = 702"))
    End Sub

    <Fact>
    Public Sub EinMonatsabschluss_GiltNurFuerSeinenMonat()
        ' The month is stored as text "MM/yyyy"; this is one closing row for employee 703 in March
        ' 2026.
        SqlConnect.RunSql("INSERT INTO ZeitErf_Monatsabschluß (AdrNr, AdrGrp, Monat, UrlaubRest, ÜStdRest) VALUES (703, 4, '03/2026', 80, 12.5)")
        ' Any date in March matches the row; the first of April and another employee do not.
        Assert.True(ZeitErfAllgemein.MonatsabschlussGebucht(703, #3/31/2026#))
        Assert.False(ZeitErfAllgemein.MonatsabschlussGebucht(703, #4/1/2026#))
        Assert.False(ZeitErfAllgemein.MonatsabschlussGebucht(704, #3/31/2026#))
    End Sub

    ''' <summary>
    ''' Employee 811 (40 an hour) and 812 work Tuesdays 07:00-16:00 by model; crew 9 holds both. Times go to the
    ''' cost control (chkZeitenInKÜ); its success message is closed.
    ''' </summary>
    Private Shared Sub Stammdaten()
        SqlConnect.RunSql("INSERT INTO Vorgaben (Feldname, Wert) VALUES ('chkZeitenInKÜ', 'True'); INSERT INTO Vorgaben (Feldname, Wert) VALUES ('chkÜStdAusbezahlen', '0')")
        SqlConnect.RunSql("INSERT INTO ZF_Modelle_SollMonatsArbeitszeiten (Bezeichnung) VALUES ('Woche')")
        ' MAX(ModellID) picks the model just inserted, which holds because the tests run one at a
        ' time.
        Dim modell As Integer = SqlConnect.GetOneValue("SELECT MAX(ModellID) FROM ZF_Modelle_SollMonatsArbeitszeiten")
        ' Day 2 (Tuesday) runs from 07:00 to 16:00 with a 0.5 break; pure times carry 30 Dec 1899
        ' as their date part.
        SqlConnect.RunSql("INSERT INTO ZeitErf_WochenModell (WochenID, Wochentag, KategorieID, Pause, Beginn, Ende, Aktiviert) VALUES (" & modell & ", 2, 1, 0.5, '1899-12-30 07:00:00.000', '1899-12-30 16:00:00.000', 1)")
        For Each nr In {811, 812}
            ' 811 gets 40 an hour and 812 gets 30; these rates reappear as LohnkostenEinzel in the
            ' expected rows.
            SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, LohnkostenProStunde) VALUES (" & nr & ", 4, 'MA', " & If(nr = 811, 40, 30) & ")")
            SqlConnect.RunSql("INSERT INTO ZF_Personal_SollArbeitszeiten (AdrGruppe, AdrNummer, ModellID, Jahr, FeiertageBezahlen) VALUES (4, " & nr & ", " & modell & ", 2026, 0)")
            ' Both employees join crew 9, so booking crew 9 writes a time for each of them.
            SqlConnect.RunSql("INSERT INTO Kolonnen_Zusammenstellung (FID_AdressNr, FID_AdressGrp, FID_KolonneID) VALUES (" & nr & ", 4, 9)")
        Next
    End Sub

    ''' <summary>
    ''' Builds a booking for employee 811, group 4, on project P-ZF1 from German-format date and
    ''' time texts, which is why callers switch the culture to de-DE. von and bis go in both as text
    ''' on 30.12.1899 and as parsed dates.
    ''' </summary>
    Private Shared Function Buchung(datum As String, von As String, bis As String, stunden As Double) As ZeitErfBuchen
        Return New ZeitErfBuchen(-1, "P", "P-ZF1", 811, 4, datum & " 00:00:00", "30.12.1899 " & von & ":00", "30.12.1899 " & bis & ":00", 0, stunden, 0, 1, "KST1",
                                 1, ZeitErfAllgemein.ZeitErfSonderTypen.Normal, "Montage", 0, 0, -1, CDate("30.12.1899 " & von), CDate("30.12.1899 " & bis)) With {.blnNachrichtAnz = False}
    End Function

    <Fact>
    Public Sub Buchen_MitarbeiterUndKolonne_SchreibtZeitenUndKostenueberwachung()
        Dim kultur = Threading.Thread.CurrentThread.CurrentCulture
        ' Under de-DE, "10.03.2026" reads as 10 March and the "30.12.1899" times parse; the saved
        ' culture is restored in Finally.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Dim meldungen As New List(Of String)
        ' A Windows Forms timer ticks from the message loop, so it also fires while a modal
        ' message box from Buchen is open. Every 50 ms it records and closes such dialogs so the
        ' test cannot hang.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' ToList copies the forms first, since closing one changes
                                   ' Application.OpenForms during the loop.
                                   For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       meldungen.Add(Texte(dlg))
                                       dlg.Close()
                                   Next
                               End Sub
        Quatero.Basis.App.IsTest = True ' the user comes from the program, not the Access host
        Try
            Stammdaten()
            timer.Start()
            Buchung("10.03.2026", "07:00", "12:00", 5).Buchen(ZeitErfBuchungsTypen.AnfangsEndzeit)
            ' The crew booking writes 2 hours on 11 March for every member of crew 9, here 811 and
            ' 812.
            Buchung("11.03.2026", "13:00", "15:00", 2).KolonneBuchen(9, ZeitErfBuchungsTypen.AnfangsEndzeit)
        Finally
            ' Disposed in Finally so it cannot tick into later tests.
            timer.Dispose()
            Threading.Thread.CurrentThread.CurrentCulture = kultur
        End Try

        ' Rows are ordered by date, then employee: 811 with 5 hours at 40 on the 10th, then 811 at
        ' 40 and 812 at 30 with 2 hours each on the 11th.
        Assert.Equal("811:5:40|811:2:40|812:2:30", Werte("SELECT AdrNummer, Menge, LohnkostenEinzel FROM ZF_Personal_Zeiten WHERE ProjektNr = 'P-ZF1' ORDER BY BuchungsDatum, AdrNummer"))
        ' The employee's time is a wage cost of its project, at his hourly wage and linked to the time.
        Assert.Equal("0:5:40:811", Werte("SELECT K.KostenArt, K.Menge, K.Einzelpreis, K.RessID FROM Projekt_Kostenstellen K JOIN ZF_OÜ_Link L ON L.Art = K.Art AND L.ProjektNr = K.ProjektNr AND L.LfdNr = K.LfdNr " &
                                         "JOIN ZF_Personal_Zeiten Z ON Z.SatzID = L.SatzID WHERE Z.AdrNummer = 811 AND Z.Menge = 5"))
        ' One link per time row: three time rows gave three links.
        Assert.Equal(3, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM ZF_OÜ_Link WHERE ProjektNr = 'P-ZF1'")))
        ' Searches the texts of every closed dialog, gathered by Texte, for an error.
        Assert.DoesNotContain(meldungen, Function(m) m.Contains("Fehler"))
    End Sub

    <Fact>
    Public Sub Zeitueberschneidung_NurEchteUeberlappungDesselbenTages()
        SqlConnect.RunSql("INSERT INTO ZF_Personal_Zeiten (AdrGruppe, AdrNummer, BuchungsDatum, Von, Bis, Menge) VALUES (4, 821, '2026-03-10 00:00:00.000', '1899-12-30 07:00:00.000', '1899-12-30 12:00:00.000', 5)")
        ' 11:30 to 13:00 shares 11:30-12:00 with the 07:00-12:00 booking, so one row is found.
        Assert.Equal(1, ZeitErfAllgemein.Zeitueberschneidung(821, #3/10/2026#, "11:30", "13:00").Rows.Count)
        ' A span starting at 12:00, exactly where the booking ends, counts as no overlap.
        Assert.Equal(0, ZeitErfAllgemein.Zeitueberschneidung(821, #3/10/2026#, "12:00", "00:00").Rows.Count)
        ' The same employee on another day finds no row.
        Assert.Equal(0, ZeitErfAllgemein.Zeitueberschneidung(821, #3/11/2026#, "08:00", "09:00").Rows.Count)
    End Sub

    ''' <summary>The employee works Mondays and Tuesdays 07:00-16:00 with half an hour's break by his model (8.5 hours).</summary>
    Private Shared Function Wochenmodell(nr As Integer) As Integer
        ' Each call makes a new model, so each employee gets his own.
        SqlConnect.RunSql("INSERT INTO ZF_Modelle_SollMonatsArbeitszeiten (Bezeichnung) VALUES ('Mo-Di')")
        Dim modell As Integer = SqlConnect.GetOneValue("SELECT MAX(ModellID) FROM ZF_Modelle_SollMonatsArbeitszeiten")
        ' Days 1 and 2 run from 07:00 to 16:00 less a 0.5 break: 9 - 0.5 = 8.5 hours a day.
        For Each tag In {1, 2}
            SqlConnect.RunSql("INSERT INTO ZeitErf_WochenModell (WochenID, Wochentag, KategorieID, Pause, Beginn, Ende, Aktiviert) VALUES (" & modell & ", " & tag & ", 1, 0.5, '1899-12-30 07:00:00.000', '1899-12-30 16:00:00.000', 1)")
        Next
        ' FeiertageBezahlen 0: a holiday on a model day gives no target hours.
        SqlConnect.RunSql("INSERT INTO ZF_Personal_SollArbeitszeiten (AdrGruppe, AdrNummer, ModellID, Jahr, FeiertageBezahlen) VALUES (4, " & nr & ", " & modell & ", 2026, 0)")
        ' The model id lets a caller add more windows to it.
        Return modell
    End Function

    <Fact>
    Public Sub SollIst_EinesMonats_NachModellFeiertagenUndBuchungen()
        Wochenmodell(831)
        SqlConnect.RunSql("INSERT INTO ZF_Personal_Zeiten (AdrGruppe, AdrNummer, BuchungsDatum, Menge, Krank) VALUES (4, 831, '2026-03-10 00:00:00.000', 5, 1)")

        Dim kultur = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")   ' the holidays are German dates
        Dim maerz, april As DataTable
        Try
            ' getSollAZ gives one row per day of the range, so March has 31.
            maerz = ZeitErfSollIstClass.getSollAZ(831, #3/1/2026#, #3/31/2026#)
            april = ZeitErfSollIstClass.getSollAZ(831, #4/1/2026#, #4/30/2026#)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = kultur
        End Try
        Assert.Equal(31, maerz.Rows.Count)
        ' Five Mondays and five Tuesdays in March; he booked 5 hours, sick, on Tuesday the 10th.
        Assert.Equal(85.0, maerz.Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r("SollAZ"))))
        ' Rows start at the 1st, so index 9 is 10 March: target 8.5, actual 5, sick True. The
        ' target is formatted invariantly so that it reads "8.5".
        Assert.Equal("8.5:5:True", String.Join(":", {CDbl(maerz.Rows(9)("SollAZ")).ToString(Globalization.CultureInfo.InvariantCulture), maerz.Rows(9)("IstAZ"), maerz.Rows(9)("Krank")}))
        ' Easter Monday (6 April) is a holiday that is not paid: four Tuesdays and three Mondays.
        Assert.Equal(59.5, april.Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r("SollAZ"))))
    End Sub

    <Fact>
    Public Sub UeberstundenEintragen_GibtDenMobilenZeitenKategorieUndFaktorIhresZeitfensters()
        Dim modell = Wochenmodell(832)
        ' A time value with factor 1.25 and no cost centre or wage type.
        SqlConnect.RunSql("INSERT INTO ZeitErf_ZeitenWerte (Kst, Lohnart, Multi) VALUES (NULL, NULL, 1.25)")
        ' A second Tuesday window from 16:00 to 00:00, category 2, is tied to that time value
        ' through the newest ZeitenWerteID.
        SqlConnect.RunSql("INSERT INTO ZeitErf_WochenModell (WochenID, Wochentag, KategorieID, Pause, Beginn, Ende, Aktiviert, ZeitenWerteID) VALUES (" & modell &
                          ", 2, 2, 0, '1899-12-30 16:00:00.000', '1899-12-30 00:00:00.000', 1, (SELECT MAX(ZeitenWerteID) FROM ZeitErf_ZeitenWerte))")
        ' Two mobile times on Tuesday 10 March: 08:00 falls inside the working window and 17:00
        ' inside the evening window.
        For Each zeit In {"08:00", "17:00"}
            SqlConnect.RunSql("INSERT INTO ZeitErf_TOMTOMBuchungen (MonteurNr, Datum, ZeitVon, Multi) VALUES (832, '2026-03-10 00:00:00.000', '1899-12-30 " & zeit & ":00.000', 1)")
        Next

        Using mobil = MobileZeiten.CreateMobileZeiten()
            ' UestdEintragen is non-public, so it is found and invoked on the instance through
            ' reflection; Using disposes the instance afterwards.
            GetType(MobileZeiten).GetMethod("UestdEintragen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mobil, Nothing)
        End Using
        ' The evening time falls in the model's second window: overtime category 1 at its factor.
        Dim zeiten = SqlConnect.GetData("SELECT Typ, Multi FROM ZeitErf_TOMTOMBuchungen WHERE MonteurNr = 832 ORDER BY ZeitVon")
        ' Type and factor pairs come in time order: 08:00 keeps type 0 and factor 1, and 17:00
        ' becomes type 1 with 1.25.
        Assert.Equal({0.0, 1.0, 1.0, 1.25}, zeiten.Rows.Cast(Of DataRow).SelectMany(Function(r) {CDbl(r("Typ")), CDbl(r("Multi"))}))
    End Sub

    ''' <summary>
    ''' Joins a control's text with the texts of all its children, recursively, so the message
    ''' inside a dialog is captured.
    ''' </summary>
    Private Shared Function Texte(c As Control) As String
        Return c.Text & " " & String.Join(" ", c.Controls.Cast(Of Control).Select(Function(x) Texte(x)))
    End Function

    ''' <summary>
    ''' Columns are joined with ":" and rows with "|", e.g. "811:5:40|811:2:40".
    ''' </summary>
    Private Shared Function Werte(sql As String) As String
        Return String.Join("|", SqlConnect.GetData(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray)))
    End Function

End Class
