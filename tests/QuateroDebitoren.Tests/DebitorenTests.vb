' Runs debtor invoices through dunning, payment, credit notes, listings and the check for missing
' numbers, all against the shared database. Rechnung inserts a customer address and an invoice row
' with a 14-day term and dunning switched on, loads the row as a Debitor and books the invoice
' amount. Several tests rewrite DebiVerw_Mahnung_Einstellung so that level 1 carries a fee of 5,
' which later open amounts include. Each test uses its own customer numbers, so filters on a
' number range only see that test's invoices.
Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren
Imports Quatero.Debitoren.Allgemein
Imports Xunit

''' <summary>
''' A debtor's invoice dunned (Debitor.MahnstufeErhöhen with the fee of its level) and paid
''' through the payment list of DebiVerwZahlung (GetDebitoren_ZahlungGefiltert, then
''' Debitoren_ZahlungsausgangBuchen), and the cap of the dunning level.
''' </summary>
<Collection("Datenbank")>
Public Class DebitorenTests

    ''' <summary>
    ''' Runs the statement text as given, without parameters.
    ''' </summary>
    Private Shared Sub Sql(text As String)
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = text
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>An invoice as the order's print books it: its row and its invoice booking.</summary>
    Private Shared Function Rechnung(rechNr As String, kdNr As Integer, betrag As Double) As Debitor
        Sql("INSERT INTO Adressen (Nummer, SuchName, Name1, Gruppe) VALUES (" & kdNr & ", 'K" & kdNr & "', 'Kunde " & kdNr & "', 1)")
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum, Zahlungsziel, Mahnen) VALUES (@RechNr, @KdNr, @RechNr, @Datum, 14, 1)"
        cmd.Parameters.AddWithValue("@RechNr", rechNr)
        cmd.Parameters.AddWithValue("@KdNr", kdNr)
        cmd.Parameters.AddWithValue("@Datum", #1/5/2026#)
        cmd.ExecuteNonQuery()
        ' Nachlesen reads the row just inserted into the object before the booking is entered.
        Dim d As New Debitor(rechNr)
        d.Nachlesen()
        ' The invoice amount comes only from this booking, because the inserted row has no amount
        ' column.
        d.BuchungEintragen(DebitorEvrovanKonto.Schlussrechnung, betrag, "8400", #1/5/2026#, "")
        Return d
    End Function

    <Fact>
    Public Sub EineGemahnteRechnungWirdÜberDieZahlungslisteBezahlt()
        ' Level 1 is configured with 10 grace days and a fee of 5. Clearing the table first makes
        ' every run start from these settings.
        Sql("DELETE FROM DebiVerw_Mahnung_Einstellung")
        Sql("INSERT INTO DebiVerw_Mahnung_Einstellung (Mahnstufe, Karenztage, Gebuehren, Zinsen) VALUES (1, 10, 5, 0)")
        Dim d = Rechnung("R-100", 10100, 1190)

        ' Raising the level books the level-1 fee, so 1190 + 5 = 1195 is open.
        Assert.True(d.MahnstufeErhöhen())
        Assert.Equal(1, d.GetDebitorMahnstufe())
        Assert.Equal(1195, d.GetOPBetrag())

        ' As the payment view does: fill the list, tick the invoice, save, book.
        Dim filter As New DebiFilter With {.VonKdNr = 10100, .BisKdNr = 10100}
        Dim liste As SqlConnectResult = DebiConnect.GetDebitoren_ZahlungGefiltert(filter, True)
        Dim zeile = liste.DataTable.Rows.Cast(Of DataRow).Single()
        ' The payment list offers the whole open amount including the fee, together with the
        ' current level.
        Assert.Equal({1195D, 1}, {CDec(zeile("Zahlbetrag")), CDec(zeile("Mahnstufe"))})
        zeile("Auswahl") = True
        ' The tick is saved before booking, and the booking then runs on the saved selection.
        liste.SaveChanges()
        Assert.True(DebiConnect.Debitoren_ZahlungsausgangBuchen(#2/1/2026#, "1200", "8736", "8700", "1250", DebiConnect.DebiZahlTyp.Stapelbuchung, "Bank"))

        ' After the payment nothing is open, and the invoice no longer appears in the payment
        ' list.
        Assert.Equal(0, d.GetOPBetrag())
        Assert.Empty(DebiConnect.GetDebitoren_ZahlungGefiltert(filter, True).DataTable.Rows)
        ' A paid invoice is dunned no more.
        Assert.False(d.MahnstufeErhöhen())
        Assert.Equal(1, d.GetDebitorMahnstufe())
    End Sub

    <Fact>
    Public Sub DieMahnstufeEndetBeiDrei()
        Dim d = Rechnung("R-200", 10200, 100)
        ' The level is raised four times against a cap of three, so the fourth call changes
        ' nothing.
        For i = 1 To 4
            d.MahnstufeErhöhen()
        Next
        Dim maxErreicht As Boolean
        Assert.Equal(3, d.GetDebitorMahnstufe())
        ' At the cap the next level is still 3, and the ByRef flag maxErreicht comes back True.
        Assert.Equal(3, d.GetDebitorNextMahnstufe(maxErreicht))
        Assert.True(maxErreicht)
    End Sub

    <Fact>
    Public Sub DieOffenePostenListeUndDieSucheFindenDieRechnungenDesKunden()
        Rechnung("R-300", 10300, 500)
        ' R-301 is fully paid by an incoming payment of 80.
        Rechnung("R-301", 10301, 80).BuchungEintragen(DebitorEvrovanKonto.Zahlungseingang, 80, "1200", #2/1/2026#, "")
        ' Debiuebersicht's list with the open invoices of the customers found by name.
        Dim liste = DebiConnect.GetDebitoren_OPListe(New DebiGetOPFilter("Kunde 103", True) With {.Art = DebiRechArt.Offen})
        Assert.Equal({"R-300"}, liste.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("RechNr"))))
        Assert.Equal({500D, 500D}, {CDec(liste.Rows(0)("RechBetrag")), CDec(liste.Rows(0)("OPBetrag"))})
        ' DebiSuche finds both, the paid one with nothing open.
        Dim treffer = DebiConnect.Debitoren_Suche(New DebiGetOPFilter("Kunde 103", True)).Rows.Cast(Of DataRow)
        ' The search keeps paid invoices too, showing them with an open amount of 0.
        Assert.Equal({"R-300:500", "R-301:0"}, treffer.Select(Function(r) CStr(r("RechNr")) & ":" & CDec(r("OPBetrag")).ToString("0")))
    End Sub

    <Fact>
    Public Sub DerMahnlaufBereitetDieMahnungVorUndBuchtDieMahnstufe()
        Sql("DELETE FROM DebiVerw_Mahnung_Einstellung")
        Sql("INSERT INTO DebiVerw_Mahnung_Einstellung (Mahnstufe, Karenztage, Gebuehren, Zinsen) VALUES (1, 10, 5, 0)")
        Dim d = Rechnung("R-400", 10400, 300)
        Dim filter As New DebiFilter With {.VonKdNr = 10400, .BisKdNr = 10400}
        Dim liste = DebiConnect.GetDebitoren_ZahlungGefiltert(filter, True)
        liste.DataTable.Rows(0)("Auswahl") = True
        liste.SaveChanges()
        ' As the batch's "print dunning letters" prepares the letters, then books them once printed.
        Dim meldungen As New List(Of String)
        ' Every 100 ms the timer records and closes any visible modal window, so a message box
        ' cannot block the run. An empty list afterwards means no message box appeared.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each dlg In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Modal).ToList()
                                           meldungen.Add(dlg.Text & ": " & String.Join(" ", dlg.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                           dlg.Close()
                                       Next
                                   End Sub
            timer.Start()
            Using stapel As New DebiVerwStapelverarbeitung(filter, False)
                ' Shown as DebiVerw shows the view: it loads its list and footer totals.
                stapel.Show()
                Assert.Equal("R-400", CType(stapel.Controls.Find("grdAuswahl", True).Single(), DataGridView).Rows(0).Cells("RechNr").Value)
                ' The preparation step is private, so it is called through reflection without
                ' printing anything.
                Dim aufbereiten = GetType(DebiVerwStapelverarbeitung).GetMethod("DatenAufbereiten_MahnungDrucken", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Assert.True(CBool(aufbereiten.Invoke(stapel, Nothing)))
            End Using
        End Using
        Assert.Empty(meldungen)
        Dim brief = DebiConnect.SqlConnector.GetData("SELECT KdNr, Mahnstufe, Mahngebühren FROM DebiVerw_MahnungDrucken_Auswahl WHERE RechNr='R-400'").Rows(0)
        ' The prepared letter carries the customer, the next level 1 and the fee 5 from the
        ' settings.
        Assert.Equal({10400D, 1D, 5D}, {CDec(brief("KdNr")), CDec(brief("Mahnstufe")), CDec(brief("Mahngebühren"))})
        ' Booking the letters raises the level and adds the fee, so 300 + 5 = 305 is open.
        Assert.True(DebiConnect.Debitoren_MahnungenBuchen("8400", #3/1/2026#))
        Assert.Equal({1, 305}, {d.GetDebitorMahnstufe(), CInt(d.GetOPBetrag())})
        ' Booking the same letters again raises nothing.
        DebiConnect.Debitoren_MahnungenBuchen("8400", #3/1/2026#)
        Assert.Equal(1, d.GetDebitorMahnstufe())
    End Sub

    <Fact>
    Public Sub EineGutschriftWirdAufDieRechnungVerbucht()
        Dim rech = Rechnung("R-500", 10500, 400)
        Dim gs As New Debitor("G-500")
        ' The credit-note row is inserted without a payment term or a dunning flag.
        Sql("INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum) VALUES ('G-500', 10500, 'G-500', '2026-01-06')")
        gs.Nachlesen()
        gs.BuchungEintragen(DebitorEvrovanKonto.Gutschrift, 150, "8400", #1/6/2026#, "")
        Assert.Equal({"G-500"}, DebiConnect.GetDebitoren_GutschriftenAuswahl(DebiVerwGutschriftenAuswahlOption.OffeneGutschriften, "10500").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("GsNr"))))
        ' Applying the credit note of 150 to the invoice of 400 leaves 250 open on the invoice and
        ' 0 on the credit note, which then drops out of the open credit notes.
        Assert.True(DebiConnect.Debitoren_Gutschrift_Verbuchen("G-500", "R-500"))
        Assert.Equal({250, 0}, {CInt(rech.GetOPBetrag()), CInt(gs.GetOPBetrag())})
        Assert.Empty(DebiConnect.GetDebitoren_GutschriftenAuswahl(DebiVerwGutschriftenAuswahlOption.OffeneGutschriften, "10500").Rows)
    End Sub

    <Fact>
    Public Sub DieAusgangslisteZeigtDieOffeneRechnung()
        Rechnung("R-600", 10600, 1190)
        Rechnung("R-601", 10601, 100).BuchungEintragen(DebitorEvrovanKonto.Zahlungseingang, 100, "1200", #2/1/2026#, "")
        ' As the print list's window loads it: only the open invoices.
        Dim filter As New DebiFilter With {.VonKdNr = 10600, .BisKdNr = 10601, .RechnungsArt = DebiRechArt.Offen}
        ' Only R-600 is still open, so exactly one row comes back, with its full 1190.
        Dim zeile = DebiConnect.GetDebitoren_AllRechnungenGefiltert(filter).DataTable.Rows.Cast(Of DataRow).Single()
        Assert.Equal("R-600", CStr(zeile("RechNr")))
        Assert.Equal({1190D, 1190D}, {CDec(zeile("RechBetrag")), CDec(zeile("OPBetrag"))})
    End Sub

    <Fact>
    Public Sub DiePruefungFindetDieFehlendenRechnungsnummernOhneDieGutschriften()
        Rechnung("R9700001", 10701, 100)
        Rechnung("R9700005", 10705, 100)
        ' R9700002 is a credit note, so among the invoices its number counts as missing.
        Dim gs = Rechnung("R9700002", 10702, 0)
        ' Booking 50 as a credit note is what turns R9700002 into a credit note.
        gs.BuchungEintragen(DebitorEvrovanKonto.Gutschrift, 50, "8400", #1/6/2026#, "")
        Using Fenster As New DebiVerwCheckRechnummern
            Fenster.Show()
            Dim Feld = Function(Name As String) Fenster.Controls.Find(Name, True)(0)
            ' With the pattern R97% and 8 characters, only the numbers of this test are checked.
            ' The choice 0 in cmbArtRechGutschrift is what the expected result relies on to leave
            ' out the credit note.
            Feld("txtMuster").Text = "R97%"
            Feld("upDownZeichenanzahl").Text = "8"
            CType(Feld("cmbArtRechGutschrift"), ComboBox).SelectedValue = 0
            Feld("upDownAnzahlWeitersuchen").Text = "10"
            CType(Feld("chkNurFehlende"), CheckBox).Checked = True
            CType(Feld("btnAuswahlAnzeigen"), Button).PerformClick()
            CType(Feld("btnFehlendeNummernAnzeigen"), Button).PerformClick()
            Dim Ergebnis = CType(Feld("grdErgebnisseFehlendeNummern"), DataGridView)
            ' The missing numbers appear in the grid later, so messages are pumped for up to 20
            ' seconds until a real row shows up.
            Dim Bis = Date.Now.AddSeconds(20)
            While Ergebnis.Rows.Cast(Of DataGridViewRow).All(Function(r) r.IsNewRow) AndAlso Date.Now < Bis
                Application.DoEvents()
            End While
            ' Between 1 and 5 the numbers 2, 3 and 4 are missing; 2 counts as missing because it
            ' belongs to a credit note.
            Assert.Equal({"R9700002", "R9700003", "R9700004"}, Ergebnis.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("RechNr").Value)))
        End Using
    End Sub

End Class

''' <summary>One SQL Server stand-in for all test classes.</summary>
<CollectionDefinition("Datenbank")>
Public Class DatenbankCollection
    Implements ICollectionFixture(Of ServerFixture)

End Class
