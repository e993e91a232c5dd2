''' <summary>
''' Beschreibt die Funktionalität für die Details im Kundendienst
''' </summary>
Public Interface IKDDetailForm

    ''' <summary>
    ''' Both properties are read-write, so the host can attach them after construction.
    ''' </summary>
    Property MainForm As Kundendienst.Allgemein.IBaumMainForm
    Property KDBaum() As KDBaumProvider
    Sub Speichern()

End Interface
