''' <summary>
''' Hands the program's connection string to the TableAdapters of this part (setting DBConnect);
''' the project orders (022 clsRegieVorgang) set it.
''' </summary>
Public Class clsDBConnect

    Public Shared Sub SetDBConnectString(ByVal SQLConnectString As String)
        Try
            My.MySettings.Default.Item("DBConnect") = SQLConnectString
        Catch ex As Exception
            MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
        End Try
    End Sub

End Class
