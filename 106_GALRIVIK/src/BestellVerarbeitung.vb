''' <summary>
''' Two processing choices: Rechnung is 0 and Lieferschein is 1.
''' </summary>
Public Enum BestellVerarbeitung
    Rechnung
    Lieferschein
End Enum
