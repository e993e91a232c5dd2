''' <summary>
''' Writes the given connection string into the application settings entry named DBConnect and shows
''' a message box instead of throwing if the assignment fails.
''' </summary>
Public Class StatistikConnect
    Public Sub SetDBConnectString(ByVal SQLConnectString As String)
        Dim Einstellungen As My.MySettings = My.MySettings.Default
        Try
            ' Assign a string to a setting.
            Einstellungen("DBConnect") = SQLConnectString

        Catch ex As Exception
            MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
        End Try

    End Sub
End Class
