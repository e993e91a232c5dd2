' Keeps one shared Vorgabewerte instance for the process. globalVorgaben creates it lazily on
' first request, and globalVorgabenNachlesen replaces it with a fresh one. Construction errors are
' shown in a message box rather than thrown.
Imports Quatero.Basis.WPF

Public Class VorgabenVerwalten
    Private Shared m_globalVar As Vorgabewerte

    ''' <summary>
    '''     Liest den Inhalt der Vorgabetabelle
    ''' </summary>
    Public Shared Sub globalVorgabenNachlesen()
        Try
            ' Clearing first means a failed constructor leaves Nothing, so the next globalVorgaben
            ' call tries again.
            m_globalVar = Nothing
            m_globalVar = New Vorgabewerte
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Shared Function globalVorgaben() As Vorgabewerte
        If m_globalVar Is Nothing Then
            Try
                m_globalVar = New Vorgabewerte
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End If
        ' Returns Nothing when construction failed.
        Return m_globalVar
    End Function
End Class
