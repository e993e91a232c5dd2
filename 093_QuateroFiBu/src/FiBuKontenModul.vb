''' <summary>
''' Account module values: Debitor is 0, and Kreditor follows as 1.
''' </summary>
Public Enum FiBuKontenModul
    Debitor = 0
    Kreditor
End Enum
