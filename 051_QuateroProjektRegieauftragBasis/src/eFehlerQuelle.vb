''' <summary>
''' Bits of a line's InfoFlag in the exchange lists: the values that clsUGSSatz_A tests as plain
''' numbers (1 article not found, 2 no HKZ and number, 4 quantity not valid).
''' </summary>
<Flags>
Public Enum eFehlerQuelle
    ArtikelUngueltig = 1
    NichtGueltigeID = 2
    NichtGueltigeMenge = 4
End Enum
