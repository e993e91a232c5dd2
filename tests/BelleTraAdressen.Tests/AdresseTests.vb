' Tests creating, saving and reading customer addresses: numbering, the composed postal address
' and the deactivated flag.
Imports BelleTra.Adressen.Allgemein
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Addresses in the LiBraS Adressen table, through the address parts' own classes.</summary>
Public Class AdresseTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
    End Sub

    <Fact>
    Public Sub Adresse_AngelegtGespeichert_WirdGefunden()
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        Dim zweite As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        zweite.AnlegenLeerSatz()
        ' A blank record takes the next number, one above the previous one.
        Assert.Equal(adr.Nummer + 1, zweite.Nummer)

        adr.Name1 = "Buchhandlung Test"
        adr.Strasse = "Hauptstr. 1"
        adr.PLZ = "12345"
        adr.Ort = "Musterstadt"
        adr.Kunde_deaktiv = True
        Assert.True(adr.Speichern())

        ' GetAnschrift joins name, street, and postcode with place using line breaks.
        Assert.Equal("Buchhandlung Test" & vbNewLine & "Hauptstr. 1" & vbNewLine & "12345 Musterstadt",
                     AdrConnect.GetAnschrift(AdrGruppe.Kunde, adr.Nummer))
        Dim gelesen As New Adresse(adr.Nummer, AdrGruppe.Kunde, EingrenzungSuche.Keine)
        gelesen.Nachlesen()
        Assert.True(gelesen.Kunde_deaktiv)
        ' A freshly created address is not deactivated.
        Assert.False(New Adresse(zweite.Nummer, AdrGruppe.Kunde).Kunde_deaktiv)
    End Sub
End Class
