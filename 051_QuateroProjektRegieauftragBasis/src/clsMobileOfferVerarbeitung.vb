' Adjusts the project-data import for mobile offers by overriding its hooks and adding its own
' article lookup. Long texts arrive with HTML line breaks, and supplier IDs of up to four
' characters become the dealer code of a position. The article search keeps one Suche object and
' the customer address number given to the constructor. It can return sub-articles, file links and
' raw-material data through ByRef collections.
Option Compare Text
Imports System.Runtime.InteropServices.Marshal

Public Class clsMobileOfferVerarbeitung
    Inherits clsOpenProjectDataVerarbeitung


    ''' <summary>
    ''' Existing CR and LF become spaces first, so only &lt;br/&gt; and &lt;br&gt; end up as CRLF,
    ''' e.g. "A" LF "B&lt;br&gt;C" becomes "A B", CRLF, "C".
    ''' </summary>
    Protected Overrides Function FormatLangtextFuerDB(ByVal S As String) As String
        If S <> "" Then
            Return S.Replace(Chr(13), " ").Replace(Chr(10), " ").Replace("<br/>", Chr(13) & Chr(10)).Replace("<br>", Chr(13) & Chr(10))
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' IDs that are empty or longer than four characters leave HKZ unchanged.
    ''' </summary>
    Protected Overrides Sub SUPPLIERIDZuweisen(ByVal SuppID As String, ByVal ParentPos As clsBaseProjektRegiePosition)
        If SuppID.Length > 0 AndAlso SuppID.Length <= 4 Then ParentPos.HKZ = SuppID
    End Sub
    Protected Overrides Sub BeforePositionenInsert(ByVal PCol As System.Collections.ObjectModel.Collection(Of clsBaseProjektRegiePosition))

    End Sub
    ''' <summary>
    ''' Reused by every lookup, including the per-dealer retries.
    ''' </summary>
    Private AktArtSuche As Artikel.Suchen.Suche
    Private intAdrNrKunde As Integer

    ''' <summary>
    ''' Only an exact HKZ and order-number hit counts, and on a miss every dealer is tried once
    ''' without further fallback. Raw materials are always read, and copper is included only when
    ''' raw materials are not being calculated. On a hit, each ByRef collection is replaced only if
    ''' the search supplied it. The retries use the target collection's RohstoffeKalkulieren
    ''' setting.
    ''' </summary>
    Public Overloads Function ArtikelBestellNrSuchen(ByVal HKZ As String, ByVal BestNr As String, ByVal LangtextLesen As Boolean, ByVal AlleHKZFallsNichtGefunden As Boolean, ByVal RohstoffeKalkulieren As Boolean, Optional ByRef ColUArtikel As Collection = Nothing, Optional ByRef ColDateilinks As Collection = Nothing, Optional ByRef ColDELNotierungen As Collection = Nothing) As Artikel.Daten.Sätze.ArtikelSuchSatz
        If AktArtSuche Is Nothing Then AktArtSuche = New Quatero.Artikel.Suchen.Suche
        AktArtSuche.AufrufVonModul = Quatero.Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Projekt
        AktArtSuche.HKZ = HKZ
        AktArtSuche.SuchIndex = Quatero.Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
        AktArtSuche.LangTextLesen = LangtextLesen
        AktArtSuche.Suchbegriff = BestNr.Trim
        AktArtSuche.Suchart = Quatero.Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Naechster
        AktArtSuche.PreisPerBeruecksichtigen = True
        AktArtSuche.RohstoffeLesen = True
        AktArtSuche.MitKupfer = Not RohstoffeKalkulieren
        AktArtSuche.AdrNummer = intAdrNrKunde
        AktArtSuche.StartSatzSuche(False)
        If Not AktArtSuche.ArtikelSatz Is Nothing AndAlso AktArtSuche.AnzahlSaetze > 0 AndAlso AktArtSuche.ArtikelSatz.HKZ = HKZ AndAlso AktArtSuche.ArtikelSatz.BestellNr = BestNr Then
            If Not AktArtSuche.UnterArtikel Is Nothing Then ColUArtikel = AktArtSuche.UnterArtikel.colUnterArtikel
            If Not AktArtSuche.DateiLinks Is Nothing Then ColDateilinks = AktArtSuche.DateiLinks.colArtikel_Bilder
            If Not AktArtSuche.Rohstoffe Is Nothing Then ColDELNotierungen = AktArtSuche.Rohstoffe.colArtikel_Rohstoffe
            Return AktArtSuche.ArtikelSatz
        Else
            If AlleHKZFallsNichtGefunden = True Then
                Dim T As New Quatero.Basis.DataSets.tblHaendlerTableAdapters.HändlerTableAdapter
                Dim D As Quatero.Basis.DataSets.tblHaendler.HändlerDataTable = T.GetData
                For Each dr As Quatero.Basis.DataSets.tblHaendler.HändlerRow In D.Rows
                    Dim Art As Artikel.Daten.Sätze.ArtikelSuchSatz = ArtikelBestellNrSuchen(dr.Nummer, BestNr, LangtextLesen, False, objZielCol.RohstoffeKalkulieren, ColUArtikel, ColDateilinks, ColDELNotierungen)
                    If Not Art Is Nothing Then Return Art
                Next
            End If
            Return Nothing
        End If
    End Function


    Public Sub New(ByVal AdrNrKunde As Integer, ByVal Ziel As IProjektRegiePositionCollection)
        MyBase.New(Ziel)
        intAdrNrKunde = AdrNrKunde
    End Sub

End Class
