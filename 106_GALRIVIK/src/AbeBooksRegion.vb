''' <summary>
''' Marketplace regions numbered explicitly from 0 to 5, with ZVAB as 5.
''' </summary>
Public Enum AbeBooksRegion
    Deutschland = 0
    Italien = 1
    Frankreich = 2
    USA = 3
    UK = 4
    ZVAB = 5
End Enum
