Namespace Global.Belletra.Basis
    ''' <summary>Enumerations of invoicing the address screens read.</summary>
    Public NotInheritable Class FakturaEnums
        ''' <summary>The syntax an XRechnung of the customer is written in (the two the standard allows).</summary>
        Public Enum XRechnungErzeugenVarianteEnum
            UBL = 0
            CII = 1
        End Enum
    End Class
End Namespace
