''' <summary>
''' Hands the program's connection string to the register TableAdapters: those of this part
''' (setting DBConnect) and the register tables built in Belletra.POS.
''' </summary>
Public Class KasseConnect

    Public Shared Sub SetDBConnectString(ByVal SQLConnectString As String)
        Try
            My.Settings.Item("DBConnect") = SQLConnectString
            Belletra.POS.KasseConnect.SetDBConnectString(SQLConnectString)
        Catch ex As Exception
            MsgBox("Fehler bei DBConnect setzen: " & ex.Message)
        End Try
    End Sub

End Class
