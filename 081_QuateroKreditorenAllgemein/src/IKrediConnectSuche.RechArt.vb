' Adds a search by word and invoice kind, returning one invoice header.
Partial Public Interface IKrediConnectSuche
    Function Suchen(ByVal SuchWort As String, ByVal RechArt As KrediRechArt) As KreditorBase
End Interface
