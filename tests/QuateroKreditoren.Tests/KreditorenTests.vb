Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Kreditoren
Imports Quatero.Kreditoren.Allgemein
Imports Xunit

''' <summary>
''' The creditors' window as the main program opens it (KrediVerw.Create): an incoming invoice
''' entered and booked in its open-item view, paid through the payment list, and the rules of the
''' open amount the views rest on.
''' </summary>
<Collection("Datenbank")>
Public Class KreditorenTests

    Private Shared ReadOnly Access As New Microsoft.Office.Interop.Access.Application
    Private Shared Nummer As Integer = 1000

    Public Sub New()
        ' The Access front end that opens the creditors hands in its application; its macros give
        ' the connection and the document numbers.
        If App.AccessApplication IsNot Access Then
            Dim Verbindung As String = SqlConnect.GetConnectionString()
            Access.Makros("AccessGetADOConnection") = Function(args) CObj(Verbindung)
            Access.Makros("KreditorenBelegNummer") = Function(args) CObj("KB-" & Threading.Interlocked.Increment(Nummer))
            App.AccessApplication = Access
        End If
    End Sub

    Private Shared Sub Sql(text As String)
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = text
        cmd.ExecuteNonQuery()
    End Sub

    Private Shared Function Feld(Of C As Control)(f As Control, name As String) As C
        Return DirectCast(f.Controls.Find(name, True).First(), C)
    End Function

    ''' <summary>Types into a field and leaves it, so its binding takes the value as on Tab.</summary>
    Private Shared Sub Eingeben(f As Control, name As String, text As String)
        Dim c = Feld(Of Control)(f, name)
        c.Text = text
        For Each b As Binding In c.DataBindings
            b.WriteValue()
        Next
    End Sub

    Private Shared Sub Lieferant(nr As Integer, name As String)
        Sql("INSERT INTO Adressen (Nummer, SuchName, Name1, Gruppe) VALUES (" & nr & ", '" & name & "', '" & name & "', 3)")
    End Sub

    ''' <summary>A booked invoice as Krediuebersicht saves one: its row and its invoice booking.</summary>
    Private Shared Function Rechnung(rechNr As String, liefNr As Integer, betrag As Double, Optional skontoSatz As Double = 0,
                                     Optional art As KreditorEvrovanKonto = KreditorEvrovanKonto.Eingangsrechnung) As Kreditor
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO KrediVerw_Rechnungen (RechNr, LiefNr, RechDatum, ValutaDatum, BelegNr, Bankeinzug, SkontoZiel, ZahlZiel, SkontoSatz, Hauswährung, Druckwährung, FiBuGebucht, UST, ZahlungGesperrt) " &
            "VALUES (@RechNr, @LiefNr, @Heute, @Heute, @RechNr, 0, 10, 30, @Skonto, 'EUR', 'EUR', 0, 19, 0)"
        cmd.Parameters.AddWithValue("@RechNr", rechNr)
        cmd.Parameters.AddWithValue("@LiefNr", liefNr)
        cmd.Parameters.AddWithValue("@Heute", Date.Today)
        cmd.Parameters.AddWithValue("@Skonto", skontoSatz)
        cmd.ExecuteNonQuery()
        Dim k As New Kreditor(rechNr, liefNr)
        k.BuchungEintragen(art, betrag, "3400", Date.Today, "")
        Return k
    End Function

    <Fact>
    Public Sub EineEingangsrechnungWirdImKreditorenfensterAngelegtUndGebucht()
        Lieferant(70010, "Heizung Huber")
        Dim verw As KrediVerw = KrediVerw.Create()
        verw.Show()
        Try
            Feld(Of Button)(verw, "btnAnlegen").PerformClick()
            Eingeben(verw, "txtLiefNr", "70010")
            Eingeben(verw, "txtRechNr", "ER-4711")
            Eingeben(verw, "txtRechDatum", Date.Today.ToShortDateString())
            Eingeben(verw, "txtValutaDatum", Date.Today.ToShortDateString())
            Eingeben(verw, "txtZahlziel", "30")
            Eingeben(verw, "txtSkontoziel", "10")
            Eingeben(verw, "txtSkontosatz", "2")
            Eingeben(verw, "cmbDruckWährung", "EUR")
            Eingeben(verw, "txtBetrag", "119")
            Feld(Of Button)(verw, "btnFunktionen").PerformClick()

            Dim k As New Kreditor("ER-4711", 70010)
            k.Nachlesen()
            Assert.False(String.IsNullOrEmpty(k.BelegNr))
            Assert.Equal(30, k.Zahlziel)
            Assert.Equal(119, k.GetRechBetrag())
            Assert.Equal(119, k.GetOPBetrag())
            ' The home currency of a fresh database (Vorgabe Hauswaehrung 1).
            Assert.Equal("EUR", CStr(SqlConnect.GetOneValue("SELECT Hauswährung FROM KrediVerw_Rechnungen WHERE RechNr = 'ER-4711'")))
            Assert.Equal(-119, k.GetBuchungsSumme(KreditorEvrovanKonto.Eingangsrechnung))
            ' After saving, the view shows the new invoice in its list.
            Dim liste = Feld(Of DataGridView)(verw, "grdOPs")
            Assert.Contains(liste.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("RechNr").Value) = "ER-4711")
        Finally
            verw.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EineAusgewählteRechnungWirdMitSkontoBezahlt()
        Lieferant(70020, "Sanitär Sommer")
        Dim k = Rechnung("ER-20", 70020, 500, skontoSatz:=2)
        Dim filter As New KrediFilter With {.VonLiefNr = 70020, .BisLiefNr = 70020}
        ' As the payment view does: fill the list, tick the invoice, save, book.
        Dim liste As SqlConnectResult = KrediConnect.GetKreditoren_ZahlungGefiltert(filter, True)
        Dim zeile = liste.DataTable.Rows.Cast(Of DataRow).Single()
        Assert.Equal({500D, 490D, 10D}, {CDec(zeile("OPBetrag")), CDec(zeile("Zahlbetrag")), CDec(zeile("Skonto"))})
        zeile("Auswahl") = True
        liste.SaveChanges()
        ' The transfer file and print (DatenAufbereiten) read the ticked row with its discount from here.
        Assert.Equal(10D, CDec(SqlConnect.GetOneValue("SELECT SkontoVorschlag FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE Auswahl=1 AND RechnerId='" & SqlConnect.GetSqlComputerId() & "'")))
        Assert.True(KrediConnect.Kreditoren_ZahlungsausgangBuchen(Date.Today, "1200", "3736", "3700", KrediConnect.KrediZahlTyp.DirektGebucht, "Bank"))

        Assert.Equal(0, k.GetOPBetrag())
        Assert.Equal(490, k.GetSummeZahlbetragGutschriftVerbucht())
        Assert.Empty(KrediConnect.GetKreditoren_ZahlungGefiltert(filter, True).DataTable.Rows)
    End Sub

    <Fact>
    Public Sub EinGesperrtesOderUnausgewähltesRechnungWirdNichtBezahlt()
        Lieferant(70030, "Elektro Eder")
        Dim gesperrt = Rechnung("ER-30", 70030, 100)
        Dim offen = Rechnung("ER-31", 70030, 200)
        Sql("UPDATE KrediVerw_Rechnungen SET ZahlungGesperrt = 1 WHERE RechNr = 'ER-30'")
        Dim filter As New KrediFilter With {.VonLiefNr = 70030, .BisLiefNr = 70030, .ZahlungGesperrt = KrediFilterZahlungGesperrt.NichtGesperrt}
        Dim liste = KrediConnect.GetKreditoren_ZahlungGefiltert(filter, True)
        Assert.Equal({"ER-31"}, liste.DataTable.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("RechNr"))))
        ' Nothing ticked: the run books nothing.
        KrediConnect.Kreditoren_ZahlungsausgangBuchen(Date.Today, "1200", "3736", "3700", KrediConnect.KrediZahlTyp.DirektGebucht, "Bank")
        Assert.Equal({100.0, 200.0}, {gesperrt.GetOPBetrag(), offen.GetOPBetrag()})
    End Sub

    <Fact>
    Public Sub DerSkontovorschlagMindertDenOffenenBetragNurInDerSkontofrist()
        Lieferant(70040, "Dach Dorn")
        Dim inFrist = Rechnung("ER-40", 70040, 1000, skontoSatz:=3)
        Dim abgelaufen = Rechnung("ER-41", 70040, 1000, skontoSatz:=3)
        Sql("UPDATE KrediVerw_Rechnungen SET ValutaDatum = DATEADD(day, -30, ValutaDatum) WHERE RechNr = 'ER-41'")
        KrediAllgemeinConnect.Kreditoren_SkontoVorschlagBuchen("", -1, False)
        Assert.Equal({970.0, 1000.0}, {inFrist.GetOPBetrag(), abgelaufen.GetOPBetrag()})
        Assert.Equal(1000, inFrist.GetOPBetragOhneSkontoV())
        ' Switching the setting off takes the suggestions out again.
        KrediAllgemeinConnect.Kreditoren_SkontoVorschlagBuchen("", -1, True)
        Assert.Equal(1000, inFrist.GetOPBetrag())
    End Sub

    <Fact>
    Public Sub GutschriftUndRechnungTragenIhrVorzeichenNachDerBuchungsart()
        Lieferant(70050, "Fliesen Fink")
        ' The amount's own sign does not count: an invoice is stored negative, a credit note positive.
        Dim rech = Rechnung("ER-50", 70050, 80)
        Dim gs = Rechnung("GS-50", 70050, -80, art:=KreditorEvrovanKonto.Gutschrift)
        Assert.Equal(80, rech.GetOPBetrag())
        Assert.Equal(-80, gs.GetOPBetrag())
        Assert.Equal(-80, gs.GetRechBetrag())
        Assert.True(gs.IsGutschrift())
    End Sub

    <Fact>
    Public Sub DieEingangslisteZeigtDieOffeneGebuchteRechnung()
        Lieferant(70060, "Maler Mohr")
        Rechnung("ER-60", 70060, 238)
        Rechnung("ER-61", 70060, 100).BuchungEintragen(KreditorEvrovanKonto.Zahlungsausgang, 100, "1200", Date.Today, "")
        ' As the print list's window loads it: only open invoices, grouped by invoice date.
        Dim filter As New KrediFilter With {.VonLiefNr = 70060, .BisLiefNr = 70060, .RechnungsArt = KrediRechArt.offen}
        Dim zeile = KrediConnect.GetKreditoren_AllRechnungenGefiltert(filter).DataTable.Rows.Cast(Of DataRow).Single()
        Assert.Equal({"ER-60", "Maler Mohr"}, {CStr(zeile("RechNr")), CStr(zeile("LiefName"))})
        Assert.Equal({238D, 200D, 38D, 238D}, {CDec(zeile("RechBetrag")), CDec(zeile("RechBetragNetto")), CDec(zeile("USTBetrag")), CDec(zeile("OPBetrag"))})
        ' The print counts the ticked rows of this computer.
        Assert.Equal(1, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM KrediVerw_Temp_RechnungAuswahlErweitert WHERE RechnerId='" & SqlConnect.GetSqlComputerId() & "' AND Auswahl=1")))
    End Sub

    <Fact>
    Public Sub EineGutschriftWirdAufDieRechnungVerbuchtUndZurückgenommen()
        Lieferant(70070, "Glas Gerber")
        Dim rech = Rechnung("ER-70", 70070, 300)
        Dim gs = Rechnung("GS-70", 70070, -50, art:=KreditorEvrovanKonto.Gutschrift)
        ' As KrediVerwGutschriftAuswahl does: list the open credits, tick one with its amount, book.
        Dim auswahl = KrediConnect.GetKreditoren_GutschriftenZumVerbuchen(70070, "ER-70", Date.Today)
        Dim zeile = auswahl.DataTable.Rows.Cast(Of DataRow).Single()
        Assert.Equal({"GS-70", "50"}, {CStr(zeile("GsNr")), CDec(zeile("GsBetrag")).ToString("0")})
        zeile("Auswahl") = True
        zeile("VerbuchBetrag") = 50
        auswahl.SaveChanges()
        Assert.True(KrediConnect.Kreditoren_GutschriftenAuswahl_Verbuchen())
        Assert.Equal({250.0, 0.0}, {rech.GetOPBetrag(), gs.GetOPBetrag()})
        Assert.True(KrediConnect.Kreditoren_GutschriftAusbuchen("ER-70", "GS-70", 70070, 50))
        Assert.Equal({300.0, -50.0}, {rech.GetOPBetrag(), gs.GetOPBetrag()})
    End Sub

    <Fact>
    Public Sub DerSepaLaufBereitetDieAusgewählteRechnungFürDieBankdateiAuf()
        Sql("INSERT INTO Adressen (Nummer, SuchName, Name1, Gruppe, IBAN, BIC) VALUES (70080, 'Bau Berg', 'Bau Berg', 1, 'DE02120300000000202051', 'BYLADEM1001')")
        Rechnung("ER-80", 70080, 490.5)
        Dim liste = KrediConnect.GetKreditoren_ZahlungGefiltert(New KrediFilter With {.VonLiefNr = 70080, .BisLiefNr = 70080}, True)
        liste.DataTable.Rows(0)("Auswahl") = True
        liste.SaveChanges()
        ' As the payment view's "SEPA" entry does: the rows for the bank file, shown in 093's dialog.
        Dim zeilen As New List(Of String)
        Dim uhr As New Timer With {.Interval = 200}
        AddHandler uhr.Tick, Sub()
                                 Dim dlg = Application.OpenForms.OfType(Of Quatero.FiBu.BankDTAUS)().FirstOrDefault()
                                 If dlg Is Nothing Then Return
                                 uhr.Stop()
                                 zeilen.AddRange(Feld(Of DataGridView)(dlg, "grdNavigation").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("BetragKomplett").Value)))
                                 dlg.Close()
                             End Sub
        uhr.Start()
        ' The cents are taken after the decimal comma, as the program runs (German number format).
        Dim kultur = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Using lauf As New KrediVerwZahlungsausgang(New KrediFilter With {.VonLiefNr = 70080, .BisLiefNr = 70080}, False)
                lauf.Show()
                GetType(KrediVerwZahlungsausgang).GetMethod("DatenAufbereiten", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(lauf, New Object() {Quatero.FiBu.BankDTAUS.Ansicht.Kreditoren, -1, False, False})
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = kultur
        End Try
        uhr.Dispose()
        Assert.Equal({"490,50"}, zeilen)
        Dim dt = SqlConnect.GetData("SELECT * FROM Auftrag_Kreditoren_VarDTDaten WHERE RechnerId='" & SqlConnect.GetSqlComputerId() & "'")
        Dim z = dt.Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Bau Berg", "DE02120300000000202051", "BYLADEM1001", "ER-80", "70080", "1"},
                     {CStr(z("Empfänger")), CStr(z("EmpfIBAN")), CStr(z("EmpfBIC")), CStr(z("RechNr")), CStr(z("LiefNummer")), CStr(z("Währung"))})
        Assert.Equal(490.5, CDbl(z("ZahlBetrag")))
    End Sub

    <Fact>
    Public Sub ListeUndSucheZeigenDieRechnungenDesLieferanten()
        Lieferant(4712, "Holz Hoffmann")
        Rechnung("ER-4712-1", 4712, 119)
        Rechnung("ER-4712-2", 4712, 238)
        Dim verw As KrediVerw = KrediVerw.Create()
        verw.Show()
        Try
            ' The window has room for its open-items view below the toolbar.
            Assert.True(verw.ClientSize.Width >= 1004 AndAlso verw.ClientSize.Height >= 746, verw.ClientSize.ToString())
            ' The print list, as its menu opens it: the preview tab lists both invoices.
            verw.LoadAnsicht(KrediVerwAnsicht.ListenDrucken)
            Feld(Of TabControl)(verw, "tabCtl").SelectedTab = Feld(Of TabPage)(verw, "TabDetailAuswahl")
            Assert.Equal({"ER-4712-1", "ER-4712-2"}, Feld(Of DataGridView)(verw, "grdAuswahl").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("RechNr").Value)).Where(Function(s) s.StartsWith("ER-4712")).OrderBy(Function(s) s))
            ' The open items searched by the supplier's number.
            verw.LoadAnsicht(KrediVerwAnsicht.Kreditorübersicht)
            Dim such = Feld(Of Control)(verw, "txtSuchBegriff")
            such.Text = "4712"
            such.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(such, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal(2, Feld(Of DataGridView)(verw, "grdOPs").Rows.Count)
        Finally
            verw.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The incoming-invoice list printed from its window on a fresh database: the list's form type
    ''' is made on first print; the List &amp; Label stand-in writes the rows to the template's text file.
    ''' </summary>
    <Fact>
    Public Sub DieEingangslisteWirdGedruckt()
        Dim Ordner = IO.Path.Combine(IO.Path.GetTempPath(), "KrediDruck" & Process.GetCurrentProcess().Id) & "/"
        IO.Directory.CreateDirectory(Ordner & "FORMULAR")
        IO.File.WriteAllText(Ordner & "FORMULAR/Kredi_6020.LST", "")
        App.ProgPfad.DatenPfad = Ordner
        App.ProgPfad.LokalerPfad = Ordner
        Lieferant(4714, "Dach Dietz")
        Rechnung("ER-4714-1", 4714, 119)
        Rechnung("ER-4714-2", 4714, 238)
        Dim verw As KrediVerw = KrediVerw.Create()
        verw.Show()
        ' The engine asks for the copies before it prints: its dialog's "Drucken"; a message box
        ' (the print failed) is closed and fails the test.
        Dim Meldung As Boolean = False
        Dim Bestaetigen As New Timer With {.Interval = 100}
        AddHandler Bestaetigen.Tick, Sub()
                                         For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not TypeOf x Is KrediVerwDruckEingangsliste AndAlso x IsNot verw).ToList()
                                             If f.GetType().Name = "MessageBoxForm" Then Meldung = True : f.Close()
                                             For Each b In f.Controls.OfType(Of Button)().Where(Function(k) k.Text = "Drucken").ToList()
                                                 b.PerformClick()
                                             Next
                                         Next
                                     End Sub
        Try
            verw.LoadAnsicht(KrediVerwAnsicht.ListenDrucken)
            Feld(Of TabControl)(verw, "tabCtl").SelectedTab = Feld(Of TabPage)(verw, "TabDetailAuswahl")
            Bestaetigen.Start()
            Feld(Of Button)(verw, "btnDrucken").PerformClick()
            Dim Druck = Ordner & "Kredi_6020.txt", Bis = Date.Now.AddSeconds(60)
            While Not IO.File.Exists(Druck) AndAlso Not Meldung AndAlso Date.Now < Bis
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.False(Meldung)
            Dim Text = IO.File.ReadAllText(Druck)
            Assert.Matches("\[Row \d+\][^\[]*RechNr=ER-4714-1", Text)
            Assert.Matches("\[Row \d+\][^\[]*RechNr=ER-4714-2", Text)
        Finally
            Bestaetigen.Stop()
            verw.Dispose()
            IO.Directory.Delete(Ordner, True)
        End Try
    End Sub

End Class

''' <summary>One SQL Server stand-in for all test classes.</summary>
<CollectionDefinition("Datenbank")>
Public Class DatenbankCollection
    Implements ICollectionFixture(Of ServerFixture)
End Class
