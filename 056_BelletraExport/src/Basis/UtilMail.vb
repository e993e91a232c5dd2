Imports Quatero.Basis

Namespace Global.Belletra.Basis
    ''' <summary>A mail through the mail program the settings choose (EvrovanSendMail).</summary>
    Public NotInheritable Class UtilMail

        Private Sub New()
        End Sub

        ''' <summary>With Bearbeiten the mail opens in the mail program for editing, else it is sent.</summary>
        Public Shared Function SendeMail(ByVal An As String, ByVal Betreff As String, ByVal Text As String, ByVal Bearbeiten As Boolean, Optional ByVal Anhaenge As List(Of String) = Nothing) As Boolean
            Dim Mail As New EvrovanSendMail
            If Not Mail.StartEMailProg() Then Return False
            Dim MailObjekt As Object = Mail.CreateMailObject(Betreff, {An}, {""}, {""}, Text, If(Anhaenge Is Nothing, {""}, Anhaenge.ToArray))
            Dim Ok As Boolean = If(Bearbeiten, Mail.EditMailObject(MailObjekt), Mail.SendMailObject(MailObjekt))
            Mail.EndEMailProg()
            Return Ok
        End Function

    End Class
End Namespace
