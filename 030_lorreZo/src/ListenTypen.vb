''' <summary>
''' Which vouchers a voucher list prints. The cash desk names the same choices Both, Erledigt and
''' Offen.
''' </summary>
Public Enum GutscheinListenTyp
    alle = 0
    erledigte = 1
    offene = 2
    Gutscheine = 3
    Wertkartenforderungen = 4
    Both = alle
    Erledigt = erledigte
    Offen = offene
End Enum

''' <summary>Which down payments a down-payment list prints; the cash desk says Aktiv for open ones.</summary>
Public Enum AnzahlungsListenTyp
    alle = 0
    erledigte = 1
    offene = 2
    Erledigt = erledigte
    Aktiv = offene
End Enum

''' <summary>The layouts of a cash receipt; the number is the layout (Vorlage) number.</summary>
Public Enum KassenBelegeVorlage
    Bon = 1
    A4 = 2
    A5 = 3
    A6 = 4
    Bon58m = 5
    BonA4 = 6
    FachBuch = 7
    Quittung = 8
    Rechnung = 9
    EPSON_KÜHL = 10
    THERMO_Bon = 11
End Enum
