''' <summary>
''' Assigns fixed integer codes to the object types, with Alle as 0.
''' </summary>
Public Enum tpObjekttypId
    [Alle] = 0
    [Monteur] = 1
    [Werkzeug] = 2
    [Fahrzeug] = 3
    [Gruppe] = 4
    [Projekt] = 5
End Enum
