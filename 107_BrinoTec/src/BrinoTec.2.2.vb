' Exposes two SQL Server CLR procedures that pass an SMS login and an SMS send to the evrovan SOAP
' proxy and return its answers through ByRef SqlTypes parameters, which SQL Server treats as
' OUTPUT parameters. Each procedure builds a fresh proxy and installs ValidateCertificate as the
' server certificate callback. It then sets a fixed HTTPS URL and NTLM credentials, makes one call
' and restores the earlier callback. That callback is static state on ServicePointManager, so
' every other request in the same application domain shares it while the call runs.
Option Explicit On 
Option Strict On

Imports Microsoft.SqlServer.Server


Partial Public Class BrinoTec

    <SqlProcedure()> _
Public Shared Sub SMS_Login(ByVal Username As String, ByVal Password As String, ByRef UserID As SqlTypes.SqlInt32)
        Dim ws As New de.quatero.ftp.evrovan

        ' Keeps the callback already installed, which may be Nothing, so the global setting can be
        ' put back once the remote call is done.
        Dim previousCertificateCallback As System.Net.Security.RemoteCertificateValidationCallback = _
            System.Net.ServicePointManager.ServerCertificateValidationCallback

        System.Net.ServicePointManager.ServerCertificateValidationCallback = _
            New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)

        ws.Url = "https://service.example/sql"

        Dim nc As System.Net.NetworkCredential
        nc = New System.Net.NetworkCredential
        nc.UserName = "soap"
        nc.Password = "<password>"

        Dim cc As New System.Net.CredentialCache
        ' The credentials are registered only for the NTLM scheme on that host, so they are
        ' offered only when the host answers with an NTLM challenge.
        cc.Add(New Uri("https://service.example"), "NTLM", nc)
        ws.Credentials = cc

        ' UserID is handed on by reference, so the value the service writes becomes the
        ' procedure's OUTPUT parameter.
        ws.SMS_Login(CType(UserName, SqlTypes.SqlString), CType(Password, SqlTypes.SqlString), UserID)

        System.Net.ServicePointManager.ServerCertificateValidationCallback = previousCertificateCallback

    End Sub


    <SqlProcedure()> _
Public Shared Sub SMS_Send(ByVal Username As String, ByVal Password As String, _
    ByVal TelefonNr As String, ByVal SenderNr As String, ByVal Nachricht As String, _
    ByRef rc As SqlTypes.SqlInt32, ByRef FehlerTxt As SqlTypes.SqlString)
        Dim ws As New de.quatero.ftp.evrovan

        Dim previousCertificateCallback As System.Net.Security.RemoteCertificateValidationCallback = _
            System.Net.ServicePointManager.ServerCertificateValidationCallback

        System.Net.ServicePointManager.ServerCertificateValidationCallback = _
            New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)

        ws.Url = "https://service.example/sql"

        Dim nc As System.Net.NetworkCredential
        nc = New System.Net.NetworkCredential
        nc.UserName = "soap"
        nc.Password = "<password>"

        Dim cc As New System.Net.CredentialCache
        cc.Add(New Uri("https://service.example"), "NTLM", nc)
        ws.Credentials = cc

        ' rc and FehlerTxt are filled by the service and reach the SQL caller unchanged as OUTPUT
        ' parameters.
        ws.SMS_Send(CType(UserName, SqlTypes.SqlString), CType(Password, SqlTypes.SqlString), _
            CType(TelefonNr, SqlTypes.SqlString), CType(SenderNr, SqlTypes.SqlString), CType(Nachricht, SqlTypes.SqlString), _
            rc, FehlerTxt)

        System.Net.ServicePointManager.ServerCertificateValidationCallback = previousCertificateCallback

    End Sub

End Class
