Imports Quatero.Basis.Datenbank

''' <summary>
''' What the files of this part reach unqualified: the connector of the article parts
''' (Artikel_SqlConnector.SqlConnector).
''' </summary>
Friend Module LagerDatenZugriff

    Friend ReadOnly Property SqlConnector As SqlConnector
        Get
            Return Quatero.Artikel.Daten.Artikel_SqlConnector.SqlConnector
        End Get
    End Property

End Module
