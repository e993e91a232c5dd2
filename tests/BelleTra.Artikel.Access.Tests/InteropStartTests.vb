Imports BelleTra.Artikel
Imports BelleTra.Artikel.Access
Imports Quatero.Basis.Registry
Imports Xunit

''' <summary>The Access front end's article calls (007 InteropStart) against the LiBraS stand-in.</summary>
Public Class InteropStartTests
    Implements IClassFixture(Of LibrasFixture)

    Private Const Firma As String = "dordeRel-Buch"

    ''' <summary>The company's database settings, which init reads, point at the test database.</summary>
    Public Sub New(db As LibrasFixture)
        ' The stand-in's setting stands under the fixture's company.
        RegistryStr.RegistryFirma = "SqlServerTest"
        Dim verbindung = RegistryStr.GetSetting(RegistrySection.Pfade, "ODBC_Connect").Replace("evrovan", "libras")
        RegistryStr.RegistryFirma = Firma
        For Each abschnitt In {RegistrySection.Datenbank, RegistrySection.libraPath}
            RegistryStr.SaveSetting(abschnitt, "DatenMDB", IO.Path.Combine(IO.Path.GetTempPath(), "Libras.mdb"))
            RegistryStr.SaveSetting(abschnitt, "ODBC_Connect", verbindung)
        Next
    End Sub

    <Fact>
    Public Sub ArtikelNachISBNGefundenUndKalkuliert()
        Dim art As New Artikel
        Assert.True(art.AnlegenLeerSatz())
        art.Bezeichnung = "Zugangsbuch"
        art.ISBN = "978-3-16-148410-0"
        Assert.True(art.Speichern())

        Dim front As New InteropStart
        front.init(Firma)
        Assert.Equal(art.ArtikelIdent, front.ArtikelSuchenID("9783161484100"))

        ' The pricing dialog: a new sales price entered and confirmed comes back to the caller.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Name = "ArtikelVKKalkulieren")
                               If f Is Nothing Then Return
                               t.Stop()
                               f.Controls.Find("VKNeu", True)(0).Text = "15"
                               DirectCast(f.Controls.Find("cmdOK", True)(0), Button).PerformClick()
                           End Sub
        t.Start()
        Dim ek As Double = 8, vk As Double = 12
        Assert.True(front.ArtikelVKKalkulieren(8, 12, ek, vk, 7, 0))
        Assert.Equal(15.0, vk)
    End Sub

    <Fact>
    Public Sub ArtikelNachNummerGefunden()
        ' A new article takes the next free number (NeueArtikelNummer), which the front end reads as a number.
        Dim front As New InteropStart
        front.init(Firma)
        Dim art As New Artikel
        Assert.True(art.AnlegenLeerSatz())
        art.Bezeichnung = "Nummernbuch"
        Assert.True(art.Speichern())

        Assert.Equal(CLng(art.Artikelnummer), front.ArtikelSuchenNummer(art.Artikelnummer))
    End Sub

    <Fact>
    Public Sub AToolCallStartsTheToolsProgramAndReachesIt()
        ' The front end's folder, whose DLLs\ holds the tools programs, is here the part's build folder.
        Dim access As New Microsoft.Office.Interop.Access.Application
        access.Makros("GetAccessCurrentProject") = Function(a) CObj(IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "BelleTraArtikelAccess")))
        Dim front As New InteropStart
        front.init(Firma)
        front.setAccessObject(access)
        Dim aufrufe = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Belletra.Artikel.Tools", "Aufrufe.txt")
        If IO.File.Exists(aufrufe) Then IO.File.Delete(aufrufe)
        Using t As New Timer With {.Interval = 500}
            AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList.ForEach(Sub(f) f.Close())
            t.Start()
            front.OpenAbholfachPflegeByKundenNr("4711")
        End Using
        ' The stand-in front end answers none of the company's and connection's macros: the tests after
        ' this one run without it, as without Access.
        Quatero.Basis.App.AccessApplication = Nothing
        Assert.Contains("Abholfachpflege" & vbTab & "OpenAbholfachPflegeFilteredByKundenAdressNr" & vbTab & "4711", IO.File.ReadAllLines(aufrufe))
    End Sub

    <Fact>
    Public Sub Host_ZeigtDenArtikel()
        ' The README's host example opens the article window through ShowArtikel; it stays while the window is open.
        Dim front As New InteropStart
        front.init(Firma)
        Dim art As New Artikel
        Assert.True(art.AnlegenLeerSatz())
        art.Bezeichnung = "Hostbuch"
        Assert.True(art.Speichern())
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        While Not IO.File.Exists(IO.Path.Combine(root, "Quatero.slnx")) : root = IO.Path.GetDirectoryName(root.TrimEnd("/"c)) : End While
        Dim bin = IO.Path.Combine(root, "bin")

        Using host = Process.Start(New ProcessStartInfo("mono", String.Join(" ", """" & IO.Path.Combine(bin, "AccessHost", "AccessHost.exe") & """",
                """" & IO.Path.Combine(bin, "BelleTraArtikelAccess", "BelleTra.Artikel.Access.dll") & """", "BelleTra.Artikel.Access.InteropStart", "ShowArtikel", art.ArtikelIdent)) With {.UseShellExecute = False})
            Dim offen = Not host.WaitForExit(15000)
            If offen Then host.Kill()
            Assert.True(offen, "the host ended: its article window closed")
        End Using
    End Sub

End Class
