Namespace Global.Belletra.Basis.Variables
    Partial Public NotInheritable Class GlobalVar
        ''' <summary>
        ''' Loads the settings anew: the settings are read from the settings table on each use; what the
        ''' program holds (the licence, the register values set for the running program) is dropped, so
        ''' it is read anew on its next use.
        ''' </summary>
        Public Shared Sub LoadVariables()
            s_Registrierung = Nothing
            s_BelegMitBild = Nothing
            s_ElektronischeUmsätzeNachMWST = Nothing
        End Sub
    End Class
End Namespace
