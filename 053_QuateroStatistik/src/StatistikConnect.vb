Imports Quatero.Basis.Datenbank

''' <summary>
''' The connector of the statistics part: every query of StatistikFunktionen goes through it.
''' </summary>
Friend Class StatistikConnect
    Public Shared Property SqlConnector As SqlConnector = New SqlConnector
End Class
