'NICHT ÄNDERN ! DIESES ENUM WIRD ÜBER STRINGS IN EINSTELLUNGEN GESPEICHERT !
Public Enum ArtikelNrTyp
    ''' <summary>
    ''' Undefiniert is -1, but an unset variable of this enum holds 0, which is ISBN, not
    ''' Undefiniert.
    ''' </summary>
    Undefiniert = -1
    ISBN = 0
    EAN = 1
    KNV = 2
    Bratavan = 3
    Umbreit = 4
End Enum


''' <summary>
''' Transfer modes are numbered explicitly from 0 to 2.
''' </summary>
Public Enum Bestellmodus
    WarenkorbUebertragen = 0
    ArtikelAusListeUebertragen = 1
    MitFrage = 2
End Enum


''' <summary>
''' Modes are numbered explicitly from 0 to 4, and the default value 0 is Spalten.
''' </summary>
Public Enum MaskenModus
    Spalten = 0       'frei konfigurierte Tabelle von Feldern
    Liste = 1         ' die druckähnliche LiGrid
    Einzel = 2        ' die Einzelmaske
    Cover = 3         ' Coversuche
    StartPage = 4     ' Hauptbildschirm (Suche-Order-Stock)
End Enum

Public Enum ArtikelFilterOption
    Titel
    Verlag
    Autor

End Enum


''' <summary>
''' Each member names a sort key, and no member gives an ascending or descending order.
''' </summary>
Public Enum CoverSortDirection
    ArtikelIdent
    ISBN
    Preis
    Verlag
    Titel
    Autor
End Enum


''' <summary>
''' An unset variable of this enum holds 0, which is Admin.
''' </summary>
Public Enum Benutzergruppenmodus
    Admin
    Eingeschraenkt
    Kunde
End Enum

'Wenn User in "Bestellen->Barsortiment" einen neuen Artikel manuell eingibt.
Public Enum BestellenBeiBarsortiment
    Könemann
    Bratavan
    Umbreit
    KNV
    IBU
    Buchfreund
    ''' <summary>
    ''' NOTDEFINED is 6, not 0, so an unset variable reads as Könemann.
    ''' </summary>
    NOTDEFINED
    ''' <summary>
    ''' Both _Verlag members come after NOTDEFINED and take the values 7 and 8.
    ''' </summary>
    Könemann_Verlag
    Bratavan_Verlag
End Enum


Public Enum CryptArt
    Encrypt
    Decrypt
End Enum


''' <summary>
''' Nie is 3, so the default value 0 means Tag.
''' </summary>
Public Enum AutomatischesUpdateNach
    Tag
    Woche
    Monat
    Nie
End Enum

Public Enum ArtikelImportFormat
    KNV
    BWA
    XML
    CSV

End Enum

Public Enum ArtikelImportTyp
    Filebased
    Clipboard
End Enum


''' <summary>
''' keine is 0, so an unset condition means no special condition.
''' </summary>
Public Enum Bestellkondition
    keine
    Remissionsrecht
    Schulbuchauftrag
    Kommission
    NichtParken
    PermanenteFaktur

End Enum

Public Enum BestellungSendenResult
    BestellungOK
    BestellungAbgebrochen
    NichtAllesLieferbar
End Enum


Public Enum BestellbuchSuchWert
    Vormerkungen
    Lagerbestellungen
End Enum


Public Enum Listendruck
    Vormerker
    Verlagsbestellungen
    Lagerbestellungen
    KundenreservierungenViaName
End Enum


Public Enum DatumArt
    Year
    Datum
End Enum


Public Enum AppStatus
    Inaktiv
    demo
    Vollversion
End Enum


Public Enum BundleLeistungsArt
    Warenlieferung
    Dienstleitung
    Gutschein
End Enum


Public Enum BestelldatenSichtbar
    eingeblendet
    ausgeblendet
End Enum


Public Enum BestellPosEditMode
    Standard
    Edit
    Schnellerfassung
End Enum


''' <summary>
''' Results start at 1, so the default value 0 matches no outcome.
''' </summary>
Public Enum ABPrintResult
    Printed = 1
    PDF = 2
    Abort = 3
End Enum

''' <summary>
''' Sources are numbered explicitly from 0 to 13, and Umbreit is 0.
''' </summary>
Public Enum FilterModus
    Umbreit = 0
    Bratavan = 1
    VLB = 2
    KNV = 3
    KOE = 4
    Allgemein = 5
    Libras = 6
    AbeBooks = 7
    AMAZON = 8
    Booklooker = 9
    Buchfreund = 10
    BelletraWebserviceAngebote = 11
    BelletraWebserviceGesuche = 12
    BelletraWebserviceBelletra = 13
End Enum

Public Enum BestellenEditMode
    AllesEditieren
    BarsortimentAuswahlBlockieren
End Enum
