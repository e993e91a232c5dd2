' Runs the online ISBN search of clsCDBib for one installation against the local wholesaler
' server. It checks that the hit is stored both as an article and as that installation's search
' result. xUnit builds the class anew for each test: the constructor sets German culture, points
' the library's web service setting at the server and registers one title, and Dispose stops the
' server.
Imports System.Globalization
Imports System.Threading
Imports LiBraSBiblio
Imports Quatero.Basis.Datenbank
Imports WholesalerSoap
Imports Xunit

''' <summary>
''' The online search of an installation (clsCDBib.SEARCH_ISBN) in a fresh LiBraS database: the
''' sources of Artikel_Externe_Biblio in turn, here the KNV stand-in; a hit becomes an article and
''' the search result of the installation.
''' </summary>
Public Class CDBibSucheTests
    Implements IClassFixture(Of LibrasFixture), IDisposable

    Private ReadOnly Server As New KnvServer("buchladen", "geheim", "10815")

    Public Sub New(db As LibrasFixture)
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        ' The setting is reached late-bound through the Default property, so its name is checked
        ' only at run time.
        Dim settings = GetType(clsKNVAPI).Assembly.GetType("LiBraSBiblio.My.MySettings").GetProperty("Default").GetValue(Nothing)
        settings("LiBraSBiblio_KNVWebService") = Server.Url
        Server.AddTitel("9783161484100", "316148410X",
            "<Titel ID=""08"">Der Process</Titel><EAN ID=""95"">9783161484100</EAN><Verlag ID=""17"">MOHR SIEBECK</Verlag>" &
            "<Einband ID=""20"">Gebunden</Einband><PreisEurD ID=""A6"">24.90</PreisEurD><Mwstknz ID=""33"">2</Mwstknz>")
    End Sub

    <Fact>
    Public Sub IsbnSuche_LegtDenTitelAnUndMerktIhnAlsErgebnis()
        ' Registers one external source for installation Kasse1, and the next row supplies the
        ' login the server accepts.
        SqlConnect.RunSql("INSERT INTO Artikel_Externe_Biblio (ProgID, BiblioTyp, BiblioSortID, SortID) VALUES ('Kasse1', 3, 1, 1)")
        SqlConnect.RunSql("INSERT INTO Artikel_KNV_Biblio (ProgID, SortID, LieferantNr, Login, Pwd, VKN) VALUES ('Kasse1', 1, 0, 'buchladen', 'geheim', '10815')")
        Dim bib As New clsCDBib(False) With {.ProgID = "Kasse1"}
        ' The ISBN is given as a hyphenated EAN with the same digits the title was registered
        ' under.
        Assert.True(bib.SEARCH_ISBN("978-3-16-148410-0"))
        ' Results are kept per ProgID, so the join restricted to Kasse1 must yield exactly one
        ' row.
        Dim treffer = SqlConnect.GetData("SELECT a.Matchcode FROM TMP_Artikel_SucheErgebnis t INNER JOIN Artikel a ON a.ArtikelIdent = t.Artikelident WHERE t.ProgID = 'Kasse1'")
        Assert.Equal("Der Process", treffer.Rows.Cast(Of DataRow).Single()("Matchcode"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
    End Sub
End Class
