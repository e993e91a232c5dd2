Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables
    ''' <summary>The deviating VAT period of the settings (Quatero.Basis.Globals) and the TSE version the register signs with.</summary>
    Partial Public NotInheritable Class GlobalVar
        Public Shared ReadOnly Property MwstAbweichend_Aktiv As Boolean
            Get
                Return New Quatero.Basis.Globals().MwstAbweichend_Aktiv
            End Get
        End Property
        Public Shared ReadOnly Property MwstAbweichend_Ab As Date
            Get
                Return New Quatero.Basis.Globals().MwstAbweichend_Ab
            End Get
        End Property
        Public Shared ReadOnly Property MwstAbweichend_Bis As Date
            Get
                Return New Quatero.Basis.Globals().MwstAbweichend_Bis
            End Get
        End Property

        ''' <summary>Stores the TSE version (Fiskaly_TssVersion) after the register moved to another TSS.</summary>
        Public Shared Sub UpdateTSSVersion(Version As GlobaleVariablen.TssVersionType)
            VorgabeInt.SaveVorgabewert("Fiskaly_TssVersion", CInt(Version))
        End Sub
    End Class
End Namespace
