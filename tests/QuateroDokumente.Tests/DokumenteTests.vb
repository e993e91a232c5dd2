' Tests that file documents through Buchen and find them again through Datenabfragen. NeueAdresse
' creates a customer address in Ulm for documents to be linked to. Buchen writes a small PDF to
' the temp folder and files it in one EinzelneDokumenteBuchen call, with one address link and the
' keyword "Dach". Suchen fills a Datenabfragen from optional filters and returns only each row's
' description. The first test reads a filed document back with its address columns and finds its
' record again by the stored path. The second checks word and fuzzy search, the address and
' project filters, and the standard-document join.
Imports System.IO
Imports Quatero.Adressen.Allgemein
Imports Quatero.Dokumente
Imports Quatero.Dokumente.Daten.Sätze
Imports Xunit

''' <summary>Documents filed (Buchen) and found again (Datenabfragen) on the SQL Server stand-in.</summary>
Public Class DokumenteTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True
    End Sub

    Private Shared Function NeueAdresse(suchName As String) As Adresse
        Dim adr As New Adresse With {.Gruppe = AdrGruppe.Kunde}
        ' The blank record is created first. The search name and town set afterwards are only
        ' written by Speichern.
        Assert.True(adr.AnlegenLeerSatz())
        adr.SuchName = suchName
        adr.Ort = "Ulm"
        adr.Speichern()
        Return adr
    End Function

    Private Shared Sub Buchen(adrNummer As Integer, beschreibung As String, projektNr As String, Optional standard As Boolean = False)
        ' Spaces become underscores so the description gives the file name. Two calls with the
        ' same description would write the same temp file.
        Dim datei = Path.Combine(Path.GetTempPath(), beschreibung.Replace(" ", "_") & ".pdf")
        File.WriteAllText(datei, "%PDF")
        Dim buchung As New Buchen
        buchung.colDokumente.Add(New Dokumente_Verarbeiten With {.PfadMitDatei = datei, .Beschreibung = beschreibung, .ProjektNr = projektNr,
                                                                .Programmteil = Dokumente.Programmteile.Projektauftrag, .Standard = standard})
        buchung.colAdressen.Add(New Dokumente_Adressen With {.AdressGrp = AdrGruppe.Kunde, .AdressNr = adrNummer})
        buchung.colSchlagworte.Add(New Dokumente_Schlagworte_Link With {.Bezeichnung = "Dach"})
        Assert.True(buchung.EinzelneDokumenteBuchen(""))
    End Sub

    ''' <summary>
    ''' An address of -1 leaves addresses unfiltered, as the term-only search below returns
    ''' documents of both addresses.
    ''' </summary>
    Private Shared Function Suchen(Optional adrNummer As Integer = -1, Optional suchbegriff As String = "", Optional unscharf As Boolean = False,
                                   Optional projektNr As String = "", Optional standardJoin As Boolean = False) As String()
        Dim abfrage As New Datenabfragen With {.Filter_AdresseNr = adrNummer, .Suchbegriff = suchbegriff, .UnscharfeSuche = unscharf,
                                               .Filter_ProjektNummer = projektNr, .StandardDokumenteJoin = standardJoin}
        ' Only the descriptions are returned, in the rows' order, so assertions compare plain
        ' string arrays.
        Return abfrage.GetDokumente().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Beschreibung"))).ToArray()
    End Function

    <Fact>
    Public Sub ADocumentFiledForAnAddressAndOrderIsFoundAgain()
        Dim adr = NeueAdresse("Dachdecker Roth")
        Buchen(adr.Nummer, "Rechnung Dachrinne", "P-100")

        Dim dt = New Datenabfragen With {.Filter_AdresseNr = adr.Nummer}.GetDokumente()
        ' Single fails on more than one row. The address is new, so this document must be its only
        ' one.
        Dim zeile = dt.Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Rechnung Dachrinne", "Dachdecker Roth", "Ulm", "P-100", CStr(adr.Nummer)},
                     {CStr(zeile("Beschreibung")), CStr(zeile("Suchname")), CStr(zeile("Ort")), CStr(zeile("ProjektNr")), CStr(zeile("AdressNr"))})
        Assert.Equal({"Rechnung Dachrinne"}, Suchen(projektNr:="P-100"))

        ' The list finds the record behind a file by its stored path, as VerzeichnisListe does.
        Dim dok As New Dokumente_Verarbeiten With {.IN_IndividuellesWHERE = "PfadMitDatei='" & Replace(CStr(zeile("PfadMitDatei")), "'", "''") & "'"}
        Assert.True(dok.Lesen())
        Assert.Equal(CInt(zeile("ID")), dok.ID)
        ' The stored path is resolved through GetPfad_FromDollarDaten before the file on disk is
        ' checked.
        Assert.True(File.Exists(Daten.Tools.GetPfad_FromDollarDaten(dok.PfadMitDatei)))
    End Sub

    <Fact>
    Public Sub SearchTermsFiltersAndStandardDocumentsNarrowTheList()
        Dim adr = NeueAdresse("Gärtnerei Blum")
        Dim andere = NeueAdresse("Schreinerei Kurz")
        Buchen(adr.Nummer, "Angebot Hecke", "P-200")
        Buchen(andere.Nummer, "Angebot Zaun", "P-201")
        ' The standard document belongs to the other address and has no project, so only the join
        ' can bring it into the first address's list.
        Buchen(andere.Nummer, "AGB Vorlage", "", standard:=True)

        ' Each word must occur: at a word's start, or anywhere when the search is fuzzy.
        Assert.Equal({"Angebot Hecke"}, Suchen(adr.Nummer, "angeb hecke"))
        ' "ecke" occurs only inside "Hecke", not at a word's start, so the strict search finds
        ' nothing.
        Assert.Empty(Suchen(adr.Nummer, "ecke"))
        Assert.Equal({"Angebot Hecke"}, Suchen(adr.Nummer, "ecke", unscharf:=True))
        ' With no address filter, both "Angebot" documents match, but "AGB Vorlage" does not.
        Assert.Equal({"Angebot Hecke", "Angebot Zaun"}, Suchen(suchbegriff:="Angebot"))
        ' Standard documents come only with the join, whatever the other filters say.
        Assert.Equal({"AGB Vorlage", "Angebot Hecke"}, Suchen(adr.Nummer, standardJoin:=True))
    End Sub

End Class
