''' <summary>
''' Funktionsauswahlmöglichkeiten
''' </summary>
Public Enum KDStapelListeFunkAuswahl
    ''' <summary>
    ''' These members have no explicit values, so they count up from 0 here to 8.
    ''' </summary>
    Serienbrief
    Word
    Listen
    Export
    Regie
    Markieren
    EinsätzeZeiten
    UGS
    Fälligkeiten
End Enum
