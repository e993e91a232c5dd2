' STAND-IN (part of the LiBraS FTP library stand-in): the second set of setters the settings use,
' and the connection test, which lists the host's folder over plain FTP. An sftp:// host can't be
' reached without an SSH client, so its test fails.
Partial Public Class LibrasFTPDLL

    Public Sub SetHostname(Host As String)
        Hostname(Host)
    End Sub

    Public Sub setUserName(User As String)
        Username(User)
    End Sub

    Public Sub SetPassword(Password As String)
        Me.Password(Password)
    End Sub

    ''' <summary>True when the host answers with the list of its folder under the given login.</summary>
    Public Function simpleConnectionTest() As Boolean
        Try
            Verzeichnisliste()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
