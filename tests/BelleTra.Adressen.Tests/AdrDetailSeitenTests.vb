' Adds tests to AdrBaumTests that open the account and supplier pages and the address settings in
' a fresh database. SeiteOeffnen makes a saved address of the given group and opens the address
' window on it. It shows the requested section and returns the page that the window's subform
' holder then holds. A timer closes every modal dialog and records its texts through Texte, so a
' test fails on any message box by asserting that the list is empty. The page tests first add rows
' to a lookup table and then compare the items of the page's combo box, each starting with an
' empty entry.
Imports BelleTra.Adressen
Imports AdrGruppe = BelleTra.Adressen.Allgemein.AdrGruppe
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>The account and supplier pages of the address window (020) and its settings in a fresh LiBraS database; any message box fails the test.</summary>
Partial Public Class AdrBaumTests

    ''' <summary>Shows the address in the window, opens the section and returns its page; the texts of the message boxes that came up go to Meldungen.</summary>
    Private Shared Function SeiteOeffnen(Of T As Form)(gruppe As AdrGruppe, detail As AdrBaum.AdressDetail, Meldungen As List(Of String)) As T
        Dim adr As New Adresse With {.Gruppe = gruppe}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = "Seite"
        Assert.True(adr.Speichern())
        ' Unlike DsgvoLoeschen, every modal dialog is closed without answering it. Its text is
        ' kept so that the failing assertion can show it.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       Meldungen.Add(Texte(dlg))
                                       dlg.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            Dim frm = AdrMain.CreateNeuÖffnen(gruppe)
            frm.Show()
            frm.ShowAdresse(adr)
            frm.AdrBaum.ShowDetailForm(adr.Nummer, detail)
            ' The window remembers the section; the next one opens on the main data again.
            Quatero.Basis.Registry.RegistryInt.SaveSetting(Quatero.Basis.Registry.RegistrySection.AdressBaum, "AdrBaumLetzteAuswahl" & CInt(gruppe), AdrBaum.AdressDetail.Grunddaten)
            ' About 0.4 s of message pumping (20 × 20 ms) lets the section page load before its
            ' controls are read.
            For i = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            ' DirectCast raises InvalidCastException if the window shows a page of another type
            ' than T.
            Return DirectCast(CType(frm.Controls.Find("SubFormHolderMain", True)(0), Quatero.Controls.SubFormHolder).SubForm, T)
        Finally
            ' Only the timer is disposed; the window stays open, and each caller closes the last
            ' AdrMain itself.
            timer.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Collects a control's text followed by the texts of all its children, depth first, joined by
    ''' spaces. For example, a dialog "Fehler" with one label "Datei fehlt" gives "Fehler Datei
    ''' fehlt ".
    ''' </summary>
    Private Shared Function Texte(c As Control) As String
        Return c.Text & " " & String.Join(" ", c.Controls.Cast(Of Control).Select(Function(x) Texte(x)))
    End Function

    <Fact>
    Public Sub Kontoseite_ZeigtDieBonitaetsstufen()
        ' Two credit levels are added. The combo box must list them after an empty entry, which
        ' does not come from these rows.
        SqlConnect.RunSql("INSERT INTO Bonitätsgruppen (Stufe, Bezeichnung, Ampelfarbe, Sperren) VALUES (1, 'gut', 1, 0), (2, 'gesperrt', 3, 1)")
        ObjectHandler.ReloadBonitätsgruppen() ' as the levels' editor does after saving
        Dim meldungen As New List(Of String)
        Dim seite = SeiteOeffnen(Of AdrDetailsKonto)(AdrGruppe.Kunde, AdrBaum.AdressDetail.Konto, meldungen)
        Assert.True(meldungen.Count = 0, String.Join(vbLf, meldungen))
        Dim stufen = CType(seite.Controls.Find("cmbBonitätsampel", True)(0), ComboBox)
        ' The items are DataRowView objects, so the combo box is bound to a table, and
        ' "Bezeichnung" is read from each row.
        Assert.Equal({"", "gut", "gesperrt"}, stufen.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Bezeichnung"))).ToArray())
        ' Closes the address window that SeiteOeffnen left open.
        Application.OpenForms.OfType(Of AdrMain)().Last().Close()
    End Sub

    <Fact>
    Public Sub Lieferantenseite_BietetDieBuchhandelsverbaendeAn()
        ' One association row is added; the supplier page must offer it after the empty entry.
        SqlConnect.RunSql("INSERT INTO AdressenBAG (Nummer, Bezeichnung, Kuerzel, Adressatentyp) VALUES (7, 'BAG Frankfurt', 'BAG', 'Verlag')")
        Dim meldungen As New List(Of String)
        Dim seite = SeiteOeffnen(Of AdrDetailsLieferant)(AdrGruppe.Lieferant, AdrBaum.AdressDetail.Lieferant, meldungen)
        Assert.True(meldungen.Count = 0, String.Join(vbLf, meldungen))
        Dim bag = CType(seite.Controls.Find("cmb_BAG", True)(0), ComboBox)
        Assert.Equal({"", "BAG Frankfurt"}, bag.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Bezeichnung"))).ToArray())
        Application.OpenForms.OfType(Of AdrMain)().Last().Close()
    End Sub
    ''' <summary>The address settings open after the rights check of a book-trade program (user 1 of a fresh LiBraS database).</summary>
    <Fact>
    Public Sub Einstellungen_OeffnenNachDerRechtepruefung()
        ' Softwarehaus is saved and restored in Finally. IsTest and CurrentUserId are set here for
        ' the whole process and are left as they are.
        Dim vorher = Quatero.Basis.App.Softwarehaus
        Quatero.Basis.App.Softwarehaus = Quatero.Basis.Datentypen.BaseSoftwarehausOption.Belletra
        Quatero.Basis.App.IsTest = True
        Quatero.Basis.ZugriffRecht.CurrentUserId = 1
        Quatero.Basis.App.Init()
        Dim meldungen As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                                       meldungen.Add(Texte(dlg)) : dlg.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            ' Any modal message raised while the settings open, such as a refused rights check, is
            ' closed by the timer and counted in meldungen.
            Quatero.Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Quatero.Basis.Vorgaben.VorgabeParentNode.Adressen, "Drucken")
            Assert.True(meldungen.Count = 0, String.Join(vbLf, meldungen))
            ' Single throws unless exactly one settings window is open, so the window must have
            ' opened once.
            Application.OpenForms.OfType(Of Quatero.Basis.Vorgaben.VorgabeMainForm)().Single().Close()
        Finally
            timer.Dispose()
            Quatero.Basis.App.Softwarehaus = vorher
        End Try
    End Sub
End Class
