''' <summary>
''' A single receipt type, Bon, with the value 1, so 0 has no name.
''' </summary>
Public Enum KasseBelegArt
    Bon = 1
End Enum
