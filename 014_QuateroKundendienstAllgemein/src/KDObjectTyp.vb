''' <summary>
''' Integer codes 1 to 10 for object kinds; none is 0, an unset variable's default.
''' </summary>
Public Enum KDObjectTyp As Integer
    Adresse = 1
    Beschreibung = 2
    Messwerte = 3
    Fälligkeiten = 4
    Vertrag = 5
    Positionen = 6
    Hyperlinks = 7
    Checkliste = 8
    Bilder = 9
    IndividuelleCheckliste = 10
End Enum
