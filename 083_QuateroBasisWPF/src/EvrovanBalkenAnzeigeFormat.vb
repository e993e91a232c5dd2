''' <summary>
''' How EvrovanBalkenAnzeige writes its value: whole number, with decimals, or as a percentage.
''' </summary>
Public Enum EvrovanBalkenAnzeigeFormat
    Ganzzahl
    Nachkomma
    ProzentNach
End Enum
