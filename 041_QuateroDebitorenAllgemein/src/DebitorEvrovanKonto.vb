''' <summary>
''' Numbers nineteen members consecutively from Schlussrechnung at 0 to ZahlungAusfall at 18, so
''' inserting one shifts every later value.
''' </summary>
Public Enum DebitorEvrovanKonto
    Schlussrechnung = 0
    Abschlagrechnung
    Gutschrift
    Zahlungseingang
    Skonto
    Minderung
    VerbuchteGutschrift
    Gutschriftverbuchung
    Mahngebühr
    Gewährleistung
    Bürgschaft
    Sicherheit
    Lohn
    Material
    Wartung
    Sonderwartung
    Fremdleistung
    Aufwendungsersatz
    ZahlungAusfall
End Enum
