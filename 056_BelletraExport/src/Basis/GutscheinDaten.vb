Namespace Global.Belletra.Basis
    ''' <summary>A voucher as the branches' voucher service hands it out: its number and current value.</summary>
    Public Class GutscheinDaten
        Public Property GutschriftNr As Long
        Public Property AktWert As Double
    End Class
End Namespace
