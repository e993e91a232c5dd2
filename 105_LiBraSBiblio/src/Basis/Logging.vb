''' <summary>
''' The LiBraS program log: one line per entry with time, module, importance and level, written to
''' the trace listeners of the process (the host decides where they go).
''' </summary>
Public Module Logging
    Public Enum LibrasModul
        LibraS
        OnlineBib
        Schnittstellen
    End Enum

    Public Enum Wichtigkeit
        Information
        Normal
        Mittel
        High
        Schwerwiegend
    End Enum

    Public Enum LogEintragDebugLevel
        Standard
        Normal
        Detail
    End Enum

    Public Sub Anlegen(ByVal Beschreibung As String, ByVal Modul As LibrasModul, ByVal Wichtigkeit As Wichtigkeit, ByVal DebugLevel As LogEintragDebugLevel)
        Trace.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & Modul.ToString & vbTab & Wichtigkeit.ToString & vbTab & DebugLevel.ToString & vbTab & Beschreibung)
    End Sub
End Module
