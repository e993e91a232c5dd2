Namespace Global.Belletra.Basis
    ''' <summary>Enumerations of the register (Kasse) the Belletra parts share.</summary>
    Public NotInheritable Class KasseEnums
        ''' <summary>How a receipt was paid (KassenZahlungen.ZahlungsArt); 0 is cash, as the register writes it.</summary>
        Public Enum eZahlungsArten
            Bar = 0
            ECKartenzahlung
            Kreditkartenzahlung
            Gutschein
            Ratenzahlung
            GuthabenKarte
            ECKartenzahlung2
            Fibuzahlung1
            Frei1
            Frei2
        End Enum
    End Class
End Namespace
