' Drives InteropStart's entry points against rows inserted through SqlConnect, then checks the
' window or file each one leaves behind. The class fixture provides one database for the whole
' class, and the constructor sets App.IsTest before any call. The FiBu test seeds customer 501 and
' reads both the opened export form and the filtered booking query. The e-invoice test points the
' data path at a temp folder and lets a timer close any modal dialog. It then reads the one XML
' file written there.
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>The Access front end's calls into InteropStart (012), on the LiBraS database.</summary>
Public Class InteropStartTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
        Quatero.Basis.App.IsTest = True
    End Sub

    ''' <summary>The debtors' FiBu export opens with the invoiced customer in its name range; its preview lists the customer's booking.</summary>
    <Fact>
    Public Sub ÖffneFibuShowsTheDebtorsFiBuExport()
        ' Customer 501 ties the address, the invoice on account 8400 and the unposted booking
        ' together. The preview row expected below joins Name1 from the address with the invoice's
        ' account as GegenKonto.
        SqlConnect.RunSql("INSERT INTO Adressen (Gruppe, Nummer, SuchName, Name1) VALUES (1, 501, 'Leser', 'Lea Leser')")
        SqlConnect.RunSql("INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum, Konto, UST) VALUES ('R-1', 501, 'V-1', GETDATE(), '8400', 7)")
        SqlConnect.RunSql("INSERT INTO DebiVerw_Buchungen (KdNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, OPBerechnung, FiBuGebucht) VALUES (501, 'V-1', 'R-1', GETDATE(), -21.40, '10000', 'Rechnung', 1, 0)")
        Dim start As New Belletra.Export.Access.InteropStart()
        start.ÖffneFibu()
        ' Single fails if the call opened no export form or more than one.
        Dim f = Application.OpenForms.OfType(Of Quatero.FiBu.FiBuExportEingrenzung)().Single()
        Assert.True(f.Visible)
        Dim namen = CType(f.Controls.Find("cmbAdrNameVon", True)(0), ComboBox)
        Assert.Contains("Leser", namen.AutoCompleteCustomSource.Cast(Of String)())
        ' What the preview tab shows.
        Dim auswahl = Quatero.FiBu.FiBuConnect.GetFiBu_ExportEingrenzung(New Quatero.FiBu.FiBuExportFilter()).DataTable
        Assert.Equal("Lea Leser|8400", auswahl.Rows(0)("Name1") & "|" & auswahl.Rows(0)("GegenKonto"))
        ' Closing the form removes it from OpenForms, so it is not found by later lookups.
        f.Close()
    End Sub

    ''' <summary>The e-invoice of an invoice: its ebinterface file with the customer and the line, shown in the sending dialog (closed here, nothing sent).</summary>
    <Fact>
    Public Sub SendeERechnungWritesTheInvoiceFile()
        ' The process id keeps the folder apart per run. The trailing slash matters because the
        ' file is later sought under ordner & "eRechnung" by plain concatenation.
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "eRechnung" & Process.GetCurrentProcess().Id) & "/"
        Quatero.Basis.App.ProgPfad.DatenPfad = ordner
        SqlConnect.RunSql("INSERT INTO Adressen (Gruppe, Nummer, SuchName, Name1, eMail) VALUES (1, 602, 'Amt', 'Amt Wien', 'amt@example.at')")
        SqlConnect.RunSql("INSERT INTO KleinteilKopf (Nummer, Art, Gruppe, KundenNummer, SuchName, Strasse, Ort, PLZ, RechnungNummer, RechungsDatum, Bestelldatum, RechnungsBetrag, ZahlungZiel, Skonto, SkontoZiel) " &
                          "VALUES (4711, 1, 1, 602, 'Amt', 'Ring 1', 'Wien', '1010', 'RG-4711', GETDATE(), GETDATE(), 21.4, 30, 0.02, 10)")
        SqlConnect.RunSql("INSERT INTO Kleinteilelemente (KopfNummer, LaufendeNummer, MatchCode, Stueck, Vk1, MwstSatz) VALUES (4711, 1, 'Atlas', 2, 10.7, 0.1)")
        Dim dialoge As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        ' Each tick closes every visible modal form, which lets sendeERechnung return. It logs the
        ' form's type name plus its private msgbox_text field, if there is one, so the assertion
        ' can show that no message box came up besides the e-invoice dialog.
        AddHandler timer.Tick, Sub()
                                   For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       dialoge.Add(dlg.GetType().Name & CStr(If(dlg.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(dlg), ""))) : dlg.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            Dim start As New Belletra.Export.Access.InteropStart()
            start.sendeERechnung("4711", True)
        Finally
            ' Disposing in Finally stops the dialog closing even when the call throws.
            timer.Dispose()
        End Try
        Assert.True(dialoge.SequenceEqual({"frmeRechnung"}), String.Join(vbLf, dialoge))
        Dim xml = IO.File.ReadAllText(IO.Directory.GetFiles(ordner & "eRechnung").Single())
        Assert.Contains("<eb:InvoiceNumber>RG-4711</eb:InvoiceNumber>", xml)
        Assert.Contains("<eb:Street>Ring 1</eb:Street>", xml)
        Assert.Contains("<eb:Email>amt@example.at</eb:Email>", xml)
        Assert.Contains("<eb:Description>Atlas</eb:Description>", xml)
    End Sub
End Class
