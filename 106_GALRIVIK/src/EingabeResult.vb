''' <summary>
''' Results start at 1, so the default value 0 has no name.
''' </summary>
Public Enum EingabeResult
    OK = 1
    Cancel = 2
    Parking = 3
End Enum
