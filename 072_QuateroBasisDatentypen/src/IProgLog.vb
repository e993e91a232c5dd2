''' <summary>
''' Defines the module codes and severity levels that tag a log entry, and the logging contract that
''' takes them. The module codes are explicit numbers and, as the note at the end says, must stay in
''' step with a database table of programs and with the Log_Module table.
''' </summary>
Public Enum BaseProgLogEvrovanModul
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
    Terminplaner = 14
    ZeitErf = 15
    Statistik = 16
    Briefprogramm = 17
    Tools = 18
    Mareon = 19
    Druckengine = 20
    ABA_Online = 21
    Quatero_Cloud = 22
    Kasse = 23
    ZUGFeRD = 24
    ZUGFeRD_Abrufdienst = 25
    Werkzeugverwaltung = 26
    Bestellwesen = 27
    MobZeitErf = 28
    StammdatenAbgleich_Dienst = 29
    'Achtung Synchronisation mit Quatero.Datenbanktabellen.tblSoftwareProgramme
    'Ausserdem die Tabelle Log_Module befüllen
End Enum

''' <summary>
''' Zero means no severity has been assigned.
''' </summary>
Public Enum BaseProgLogWichtigkeit
    nicht_zugewiesen = 0
    unkritisch = 1
    kritisch = 2
    sehr_kritisch = 3
End Enum
Public Interface IProgLog
    Overloads Sub Anlegen(ByVal Modul As BaseProgLogEvrovanModul, ByVal Beschreibung As String)
    Overloads Sub Anlegen(ByVal Modul As BaseProgLogEvrovanModul, ByVal Beschreibung As String, ByVal Wichtigkeit As BaseProgLogWichtigkeit)
End Interface
