''' <summary>
''' Integer status codes: Neu is 1 and Erledigt is 2, while Alle is kept apart as -1.
''' </summary>
Public Enum SbAuftragStatus As Integer
    Alle = -1
    Neu = 1
    Erledigt = 2
End Enum
