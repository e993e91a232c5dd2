''' <summary>
''' Data type selector with implicit values from TypInteger as 0 to TypDate as 7.
''' </summary>
Public Enum UtilDatentyp
    TypInteger
    TypLong
    TypSmallInt
    TypByte
    TypDecimal
    TypDouble
    TypString
    TypDate
End Enum
