Namespace Global.Belletra.Basis
    ''' <summary>Enums of the Belletra settings.</summary>
    Public NotInheritable Class Enums
        Private Sub New()
        End Sub

        ''' <summary>The product group system (setting WarGrSystem; 0 and 1 are the choices of the settings page).</summary>
        Public Enum WarGr_System
            Belletra = 0
            Datev = 1
            Könemann = 2
            Schachtel = 3
        End Enum
    End Class
End Namespace
