''' <summary>
''' Personal is 4, the group written as a literal in AktiveMitarbeiterAbmelden.
''' </summary>
Public Enum AdrGruppe
    Alle = -1
    ''' <summary>
    ''' Versandanschrift
    ''' </summary>
    Kunde = 1
    ''' <summary>
    ''' Bestellanschrift
    ''' </summary>
    Lieferant = 3
    Personal = 4
End Enum
