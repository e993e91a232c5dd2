''' <summary>
''' Countries numbered 0 to 4, the same numbers AbeBooksRegion uses for them.
''' </summary>
Public Enum AmazonRegion
    Deutschland = 0
    Italien = 1
    Frankreich = 2
    USA = 3
    UK = 4
End Enum
