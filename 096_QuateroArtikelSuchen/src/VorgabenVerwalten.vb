''' <summary>
''' Keeps one settings instance (Artikel_GlobalVar) of this part for the process, read on first
''' use and read again after globalVorgabenNachlesen.
''' </summary>
Public Class VorgabenVerwalten
    Private Shared m_globalVar As Artikel_GlobalVar

    Public Shared Sub globalVorgabenNachlesen()
        m_globalVar = New Artikel_GlobalVar
    End Sub

    Public Shared Function globalVorgaben() As Artikel_GlobalVar
        If m_globalVar Is Nothing Then m_globalVar = New Artikel_GlobalVar
        Return m_globalVar
    End Function
End Class
