' Tests short letters saved and printed through frmKurzBriefMain, opened for a customer address.
' NeueAdresse creates the recipient with an optional salutation. The first test saves a letter in
' one window and loads it by id in a second window. The second test prints through an Access
' application object with IsTest switched off, then saves again. A timer closes any modal box and
' records its title so that the test can require that none appeared. IsTest is set back to True in
' a Finally block for the other tests.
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

    ''' <summary>
    ''' Creates and saves a customer address; the results of AnlegenLeerSatz and Speichern are not
    ''' checked here.
    ''' </summary>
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
            ' Saving gives the current letter row its BriefID, which is read from the binding
            ' source.
            main.KurzBrief.Speichern()
            Dim briefID = CInt(CType(main.BS_Brief.Current, DataRowView)("BriefID"))

            ' A second, independent window proves that the letter was stored and is not just held
            ' in the first window's data.
            Using zweites As New frmKurzBriefMain(adr.Nummer, AdrGruppe.Kunde)
                zweites.Show()
                zweites.KurzBrief.BriefLaden(briefID)
                Dim empfaenger = CType(zweites.BS_User.Current, DataRowView)
                Assert.Equal("Buchhandlung Brief", empfaenger("Name1"))
                Assert.Equal(briefID, CInt(empfaenger("BriefId")))
                Dim brief = CType(zweites.BS_Brief.Current, DataRowView)
                ' The address's salutation opens the letter, once.
                Assert.StartsWith("Liebe Frau Muster," & vbLf, CStr(brief("RTFText")))
                ' The default salutation is not added when the address has its own.
                Assert.DoesNotContain("Sehr geehrte", CStr(brief("RTFText")))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Brief_NachDemDrucken_WirdWiederGespeichert()
        ' No salutation, so the letter gets no address-specific opening.
        Dim adr = NeueAdresse("Buchhandlung Druck", "")
        Dim Boxen As New List(Of String)   ' an error box is recorded and closed
        ' Every 50 ms the timer closes each visible modal form, so a box cannot block the test.
        Dim Zu As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Zu.Tick, Sub() Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList().ForEach(Sub(f)
                                                                                                                                                              Boxen.Add(f.Text)
                                                                                                                                                              f.Close()
                                                                                                                                                          End Sub)
        Zu.Start()
        ' Printed through the Access host, which takes the macro.
        Quatero.Basis.App.AccessApplication = New Microsoft.Office.Interop.Access.Application
        Quatero.Basis.App.IsTest = False
        Try
            Using main As New frmKurzBriefMain(adr.Nummer, AdrGruppe.Kunde)
                main.Show()
                ' Drucken(False) prints through the host set above.
                main.KurzBrief.Drucken(False)
                Dim briefID = CInt(CType(main.BS_Brief.Current, DataRowView)("BriefID"))
                ' Changes the subject after printing; ResetCurrentItem refreshes the bound
                ' controls with the edited row before saving.
                CType(main.BS_Brief.Current, DataRowView)("Betreff") = "Nachtrag"
                main.BS_Brief.ResetCurrentItem()
                main.KurzBrief.Speichern()
                Dim cmd = Quatero.Basis.Datenbank.SqlConnect.CreateSqlCommand()
                ' The query also requires gedrucktam to be set, so it proves that the print stamp
                ' survived the later save.
                cmd.CommandText = "SELECT Betreff FROM KurzBriefBrief WHERE gedrucktam IS NOT NULL AND BriefID = " & briefID
                Assert.Equal("Nachtrag", cmd.ExecuteScalar())
            End Using
        Finally
            ' Restores IsTest even when an assert fails, because the other tests rely on it.
            Quatero.Basis.App.IsTest = True
            Zu.Dispose()
        End Try
        ' Any recorded box title means an error appeared while printing or saving.
        Assert.Empty(Boxen)
    End Sub
End Class
