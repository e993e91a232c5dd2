Imports Belletra.Basis.Logging

Partial Public Class AdrBaum

    ''' <summary>Writes what the user did in which address window to the program log.</summary>
    Public Shared Sub addEventLogEntry(ByVal FormName As String, ByVal Aktion As String)
        Logging.Anlegen(FormName & ": " & Aktion, LibrasModul.Adressen)
    End Sub

End Class
