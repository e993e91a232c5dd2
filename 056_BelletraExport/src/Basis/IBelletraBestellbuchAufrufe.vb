Namespace Global.Belletra.Basis
    ''' <summary>An open order book window (its DataContext) that is told when its settings changed.</summary>
    Public Interface IBelletraBestellbuchAufrufe
        Sub BestellübersichtEinstellungenChanged(ByVal Name As String)
    End Interface
End Namespace
