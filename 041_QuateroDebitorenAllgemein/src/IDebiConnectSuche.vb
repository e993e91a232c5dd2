''' <summary>
''' Declares two Suchen overloads returning DebitorBase: one parameterless, one taking SuchWort and
''' a DebiRechArt.
''' </summary>
Public Interface IDebiConnectSuche
    Function Suchen() As DebitorBase
    Function Suchen(ByVal SuchWort As String, ByVal RechArt As DebiRechArt) As DebitorBase
End Interface
