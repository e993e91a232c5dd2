Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Projektauftrag.Access
Imports Quatero.Projektauftrag.Datenzugriff
Imports Xunit
Imports Status = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The Access front end's calls of the project orders (AccessAufrufe) against the SQL Server
''' stand-in, with an order the test puts in. The question before a deletion is answered as the
''' user would, by its buttons.
''' </summary>
Public Class AccessAufrufeTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True   ' the user comes from the program, not from an Access host
    End Sub

    ''' <summary>Answers the deletion question with the named button while the call runs.</summary>
    Private Shared Function MitAntwort(Of R)(ByVal Knopf As String, ByVal Aufruf As Func(Of R)) As R
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg = Application.OpenForms.OfType(Of frmDebitorLoeschenFrage)().FirstOrDefault(Function(f) f.Visible)
                                   If dlg IsNot Nothing Then
                                       timer.Stop()
                                       CType(dlg.Controls.Find(Knopf, True).Single(), Button).PerformClick()
                                   End If
                               End Sub
        timer.Start()
        Try
            Return Aufruf()
        Finally
            timer.Dispose()
        End Try
    End Function

    Private Shared Function Gutschriften(ByVal AuftragNr As String) As Integer
        Return SqlConnect.OpenDataset("SELECT GutschriftNr FROM Auftrag_Gutschriften WHERE Gutschrift_AuftragNr='" & AuftragNr & "'").Tables(0).Rows.Count
    End Function

    Private Shared Sub AuftragMitGutschrift(ByVal AuftragNr As String)
        clsVorgaben.SetDBConnectString(SqlConnect.GetConnectionString())
        evrovanProjektauftrag.ProjektauftragAnlegen(AuftragNr, Status.StatusAuftragBestätigung, 0, "Müller", "Bad Umbau")
        Using cmd As New SqlClient.SqlCommand("INSERT INTO Auftrag_Gutschriften (Gutschrift_AuftragNr, GutschriftNr, LfdNr, GutschriftGedruckt, MwSt_Satz, MwStArt) VALUES (@AuftragNr, 'G-1', 1, 0, 19, 0)", SqlConnect.GetSqlCon())
            cmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
            cmd.ExecuteNonQuery()
        End Using
        Assert.Equal(1, Gutschriften(AuftragNr))
    End Sub

    <Fact>
    Public Sub ACreditNoteIsDeletedAfterTheUserSaysSo()
        AuftragMitGutschrift("P-10")
        Assert.True(MitAntwort("cmdLöschen", Function() New AccessAufrufe().GutschriftLoeschen("P-10", "G-1")))
        Assert.Equal(0, Gutschriften("P-10"))
    End Sub

    <Fact>
    Public Sub ACreditNoteStaysWhenTheUserSaysNo()
        AuftragMitGutschrift("P-11")
        Assert.False(MitAntwort("cmdAbbruch", Function() New AccessAufrufe().GutschriftLoeschen("P-11", "G-1")))
        Assert.Equal(1, Gutschriften("P-11"))
    End Sub

    ''' <summary>
    ''' The service class of the positions program, called as its server calls it for the front
    ''' end's AuftragFuerKundeAnlegen. Under Mono neither the program (WPF) nor an in-process host
    ''' will do: Mono's WCF leaves a completed TransactionScope on the threads that open hosts and
    ''' channels, which breaks every later connection there. The window that follows the order and
    ''' the positions taken from ArtikelUGS (022's position classes) need WPF as well.
    ''' </summary>
    <Fact>
    Public Sub AnOrderIsCreatedForTheCustomer()
        Quatero.Basis.App.ProgPfad.DatenPfad = IO.Path.GetTempPath()   ' as the front end hands it on (/dp=): the number ranges' lock file stands there
        SqlConnect.RunSql("INSERT INTO Adressen (Gruppe, Nummer, SuchName, Name1) VALUES (1, 4711, 'Schulz', 'Schulz GmbH')")
        Dim AuftragNr = New Quatero.Projektauftrag.PosBearbeitung.MainServiceProvider().ProjektauftragAnlegen(4711, Status.StatusAuftragBestätigung, False, 4713, 0, 4712)
        Assert.NotEqual("", AuftragNr)

        Dim Auftrag = SqlConnect.OpenDataset("SELECT * FROM Auftrag INNER JOIN Projekte ON ProjektNr = AuftragNr WHERE AuftragNr = '" & AuftragNr & "'").Tables(0).Rows(0)
        Assert.Equal({"Schulz", "4711", "4712", "4713", CStr(Status.StatusAuftragBestätigung)},
                     {Auftrag!KundenSuchName, CStr(Auftrag!AdrKunde), CStr(Auftrag!AdrAuftragAnschrift), CStr(Auftrag!AdrBetreiber), CStr(Auftrag!Status)})
        ' The order's customer address, as the order's windows and the search by name read it.
        Assert.Equal("Schulz GmbH", SqlConnect.GetOneValue("SELECT Name1 FROM Auftrag_Adr WHERE AuftragStatus = 0 AND Gruppe = 21 AND AuftragNr = '" & AuftragNr & "'"))
        ' The next order takes the next number of the project order range.
        Assert.Equal(CStr(CInt(AuftragNr) + 1), New Quatero.Projektauftrag.PosBearbeitung.MainServiceProvider().ProjektauftragAnlegen(4711, Status.StatusAngebot, False, 0, 0, 0))
    End Sub

    <Fact>
    Public Sub AREBFormulaIsEvaluatedWithItsNumbersAsDecimals()
        ' Integer division would give 3; the first number is made a decimal.
        Assert.Equal(3.5, New AccessAufrufe().EvalREBFormel("7/2"))
    End Sub
End Class
