''' <summary>
''' Search settings and filters a subform exposes; StartSuche and SuchenStop are its only methods.
''' </summary>
Interface IArtikel_Suchen_Unterform
    Property HKZ As String
    Property SuchIndex As Integer
    Property NeuerSuchvorgang As Boolean
    Property DatenAufEinmalBereitstellen As Boolean
    Property Suchbegriff As String
    Property MakroNummer As String
    Property FreierSqlCode As String
    Property AnzahlArtikelInGrid As Integer
    Property ArtikelGridRefreshOhneSuche As Boolean
    Property Lager As Integer
    Property AlleHändler As Boolean
    Property EkPreiseAnzeigen As Boolean
    Property ErgebnisFiltern As Boolean
    Property MakroMengenMulti As Integer
    Property HKZ_Filter As String
    Property ArtikelNummer_Filter As String
    Property BestellNummer_Filter As String
    ''' <summary>
    ''' Price bounds are Double, while the other filter fields here are String or Boolean.
    ''' </summary>
    Property PreisVon_Filter As Double
    Property PreisBis_Filter As Double
    Property Kurztext_Filter As String
    Property Matchcode_Filter As String
    Property RabattGr_Filter As String
    Property WarenGruppe_Filter As String
    ''' <summary>
    ''' ID_ArtikelDeepLink is Long, unlike the Integer fields Lager, SuchIndex and
    ''' AnzahlArtikelInGrid.
    ''' </summary>
    Property ID_ArtikelDeepLink As Long
    Property OkBeiClick As Boolean
    Property Verkauft_Filter As Boolean
    Property Bestand_Filter As Boolean
    Property GridsInSuchfensterAktualisieren As GridsInSuchFenster
    Sub StartSuche()
    Sub SuchenStop()
End Interface

''' <summary>
''' The grids of the search window that a sub form refreshes (bit flags). The same enum as
''' ArtikelSuchFenster_Evrovan.GridsInSuchFenster of the Quatero article search, which this
''' program's own search window does not build on.
''' </summary>
Public Enum GridsInSuchFenster
    Artikel = 1
    Warengruppen = 2
    Händler = 4
    SuchFensterSpalten = Artikel Or Warengruppen Or Händler
    SuchFensterListe = Artikel
    SuchFensterEinzel = Artikel
    SuchFensterHändler = Artikel Or Händler
End Enum
