Namespace Global.Belletra.Basis
    ''' <summary>Enumerations of the addresses the article parts read.</summary>
    Public NotInheritable Class AdressEnums
        ''' <summary>Which wholesaler's interface a supplier is ordered and asked through (its Barsortiment profile).</summary>
        Public Enum eBarsortimentProfil
            Keines = 0
            Koehler
            Bratavan_
            BratavanPhoneBestellung
            Umbreit
            Zeitfracht
            BuchButlerAPI
            InternesLager
        End Enum
    End Class
End Namespace
