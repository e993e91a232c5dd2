''' <summary>
''' ALL is 0, and the modules after it take the values 1 to 8.
''' </summary>
Public Enum LOGMODUL
    ALL = 0
    ADRESSEN
    BIBLIO
    EXPORT
    IMPORT
    ORDER
    SQL
    NOTIZZETTEL
    WARENKORB
End Enum
