' Checks the address part of the service export: two addresses and a phone row are written
' straight to the tables, a tree gives the first address a plant and the second address as its
' child, and the export's master-data step is read back. The cancel callback returns True at once,
' so the export stops after the addresses and the test sees only that list.
Imports Quatero.Basis.Datenbank
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Kundendienst.Allgemein.Json
Imports Xunit

''' <summary>The addresses of the service export (KDAustauschJsonProvider, AdrSelectExportAuswahl).</summary>
Partial Public Class KDAnlageTests

    <Fact>
    Public Sub TheExportGivesACustomerItsInstallationContactsAndTheHouseBelowIt()
        SqlConnect.RunSql("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1, Ort) VALUES (4800, 1, 'Eigner', 'Eva Eigner', 'Bonn'), (4801, 1, 'Mieter', 'Max Mieter', 'Bonn')")
        SqlConnect.RunSql("INSERT INTO Telefon (AdrNummer, AdrGruppe, ZeilenNr, Typ, Bezeichnung, Telefon) VALUES (4800, 1, 1, 0, 'privat', '0228 1')")
        ' The service tree: the owner with a boiler, the tenant's house below the owner.
        Dim adrBaum = KDBaumProviderBasis.AddChild(0, KDObjectTyp.Adresse, 4800)
        Dim anlageID = New KDAnlage With {.Bezeichnung = "Brenner", .MakroID = 4}.Anlegen()
        KDBaumProviderBasis.AddChild(adrBaum, KDObjectTyp.Beschreibung, anlageID)
        ' An address node under another address node is what links the two as child and parent in
        ' the export.
        KDBaumProviderBasis.AddChild(adrBaum, KDObjectTyp.Adresse, 4801)

        ' Cancelled after the addresses, the first step.
        Dim adressen = New KDAustauschJsonProvider() With {.CheckCanceledCallback = Function() True}.GetStammdaten().Adressen
        Dim eigner = adressen.Single(Function(a) a.Nummer = 4800), mieter = adressen.Single(Function(a) a.Nummer = 4801)
        Assert.Equal("Eva Eigner|Bonn", eigner.Name1 & "|" & eigner.Ort)
        Assert.Equal({"Brenner|4"}, eigner.Anlagen.Select(Function(x) x.Bezeichnung & "|" & x.MakroID).ToArray())
        Assert.Equal({"0228 1"}, eigner.Kontakte.Select(Function(k) k.Wert).ToArray())
        Assert.Equal({4801}, eigner.ChildAdressen.Select(Function(c) c.Nummer).ToArray())
        Assert.Null(eigner.ParentAdresse)
        Assert.Equal("Eigner", mieter.ParentAdresse.SuchName)
        ' An address without a plant gets Nothing for Anlagen, not an empty list.
        Assert.Null(mieter.Anlagen)
    End Sub
End Class
