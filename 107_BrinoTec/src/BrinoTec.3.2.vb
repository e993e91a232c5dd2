' Three SQL CLR procedures, Bugzilla_Send, Bugzilla_GetPos and Bugzilla_SetStatus, forward their
' inputs to the matching evrovan proxy methods and return the proxy's results through ByRef
' SqlTypes parameters, which SQL Server treats as OUTPUT parameters. Each one keeps the same
' order: save the global certificate callback, install ValidateCertificate, set the HTTPS URL and
' NTLM credentials, call the service once, then restore the saved callback. ValidateCertificate,
' defined at the end, is also the callback installed by SMS_Login and SMS_Send.
Option Explicit On 
Option Strict On

Imports Microsoft.SqlServer.Server


Partial Public Class BrinoTec

    ''' <summary>
    ''' Plain Integer and String inputs are converted to SqlInt32 and SqlString just before the
    ''' call. The four ByRef values go in as the caller passed them and hold the service's answers
    ''' afterwards, with bug_id as a 64-bit number.
    ''' </summary>
    <SqlProcedure()> _
Public Shared Sub Bugzilla_Send( _
    ByVal Firma As Integer, ByVal UserID As Integer, ByVal component_id As Integer, ByVal cf_info As String _
    , ByRef bug_id As SqlTypes.SqlInt64 _
    , ByRef AnzVorher As SqlTypes.SqlInt32 _
    , ByRef rc As SqlTypes.SqlInt32 _
    , ByRef FehlerTxt As SqlTypes.SqlString _
    )
        Dim ws As New de.quatero.ftp.evrovan

        Dim previousCertificateCallback As System.Net.Security.RemoteCertificateValidationCallback = _
            System.Net.ServicePointManager.ServerCertificateValidationCallback

        ' Installed before any request is made, so the TLS handshake with the HTTPS host is judged
        ' by ValidateCertificate.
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

        ' The proxy method is spelled BugZilla_Send while this procedure is Bugzilla_Send; Visual
        ' Basic ignores case in names, so both spellings refer to the same member.
        ws.BugZilla_Send( _
        CType(Firma, SqlTypes.SqlInt32) _
        , CType(UserID, SqlTypes.SqlInt32) _
        , CType(component_id, SqlTypes.SqlInt32) _
        , CType(cf_info, SqlTypes.SqlString) _
        , bug_id _
        , AnzVorher _
        , rc _
        , FehlerTxt _
        )

        ' Returns the application-domain-wide callback to the value saved at the start, so later
        ' requests in the same process see the earlier setting again.
        System.Net.ServicePointManager.ServerCertificateValidationCallback = previousCertificateCallback

    End Sub


    ''' <summary>
    ''' Here bug_id is an input and already a SqlInt64, so it is passed on without conversion and
    ''' can carry SQL NULL through to the service.
    ''' </summary>
    <SqlProcedure()> _
Public Shared Sub Bugzilla_GetPos( _
    ByVal Firma As Integer, ByVal UserID As Integer _
    , ByVal bug_id As SqlTypes.SqlInt64 _
    , ByRef AnzVorher As SqlTypes.SqlInt32 _
    , ByRef rc As SqlTypes.SqlInt32 _
    , ByRef FehlerTxt As SqlTypes.SqlString _
    )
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

        ws.BugZilla_GetPos( _
        CType(Firma, SqlTypes.SqlInt32) _
        , CType(UserID, SqlTypes.SqlInt32) _
        , bug_id _
        , AnzVorher _
        , rc _
        , FehlerTxt _
        )

        System.Net.ServicePointManager.ServerCertificateValidationCallback = previousCertificateCallback

    End Sub

    ''' <summary>
    ''' Same flow as Bugzilla_GetPos, with bug_status and thetext added as string inputs that are
    ''' converted to SqlString.
    ''' </summary>
    <SqlProcedure()> _
Public Shared Sub Bugzilla_SetStatus( _
    ByVal Firma As Integer, ByVal UserID As Integer _
    , ByVal bug_id As SqlTypes.SqlInt64 _
    , ByVal bug_status As String _
    , ByVal thetext As String _
    , ByRef AnzVorher As SqlTypes.SqlInt32 _
    , ByRef rc As SqlTypes.SqlInt32 _
    , ByRef FehlerTxt As SqlTypes.SqlString _
    )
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

        ws.BugZilla_SetStatus( _
        CType(Firma, SqlTypes.SqlInt32) _
        , CType(UserID, SqlTypes.SqlInt32) _
        , bug_id _
        , CType(bug_status, SqlTypes.SqlString) _
        , CType(thetext, SqlTypes.SqlString) _
        , AnzVorher _
        , rc _
        , FehlerTxt _
        )

        System.Net.ServicePointManager.ServerCertificateValidationCallback = previousCertificateCallback

    End Sub


    ''' <summary>
    ''' Accepts the server certificate only when the platform's own chain, name and availability
    ''' checks reported no error. Any SslPolicyErrors flag, such as RemoteCertificateNameMismatch,
    ''' makes the function return False and the handshake fail.
    ''' </summary>
    Private Shared Function ValidateCertificate(ByVal sender As Object, ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

End Class
