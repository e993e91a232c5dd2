Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables
    ''' <summary>The article settings the article parts (BelleTra.Artikel.Allgemein) read, under their own names in the settings table.</summary>
    Partial Public NotInheritable Class GlobalVar
        ''' <summary>The register refreshes an article from the online catalogue when it is scanned.</summary>
        Public Shared ReadOnly Property Kasse_ArtikelBeimScannenAktualisieren As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Kasse_ArtikelBeimScannenAktualisieren", False)
            End Get
        End Property
        ''' <summary>The main supplier of an article (Artikel_Einkauf) is the preferred supplier.</summary>
        Public Shared ReadOnly Property Adressen_HauptlieferantAlsWunschlieferantNehmen As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Adressen_HauptlieferantAlsWunschlieferantNehmen", False)
            End Get
        End Property
        ''' <summary>The price group used for the calculated sales price when none is given.</summary>
        Public Shared ReadOnly Property Artikel_DefaultKalkGruppe As String
            Get
                Return VorgabeStr.GetVorgabewert("Artikel_DefaultKalkGruppe", "")
            End Get
        End Property
        ''' <summary>The supplier address taken for a publisher not found by the ISBN prefix.</summary>
        Public Shared ReadOnly Property AdrNr_UnbekannterVerlag As Integer
            Get
                Return VorgabeInt.GetVorgabewert("AdrNr_UnbekannterVerlag", 0)
            End Get
        End Property
        ''' <summary>Address numbers of further wholesalers; -1 while one is not set up.</summary>
        Public Shared ReadOnly Property Umbreit_AdressNr As Integer
            Get
                Return VorgabeInt.GetVorgabewert("Umbreit_AdressNr", -1)
            End Get
        End Property
        Public Shared ReadOnly Property Zeitfracht_AdressNr As Integer
            Get
                Return VorgabeInt.GetVorgabewert("Zeitfracht_AdressNr", -1)
            End Get
        End Property
        Public Shared ReadOnly Property KOE_AdressNr As Integer
            Get
                Return VorgabeInt.GetVorgabewert("KOE_AdressNr", -1)
            End Get
        End Property
        Public Shared ReadOnly Property Anabel_AdressNr As Integer
            Get
                Return VorgabeInt.GetVorgabewert("Anabel_AdressNr", -1)
            End Get
        End Property
        Public Shared ReadOnly Property Buchbutler_AdressNr As Integer
            Get
                Return VorgabeInt.GetVorgabewert("Buchbutler_AdressNr", -1)
            End Get
        End Property
        ''' <summary>Stock of Bratavan titles is asked through Bratavan's phone order interface.</summary>
        Public Shared Property Bratavan_SofortbestellungAPI_Aktiv As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Bratavan_SofortbestellungAPI_Aktiv", False)
            End Get
            Set(value As Boolean)
                VorgabeBool.SaveVorgabewert("Bratavan_SofortbestellungAPI_Aktiv", value)
            End Set
        End Property
        ''' <summary>The order book runs as the .NET part (it is told of changed articles).</summary>
        Public Shared ReadOnly Property DotNetAktiv_Bestellbuch As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("DotNetAktiv_Bestellbuch", False)
            End Get
        End Property
    End Class
End Namespace
