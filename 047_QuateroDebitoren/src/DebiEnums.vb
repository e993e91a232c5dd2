' The option types of the debtors' filters, views and print lists, which the files use and no file
' declares. The values of the filter options are the ones the selection windows' combo boxes give
' (DebiVerwStapelEingrenzung) and are handed to the stored procedures as they are.

Public Enum DebiFilterBankeinzug
    Alle = 0
    MitBankeinzug = 1
    OhneBankzeinzug = 2
End Enum

Public Enum DebiFilterMahnfähig
    Alle = 0
    Mahnfähige = 1
    NichtMahnfähige = 2
    MahngebührenOffen = 3
End Enum

''' <summary>Same values as FiBuExportFilter.FiBuExportiertOption.</summary>
Public Enum DebiFilterFiBuExportiert
    NichtExportierte = 0
    Exportierte = 1
    Alle = 2
End Enum

Public Enum DebiFilterGutschriften
    NurRechnungen = 0
    NurGutschriften = 1
    Alle = 2
End Enum

''' <summary>1 to 3 as in the security list of DebiVerwDruckAusgangsliste.</summary>
Public Enum DebiFilterSicherheit
    SicherheitNichtBeachten = 0
    AlleSicherheiten = 1
    Bürgschaften = 2
    Gewährleistungen = 3
End Enum

Public Enum DebiFilterMwStOption
    Alle = 0
    MitMwSt = 1
    OhneMwSt = 2
End Enum

''' <summary>-1 stands for every level, as in the combo box of DebiVerwStapelEingrenzung.</summary>
Public Enum DebiFilterMahnstufeOption
    Alle = -1
    KeineMahnung = 0
    ErsteMahnung = 1
    ZweiteMahnung = 2
    DritteMahnung = 3
End Enum

Public Enum DebiVerwGutschriftenAuswahlOption
    Alle = 0
    OffeneGutschriften = 1
    VerrechneteGutschriften = 2
End Enum

''' <summary>The views of the debtors' window DebiVerw.</summary>
Public Enum DebiVerwAnsicht
    Debitorübersicht
    Stapelverarbeitung
    ListenDrucken
    SicherheitenVerwaltung
    GutschriftenVerwaltung
    FiBuExport
    GoBDFestschreiben
End Enum

''' <summary>The lists of the print window DebiVerwDruck.</summary>
Public Enum DebiVerwDruckListe
    Rechnungsausgangsliste
    Detailbuchungsliste
    Mahnvorschlagsliste
    Fälligkeitsliste
    Sicherheitenliste
    Statistik
    Überweisungsträger
End Enum

''' <summary>The contract types of a security; the values are those of the selection lists in
''' DebiVerwZahlung and DebiVerwZahlungAuswahl.</summary>
Public Enum DebiVerwVertragsart
    VOB = 0
    BGB = 1
    FeiesEnde = 2
    VOB4 = 3
End Enum
