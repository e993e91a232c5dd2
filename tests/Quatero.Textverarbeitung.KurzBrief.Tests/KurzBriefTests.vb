Imports Quatero.Adressen.Allgemein
Imports Quatero.Textverarbeitung.KurzBrief
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Short letters on the SQL Server stand-in, through the letter window as the program opens it.</summary>
Public Class KurzBriefTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True   ' the user comes from the program, not the Access host
        ' Under Mono the RTF toolbar's start (ComboBox.SelectedText, no Arial font) throws in its Load;
        ' unhandled, Mono would close every window.
        AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine(e.Exception.Message)
    End Sub

    Private Shared Function NeueAdresse(name1 As String, briefanrede As String) As Adresse
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = name1
        adr.Name1 = name1
        adr.Ort = "Ulm"
        adr.Briefanrede = briefanrede
        adr.Speichern()
        Return adr
    End Function

    <Fact>
    Public Sub Brief_AnAdresseGespeichert_WirdWiederGelesen()
        Dim adr = NeueAdresse("Kurzbrief Bau", "Sehr geehrter Herr Bau,")
        Dim briefID As Integer
        Using main As New frmKurzBriefMain(adr.Nummer, AdrGruppe.Kunde)
            main.Show()
            main.Controls.Find("txtBetreff", True)(0).Text = "Angebot Dach"
            main.KurzBrief.InDBSpeichern()
            briefID = CInt(CType(main.BS_Brief.Current, DataRowView)("BriefID"))
        End Using

        Using zweites As New frmKurzBriefMain(adr.Nummer, AdrGruppe.Kunde)
            zweites.Show()
            ' The letters of the address are listed; the saved one is opened from the list.
            Dim zeile = zweites.GridBriefe.Rows.Cast(Of DataGridViewRow).Single()
            Assert.Equal(briefID, CInt(zeile.Cells("BriefID").Value))
            zweites.KurzBrief.BriefLaden(briefID)
            Dim empfaenger = CType(zweites.BS_User.Current, DataRowView)
            Assert.Equal({"Kurzbrief Bau", "Ulm", CStr(adr.Nummer), "1"}, {CStr(empfaenger("Name1")), CStr(empfaenger("Ort")), CStr(empfaenger("KundenNr")), CStr(empfaenger("KundenGr"))})
            Assert.Equal(briefID, CInt(empfaenger("BriefId")))
            Dim brief = CType(zweites.BS_Brief.Current, DataRowView)
            Assert.Equal("Angebot Dach", CStr(brief("Betreff")))
            ' The address's salutation opens the letter, once.
            Assert.Contains("Sehr geehrter Herr Bau,", CStr(brief("RTF")))
            Assert.DoesNotContain("Damen und Herren", CStr(brief("RTF")))
        End Using
    End Sub
End Class
