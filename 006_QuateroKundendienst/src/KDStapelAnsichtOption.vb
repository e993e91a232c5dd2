''' <summary>
''' Names three view choices, with Standard at -1 apart from Eingrenzung and Stapel.
''' </summary>
Public Enum KDStapelAnsichtOption
    Standard = -1
    Eingrenzung = 0
    Stapel = 1
End Enum
