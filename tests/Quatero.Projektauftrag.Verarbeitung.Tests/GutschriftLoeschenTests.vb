' Checks that `DeleteGutschrift`, given the open connection, order P-29, note G1 and False,
' removes G1's head and position rows and leaves those of G2.
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>
''' Deleting a credit note of an order (evrovanProjektauftragGutschriften.DeleteGutschrift)
''' against the SQL Server stand-in, without the receivables question.
''' </summary>
Public Class GutschriftLoeschenTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        ' Set before each test, as the other test classes do.
        Quatero.Basis.App.IsTest = True
    End Sub

    <Fact>
    Public Sub DeletingACreditNoteRemovesItAndItsPositionsOnly()
        ' Two credit notes on the same order show that only the named one goes.
        SqlConnect.RunSql("INSERT INTO Auftrag_Gutschriften (Gutschrift_AuftragNr, GutschriftNr, GutschriftGedruckt, MwSt_Satz, MwStArt) VALUES ('P-29','G1',0,19,0),('P-29','G2',0,19,0)")
        SqlConnect.RunSql("INSERT INTO Auftrag_Positionen_Gutschriften (AuftragNr, EchterZähler, GutschriftNummer) VALUES ('P-29',1,'G1'),('P-29',2,'G2')")
        evrovanProjektauftragGutschriften.DeleteGutschrift(SqlConnect.GetSqlCon(), "P-29", "G1", False)
        Assert.Equal("G2", SqlConnect.GetData("SELECT GutschriftNr FROM Auftrag_Gutschriften WHERE Gutschrift_AuftragNr='P-29'").Rows.Cast(Of DataRow).Single()(0))
        Assert.Equal("G2", SqlConnect.GetData("SELECT GutschriftNummer FROM Auftrag_Positionen_Gutschriften WHERE AuftragNr='P-29'").Rows.Cast(Of DataRow).Single()(0))
    End Sub
End Class
