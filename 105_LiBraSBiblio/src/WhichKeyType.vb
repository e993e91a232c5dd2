''' <summary>
''' What kind of key WhichKey recognises in an entry. EAN, ISBN and ISBN13 are the names the
''' formatting routines compare with: a 13-digit key with the book prefix 978/979 is eIsISSN10.
''' </summary>
Public Enum WhichKeyType
    eIsUnknown = 0
    eIsName
    eIsEAN
    eIsISBN
    eIsISSN
    eIsISSN10
    eIsGESIAT
    eIsArtikelnummer
    eIsEigeneArtikelnummer
    eIsSeriennummer
    eIsReservierungsnummer
    eIsLagerreservierungsnummer
    eIsWarengruppe
    eIsBarsortiment
    EAN = eIsEAN
    ISBN = eIsISBN
    ISBN13 = eIsISSN10
End Enum
