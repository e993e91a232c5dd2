''' <summary>
''' Hands the program's connection string to the TableAdapters of this part (setting DBConnect).
''' </summary>
Public Class DBConnect

    Public Shared Sub SetDBConnectString(ByVal SQLConnectString As String)
        Try
            My.Settings.Item("DBConnect") = SQLConnectString
        Catch ex As Exception
            MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
        End Try
    End Sub

End Class
