' STAND-IN for the Fiskaly cloud TSE client (see FiskalyConnector.vb): the form of DisableTSS that the
' settings program (010) calls, with TSS, client and reason. No signing service here: nothing is
' taken out of service.
Namespace FiskalyConnector
    Partial Public MustInherit Class FiskalyClient
        Public Function DisableTSS(TssId As String, ClientId As String, Grund As String) As Boolean
            Return DisableTss(TssId, Grund)
        End Function
    End Class
End Namespace
