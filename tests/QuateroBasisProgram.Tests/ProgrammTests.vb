' Runs the main program's module and menu dispatch against the fixture's database while the
' licence is refused. The constructor copies the fixture's ODBC connection string into the company
' key that the main form reads, builds MainFormProg, sets user 1 and wraps the form in
' ModulAufrufe. Boxen lets a call block in modal dialogs and closes them from a timer, recording
' each one's type and caption. Kinder lists the MDI children, and Menue clicks menu items by name.
' Dispose closes every form and restores the saved connection string, so the tests share global
' state and must run one at a time, as the assembly attribute sets.
Imports System.Globalization
Imports System.Threading
Imports Quatero.Basis
Imports Quatero.Basis.Program
Imports Quatero.Basis.Registry
Imports AdrGruppe = Quatero.Adressen.Allgemein.AdrGruppe
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main program behind its licence check: MainFormProg is built as the start screen builds it
''' (its start reads the connection of the company "Evrovan", pointed here at the SQL Server
''' stand-in), user 1 is logged in as Load does after the check, and the modules and menu items
''' are opened through MainFormProg's ModulAufrufe and menus. The licence server refuses, so each
''' module behind ModulFreigeschalten shows the refusal and stays closed.
''' </summary>
Public Class ProgrammTests
    Implements IClassFixture(Of ServerFixture), IDisposable

    ''' <summary>
    ''' Holds the connection string that the overwritten company key had before, so Dispose can
    ''' write it back.
    ''' </summary>
    Private ReadOnly ConnectVorher As String
    Private ReadOnly Haupt As MainFormProg
    Private ReadOnly Aufrufe As ModulAufrufe

    ''' <summary>
    ''' The order of steps matters. The connection is read under the fixture's company, the other
    ''' key's old value is saved, and only then is that key overwritten and MainFormProg built.
    ''' Afterwards RegistryFirma points at the other company for the rest of the test. de-DE keeps
    ''' number and date formatting the same on every machine.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        RegistryStr.RegistryFirma = "SqlServerTest" ' the fixture's company; an earlier test left "Evrovan" set
        Dim connect = RegistryStr.GetSetting(RegistrySection.Pfade, "ODBC_Connect")
        RegistryStr.RegistryFirma = "Evrovan"
        ConnectVorher = RegistryStr.GetSetting(RegistrySection.Pfade, "ODBC_Connect")
        RegistryStr.SaveSetting(RegistrySection.Pfade, "ODBC_Connect", connect)
        Haupt = New MainFormProg()
        ZugriffRecht.CurrentUserId = 1
        Aufrufe = New ModulAufrufe(Haupt)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot first, because disposing a form removes it from OpenForms while
        ' the loop runs.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList() : f.Dispose() : Next
        Haupt.Dispose()
        RegistryStr.SaveSetting(RegistrySection.Pfade, "ODBC_Connect", ConnectVorher)
    End Sub

    ''' <summary>Runs the action; each modal box it opens is recorded (type: caption), closed and kept in geschlossen.</summary>
    Friend Shared Function Boxen(aktion As Action, Optional geschlossen As List(Of Form) = Nothing) As List(Of String)
        Dim gesehen As New List(Of String)
        ' Each tick closes every modal form at once, which ends the modal loop that aktion is
        ' blocked in and lets aktion return. If aktion opens no modal box, gesehen stays empty.
        Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       ' Only modal forms are closed, so non-modal windows and MDI
                                       ' children that aktion opens stay open for the assertions.
                                       For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                           gesehen.Add(f.GetType().Name & ": " & f.Text)
                                           f.Close()
                                           geschlossen?.Add(f)
                                       Next
                                   End Sub
            timer.Start()
            aktion()
        End Using
        Return gesehen
    End Function

    ''' <summary>
    ''' The key also serves as the button text, and NeuesFenster decides whether the module gets a
    ''' window of its own or becomes an MDI child.
    ''' </summary>
    Private Shared Function Knopf(key As String, Optional neuesFenster As Boolean = False) As HauptmenüButton
        Return New HauptmenüButton With {.ButtonKey = key, .ButtonText = key, .Visible = True, .NeuesFenster = neuesFenster}
    End Function

    Private Function Kinder() As String()
        Return Haupt.MdiChildren.Select(Function(f) f.GetType().Name).ToArray()
    End Function

    <Fact>
    Public Sub LizenzierteModuleBleibenZuUndOeffnenHinterDerPruefung()
        Dim Moduln As New Dictionary(Of String, Func(Of Form)) From {
            {"Adressen", Function() Quatero.Adressen.AdrMain.CreateAdressen()},
            {"Terminplaner", Function() Quatero.Terminplaner.tpMain.Create()},
            {"Onlineaufträge", Function() Quatero.ABA_Online.AuftragFuerWebService.Create()},
            {"Kundendienst", Function() Quatero.Kundendienst.KDMain.Create()}}
        For Each m In Moduln
            Dim Meldungen = Boxen(Sub() Aufrufe.OpenModul(Knopf(m.Key)))
            ' Substring keeps the type name plus ": ", so the caption is not compared. For
            ' example, "frmRegistrierungMeldung: X" becomes "frmRegistrierungMeldung: ". The
            ' one-element array also requires exactly one box.
            Assert.Equal({"frmRegistrierungMeldung: "}, Meldungen.Select(Function(s) s.Substring(0, s.IndexOf(":") + 2)))
            Assert.Empty(Kinder())

            ' Behind the check (the main window stays hidden, so the module opens in a window of its own).
            Dim frm = m.Value.Invoke()
            Aufrufe.FormularÖffnen(frm, Knopf(m.Key, neuesFenster:=True))
            Assert.True(frm.Visible, m.Key)
            frm.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub ModuleOhneLizenzpruefungOeffnenDirekt()
        Aufrufe.OpenModul(Knopf("Personal"))
        Aufrufe.OpenModul(Knopf("Kreditoren"))
        ' OrderBy makes the check independent of the order in which the children opened.
        Assert.Equal({"AdrMain", "KrediVerw"}, Kinder().OrderBy(Function(n) n))
        ' A button flagged for a new window opens its module as a window of its own.
        Aufrufe.OpenModul(Knopf("Bugliste", neuesFenster:=True))
        Dim Bugs = Application.OpenForms.OfType(Of Quatero.Adressen.AdrBugListe)().Single()
        Assert.Null(Bugs.MdiParent)
        Assert.True(Bugs.Visible)
    End Sub

    <Fact>
    Public Sub AuftragsannahmeBleibtOhneLizenzZu()
        Dim Meldungen = Boxen(Sub() Aufrufe.OpenModul(Knopf("Auftragsannahme")))
        Assert.Equal(1, Meldungen.Count)
        Assert.StartsWith("frmRegistrierungMeldung", Meldungen(0))
    End Sub

    Private Sub Menue(name As String)
        ' Punkte flattens every ToolStrip, so nested menu items are found as well. Single fails if
        ' the name is missing or not unique.
        Dim alle = Haupt.Controls.OfType(Of ToolStrip)().SelectMany(Function(t) Punkte(t.Items))
        alle.Single(Function(i) i.Name = name).PerformClick()
    End Sub

    Private Shared Function Punkte(items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        ' Works depth first: each item is followed by everything beneath it if it has a drop-down,
        ' and an item without one adds an empty array.
        Return items.Cast(Of ToolStripItem)().SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripDropDownItem, Punkte(CType(i, ToolStripDropDownItem).DropDownItems), {})))
    End Function

    <Fact>
    Public Sub MenuepunkteOeffnenIhreFenster()
        For Each name In {"mItem_Datenbankstandort", "mItem_AbfrageWizard", "mItem_Programmlog", "mItem_Einstellungen", "mItem_BenutzerBearbeiten", "mItem_Zugriffsrechte", "mItem_Registrierung"}
            ' Only modal boxes are closed, so the non-modal windows these items open remain for
            ' the checks below.
            Boxen(Sub() Menue(name))
        Next
        Assert.Equal({"DatenbankStandort", "SQLQueryAusführen", "frmProgLogVorschau"}, Kinder())
        Dim offen = Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name).ToList()
        ' Three settings windows are expected: the settings item, the user item and the
        ' access-right item each open their own VorgabeMainForm.
        Assert.Equal(3, offen.Where(Function(n) n = "VorgabeMainForm").Count())
        ' The user and access-right items open the settings window on their pages.
        Dim Seiten = Application.OpenForms.OfType(Of Quatero.Basis.Vorgaben.VorgabeMainForm)().SelectMany(Function(f) f.Controls.Find("panelFormHolder", True).Single().Controls.Cast(Of Control)())
        ' Only panel children whose type name starts with "frm" count, and OrderBy fixes their
        ' order.
        Assert.Equal({"frmBenutzerVerw", "frmZugriffRecht"}, Seiten.Select(Function(c) c.GetType().Name).Where(Function(n) n.StartsWith("frm")).OrderBy(Function(n) n))
        Assert.Contains("frmRegistrierung", offen)

        ' Log off: the login is closed unanswered, so is the hint that asks for it again; the menus
        ' are loaded again, the module bar from System_Hauptmenü (its first button takes the first row).
        Assert.Equal({"frmAnmeldung: Anmeldung", "EvrovanMsgBox: Hinweis"}, Boxen(Sub() Menue("btnAbmelden")))
        Assert.Contains("Hauptmenü", Kinder())
        Assert.Equal("Adressen", Haupt.Controls.OfType(Of ToolStrip)().SelectMany(Function(t) Punkte(t.Items)).Single(Function(i) i.Name = "ToolStripButton32").Text)
    End Sub

    <Fact>
    Public Sub FormularassistentZeigtDieFormulartypenBeiLaufendemDienst()
        ' The main menu's Load starts the program's service, as after the login.
        Dim Menü As New Hauptmenü(Aufrufe)
        Menü.Show()
        ' Both entries share the prefix "Auftrag", which the tree below shows as one node with the
        ' two suffixes as its children.
        quatero.Druckengine.clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(1608, "Auftrag.Listenausdrucke", 1, "Offene Posten", "Auftrag_1.lst")
        quatero.Druckengine.clsCreateFormulartyp.CreateFormulartyp_TabellenPruefen(1609, "Auftrag.Detaillisten", 1, "Aufmass", "Auftrag_D1.lst")
        Dim Dialoge As New List(Of Form)
        ' Dialoge receives the closed assistant, so its controls can still be read after Boxen
        ' returns. It is disposed explicitly at the end.
        Assert.Equal({"frmFormgestaltung: quatero - Druckausgabe Einstellungen"}, Boxen(Sub() Menue("mItem_Formularassistent"), Dialoge))
        Dim Baum = CType(Dialoge.Single().Controls.Find("AuswahlTree", True).Single(), TreeView)
        Assert.Equal("Exportieren", Baum.ImageList.Images.Keys(16))
        Assert.Equal({"Auftrag"}, Baum.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Assert.Equal({"Listenausdrucke", "Detaillisten"}, Baum.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Dialoge.Single().Dispose()
        Menü.Close()
    End Sub

    <Fact>
    Public Sub TerminplanerZeigtWocheUndMonatUndLoeschtBeiLaufendemDienst()
        Dim Menü As New Hauptmenü(Aufrufe)
        Menü.Show()
        Quatero.Basis.Datenbank.SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (37, 4, 'Beck', 'Beck')")
        ' Marking the address as a fitter is what gives it the resource id that is read next.
        Quatero.Terminplaner.tpConnect.MonteurAnpassen(37, True)
        Dim RessId = Quatero.Terminplaner.tpConnect.GetRessIdToAngestelltenNr(37)
        For Each Anfang In {#3/25/2026 2:00:00 PM#, #3/26/2026 9:00:00 AM#}
            Dim Tm As New Quatero.Terminplaner.tpTermin With {.Anfang = Anfang, .Ende = Anfang.AddHours(2), .Dauer = 2, .RessourceId = RessId, .ProjektId = 1, .Beschreibung = "Kessel", .KdNr = 0}
            ' NeueLfdNr has to be assigned before TerminAnlegen, which must return True for each
            ' booking.
            Tm.LfdNr = Tm.NeueLfdNr
            Assert.True(Tm.TerminAnlegen(Nothing, {Quatero.Terminplaner.tpObjekt.GetObjekt(RessId)}, Nothing))
        Next
        Dim Planer = Quatero.Terminplaner.tpMain.Create()
        Aufrufe.FormularÖffnen(Planer, Knopf("Terminplaner", neuesFenster:=True))
        Planer.ShowWeek(#3/23/2026#)
        ' Both appointments fall in the shown week and in the month view, so the count is 2 in
        ' both views.
        Assert.Equal(2, Planer.GetKalender().Termine.Count)
        Planer.LadeMonatsansicht()
        Assert.Equal(2, Planer.GetKalender().Termine.Count)
        Planer.ShowWeek(#3/23/2026#)
        Dim Woche = Planer.GetKalender()
        Woche.TerminAuswählen(Woche.Termine(0))
        ' Works like Boxen, but it presses Ja instead of closing, so the deletion question is
        ' answered yes.
        Using Ja As New System.Windows.Forms.Timer With {.Interval = 50}   ' answers the question "Löschen"
            AddHandler Ja.Tick, Sub()
                                    For Each Frage In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                        CType(Frage.Controls.Find("btnJa", True).Single(), Button).PerformClick()
                                    Next
                                End Sub
            Ja.Start()
            Planer.TerminLöschen()
        End Using
        Assert.Equal(1, Planer.GetKalender().Termine.Count)
        Planer.Close()
        Menü.Close()
    End Sub

    <Fact>
    Public Sub MenuepunkteOhneIhrProgrammMeldenDieFehlendeDatei()
        For Each name In {"mItem_Fernwartung", "mItem_TabellenBearbeiten", "btnHilfe"}
            ' Each of these items shows exactly one box, which Boxen closes.
            Assert.Equal(1, Boxen(Sub() Menue(name)).Count)
        Next
    End Sub

    <Fact>
    Public Sub AdresseAufAnrufBleibtOhneLizenzZuUndZeigtSichHinterDerPruefung()
        Dim adr As New Quatero.Adressen.Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = "Anrufer"
        adr.Telefon = "0731 / 96-1234"
        adr.Speichern()
        Dim Dienst As New MainServiceProvider
        ' Both calls go through the licence check, so each shows one refusal box and no AdrMain
        ' opens.
        Assert.Equal(1, Boxen(Sub() Dienst.ShowAdresse(adr.Nummer, AdrGruppe.Kunde)).Count)
        Assert.Equal(1, Boxen(Sub() Dienst.ShowAdresseByTelefonNr("07319 61234", AdrGruppe.Kunde)).Count)
        Assert.Empty(Application.OpenForms.OfType(Of Quatero.Adressen.AdrMain)())

        ' Behind the check: the calls that ShowAdresseByTelefonNr makes after it.
        Dim frm = Quatero.Adressen.AdrMain.CreateAdressen()
        frm.Show()
        ' The lookup finds the address saved as "0731 / 96-1234" from "07319 61234". The digits
        ' are the same and only the spaces and separators differ.
        frm.ShowAdresse(Quatero.Adressen.AdrConnect.AdrTelefonNrSuchen("07319 61234", AdrGruppe.Kunde).Nummer, AdrGruppe.Kunde)
        Assert.Equal(adr.Nummer, frm.AdrCurrentAdresse.Nummer)
    End Sub
End Class
