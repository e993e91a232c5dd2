Namespace Global.Belletra.Basis
    Partial Public NotInheritable Class Logging
        ''' <summary>How much detail an entry is for.</summary>
        Public Enum LogEintragDebugLevel
            Normal = 0
        End Enum

        ''' <summary>An entry of the program as a whole.</summary>
        Public Shared Sub Anlegen(Text As String)
            Schreiben(LibrasModul.POS, "Eintrag", Text)
        End Sub

        Public Shared Sub Anlegen(Text As String, Modul As LibrasModul, Stufe As Wichtigkeit, Level As LogEintragDebugLevel)
            Schreiben(Modul, Stufe.ToString, Text)
        End Sub
    End Class
End Namespace
