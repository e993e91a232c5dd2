Namespace Global.Belletra.Basis
    Partial Public NotInheritable Class SMTPClient
        ''' <summary>Sends a mail with attachments (sendMailEdit), optionally after showing it for editing.</summary>
        Public Shared Function sendMailSimple(ByVal An As String, ByVal Betreff As String, ByVal Text As String, ByVal Bearbeiten As Boolean, ByVal CC As String,
                                              ByVal BCC As String, ByVal Anhaenge As List(Of String), ByVal MeldungAnzeigen As Boolean) As Boolean
            Return sendMailEdit(An, Betreff, Text, CC, BCC, Anhaenge, Bearbeiten, MeldungAnzeigen)
        End Function
    End Class
End Namespace
