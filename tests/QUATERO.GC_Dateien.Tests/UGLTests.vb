' Builds fixed-width UGL files and checks two paths. UGL_InArtikelUGS_Einlesen turns a file's
' position lines into article work records. Daten.GCDateienEinlesen keeps GC_Dateien in line with
' the files in the download folder. F and POA build the lines, the constructor creates a
' per-process working folder before each test, and parallelisation is off for the assembly because
' the tests share one database.
Imports System.IO
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>UGL files: the download folder listed in GC_Dateien and a file read into ArtikelUGS.</summary>
Public Class UGLTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' The process id keeps the working folder apart from other runs.
    ''' </summary>
    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "ugl" & Process.GetCurrentProcess().Id)

    Public Sub New(server As ServerFixture)
        App.IsTest = True
        Directory.CreateDirectory(Ordner)
    End Sub

    Private Shared Function F(Wert As String, Länge As Integer) As String
        ' Pads or cuts to exactly Länge characters: F("weich", 40) gives weich followed by 35
        ' spaces, and a longer value is truncated.
        Return Wert.PadRight(Länge).Substring(0, Länge)
    End Function

    ''' <summary>A position line: number, order number, quantity, texts, list price, EK total, unit.</summary>
    Private Shared Function POA(Nr As String, BestellNr As String, Menge As String, Text1 As String, Liste As String, EK As String, Einheit As String) As String
        ' Quantity, list price and EK go in unpadded, so callers must pass them at their full
        ' 11-digit width. The number appears twice, once padded right and once with leading zeros,
        ' so 1 becomes 0000000001.
        Return "POA" & F(Nr, 10) & F(Nr.PadLeft(10, "0"c), 10) & F(BestellNr, 15) & Menge & F(Text1, 40) & F("", 40) &
               Liste & " " & EK & F("", 10) & F("", 18) & "   " & F(Einheit, 3)
    End Function

    <Fact>
    Public Sub AnUglFileIsReadIntoTheArticleWorkTable()
        Dim Datei = Path.Combine(Ordner, "a.ugl")
        ' The POT line carries 0000000001, the zero-padded number of the first position, so its
        ' text is added to that position's long text.
        File.WriteAllLines(Datei, {
            "KOP" & F("", 20) & "Angebot 4711",
            POA("1", "R-15", "00000002000", "Kupferrohr 15", "00000001000", "00000001600", "m"),
            "POT" & F("", 10) & "0000000001" & F("weich", 40) & F("", 80),
            POA("2", "B-90", "00000001000", "Bogen 90", "00000000500", "00000000000", "St")})
        ' The HKZ given here is carried into every record read from the file.
        Dim Einlesen As New UGL_InArtikelUGS_Einlesen With {.DateiName = Datei, .OhneFrage = True, .HKZ = "0007"}

        Dim Liste = Einlesen.GetUGL_Collection().Cast(Of Quatero.Artikel.Daten.Sätze.ArtikelUGS_Verarbeiten).ToList()

        Assert.Equal("R-15|B-90", String.Join("|", Liste.Select(Function(a) a.BestellNr)))
        ' 16.00 for 2 m gives EK 8.00; without an EK the list price is taken.
        Assert.Equal({8.0, 5.0}, Liste.Select(Function(a) a.EK).ToArray())
        ' The long text is the position text and the POT text, each followed by a line break.
        Assert.Equal("Kupferrohr 15" & vbCrLf & "weich" & vbCrLf, Liste(0).Langtext)
        Assert.Equal("0007", Liste(1).HKZ)
        ' Reading the file leaves it in place.
        Assert.True(File.Exists(Datei))
    End Sub

    <Fact>
    Public Sub TheFolderListFollowsTheFilesInTheDownloadFolder()
        Dim Pfad = Path.Combine(Ordner, "down")
        Directory.CreateDirectory(Pfad)
        File.WriteAllText(Path.Combine(Pfad, "x.ugl"), "KOP" & F("", 20) & "Preise" & vbCrLf)
        File.WriteAllText(Path.Combine(Pfad, "y.ugl"), "")
        Dim Vorgaben As New Vorgaben With {.GC_UGL_Pfad_Down = Pfad}

        ' The first read lists both files. After one is deleted, the second read must leave only
        ' the remaining file, so entries whose file is gone are dropped from the table.
        Call New Daten().GCDateienEinlesen()
        File.Delete(Path.Combine(Pfad, "y.ugl"))
        Call New Daten().GCDateienEinlesen()

        Dim Zeilen = SqlConnect.GetData("SELECT Dateiname FROM GC_Dateien")
        Assert.Equal(Path.Combine(Pfad, "x.ugl"), Zeilen.Rows.Cast(Of DataRow).Single()(0))
        ' The info text is what follows the KOP line's first 23 characters, without the line
        ' break.
        Assert.Equal("Preise", New Daten With {.Dateiname = Path.Combine(Pfad, "x.ugl")}.GetUGLInfoText())
    End Sub

End Class
