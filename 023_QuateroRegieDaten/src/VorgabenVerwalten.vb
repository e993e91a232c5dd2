' Keeps one shared Vorgaben instance, created on first access; globalVorgabenNachlesen replaces it
' with a fresh instance to reload the defaults.
Imports quatero.Basis.vorgaben
Public Class VorgabenVerwalten
    Private Shared m_globalVar As Vorgaben

    Public Sub New()
    End Sub


    Public Shared Sub globalVorgabenNachlesen()
        m_globalVar = Nothing
        m_globalVar = New Vorgaben
    End Sub

    Public Shared Function globalVorgaben() As vorgaben
        If m_globalVar Is Nothing Then
            m_globalVar = New Vorgaben
        End If
        Return m_globalVar
    End Function

End Class
