Namespace Global.Belletra.Basis
    ''' <summary>The base's entry that the settings program sends its test mail through (SMTPClient).</summary>
    Public Class InteropStart
        ''' <summary>Sends a mail; Anhang is one file or "" for none.</summary>
        Public Function sendSMTPMailEdit(ByVal An As String, ByVal Betreff As String, ByVal Text As String, ByVal CC As String, ByVal BCC As String,
                                         ByVal Bearbeiten As Boolean, ByVal Anhang As String, ByVal MeldungAnzeigen As Boolean) As Boolean
            Dim Anhaenge As New List(Of String)
            If Not String.IsNullOrEmpty(Anhang) Then Anhaenge.Add(Anhang)
            Return SMTPClient.sendMailEdit(An, Betreff, Text, CC, BCC, Anhaenge, Bearbeiten, MeldungAnzeigen)
        End Function
    End Class
End Namespace
