' Declares what callers can ask the article base: an article's selling price, its calculated
' price, and whether goods receipts or stock bookings exist for it. The implementation is supplied
' elsewhere.
Namespace Global.Belletra.Basis.Interfaces
    ''' <summary>The price and booking questions the article base (BelleTra.Artikel.Allgemein.ArtikelBase) answers.</summary>
    Public Interface IBelletraArtikelAllgArtikelBase
        ''' <summary>
        ''' FürKundeNr defaults to Nothing, which for a Long is 0, so an omitted customer number and
        ''' customer 0 look identical to the implementer.
        ''' </summary>
        Function GetArtikelVK(Ident As Long, Optional CalcSonderpreis As Boolean = False, Optional NettoPreisBerechnen As Boolean = False, Optional VkFürOrganschaft As Boolean = False, Optional FürKundeNr As Long = Nothing, Optional PreisFürAnzahlArtikel As Double = 0, Optional isReservierungsModus As Boolean = False, Optional FürRechnung As Boolean = False, Optional LieferantNr_Preisbasis As Long = 0) As Double
        Function GetArtikel_VK_Kalkuliert(Artikelident As Long, Optional Preisgruppe As String = Nothing, Optional CalcSonderpreis As Boolean = False, Optional CalcFürAngebot As Boolean = False, Optional NettoPreisBerechnen As Boolean = False) As Double
        Function HasWareneingänge(Artikelident As Object) As Boolean
        Function HasBestandsbuchungen(Artikelident As Long) As Boolean
    End Interface
End Namespace
