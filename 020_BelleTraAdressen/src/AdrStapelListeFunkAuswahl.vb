''' <summary>
''' Batch-list actions numbered 0 to 7 in declaration order, so Serienbrief is 0 and Interessen is
''' 7.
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
End Enum
