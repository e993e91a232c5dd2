' Shared text values for search criteria: prefixes such as "ST=" or "AL>=" that tag each
' criterion, a "^" separator, format and category labels grouped by data source, source names, and
' a few module and file names. Every value is a Public module variable rather than a Const, so an
' assignment anywhere changes it for all code in the program. AlleKritPrefixe gathers most
' prefixes into one array for code that has to recognise them generically. Several values repeat,
' both among prefixes and among category labels, so code comparing by value cannot tell those
' fields apart.
Imports System.Web

Module SuchArt
    ''' <summary>
    ''' Each prefix ends in "=" except the two age bounds, which end in "&gt;=" and "&lt;=", so
    ''' appending a value gives a term such as "ST=Roman".
    ''' </summary>
    Public kritStichwort As String = "ST="
    Public kritAutor As String = "AU="
    Public kritArtist As String = "AR="
    Public kritVerlag As String = "VL="
    Public kritISBN As String = "IS="
    Public kritEAN As String = "EA="
    Public kritSchlagwort As String = "SW="
    Public kritReihe As String = "RE="
    Public kritReihenTitel As String = "RT="
    Public kritReihenkzl As String = "RK="
    Public kritWarengruppenindex As String = "WGI="
    Public kritWarengruppe As String = "WG="
    Public kritText As String = "TX="
    Public kritUmbreitnummer As String = "UN="
    Public kritUntertitel As String = "UT="
    Public kritSprache As String = "SP="
    Public kritSachgruppe As String = "SG="
    Public kritTitel As String = "TI="
    Public kritTeilschlagwort As String = "TS="
    ''' <summary>
    ''' AL&gt;= and AL&lt;= differ from the plain "AL=" used by kritAuslieferung and
    ''' kritAltersempfehlung only in the operator, so an exact match on the full prefix keeps the
    ''' bounds apart from those two.
    ''' </summary>
    Public kritAlter_von As String = "AL>="
    Public kritAlter_bis As String = "AL<="
    ''' <summary>
    ''' Holds "MS=", the same value as kritMassstab, so a term starting with MS= matches both
    ''' fields.
    ''' </summary>
    Public kritMeldeschlüssel As String = "MS="
    Public kritVolltext As String = "VT="
    Public KritZugangsdatumVonBis As String = "ZVB="
    Public kritWarengruppeVonBis As String = "WVB="
    Public kritTitelkategorisierung As String = "TK="
    Public kritTitelArt As String = "TA="
    Public kritStichwortPhonetisch As String = "STP="
    Public kritSprachschluessel As String = "SZ="
    Public KritSchlagwortkette As String = "SWK="
    Public kritProduktform As String = "PF="
    Public kritMassstab As String = "MS="
    Public kritLaenderkennschluessel As String = "LKS="
    Public kritKOENr As String = "KOE="
    Public kritKNVNr As String = "KNV="
    Public kritSchulbuchnummer As String = "SBN="
    Public kritEinschraenkung As String = "EI="
    Public kritEinband As String = "EB="
    Public kritDDCSachgruppe As String = "DDC="
    Public kritBand As String = "BA="
    Public kritBSBestellNr As String = "BS="
    Public kritAutorteile As String = "AUT="
    Public kritAutorPhonetisch As String = "AUP="
    ''' <summary>
    ''' Auslieferung and Altersempfehlung both hold "AL=", so matching on AL= alone cannot tell
    ''' which of the two was meant.
    ''' </summary>
    Public kritAuslieferung As String = "AL="
    Public kritAenderungsdatumVonBis As String = "AVB="
    Public kritAllgemeineSuche As String = "AS="
    Public kritAltersempfehlung As String = "AL="
    Public kritPreis As String = "PR="
    Public kritErscheinungsjahr As String = "EJ="
    Public kritSortierung As String = "SO="
    Public kritSortierRichtung As String = "SR="
    ''' <summary>
    ''' A single "^" with no trailing "=", unlike the prefixes, and it is not part of
    ''' AlleKritPrefixe.
    ''' </summary>
    Public trennzeichen As String = "^"
    Public kritEbookFormat As String = "EF="
    Public kritEbookKopierschutz As String = "EKS="
    Public kritEbookSalesPermission As String = "ESP="
    Public kritOrt As String = "ORT="
    Public kritSuchIndex As String = "SI="

    'GetArtikel2
    Public kritBrand As String = "BR="
    Public kritCity As String = "CI="
    Public kritComposer As String = "COM="
    Public kritConductor As String = "CON="
    Public kritKondition As String = "KO="
    Public kritManufacturer As String = "MA="
    Public kritMusicLabel As String = "ML="
    Public kritAudienceRating As String = "AUR="
    Public kritDirector As String = "DI="
    Public kritMusicFormat As String = "MF="
    Public kritFilmFormat As String = "FF="


    Public kritBesonderheiten As String = "BE="

    Public kritKundenNr As String = "KN="
    Public kritKundengruppe As String = "KG="

    Public kritArtikelNr As String = "AN="

    ''' <summary>
    ''' Module field initialisers run top to bottom, so this array must stay below every field it
    ''' lists; it copies their values at startup, and later assignments to those fields do not
    ''' change its entries. kritSchulbuchnummer, kritEbookFormat, kritEbookKopierschutz,
    ''' kritEbookSalesPermission, kritOrt and kritSuchIndex are not in it, and MS= and AL= each
    ''' appear twice.
    ''' </summary>
    Public AlleKritPrefixe As String() = {kritStichwort, kritAutor, kritArtist, kritVerlag, kritISBN, kritEAN,
                                          kritSchlagwort, kritReihe, kritReihenkzl, kritWarengruppenindex, kritWarengruppe, kritText,
                                          kritUmbreitnummer, kritUntertitel, kritSprache, kritSachgruppe, kritTitel, kritTeilschlagwort,
                                          kritAlter_von, kritAlter_bis, kritMeldeschlüssel, kritVolltext, KritZugangsdatumVonBis, kritWarengruppeVonBis,
                                          kritTitelkategorisierung, kritTitelArt, kritStichwortPhonetisch, kritSprachschluessel, KritSchlagwortkette, kritProduktform,
                                          kritMassstab, kritLaenderkennschluessel, kritKOENr, kritKNVNr, kritEinschraenkung, kritEinband, kritDDCSachgruppe, kritBand, kritBSBestellNr,
                                          kritAutorteile, kritAutorPhonetisch, kritAuslieferung, kritAenderungsdatumVonBis, kritAllgemeineSuche, kritAltersempfehlung, kritPreis,
                                          kritErscheinungsjahr, kritSortierung, kritSortierRichtung, kritBrand, kritCity, kritComposer, kritConductor, kritKondition, kritManufacturer, kritMusicLabel,
                                          kritAudienceRating, kritDirector, kritMusicFormat, kritFilmFormat, kritBesonderheiten, kritKundengruppe, kritKundenNr, kritArtikelNr, kritReihenTitel}

    ''' <summary>
    ''' Hardcover, Schulbücher, Hörbücher, Kalender, Software, Landkarten and Nonbooks recur under
    ''' more than one source group below, so the text alone does not reveal which group a label came
    ''' from.
    ''' </summary>
    Public kritHardcover As String = "Hardcover"
    Public kritTaschenbuch As String = "Taschenbuch"
    Public kritVLBAudioCD As String = "AudioCD"
    Public kritVLBKalender As String = "Kalender"
    Public kritVLBLandkarten As String = "Landkarten"
    Public kritVLBNonbooks As String = "Nonbooks"
    Public kritVLBSoftware As String = "Software"
    Public kritVLBZeitschriften As String = "Zeitschriften"
    Public kritVLBDigital As String = "Digital"
    Public kritVLBSchulbuecher As String = "Schulbücher"
    Public kritHoerbuch As String = "Hörbücher"
    Public kritDVD As String = "DVD"


    'IBU Formate
    Public kritLosblatt As String = "Losblatt"
    Public kritMicrofich As String = "Mikrofich"
    Public kritToncasetten As String = "Toncasetten"
    ''' <summary>
    ''' The value is spelled with k, while the field name and kritToncasetten use c; matching is by
    ''' value, so the value must be used exactly as it stands.
    ''' </summary>
    Public kritVideocasetten As String = "Videokasetten"

    'KNV
    Public kritKNVNovitaet As String = "Novität"
    Public kritKNVBuch As String = "Buch"
    Public kritKNVLieferbare As String = "Lieferbare"

    'Bratavan

    Public kritBratavanBuecher As String = "Bücher"
    Public kritBratavanTaschenbuecher As String = "Taschenbücher"
    Public kritBratavanHardcover As String = "Hardcover"
    Public kritBratavanSchulbuecher As String = "Schulbücher"
    Public kritBratavanAudioVideo As String = "Audio/Video"
    Public kritBratavanSoftware As String = "Software"
    Public kritBratavanHoerbuecher As String = "Hörbücher"
    Public kritBratavanKalender As String = "Kalender"
    Public kritBratavanLandkarten As String = "Landkarten"
    Public kritBratavanReisefuehrer As String = "Reiseführer"
    Public kritBratavanNovitäten As String = "Novitäten"
    Public kritBratavanInaktiv As String = "Inaktiv"


    'Umbreit
    Public kritUmbreitFremdsprachige As String = "Fremdsprachig"
    Public kritUmbreitSchulbuecher As String = "Schulbücher"
    Public kritUmbreitEBook As String = "EBooks"
    Public kritUmbreitDVDBluRay As String = "DVD/BluRay"
    Public kritUmbreitHoerbuecher As String = "Hörbücher"
    Public kritUmbreitKalender As String = "Kalender"
    Public kritUmbreitNoten As String = "Noten"
    Public kritUmbreitNonbooks As String = "Nonbooks"
    Public kritUmbreitSpiele As String = "Spiele"
    Public kritUmbreitKarten As String = "Karten"
    Public kritUmbreitMusikCD As String = "Musik-CD"


    ''' <summary>
    ''' Source names are compared by value, and the field name does not always match:
    ''' DB_BELLETRA_LIBRASANGEBOTE holds "DORDEREL".
    ''' </summary>
    Public DB_VLB As String = "VLB"
    Public DB_VLB_Schulbuch As String = "OSB"
    Public DB_UMBREIT As String = "Umbreit"
    Public DB_KNV As String = "KNV"
    Public DB_KNVBG As String = "KNVBG"
    Public DB_KOE As String = "Könemann"
    Public DB_Bratavan As String = "Bratavan"
    Public DB_Libras As String = "Libras"
    Public DB_AbeBooks As String = "AbeBooks"
    Public DB_AMAZON As String = "Amazon"
    Public DB_Booklooker As String = "Booklooker"
    Public DB_Buchfreund As String = "Buchfreund"
    Public DB_IBU As String = "IBU"
    Public DB_BELLETRA_GESUCHE As String = "BELLETRA_GESUCHE"
    Public DB_BELLETRA_LIBRASANGEBOTE As String = "DORDEREL"
    Public DB_BELLETRA_ANGEBOTE As String = "BELLETRA_ANGEBOTE"

    Public kritPhoneticTrennzeichen As String = "?"

    ''' <summary>
    ''' Ends in an empty field-keywords parameter, so the search words are appended directly; they
    ''' must already be URL-encoded, or spaces and &amp; will break the query.
    ''' </summary>
    Public AmazonKeywordSearchURL As String = "http://www.amazon.de/s/ref=nb_sb_ss_i_0_13?__mk_de_DE=%C5M%C5Z%D5%D1&url=search-alias%3Daps&field-keywords="

    'Module Konstanten
    Public const_module_Kundenverwaltung As String = "KUNDENVERWALTUNG"

    Public const_FeatureFileName As String = "GALRIVIK.FEATURES"


End Module
