' Passes both IDebiConnectSuche search calls unchanged to Debitor.Suchen, once without arguments
' and once with a search word and billing type.
Imports Quatero.Debitoren.Allgemein

Public Class DebiConnectSuche
    Implements IDebiConnectSuche

    Public Function Suchen() As Allgemein.DebitorBase Implements Allgemein.IDebiConnectSuche.Suchen
        Return Debitor.Suchen
    End Function

    Public Function Suchen(SuchWort As String, RechArt As DebiRechArt) As Allgemein.DebitorBase Implements Allgemein.IDebiConnectSuche.Suchen
        Return Debitor.Suchen(SuchWort, RechArt)
    End Function
End Class
