Imports BelleTra.Adressen.Allgemein
Imports BelleTra.Textverarbeitung.KurzBrief
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Short letters in the LiBraS database, through the letter window as the host opens it.</summary>
Public Class KurzBriefTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
        Quatero.Basis.App.IsTest = True   ' the user comes from the program, not the Access host
    End Sub

    Private Shared Function NeueAdresse(name1 As String, briefanrede As String) As Adresse
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        adr.AnlegenLeerSatz()
        adr.Name1 = name1
        adr.Ort = "Musterstadt"
        adr.Briefanrede = briefanrede
        adr.Speichern()
        Return adr
    End Function

    <Fact>
    Public Sub Brief_AnAdresseGespeichert_WirdWiederGelesen()
        Dim adr = NeueAdresse("Buchhandlung Brief", "Liebe Frau Muster,")
        Using main As New frmKurzBriefMain(adr.Nummer, AdrGruppe.Kunde)
            main.Show()
            main.KurzBrief.Speichern()
            Dim briefID = CInt(CType(main.BS_Brief.Current, DataRowView)("BriefID"))

            Using zweites As New frmKurzBriefMain(adr.Nummer, AdrGruppe.Kunde)
                zweites.Show()
                zweites.KurzBrief.BriefLaden(briefID)
                Dim empfaenger = CType(zweites.BS_User.Current, DataRowView)
                Assert.Equal("Buchhandlung Brief", empfaenger("Name1"))
                Assert.Equal(briefID, CInt(empfaenger("BriefId")))
                Dim brief = CType(zweites.BS_Brief.Current, DataRowView)
                ' The address's salutation opens the letter, once.
                Assert.StartsWith("Liebe Frau Muster," & vbLf, CStr(brief("RTFText")))
                Assert.DoesNotContain("Sehr geehrte", CStr(brief("RTFText")))
            End Using
        End Using
    End Sub
End Class
