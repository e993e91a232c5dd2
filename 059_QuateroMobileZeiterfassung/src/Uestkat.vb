''' <summary>
''' Numbers overtime categories: Normal is 0, and Ü1 to Ü4 are 1 to 4.
''' </summary>
Public Enum Uestkat
    Normal = 0
    Ü1 = 1
    Ü2 = 2
    Ü3 = 3
    Ü4 = 4
End Enum
