''' <summary>
''' Holds FTP order-exchange settings for IBU as plain properties, without the shared base class the
''' other access classes use. Most string getters replace an empty value with a default on first
''' read, and several defaults use "?" as a placeholder for values the user still has to fill in.
''' FTPURL is the exception: it only returns its default and never stores it. FTPSendenAktiv is a
''' settable flag here, not a value derived from the credentials as in the other access classes.
''' </summary>
Public Class clsIBUZugang
    Private blnActivated As Boolean = False
    Private blnBestellsatzAustria As Boolean = False
    Private strFTPUser As String = ""
    Private strFTPPasswort As String = ""
    Private strFTPSendFolder As String = ""
    Private strFTPReceiveFolder As String = ""
    Private strFTPURL As String = ""
    Private strIBUVerkehrsnummer As String = ""
    Private strEigeneVerkehrsnummer As String = ""
    Private strClearingPassword As String = ""

    Public Property BestellsatzAustria() As Boolean
        Get
            Return blnBestellsatzAustria
        End Get
        Set(ByVal value As Boolean)
            blnBestellsatzAustria = value
        End Set
    End Property

    Public Property FTPSendenAktiv() As Boolean
        Get
            Return blnActivated
        End Get
        Set(ByVal value As Boolean)
            blnActivated = value
        End Set
    End Property

    Public Property ClearingPassword() As String
        Get
            Return strClearingPassword
        End Get
        Set(ByVal value As String)
            strClearingPassword = value
        End Set
    End Property

    Public Property EigeneVerkehrsnummer() As String
        Get
            If strEigeneVerkehrsnummer = "" Then
                strEigeneVerkehrsnummer = "?????"
            End If
            Return strEigeneVerkehrsnummer
        End Get
        Set(ByVal value As String)
            strEigeneVerkehrsnummer = value
        End Set
    End Property

    Property IBUVerkehrsnummer() As String
        Get
            If strIBUVerkehrsnummer = "" Then
                strIBUVerkehrsnummer = "30800"
            End If
            Return strIBUVerkehrsnummer
        End Get
        Set(ByVal value As String)
            strIBUVerkehrsnummer = value
        End Set
    End Property

    Public Property FTPUser() As String
        Get
            If strFTPUser = "" Then
                strFTPUser = "v?????"
            End If
            Return strFTPUser
        End Get
        Set(ByVal value As String)
            strFTPUser = value
        End Set
    End Property

    Public Property FTPPassword() As String
        Get
            Return strFTPPasswort
        End Get
        Set(ByVal value As String)
            strFTPPasswort = value
        End Set
    End Property

    Public Property FTPSendFolder() As String
        Get
            If strFTPSendFolder = "" Then
                strFTPSendFolder = "/IBU/in"
            End If
            Return strFTPSendFolder
        End Get
        Set(ByVal value As String)
            strFTPSendFolder = value
        End Set
    End Property

    Public Property FTPReceiveFolder() As String
        Get
            If strFTPReceiveFolder = "" Then
                strFTPReceiveFolder = "/IBU/out"
            End If
            Return strFTPReceiveFolder
        End Get
        Set(ByVal value As String)
            strFTPReceiveFolder = value
        End Set
    End Property

    Public Property FTPURL() As String
        Get
            If strFTPURL = "" Then
                Return "ftp.ibunet.de"
            End If
            Return strFTPURL
        End Get
        Set(ByVal value As String)
            strFTPURL = value
        End Set
    End Property

End Class
