''' <summary>
''' Defines the match ratings ordered from Alle through OK to NichtGefunden.
''' </summary>
Public Class Funktionen
    Enum enumPositionStatus
        Alle
        OK
        Wahrscheinlich
        Unsicher
        NichtGefunden
    End Enum
End Class
