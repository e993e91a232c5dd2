' STAND-IN for the SMS provider the register sends digital receipts through (Belletra.Basis.SMS). No
' SMS gateway can be reached here: every message is refused with that reason, so the register
' prints the receipt on paper instead. Only the members the callers use.
Namespace Global.Belletra.Basis
    Public NotInheritable Class SMS
        Private Sub New()
        End Sub

        ''' <summary>The provider's answer to one message.</summary>
        Public Class SMSSendResult
            Public Property SendenOK As Boolean
            Public Property MsgText As String = ""
        End Class

        Public Shared Function SendSMS(Nummer As String, Text As String) As SMSSendResult
            Return New SMSSendResult With {.SendenOK = False, .MsgText = "Kein SMS-Dienst erreichbar"}
        End Function
    End Class
End Namespace
