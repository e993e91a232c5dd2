Namespace Global.Belletra.Basis
    Partial Public NotInheritable Class Logging
        ''' <summary>A trace entry (timings, steps of a screen) under the module.</summary>
        Public Shared Sub Debug(Modul As LibrasModul, Text As String)
            Schreiben(Modul, "Debug", Text)
        End Sub
    End Class
End Namespace
