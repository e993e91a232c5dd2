''' <summary>
''' How the creditors' open-item list is grouped (values as in the search macros' choice list).
''' </summary>
Public Enum KrediGruppierung
    Lieferant = 0
    alsRechnung = 2
End Enum
