''' <summary>
''' The function a batch window opens with. Implicit values run in order, so a new member goes last.
''' </summary>
Public Enum AdrStapelListeFunkAuswahl
    Serienbrief = 0
    Word
    Listen
    Export
    Löschen
    Markieren
    Zuweisen
    Interessen
    AdressenSuchen
End Enum
