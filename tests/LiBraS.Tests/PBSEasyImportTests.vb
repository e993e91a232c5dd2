' Imports a semicolon-separated article file for one supplier through
' LiBraSArtikelImport.PBSEasyImport and checks the articles, purchase rows and price groups it
' writes. The constructor runs before each test: it clears the tables and inserts the supplier's
' address and an import profile naming the temporary file. Zeile builds one file line from
' defaults plus overrides, and Artikel reads the result back by EAN. Test parallelisation is off
' for the whole assembly because every test works on the same database.
Imports System.IO
Imports LiBraS.Artikel.Datenzugriff
Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start switch /PBSEasy of LiBraS (frmStartScreen): the PBS Easy article file of supplier 613930 imported into
''' the LiBraS articles through LiBraSArtikelImport.PBSEasyImport and read back.
''' </summary>
Public Class PBSEasyImportTests
    Implements IClassFixture(Of LibrasFixture)

    ''' <summary>
    ''' Must equal the Nummer of the inserted address and the Lieferant of the import profile;
    ''' otherwise the import finds no profile.
    ''' </summary>
    Private Const Lieferant As Integer = 613930
    ''' <summary>
    ''' The process id keeps the file apart from other runs, and the same path is stored in the
    ''' profile's ImportDatei.
    ''' </summary>
    Private ReadOnly Datei As String = Path.Combine(Path.GetTempPath(), "pbseasy" & Process.GetCurrentProcess().Id & ".csv")

    Public Sub New(db As LibrasFixture)
        ' Gruppe 3 rows are deleted before the supplier is inserted again, so the insert never
        ' meets a duplicate. Its GLN equals column 1 of every generated line.
        Assert.True(SqlConnect.RunSql("DELETE FROM VorgabewerteImport; DELETE FROM Artikel; DELETE FROM [Artikel Einkauf]; DELETE FROM [Artikel Preise]; DELETE FROM Adressen WHERE Gruppe=3;" &
            "INSERT INTO Adressen (Gruppe, Nummer, Name1, GLN) VALUES (3, 613930, 'PBS Test GmbH', '4388888002610');" &
            "INSERT INTO VorgabewerteImport ([Key], Bezeichnung, ImportDatei, Lieferant) VALUES (1, 'PBS Easy', '" & Datei & "', 613930)"))
    End Sub

    ''' <summary>One line of the file: 150 columns, those given set (column number, value).</summary>
    Private Shared Function Zeile(EAN As String, Währung As String, ParamArray Werte() As Object) As String
        ' Indexes 0 to 149 give 150 columns, all set to empty first, so Join writes 149
        ' semicolons.
        Dim Spalten(149) As String
        For i = 0 To 149 : Spalten(i) = "" : Next
        Spalten(1) = "4388888002610" : Spalten(9) = "1" : Spalten(10) = EAN : Spalten(15) = "ABC12345"
        Spalten(41) = "Ordner A4" : Spalten(42) = "blau" : Spalten(44) = "Leitz" : Spalten(45) = "0.25" : Spalten(46) = "KGM"
        Spalten(61) = "5" : Spalten(62) = "STK" : Spalten(73) = "19" : Spalten(74) = "12.50" : Spalten(75) = "10" : Spalten(77) = Währung
        Spalten(115) = "2.00" : Spalten(116) = "1"
        ' Werte alternates column number and value, so 9, "2", 78 and a date set columns 9 and 78.
        ' An odd count runs past the end and throws.
        For i = 0 To Werte.Length - 1 Step 2 : Spalten(CInt(Werte(i))) = CStr(Werte(i + 1)) : Next
        Return String.Join(";", Spalten)
    End Function

    Private Shared Function Artikel(EAN As String) As tblArtikel.ArtikelDataTable
        Return New tblArtikelTableAdapters.ArtikelTableAdapter().GetDataByEAN(EAN)
    End Function

    <Fact>
    Public Sub PBSEasyImport_LegtArtikelMitEinkaufUndPreisgruppeAn_ZeileMitFremderWaehrungBleibtAus()
        File.WriteAllLines(Datei, {Zeile("4006381333931", "EUR"), Zeile("4006381333948", "USD")})

        ' Two lines are written, but only the EUR one becomes an article.
        Assert.Equal(1, LiBraSArtikelImport.PBSEasyImport(Lieferant))

        Dim A = Artikel("4006381333931").Single()
        Assert.Equal("Ordner A4" & vbNewLine & "blau", A.Bezeichnung)
        Assert.Equal("ABC", A.Warengruppe)
        ' The expected figures match the defaults. 1.25 is 12.50 from column 74 divided by 10 from
        ' column 75. 2.38 is 2.00 from column 115 plus 19 percent from column 73. 250 is 0.25 from
        ' column 45, in KGM, times 1000. ABC is the first three characters of column 15.
        Assert.Equal(1.25, A.EK, 6)
        Assert.Equal(2.38, A.VK, 6)
        Assert.Equal("1", A.MWST)
        Assert.Equal(250.0, A.Gewicht)
        ' The expected text equals Name1 of the supplier address inserted in the constructor.
        Assert.Equal("PBS Test GmbH", A.VerlagzusammenschlussBezeichnung)
        Dim E = New tblArtikel_EinkaufTableAdapters.Artikel_EinkaufTableAdapter().GetDataBy(A.Artikelident, Lieferant).Single()
        Assert.Equal("ABC12345", E.BestellNr)
        Assert.Equal(1.25, E.EK, 6)
        Dim P = New tblArtikel_PreiseTableAdapters.Artikel_PreiseTableAdapter().GetDataByArtikelident(A.Artikelident).Single()
        ' The price group row keeps the 2.00 from column 115 without tax, while the article's VK
        ' includes it.
        Assert.Equal("1", P.Preisgruppe)
        Assert.Equal(2.0, P.VK)
        ' The USD line leaves no article behind.
        Assert.Empty(Artikel("4006381333948"))
    End Sub

    <Fact>
    Public Sub PBSEasyImport_VorhandenerArtikel_WirdAktualisiert_GesperrterVKUndMatchcodeBleiben()
        ' Both block flags are set, so the import must keep this article's Matchcode and VK while
        ' still updating the rest.
        Assert.True(SqlConnect.RunSql("INSERT INTO Artikel (ISBN, Matchcode, VK, EK, VK_blockieren, Matchcode_Blockieren) VALUES ('4006381333931', 'MEIN ORDNER', 3.5, 1, 1, 1)"))
        ' Status 2 (column 9) makes it inactive; a list price valid from a later day (column 78) leaves the purchase price.
        File.WriteAllLines(Datei, {Zeile("4006381333931", "EUR", 9, "2", 78, Today.AddDays(30).ToString("yyyyMMdd"))})

        Assert.Equal(1, LiBraSArtikelImport.PBSEasyImport(Lieferant))

        Dim A = Artikel("4006381333931").Single()
        Assert.Equal("MEIN ORDNER", A.Matchcode)
        Assert.Equal(3.5, A.VK)
        Assert.Equal(1.0, A.EK)
        Assert.False(A.Aktiv)
    End Sub

    <Fact>
    Public Sub PBSEasyImport_OhneImportprofilDesLieferanten_ImportiertNichts()
        File.WriteAllLines(Datei, {Zeile("4006381333931", "EUR")})
        ' Supplier 4711 has no import profile, so nothing is read even though the file exists, and
        ' the count is 0.
        Assert.Equal(0, LiBraSArtikelImport.PBSEasyImport(4711))
        Assert.Empty(Artikel("4006381333931"))
    End Sub
End Class
