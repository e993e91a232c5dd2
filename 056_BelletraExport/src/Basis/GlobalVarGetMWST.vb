Namespace Global.Belletra.Basis.Variables
    Partial Public NotInheritable Class GlobalVar
        ''' <summary>
        ''' LiBraS VAT type of a rate in percent, as the supplier import readers deliver it: 1 the full rate, 2 the
        ''' reduced rate (the settings MwSt_voll and MwSt_halb), 3 no VAT, 0 a rate the settings don't know.
        ''' </summary>
        Public Shared Function GetMWST(ByVal Prozent As Double) As Integer
            If Prozent = 0 Then Return 3
            If Math.Round(Prozent, 2) = Math.Round(Mwst_Voll * 100, 2) Then Return 1
            If Math.Round(Prozent, 2) = Math.Round(Mwst_Halb * 100, 2) Then Return 2
            Return 0
        End Function
    End Class
End Namespace
