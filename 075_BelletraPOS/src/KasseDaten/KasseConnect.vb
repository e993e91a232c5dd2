''' <summary>
''' Hands the program's connection string to the register tables' TableAdapters (setting DBConnect).
''' </summary>
Public Class KasseConnect

    Public Shared Sub SetDBConnectString(ByVal SQLConnectString As String)
        Try
            My.Settings.Item("DBConnect") = SQLConnectString
        Catch ex As Exception
            MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
        End Try
    End Sub

End Class
