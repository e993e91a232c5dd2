''' <summary>
''' Describes a search subform that the article search window drives through properties and a few
''' methods. The properties carry the search input: the search term and full-text term, a macro
''' number, free SQL code, a maximum article count and a storage location. Many more properties hold
''' result filters by number, text, group and price or purchase-price range, along with display
''' switches such as showing purchase prices or sales figures. StartSuche and SuchenStop begin and
''' end a search, GridsLeerSetzen empties the result grids, and two functions return the search
''' level and article count read from the grid as strings.
''' </summary>
Friend Interface IArtikel_Suchen_Unterform
    Property HKZ As String
    Property SuchIndex As Integer
    Property NeuerSuchvorgang As Boolean
    Property SucheZurück As Boolean
    Property DatenAufEinmalBereitstellen As Boolean
    Property Suchbegriff As String
    Property VollTextSuchbegriff As String
    Property MakroNummer As String
    Property FreierSqlCode As String
    Property MaxAnzahlArtikel As Integer
    Property ArtikelGridRefreshOhneSuche As Boolean
    Property Lager As Integer
    Property AlleHändler As Boolean
    Property EkPreiseAnzeigen As Boolean
    Property ErgebnisFiltern As Boolean
    Property MakroMengenMulti As Integer
    Property HKZ_Filter As String
    Property ArtikelNummer_Filter As String
    Property BestellNummer_Filter As String
    Property PreisVon_Filter As Double
    Property PreisBis_Filter As Double
    Property EkVon_Filter As Double
    Property EKBis_Filter As Double
    Property WhereBedingung As String
    Property NurEinArtikelWählbar As Boolean
    Property VkZahlenAnzeigen As Boolean
    Property VonVkDatum As Date
    Property BisVkDatum As Date
    Property Kurztext_Filter As String
    Property Matchcode_Filter As String
    Property RabattGr_Filter As String
    Property WarenGruppe_Filter As String
    Property ID_ArtikelDeepLink As Long
    Property OkBeiClick As Boolean
    Property Verkauft_Filter As Boolean
    Property Bestand_Filter As Boolean
    Property GridsInSuchfensterAktualisieren As ArtikelSuchFenster_Evrovan.GridsInSuchFenster
    Property UGSID As Integer
    Property AsyncSuche As Boolean

    Sub StartSuche()
    Sub SuchenStop()
    Function SuchEbeneAusGridlesen() As String
    Function AnzahlArtikelAusGridlesen() As String
    Sub GridsLeerSetzen()
End Interface
