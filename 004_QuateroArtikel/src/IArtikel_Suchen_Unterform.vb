''' <summary>
''' Declares the settings and actions a search subform exposes to its host: a search term, macro
''' number and free SQL text, several text filters, price and purchase-price ranges, a sales date
''' range, a WHERE condition, a result limit, and flags for display, filtering and selecting a
''' single item. StartSuche and SuchenStop start and halt a search, and SuchEbeneAusGridlesen
''' returns a string taken from a grid. The interface fixes no order of calls; that is left to each
''' implementation.
''' </summary>
Interface IArtikel_Suchen_Unterform

    Property HKZ() As String
    Property SuchIndex() As Integer 'SuchIndex
    Property NeuerSuchvorgang() As Boolean
    Property SucheZurück() As Boolean
    Property DatenAufEinmalBereitstellen As Boolean

    Property Suchbegriff() As String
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

    Property VonVkDatum As DateTime
    Property BisVkDatum As DateTime

    Property Kurztext_Filter As String
    Property Matchcode_Filter As String
    Property RabattGr_Filter As String
    Property WarenGruppe_Filter As String

    Property ID_ArtikelDeepLink As Long

    Property OkBeiClick As Boolean


    Property Verkauft_Filter As Boolean
    Property Bestand_Filter As Boolean

    Property GridsInSuchfensterAktualisieren As ArtikelSuche.ArtikelSuchFenster_Evrovan.GridsInSuchFenster

    Sub StartSuche()
    Sub SuchenStop()

    Function SuchEbeneAusGridlesen() As String
  
End Interface
