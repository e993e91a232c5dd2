Namespace Global.BelleTra.Adressen.Allgemein
    ''' <summary>Which panel of the address input is open when an address is shown.</summary>
    Public Class AdrInput_SelEinAusBlenden
        Public Enum SelPanelOption
            SchnellSuche
        End Enum
    End Class
End Namespace
