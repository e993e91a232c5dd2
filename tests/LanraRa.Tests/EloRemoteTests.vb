' Files printed documents through EloRemote into a local archive and checks where they land and
' that the search finds them again. The nested Archiv fixture starts one archive per test class,
' named after the process, and its Dispose logs out and deletes the archive folder. xUnit hands
' that same instance to each test's constructor. Every test prints into the postbox with Drucken,
' tags with Verschlagworten_Debitor, files with Ablegen_Debitor and inspects the folder with
' Abgelegt, so the archive and its postbox are shared between tests.
Imports System.IO
Imports LanraRa
Imports Xunit

''' <summary>
''' Filing through EloRemote as the Access front end calls it, into the ELO stand-in: one archive,
''' started once (its masks and this year's folders are made at the first start).
''' </summary>
Public Class EloRemoteTests
    Implements IClassFixture(Of EloRemoteTests.Archiv)

    Public Class Archiv
        Implements IDisposable

        Public ReadOnly Remote As New EloRemote
        ''' <summary>
        ''' The process id keeps the archives of separate runs on one machine apart.
        ''' </summary>
        Public ReadOnly Name As String = "LanraRaTests" & Process.GetCurrentProcess().Id
        Public ReadOnly Wurzel As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ELO", Name)

        Public Sub New()
            Dim letzteVersion = "0"
            ' A failed assertion here fails the fixture, and with it every test of the class.
            Assert.True(Remote.Archivierung_Starten(EloRemote.Version.PROFESSIONAL, EloRemote.WindowState.MINIMIZE, letzteVersion, "Anwender", "", Name))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Remote.Archivierung_Stoppen(EloRemote.Typ.LOGOUT)
            ' The recursive delete removes all filed documents together with the archive folder.
            Directory.Delete(Wurzel, True)
        End Sub
    End Class

    Private ReadOnly A As Archiv

    Public Sub New(archiv As Archiv)
        A = archiv
    End Sub

    ''' <summary>What the front end prints for the archive lands in the postbox.</summary>
    Private Function Drucken(name As String, inhalt As String) As Boolean
        ' The content is plain text under a .pdf name, because only its text is compared later.
        Dim datei = Path.Combine(Path.GetTempPath(), name)
        File.WriteAllText(datei, inhalt)
        Return A.Remote.AddPostboxFile(datei)
    End Function

    Private Function Abgelegt(ParamArray stufen As String()) As String()
        ' Builds the path from the archive root, Archiv, the current year, Debitoren and the given
        ' levels. For example, Rechnungen and M give the invoice folder for the letter M. GetFiles
        ' throws if that folder is missing.
        Dim ordner = Path.Combine({A.Wurzel, "Archiv", CStr(Now.Year), "Debitoren"}.Concat(stufen).ToArray())
        Return Directory.GetFiles(ordner, "*.pdf").Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function

    <Fact>
    Public Sub AnInvoiceIsTaggedFiledAndFoundAgain()
        Assert.True(Drucken("R-4711.pdf", "Rechnung R-4711"))
        Assert.False(A.Remote.IsPostboxLeer())
        A.Remote.Verschlagworten_Debitor(strPNr:="P-1", strKzBez:="Müller.10042", strKdNr:="10042", strRechNr:="R-4711", strDatum:="2024-03-01")
        Assert.True(A.Remote.Ablegen_Debitor(EloRemote.AblageortDebitor.RECHNUNG, "M"))

        ' Filing empties the postbox again. Since the postbox is shared, each test must file what
        ' it printed for this check to hold in any test order.
        Assert.True(A.Remote.IsPostboxLeer())
        Assert.Equal({"Rechnung R-4711"}, Abgelegt("Rechnungen", "M"))
        Assert.True(A.Remote.Suchen_Debitor(strRechNr:="R-4711"))
        Assert.True(A.Remote.Suchen_Debitor(strKzBez:="Müller.10042", strPNr:="P-1"))
    End Sub

    <Fact>
    Public Sub ARegisterWithoutFolderFilesUnderSonstige()
        Assert.True(Drucken("LS-9.pdf", "Lieferschein LS-9"))
        A.Remote.Verschlagworten_Debitor(strKzBez:="4711.10043", strKdNr:="10043", strLsNr:="LS-9", strDatum:="2024-03-02", intType:=EloRemote.AblageortDebitor.LIEFERSCHEIN)
        ' The register 4 is not a letter, so the document lands in the folder sonstige instead.
        Assert.True(A.Remote.Ablegen_Debitor(EloRemote.AblageortDebitor.LIEFERSCHEIN, "4"))
        Assert.Equal({"Lieferschein LS-9"}, Abgelegt("Lieferscheine", "sonstige"))
    End Sub

    <Fact>
    Public Sub ACustomerNumberChangesOnItsFiledDocuments()
        Assert.True(Drucken("AB-5.pdf", "Auftragsbestätigung AB-5"))
        A.Remote.Verschlagworten_Debitor(strKzBez:="Schulz.10050", strKdNr:="10050", strABNr:="AB-5", strDatum:="2024-03-03", intType:=EloRemote.AblageortDebitor.AUFTRAGSBESTÄTIGUNG)
        Assert.True(A.Remote.Ablegen_Debitor(EloRemote.AblageortDebitor.AUFTRAGSBESTÄTIGUNG, "S"))

        ' The search then succeeds with the new number inside the KzBez value as well, so the
        ' change also rewrites the number part of that field.
        Assert.True(A.Remote.Feldinhalt_Aendern(EloRemote.FeldName.KdNr, "10050", "20050"))
        Assert.True(A.Remote.Suchen_Debitor(strKzBez:="Schulz.20050", strKdNr:="20050", strABNr:="AB-5"))
    End Sub
End Class
