''' <summary>
''' What the article batch (ArtikelStapel) is opened for: lists, export, deleting, marking or
''' assigning values.
''' </summary>
Public Enum ArtikelStapelListeFunkAuswahl
    Listen = 0
    Export
    Löschen
    Markieren
    Zuweisen
End Enum
