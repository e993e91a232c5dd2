''' <summary>
''' Writes a database connection string into the application settings and passes log messages to the
''' shared program log when their level reaches a class-wide threshold.
''' </summary>
Public Class clsDBConnect
    Shared intAusgabeLevelArtikel As Integer

    Public Shared Sub SetDBConnectString(ByVal SQLConnectString As String)
        With My.Settings
            Try
                ' Any failure writing the setting is shown in a message box and not rethrown, so
                ' callers cannot detect it.
                .Item("DBConnect") = SQLConnectString

            Catch ex As Exception
                MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
            End Try
        End With

    End Sub
    Public Shared Sub LogProjekt(ByVal T As String, Optional ByVal Level As Integer = 0)
        ' With threshold 1, Level 0 is dropped and Level 2 is logged.
        If Level >= intAusgabeLevelArtikel Then
            Call Quatero.Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Artikel, T)
        End If
    End Sub


End Class
