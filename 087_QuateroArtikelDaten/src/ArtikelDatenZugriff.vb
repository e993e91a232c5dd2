Imports Quatero.Basis.Datenbank

''' <summary>
''' What the files of this part reach unqualified: the connector and the ProgID of the article
''' parts (the ones of Quatero.Artikel.Utilities.Artikel_GlobalVar and SharedFunktionen).
''' </summary>
Friend Module ArtikelDatenZugriff

    Friend ReadOnly Property SqlConnector As SqlConnector
        Get
            Return Artikel_GlobalVar.SqlConnector
        End Get
    End Property

    Friend Function GetProgId() As String
        Return SharedFunktionen.GetProgId()
    End Function

End Module

''' <summary>
''' Keeps one settings instance (Artikel_GlobalVar) of this part for the process, read on first
''' use and read again after globalVorgabenNachlesen.
''' </summary>
Friend Class VorgabenVerwalten
    Private Shared m_globalVar As Artikel_GlobalVar

    Public Shared Sub globalVorgabenNachlesen()
        m_globalVar = New Artikel_GlobalVar
    End Sub

    Public Shared Function globalVorgaben() As Artikel_GlobalVar
        If m_globalVar Is Nothing Then m_globalVar = New Artikel_GlobalVar
        Return m_globalVar
    End Function
End Class
