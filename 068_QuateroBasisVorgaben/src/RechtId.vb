''' <summary>
''' The rights this part checks, by their number in the rights table (43: change settings).
''' </summary>
Public Enum RechtId
    VorgabeAendern = 43
End Enum
