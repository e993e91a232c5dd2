Namespace Global.Belletra.Basis
    ''' <summary>Program-wide Belletra enumerations (GlobalVar holds the values).</summary>
    Public NotInheritable Class GlobaleVariablen
        ''' <summary>The generation of the Fiskaly signing service (TSS) the register works with.</summary>
        Public Enum TssVersionType
            TssVersionV1 = 1
            TssVersionV2 = 2
        End Enum
    End Class
End Namespace
