''' <summary>
''' The program's booking kinds of a creditor booking (twin of DebitorEvrovanKonto). Bookings and
''' the FiBu account assignment (FiBu_Konten_Zuordnung.AccessKey) store the member's name.
''' </summary>
Public Enum KreditorEvrovanKonto
    Eingangsrechnung = 0
    KPL
    VER
    Kosten
    Gutschrift
    GSS
    GSV
    VerbuchteGutschrift
    Gutschriftverbuchung
    Ausgaenge
    Zahlungsausgang
    Skonto
    Minderung
    ZahlungsSkonto
    ZahlungsMinderung
End Enum
