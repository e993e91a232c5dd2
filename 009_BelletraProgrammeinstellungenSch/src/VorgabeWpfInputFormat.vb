''' <summary>
''' Input formats for settings fields. Members carry explicit numbers, so the values jump between
''' groups; for example, Betrag is 8 and Prozent is 10.
''' </summary>
Public Enum VorgabeWpfInputFormat
    Undefined
    Ganzzahl
    Datum
    DatumUndZeit
    Zeit
    Zeit_Sekunden
    Betrag = 8
    Prozent = 10
    Prozent_EineNachkommastelle
    Prozent_ZweiNachkommastellen
    Kommazahl_EineNachkommastellen = 20
    Kommazahl_ZweiNachkommastellen
    Kommazahl_DreiNachkommastellen = 21
    Kommazahl_VierNachkommastellen
End Enum
