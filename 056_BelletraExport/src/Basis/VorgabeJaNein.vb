Namespace Global.Belletra.Basis.Variables
    ''' <summary>
    ''' The receipt the register prints by default (setting Kasse_DefaultBeleg), in the numbers the
    ''' receipt print reads: 0 none, 2 A4, 3 receipt, 4 the larger form.
    ''' </summary>
    Public Enum VorgabeJaNein
        Keine = 0
        Rechnung = 2
        Quittung = 3
        A5 = 4
    End Enum
End Namespace
