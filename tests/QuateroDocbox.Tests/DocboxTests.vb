' Tests that hand a debtor document to the archive by writing it into an auto-import folder. The
' constructor switches the archive on in the registry and points the auto-import path setting at a
' per-process temp folder, so the copied file and its XML order land where the assertions look.
' The first test archives a delivery note for a fresh customer and reads back the file name,
' target folder, document name and keywords. The second checks folder paths that Struktur builds
' from year, document type and the search name's first letter, and from an individual path
' template.
Imports System.IO
Imports System.Xml.Linq
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Docbox
Imports Quatero.Docbox.Allgemein
Imports Xunit

''' <summary>Documents handed to the Docbox archive (its auto-import folder) on the SQL Server stand-in.</summary>
Public Class DocboxTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' The process id in the folder name keeps concurrent test processes from sharing one import
    ''' folder.
    ''' </summary>
    Private ReadOnly AutoArchiv As String = Path.Combine(Path.GetTempPath(), "autoarchive" & Process.GetCurrentProcess().Id)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True
        Directory.CreateDirectory(AutoArchiv)
        RegistryInt.SaveSetting(RegistrySection.Basis, "Docbox_Aktiv", 1)
        ' The test later looks for its output in AutoArchiv, so the auto-import path setting has
        ' to name that same folder.
        VorgabeStr.SaveVorgabewert("Docbox_AutoArchivePfad", AutoArchiv, "")
    End Sub

    <Fact>
    Public Sub ADocumentFiledForACustomerCarriesTheKeywordItIsSearchedBy()
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = "Maler Huber"
        adr.Speichern()
        Dim pdf = Path.Combine(Path.GetTempPath(), "ELO_Lieferschein4711.pdf")
        File.WriteAllText(pdf, "%PDF")

        ' The source file carries the prefix ELO_, and the test expects the copy in the import
        ' folder to carry Doc_ in its place.
        Assert.True(New ArchivProvider().Archiviere_Debitor(pdf, adr.Nummer, 0, "P-7", "", #3/4/2025#, StrukturBase.DebitorDokumentenTyp.Lieferschein, "4711"))

        Assert.True(File.Exists(Path.Combine(AutoArchiv, "Doc_Lieferschein4711.pdf")))
        Dim auftrag = XDocument.Load(Path.Combine(AutoArchiv, "Doc_Lieferschein4711.aaxml")).Root
        ' The year comes from the date passed to Archiviere_Debitor, and the register M is the
        ' first letter of the search name "Maler Huber".
        Assert.Equal("/Quatero/2025/Debitoren/Lieferscheine/M", auftrag.Element("target-folder-path").Value)
        Assert.Equal("Lieferschein 4711 - " & adr.Nummer & " Maler Huber", auftrag.Element("target-document-name").Value)
        Dim gesucht As New DocboxDebitor With {.AdrKunde = adr, .DokumentTyp = StrukturBase.DebitorDokumentenTyp.Lieferschein, .DokumentTypNummer = "4711"}
        ' The project number comes first with the prefix "PNr-". The other two keywords are taken
        ' from a DocboxDebitor with the same type and number, so the test does not depend on how
        ' those keywords are formatted.
        Assert.Equal({"PNr-P-7", gesucht.Keyword_DokumentTypNummer, gesucht.Keyword_KdNr}, auftrag.Element("keywords").Elements("keyword").Select(Function(k) k.Value))
    End Sub

    <Fact>
    Public Sub FolderPathsFollowTheYearTypeAndNameLetter()
        Dim struktur As New Struktur("Archiv")
        Dim debitor As New DocboxDebitor With {.AdrKunde = New Adresse With {.SuchName = "1a Bau"}, .Datum = #1/2/2024#,
                                               .DokumentTyp = StrukturBase.DebitorDokumentenTyp.Mahnung}
        ' "1a Bau" starts with a digit, so no letter register applies and the path ends in
        ' REGISTER_SONSTIGE.
        Assert.Equal("/Archiv/2024/Debitoren/Mahnungen/" & Struktur.REGISTER_SONSTIGE, struktur.GetDebitorTargetFolderPath(debitor))
        debitor.DokumentTyp = StrukturBase.DebitorDokumentenTyp.Sonstiges
        ' The Sonstiges type gets no register level below its type folder.
        Assert.Equal("/Archiv/2024/Debitoren/Sonstiges", struktur.GetDebitorTargetFolderPath(debitor))
        debitor.IndividualTargetFolderPath = "Kunden/[ArchivJahr]/[AZ-Register]"
        debitor.AdrKunde.SuchName = "östlich"
        ' The template's placeholders become the year and the register letter, and a leading
        ' umlaut is kept and upper-cased, so "östlich" gives "Ö".
        Assert.Equal("/Archiv/Kunden/2024/Ö", struktur.GetDebitorTargetFolderPath(debitor))
    End Sub

End Class
