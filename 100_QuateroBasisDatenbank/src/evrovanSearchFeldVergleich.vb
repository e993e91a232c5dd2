''' <summary>
''' Comparison kinds a field search can use, numbered one through nine.
''' </summary>
Public Enum evrovanSearchFeldVergleich
    Enthält = 1
    Entspricht = 2
    FängtAnMit = 3
    EndetMit = 4
    EnthältNicht = 5
    Größer = 6
    GrößerGleich = 7
    Kleiner = 8
    KleinerGleich = 9
End Enum
