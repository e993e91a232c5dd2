' Tests of the address screens, each run against the database that the LibrasFixture class fixture
' provides. Parallel runs are turned off because the tests share that database, the WinForms
' message loop and static settings such as App.IsTest. Most tests make their own customer with
' NeueAdresse, add rows to related tables with raw SQL, and then check a window, the tree node,
' the import, copying, deleting, printing or the GDPR deletion. The tests that open a window pump
' messages with Application.DoEvents before reading its controls. DsgvoLoeschen answers the modal
' dialogs that its button raises from a timer, because the click does not return until they are
' closed.
Imports BelleTra.Adressen
Imports AdrGruppe = BelleTra.Adressen.Allgemein.AdrGruppe
Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The book-trade address screens (020) in the LiBraS database: the tree's data of an address, the import, deleting.</summary>
Public Class AdrBaumTests
    Implements IClassFixture(Of LibrasFixture)

    ''' <summary>
    ''' The fixture argument is not used; it is taken only to satisfy xUnit's class-fixture
    ''' contract.
    ''' </summary>
    Public Sub New(db As LibrasFixture)
    End Sub

    ''' <summary>
    ''' Makes and saves a customer whose Ort is always "Bonn", which the window and copy tests
    ''' expect. The raw SQL in this class writes group 1 for these addresses, so it relies on
    ''' AdrGruppe.Kunde having the value 1.
    ''' </summary>
    Private Shared Function NeueAdresse(SuchName As String) As Adresse
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = SuchName
        adr.Ort = "Bonn"
        Assert.True(adr.Speichern())
        Return adr
    End Function

    <Fact>
    Public Sub AdresseBaum_Nachlesen_ZaehltDieAbschnitteDerAdresse()
        Dim adr = NeueAdresse("Meier")
        ' Two phone rows and one log entry. These should make the contacts section active with the
        ' count text " (2)" and turn on the notes flag, while hyperlinks stay inactive with an
        ' empty count text.
        SqlConnect.RunSql("INSERT INTO Telefon (AdrGruppe, AdrNummer, ZeilenNr, Telefon) VALUES (1, " & adr.Nummer & ", 1, '0228 1'), (1, " & adr.Nummer & ", 2, '0228 2')")
        SqlConnect.RunSql("INSERT INTO AdressenLogbuch (AdrGruppe, AdrNummer, Datum, Bemerkung) VALUES (1, " & adr.Nummer & ", GETDATE(), 'Anruf')")

        Dim knoten As New AdresseBaum(adr.Nummer, AdrGruppe.Kunde)
        knoten.Nachlesen()
        Assert.Equal("Meier", knoten.SuchName)
        Assert.True(knoten.KontaktAktiv AndAlso knoten.NotizenAktiv)
        Assert.False(knoten.HyperlinksAktiv)
        Assert.Equal(" (2)", knoten.GetKontakteAnzahlNodeText())
        Assert.Equal("", knoten.GetHyperlinksAnzahlNodeText())
        ' The next address of the group is found from this one.
        Dim naechste = NeueAdresse("Schulz")
        ' The address made second is expected to be the next one after the first, so no other
        ' customer may have a number between the two.
        Assert.Equal(naechste.Nummer, adr.GetNextAdresse().Nummer)
    End Sub

    <Fact>
    Public Sub Adressfenster_ZeigtAdresseImBaumMitGrunddaten()
        Dim adr = NeueAdresse("Fenster")
        Dim frm = AdrMain.CreateAdressenNeuÖffnen()
        Try
            frm.Show()
            frm.ShowAdresse(adr)
            ' About one second of message pumping (50 × 20 ms) lets the window build its tree and
            ' subform before the test reads them.
            For i = 1 To 50 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            Dim baum = CType(frm.Controls.Find("trvNavigation", True)(0), TreeView)
            ' The root node's text is number, SuchName and Ort joined by spaces, for example "1234
            ' Fenster Bonn".
            Assert.Equal(adr.Nummer & " Fenster Bonn", baum.Nodes(0).Text)
            Assert.Equal("Grunddaten", baum.Nodes(0).Nodes(0).Text)
            Assert.IsType(Of AdrDetailsHauptdaten)(CType(frm.Controls.Find("SubFormHolderMain", True)(0), Quatero.Controls.SubFormHolder).SubForm)
        Finally
            ' The window is closed even when an assertion fails, so no open form carries over into
            ' the next test.
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Import_FeldPlatzhalter_WerdenErsetztUndGespeichert()
        Dim profil As New AdrImportProfil With {.Feld_NummerDefinition = "", .Feld_SuchnameDefinition = "[Feld2], [Feld1]",
            .Feld_Name1Definition = "[Feld1] [Feld2]", .Feld_WebsiteDefinition = "www.[Feld10].de"}
        ' All other *Definition properties are set to an empty string, so none of them is Nothing
        ' when PlatzhalterErsetzen reads them.
        For Each Eigenschaft In GetType(AdrImportProfil).GetProperties().Where(Function(p) p.Name.EndsWith("Definition") AndAlso p.GetValue(profil) Is Nothing)
            Eigenschaft.SetValue(profil, "")
        Next
        ' The columns are named Spalte1 to Spalte10, not Feld1 to Feld10, so the placeholders must
        ' be resolved by position, not by column name.
        Dim zeile = New DataTable()
        For i = 1 To 10 : zeile.Columns.Add("Spalte" & i) : Next
        Dim werte = zeile.Rows.Add("Anna", "Berg", "", "", "", "", "", "", "", "buch")

        Dim adr = profil.PlatzhalterErsetzen(werte)
        Assert.Equal("Berg, Anna", adr.SuchName)
        Assert.Equal("www.buch.de", adr.Website)
        Assert.True(adr.AnlegenLeerSatz() AndAlso adr.Speichern())
        ' A new Adresse object read back by number proves that the values reached the database and
        ' were not just kept in memory.
        Dim gelesen As New Adresse(adr.Nummer, AdrGruppe.Kunde)
        gelesen.Nachlesen()
        Assert.Equal("Anna Berg|www.buch.de", gelesen.Name1 & "|" & gelesen.Website)
    End Sub

    <Fact>
    Public Sub AdrImport_DateiMitProfil_LegtAdressenAn()
        ' The profile has ';' as separator, '"' as the quote character and a title first line. It
        ' maps Nummer to field 1, SuchName to field 2, Name1 to fields 2 and 3 and Ort to field 4.
        SqlConnect.RunSql("INSERT INTO AdrImportProfile (Profilname, Trennzeichen, Umschlusszeichen, ErsteZeileTitel, SpaltenVonBisStelle, Feld_NummerDefinition, Feld_SuchnameDefinition, Feld_Name1Definition, Feld_OrtDefinition) " &
                          "VALUES ('Test', ';', '""', 1, 0, '[Feld1]', '[Feld2]', '[Feld2] [Feld3]', '[Feld4]')")
        Dim datei = IO.Path.GetTempFileName()
        ' The quoted "Kunz; Otto" holds the separator and must stay one field. So row 9001 gives
        ' SuchName "Kunz; Otto", Name1 "Kunz; Otto Anna" and Ort "Köln". The header line is not
        ' imported, which leaves 2 addresses.
        IO.File.WriteAllLines(datei, {"Nr;Name;Vorname;Ort", "9001;""Kunz; Otto"";Anna;Köln", "0;Lang;Udo;Bonn"})
        Using frm As New AdrImport
            frm.Show()
            frm.DateiLesen(datei)
            Assert.Equal(2, frm.AdressenImportieren())
        End Using
        Dim kunz As New Adresse(9001, AdrGruppe.Kunde)
        kunz.Nachlesen()
        Assert.Equal("Kunz; Otto|Kunz; Otto Anna|Köln", kunz.SuchName & "|" & kunz.Name1 & "|" & kunz.Ort)
    End Sub

    <Fact>
    Public Sub Loeschen_GibtDieNummerFrei()
        Dim adr = NeueAdresse("Weg")
        Assert.True(Adresse.Exists(adr.Nummer, AdrGruppe.Kunde))
        Assert.True(adr.Löschen(False))
        Assert.False(Adresse.Exists(adr.Nummer, AdrGruppe.Kunde))
        ' After deletion, a search for a free number that starts at the deleted number gives that
        ' same number back, showing the number is free again.
        Assert.Equal(adr.Nummer, New Adresse(0, AdrGruppe.Kunde).GetFreieNummerSuchen(adr.Nummer))
    End Sub

    <Fact>
    Public Sub Personalzeiten_Drucken_SchreibtDieZeitenDesZeitraums()
        Dim adr = NeueAdresse("Kraft")
        ' One time row lies inside the printed period and one lies in the following month. Only
        ' the first ("Inventur") may appear in the output.
        SqlConnect.RunSql("INSERT INTO Adressen_Personal_Zeiten (AdrGruppe, AdrNummer, BuchungsDatum, Art, Von, Bis, Menge, Bemerkung) VALUES " &
                          "(1, " & adr.Nummer & ", '2026-03-10', 10, '2026-03-10 08:00', '2026-03-10 12:00', 4, 'Inventur'), " &
                          "(1, " & adr.Nummer & ", '2026-04-01', 10, '2026-04-01 08:00', '2026-04-01 09:00', 1, 'Spaeter')")
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "Personalzeiten" & Process.GetCurrentProcess().Id) & "/"
        ' An empty AdressenPersonalzeiten.LST is placed under Formular in a folder that is unique
        ' to this process. The engine reads from and writes to that folder, and the test reads
        ' AdressenPersonalzeiten.txt from it.
        IO.Directory.CreateDirectory(ordner & "Formular")
        IO.File.WriteAllText(ordner & "Formular/AdressenPersonalzeiten.LST", "")
        ' As AdrDetailsPersonalZeiten's Drucken does it, the period ending at 23:59:59 of its last day.
        Dim engine As New lorreZo.FormAusdrucke() With {.ConnectString = SqlConnect.ConnectionString, .LokalerPfad = ordner, .Datenpfad = ordner}
        engine.Print(New lorreZo.clsPersonalzeiten(0, adr.Nummer, adr.Gruppe, #3/1/2026#, #3/31/2026 11:59:59 PM#), 0, False)

        Dim text = IO.File.ReadAllText(ordner & "AdressenPersonalzeiten.txt")
        Assert.Contains("Bemerkung=Inventur", text)
        Assert.Contains("SuchName=Kraft", text)
        Assert.DoesNotContain("Spaeter", text)
    End Sub
    <Fact>
    Public Sub Adresse_Kopieren_LegtDieAdresseMitTelefonUndNotizUnterNeuerNummerAn()
        Dim alt = NeueAdresse("Vorlage")
        SqlConnect.RunSql("INSERT INTO Telefon (AdrGruppe, AdrNummer, ZeilenNr, Telefon) VALUES (1, " & alt.Nummer & ", 1, '0228 9')")
        SqlConnect.RunSql("INSERT INTO AdressenLogbuch (AdrGruppe, AdrNummer, Bemerkung) VALUES (1, " & alt.Nummer & ", 'angerufen')")

        Dim kopie As New Adresse(alt.Nummer, AdrGruppe.Kunde)
        ' Kopieren turns this object into the copy: afterwards its Nummer is that of the new
        ' record, which must differ from the original's.
        Assert.True(kopie.Kopieren())
        Assert.NotEqual(alt.Nummer, kopie.Nummer)
        kopie.Nachlesen()
        Assert.Equal("Vorlage|Bonn", kopie.SuchName & "|" & kopie.Ort)
        ' The phone row and the log entry must both have been copied under the new number.
        Assert.Equal("0228 9|angerufen", SqlConnect.GetOneValue("SELECT Telefon FROM Telefon WHERE AdrGruppe=1 AND AdrNummer=" & kopie.Nummer) & "|" &
                     SqlConnect.GetOneValue("SELECT Bemerkung FROM AdressenLogbuch WHERE AdrGruppe=1 AND AdrNummer=" & kopie.Nummer))
    End Sub

    ''' <summary>
    ''' The GDPR window on one customer, the deletion confirmed three times: an address made twelve
    ''' years ago with no document is deleted with its phone numbers; one with only an old till receipt,
    ''' which must be kept, is set inactive instead.
    ''' </summary>
    <Fact>
    Public Sub DSGVO_AlteAdresseOhneVorgang_Geloescht_MitAltemBeleg_Inaktiv()
        ' This is set for the whole process and not reset, so later tests also run with IsTest on.
        Quatero.Basis.App.IsTest = True ' the user of the log entries comes from the program, not the Access host
        Dim ohne = NeueAdresse("Alt")
        Dim mitBeleg = NeueAdresse("Kunde")
        ' Both addresses are made twelve years old. Only "mitBeleg" gets a till receipt of the
        ' same age, and only "ohne" gets a phone row, whose deletion is checked below.
        SqlConnect.RunSql("UPDATE Adressen SET Anlagedatum = DATEADD(year, -12, GETDATE()) WHERE Gruppe = 1 AND Nummer IN (" & ohne.Nummer & ", " & mitBeleg.Nummer & ")")
        SqlConnect.RunSql("INSERT INTO Telefon (AdrGruppe, AdrNummer, ZeilenNr, Telefon) VALUES (1, " & ohne.Nummer & ", 1, '0228 1')")
        SqlConnect.RunSql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, AdrGruppe, AdrNummer) VALUES (9, 1, DATEADD(year, -12, GETDATE()), 1, " & mitBeleg.Nummer & ")")

        Assert.StartsWith("Gelöschte Adressen: 1", DsgvoLoeschen(ohne.Nummer))
        Assert.Contains("Inaktiv gesetzte Adressen: 1", DsgvoLoeschen(mitBeleg.Nummer))
        Assert.Equal(0, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM Adressen WHERE Gruppe = 1 AND Nummer = " & ohne.Nummer)))
        Assert.Equal(0, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM Telefon WHERE AdrGruppe = 1 AND AdrNummer = " & ohne.Nummer)))
        ' The address with the receipt remains, flagged through Kunde_deaktiv instead of being
        ' removed.
        Assert.Equal(1, CInt(SqlConnect.GetOneValue("SELECT COUNT(*) FROM Adressen WHERE Gruppe = 1 AND Kunde_deaktiv = 1 AND Nummer = " & mitBeleg.Nummer)))
    End Sub

    ''' <summary>Opens the GDPR window on the customer and deletes, answering Yes to each question; other messages are closed.</summary>
    Private Shared Function DsgvoLoeschen(nummer As Integer) As String
        ' A WinForms timer ticks on the UI thread every 50 ms. The modal dialogs opened by the
        ' click below run their own message loop, so the ticks still arrive while PerformClick is
        ' blocked. ToList takes a snapshot because closing forms changes OpenForms.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       If TypeOf dlg Is Quatero.Basis.Forms.EvrovanMsgBox Then
                                           CType(dlg.Controls.Find("btnJa", True)(0), Button).PerformClick()
                                       Else
                                           dlg.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Dim frm As AdrDSGVO = Nothing
        Try
            frm = New AdrDSGVO(nummer, 1)
            frm.Show()
            CType(frm.Controls.Find("btnLoeschen", True)(0), Button).PerformClick()
            ' The deletion's result text is read only after the click has returned, that is, after
            ' every question has been answered.
            Return frm.Controls.Find("tbxDatenInfo_Loeschen", True)(0).Text
        Finally
            ' The timer is disposed before the window closes, so no dialog from a later test is
            ' answered by it.
            timer.Dispose()
            If frm IsNot Nothing Then frm.Close()
        End Try
    End Function
    <Fact>
    Public Sub Kontoseite_ZeigtDieKontonummer()
        Dim adr = NeueAdresse("Konto")
        ' The bank data is written after the address was saved. A fresh Adresse is therefore
        ' passed to ShowAdresse so that the window loads the updated row.
        SqlConnect.RunSql("UPDATE Adressen SET BLZ = '37040044', BankKontoNummer = '0532013000', BeiRechnungImmerPdfErstellen = 1 WHERE Nummer = " & adr.Nummer & " AND Gruppe = 1")
        Dim frm = AdrMain.CreateAdressenNeuÖffnen()
        Try
            frm.Show()
            frm.ShowAdresse(New Adresse(adr.Nummer, AdrGruppe.Kunde))
            frm.AdrBaum.ShowDetailForm(adr.Nummer, AdrBaum.AdressDetail.Konto)
            For i = 1 To 50 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            Assert.Equal("0532013000", frm.Controls.Find("txtKontoNr", True)(0).Text)
        Finally
            frm.Close()
        End Try
    End Sub

End Class
