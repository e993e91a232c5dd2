''' <summary>
''' Three hint levels: Ok is 0, Vorsicht is 1 and Bad is 2.
''' </summary>
Public Enum HinweisTyp
    Ok
    Vorsicht
    Bad
End Enum
