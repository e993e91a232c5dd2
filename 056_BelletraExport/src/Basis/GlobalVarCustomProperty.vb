Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables

    Partial Public NotInheritable Class GlobalVar

        ''' <summary>A setting by its name; a name not yet stored reads as "".</summary>
        Public Shared Function GetCustomProperty(Name As String) As String
            Return GetCustomPropertyDefault(Name, "")
        End Function

    End Class

End Namespace
