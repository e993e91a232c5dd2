''' <summary>
''' Address group codes: Alle is -1 as a catch-all, and the others are 1, 3 and 4, with no member
''' valued 2.
''' </summary>
Public Enum AdrGruppe
    Alle = -1
    Kunde = 1
    Lieferant = 3
    Personal = 4
End Enum
