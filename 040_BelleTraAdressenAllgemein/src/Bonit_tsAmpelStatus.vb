''' <summary>
''' Four traffic-light states: Aus (0), then Grün, Gelb and Rot (1 to 3).
''' </summary>
Public Enum BonitätsAmpelStatus
    Aus = 0
    Grün = 1
    Gelb = 2
    Rot = 3
End Enum
