''' <summary>
''' Payment types start at 1: Bar is 1 and EC is 2.
''' </summary>
Public Enum KasseZahlart
    Bar = 1
    EC = 2
End Enum
