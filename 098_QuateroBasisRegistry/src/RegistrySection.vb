''' <summary>
''' Every number is set explicitly, so adding a member never shifts existing ones. 38 to 79 are
''' unassigned, and later members start at 80.
''' </summary>
Public Enum RegistrySection
    Allgemein = 0
    Adressen = 1
    Artikel = 2
    Auftrag = 3
    Debitorenverwaltung = 4
    Fibu_Export = 5
    FiBuKonten = 6
    Kassenbuch = 7
    Kleinteile = 8
    Kreditorenverwaltung = 9
    Kundendienst = 10
    Navi = 11
    PIZ = 12
    Registry = 13
    SQLAttach = 14
    System = 15
    TabWidth = 16
    Terminplaner = 17
    WinPos = 18
    ZeitErf = 19
    MsgBox_Antworten = 20
    EvrovanControls = 21
    Statistik = 22
    LokaleSettings = 23
    Textverarbeitung = 24
    Tools = 25
    Mareon = 26
    Druckengine = 27
    Personal = 28
    Lieferanten = 29
    InfoSystem = 30
    Kasse = 31
    Bestellwesen = 32
    Werkzeugverwaltung = 33
    QuateroUpdate = 34
    ZUGFeRD = 35
    Bestellung = 36
    PreisSpiegel = 37
    Belletra_Abo = 80
    Belletra_Rechnung = 81
    FilialModul = 82
End Enum
