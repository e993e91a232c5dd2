''' <summary>
''' Anzeigeoptionen der zu überwachenden Konten
''' </summary>
Public Enum KontoüberwAnsicht
    ''' <summary>
    ''' Implicit values run 0 to 3; reordering members changes their numbers.
    ''' </summary>
    Einzelansicht
    Tabellenansicht
    Bankkontobewegung
    DruckenExport
End Enum
