''' <summary>
''' Lazily creates one shared Vorgaben on the first globalVorgaben call and returns it afterwards.
''' </summary>
Public Class VorgabenVerwalten

    Private Shared m_globalVar As Vorgaben

    Public Shared Function globalVorgaben() As Vorgaben
        If (m_globalVar Is Nothing) Then
            m_globalVar = New Vorgaben()
        End If
        Return m_globalVar
    End Function

End Class
