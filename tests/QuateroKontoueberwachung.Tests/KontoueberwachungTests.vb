' Tests the account movements screen end to end on a shared database collection. The test sets up
' a bank account with the cash book on, a customer with two booked invoices, and a CSV profile. It
' then gives the form a three-line statement, assigns the movements to open items, books the
' marked ones and posts all three into the cash book. Klicken drives buttons while closing the
' message boxes they open, and Feld finds controls by name. The last test checks how a profile
' reads fixed positions, amounts and dates.
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Kontoueberwachung
Imports Xunit

''' <summary>
''' The account movements screen (KontoüberwKontoBew) as the account watch opens it: a bank file
''' read through its profile, matched to the open items, booked to them and into the cash book.
''' </summary>
<Collection("Datenbank")>
Public Class KontoueberwachungTests

    Public Sub New()
        ' German culture makes "1.190,00" and "dd.MM.yyyy" in the file parse as the screen
        ' expects.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
    End Sub

    Private Shared Sub Sql(text As String)
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = text
        cmd.ExecuteNonQuery()
    End Sub

    Private Shared Function Feld(Of C As Control)(f As Control, name As String) As C
        Return DirectCast(f.Controls.Find(name, True).First(), C)
    End Function

    ''' <summary>Clicks a button; every message box it opens is read and closed. Returns their titles.</summary>
    Private Shared Function Klicken(f As Control, name As String) As List(Of String)
        ' The timer fires on the UI thread every 100 ms. A modal message box runs its own message
        ' loop, so Tick still fires while PerformClick is blocked, records the box's title and
        ' closes it.
        Dim meldungen As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each dlg In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Modal).ToList()
                                       meldungen.Add(dlg.Text)
                                       dlg.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            Feld(Of Button)(f, name).PerformClick()
        Finally
            ' Disposing the timer in Finally stops it, even if the click throws.
            timer.Dispose()
        End Try
        Return meldungen
    End Function

    Private Shared Function Alle(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Alle(x)))
    End Function

    <Fact>
    Public Sub EineBankdateiWirdEingelesenDenOffenenPostenZugeordnetUndGebucht()
        ' InKassenbuchAktiv 1 lets the movements be posted into this account's cash book later.
        Sql("INSERT INTO Auftrag_Kreditoren_KtoStammdaten (Kontonummer, Kontoname, AktBuchungsMonat, IstKassenkonto, InKassenbuchAktiv, StartbelegNr, FibuKontoNr, Währung) " &
            "VALUES ('4711', 'Hausbank', '" & Date.Today.ToString("yyyy-MM-dd") & "', 0, 1, 1, '1200', 1)")
        ' MAX(ID) picks the account just inserted.
        Dim konto = CInt(SqlConnect.GetOneValue("SELECT MAX(ID) FROM Auftrag_Kreditoren_KtoStammdaten"))
        Sql("INSERT INTO Adressen (Nummer, SuchName, Name1, Gruppe) VALUES (10100, 'Müller', 'Müller', 1)")
        For Each r In {("RE-100", 1190.0), ("RE-200", 1000.0)}
            Sql("INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum) VALUES ('" & r.Item1 & "', 10100, 'V1', '" & Date.Today.ToString("yyyy-MM-dd") & "')")
            Dim d As New Quatero.Debitoren.Debitor(r.Item1)
            d.Nachlesen()
            ' The invoices are booked through Debitor so that they have open amounts of 1190 and
            ' 1000 to match against.
            d.BuchungEintragen(Quatero.Debitoren.Allgemein.DebitorEvrovanKonto.Schlussrechnung, r.Item2, "8400", Date.Today, "")
        Next
        ' Column numbers start at 1 and follow the file's header: name, amount, purpose, date.
        ' ErsteZeileTitel skips that header.
        Dim profil As New KontoProfil With {.Profilname = "Hausbank CSV", .KassenbuchKontoNr = konto, .Trennzeichen = ";", .ErsteZeileTitel = True,
            .SpalteAbsenderEmpf = 1, .SpalteBetrag = 2, .SpalteVZ1 = 3, .SpalteBuchdatum = 4}
        profil.Anlegen()

        ' The statement: the whole of RE-100, part of RE-200, and a fee with no invoice.
        Dim datei = Path.Combine(Path.GetTempPath(), "kontoauszug" & Process.GetCurrentProcess().Id & ".csv")
        Dim heute = Date.Today.ToString("dd.MM.yyyy")
        File.WriteAllText(datei, "Name;Betrag;Verwendungszweck;Datum" & vbLf &
                          "Müller;1.190,00;Rechnung RE-100;" & heute & vbLf &
                          "Müller;500,00;Teilzahlung RE-200;" & heute & vbLf &
                          "Bank;-4,50;Kontoführung;" & heute & vbLf, Text.Encoding.Default)

        Dim frm As New KontoüberwKontoBew
        frm.Show()
        Try
            ' The file as "Neue Datei einlesen" reads it after its file dialog (Mono's dialog can't be driven here).
            Dim art = GetType(KontoüberwKontoBew), flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            ' The lines are split on LF, the only line break the file uses. The trailing LF leaves
            ' an empty last element.
            art.GetField("m_FileZeilen", flags).SetValue(frm, File.ReadAllText(datei, Text.Encoding.Default).Split(ChrW(10)))
            art.GetMethod("DateiShowImport", flags).Invoke(frm, {True})
            ' The header and the trailing empty element are not shown, so the three movements give
            ' three rows.
            Assert.Equal(3, Feld(Of DataGridView)(frm, "grdImport").Rows.Count)

            Klicken(frm, "btnOPZuordnen")
            Dim zeilen = SqlConnect.GetData("SELECT VerbuchenMit_RNr, Genauigkeit, Buchen, BewArt FROM KassenbuchZuordnungen ORDER BY ID").Rows.Cast(Of DataRow).ToList()
            ' The fee names no invoice, so it gets no invoice number.
            Assert.Equal({"RE-100", "RE-200", ""}, zeilen.Select(Function(z) If(IsDBNull(z(0)), "", CStr(z(0)))))
            ' Only the movement that pays the open amount exactly is marked for booking.
            Assert.Equal({True, False, False}, zeilen.Select(Function(z) CBool(z("Buchen"))))
            Assert.Equal("Debitor", CStr(zeilen(0)("BewArt")))

            Klicken(frm, "btnOPBuchen")
            Assert.Equal(0, New Quatero.Debitoren.Debitor("RE-100").GetOPBetrag())
            ' The unmarked partial payment was not booked, so RE-200 still has its full 1000 open.
            Assert.Equal(1000, New Quatero.Debitoren.Debitor("RE-200").GetOPBetrag())

            Assert.Equal({"Buchung(en) erfolgreich!"}, Klicken(frm, "btnKassenbuchBuchen"))
            Dim belege = SqlConnect.GetData("SELECT Einzahlung, Auszahlung, RechNr FROM KassenbuchVorgänge WHERE KontoNr = " & konto & " ORDER BY BelegNr").Rows.Cast(Of DataRow).ToList()
            ' The fee is an outgoing payment: 0 in and 4.50 out. The two incoming payments are
            ' 1190 and 500.
            Assert.Equal({1190.0, 500.0, 0.0}, belege.Select(Function(b) CDbl(b("Einzahlung"))))
            Assert.Equal(4.5, CDbl(belege(2)("Auszahlung")))
            ' Only RE-100 was booked to an invoice, so only it is linked in the cash book's debtor
            ' table.
            Assert.Equal("RE-100", CStr(SqlConnect.GetOneValue("SELECT RechNr FROM KassenbuchDebitoren WHERE KontoNr = " & konto)))
            ' Booking the same file again adds nothing to the cash book.
            Klicken(frm, "btnKassenbuchBuchen")
            Assert.Equal(3, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM KassenbuchVorgänge WHERE KontoNr = " & konto)))
        Finally
            frm.Dispose()
            File.Delete(datei)
        End Try
    End Sub

    <Fact>
    Public Sub FesteStellenLesenBetragUndDatumNachIhremFormat()
        Dim profil As New KontoProfil With {.FormatBetrag = "999999", .FormatDatum = "TTMMJJJJ"}
        ' Positions 3 to 8 are counted from 1 and are inclusive, which gives the six characters
        ' "RE-100".
        Assert.Equal("RE-100", profil.GetValueVonBisStelle("xxRE-100yy", 3, 8))
        ' With the six-digit amount format, the last two digits are read as cents: "123450" gives
        ' 1234.5.
        Assert.Equal(1234.5, profil.GetBetragFormatted("123450"))
        Assert.Equal(New Date(2026, 12, 14), profil.GetDatumFormatted("14122026"))
        ' A date of another length than its format is read as it stands.
        Assert.Equal(New Date(2026, 12, 14), profil.GetDatumFormatted("14.12.2026"))
    End Sub

End Class

''' <summary>
''' Test classes marked Collection("Datenbank") share one ServerFixture, and xUnit does not run
''' classes of one collection in parallel.
''' </summary>
<CollectionDefinition("Datenbank")>
Public Class DatenbankCollection
    Implements ICollectionFixture(Of ServerFixture)
End Class
