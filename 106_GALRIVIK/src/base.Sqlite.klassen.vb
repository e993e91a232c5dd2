''' <summary>
''' Numbers four SQLite databases 0 to 3 in declaration order, while FAIL stands apart at 10.
''' </summary>
Public Enum SQLITEDB
    ORDER
    ADRESSEN
    KASSE
    LOG
    FAIL = 10
End Enum
