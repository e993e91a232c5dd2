''' <summary>
''' Export window mode values: FiBuExport is 0, and GoBDFestschreiben is 1.
''' </summary>
Public Enum FiBuExportFensterModus
    FiBuExport = 0
    GoBDFestschreiben
End Enum
