''' <summary>
''' Holds KOE web service, FTP and connect settings on top of clsBaseZugang. Empty string values are
''' replaced on read, either by stored defaults or, for the service URL and FTP host, by defaults
''' that are only returned. The send, receive and ELS folder defaults carry a "?????" placeholder.
''' FTPELSFolder alone swaps that placeholder for the FTP user name once one is set. FTPSendenAktiv
''' depends on FTPUser and FTPPassword being filled in, and KoeIstBratavan is a constant.
''' </summary>
Public Class clsKOEZugang
    Inherits clsBaseZugang
    'Klasse
    Private strRecordsPerRead As String = "2"
    Private strMaxHits As String = "100"
    Private strVN_KOE As String = ""
    'Web Properties
    Private UseDB_Koenemann As UseDBArt = UseDBArt.Aktiv
    Private strFTPUser As String = ""
    Private strFTPPasswort As String = ""
    Private strFTPSendFolder As String = ""
    Private strFTPReceiveFolder As String = ""
    Private strFTPELSFolder As String = ""
    ''' <summary>
    ''' The field starts with a host, and the getter's different fallback host only applies after
    ''' the property is set to "".
    ''' </summary>
    Private strFTPURL As String = "ftp.koenemann-bs.de"
    ''' <summary>
    ''' The field starts with a value, and the getter restores the same value if the property is
    ''' cleared.
    ''' </summary>
    Private strKOEVerkehrsnummer As String = "13993"
    Private blnKOEistBratavan As Boolean = True
    Private strConnectBenutzer As String = ""
    Private strConnectVKN As String = ""
    Private blnFTPOLA As Boolean = False
    Private blnInaktiveTitelImmerABrufen As Boolean = False

    Property INaktiveTitelImmerAbrufen() As Boolean
        Get
            Return blnInaktiveTitelImmerABrufen
        End Get
        Set(ByVal value As Boolean)
            blnInaktiveTitelImmerABrufen = value
        End Set
    End Property
    Property FTPOLA() As Boolean
        Get
            Return blnFTPOLA
        End Get
        Set(ByVal value As Boolean)
            blnFTPOLA = value
        End Set
    End Property
    Property propRecordsPerRead() As String
        Get
            Return strRecordsPerRead
        End Get
        Set(ByVal value As String)
            strRecordsPerRead = value
        End Set
    End Property
    Property propUseDB_Koenemann() As UseDBArt
        Get
            Return UseDB_Koenemann
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_Koenemann = value
        End Set
    End Property

    Public Overrides Property propURL() As String
        Get
            If strURL = "" Then
                ' If the inherited strURL is empty, this built-in address is returned but not
                ' stored.
                Return "http://www.biblos-web.de/bibsvc/bibsvc.asmx?WSDL"
            End If
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
        End Set
    End Property
    Public ReadOnly Property VN_KOE() As String
        Get
            Return strVN_KOE
        End Get
    End Property
    ''' <summary>
    ''' There is no default, so FTPSendenAktiv and the FTPELSFolder substitution both wait until a
    ''' user name is assigned.
    ''' </summary>
    Public Property FTPUser() As String
        Get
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
    ''' <summary>
    ''' The placeholder is stored on first read and, unlike FTPELSFolder, it is never rewritten from
    ''' FTPUser.
    ''' </summary>
    Public Property FTPSendFolder() As String
        Get
            If strFTPSendFolder = "" Then
                strFTPSendFolder = "orders/?????/in"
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
                strFTPReceiveFolder = "orders/?????/out"
            End If
            Return strFTPReceiveFolder
        End Get
        Set(ByVal value As String)
            strFTPReceiveFolder = value
        End Set
    End Property

    ''' <summary>
    ''' The first step stores the placeholder when the field is empty. Then, if the folder still
    ''' contains "?" and FTPUser is set, it is rebuilt and stored. For example, user "12345" gives
    ''' "orders/12345/els". Any assigned folder containing "?" is overwritten the same way. Once
    ''' rebuilt, the folder no longer follows later FTPUser changes.
    ''' </summary>
    Public Property FTPELSFolder() As String
        Get
            If strFTPELSFolder = "" Then
                strFTPELSFolder = "orders/?????/els"
            End If
            If strFTPELSFolder.Contains("?") And Me.FTPUser <> "" Then
                strFTPELSFolder = "orders/" & FTPUser & "/els"
            End If
            Return strFTPELSFolder
        End Get
        Set(ByVal value As String)
            strFTPELSFolder = value
        End Set
    End Property

    Property FTPURL() As String
        Get
            If strFTPURL = "" Then
                Return "ftp.könemann.de"
            End If
            Return strFTPURL
        End Get
        Set(ByVal value As String)
            strFTPURL = value
        End Set
    End Property
    Property VerkehrsnummerVonKOE() As String
        Get
            If strKOEVerkehrsnummer = "" Then
                strKOEVerkehrsnummer = "13993"
            End If
            Return strKOEVerkehrsnummer
        End Get
        Set(ByVal value As String)
            strKOEVerkehrsnummer = value
        End Set
    End Property
    ''' <summary>
    ''' True only with a non-empty password and a non-empty user that contains no "?". VB's And
    ''' evaluates every operand.
    ''' </summary>
    Public ReadOnly Property FTPSendenAktiv() As Boolean
        Get
            If Not FTPPassword = "" And Not FTPUser = "" And Not FTPUser.Contains("?") Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns True unconditionally. No field influences the result.
    ''' </summary>
    ReadOnly Property KoeIstBratavan() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Unlike the Bratavan class, an empty value falls back to a fixed name rather than the
    ''' inherited propBenutzer. The fallback is stored on first read.
    ''' </summary>
    Public Property ConnectBenutzer() As String
        Get
            If strConnectBenutzer = "" Then
                strConnectBenutzer = "Koene"
            End If
            Return strConnectBenutzer
        End Get
        Set(ByVal value As String)
            strConnectBenutzer = value
        End Set
    End Property

    ''' <summary>
    ''' The first read while empty copies the inherited propVerkehrsnummer. It is not refreshed
    ''' afterwards unless reset to "".
    ''' </summary>
    Public Property ConnectVKN() As String
        Get
            If strConnectVKN = "" Then
                strConnectVKN = Me.propVerkehrsnummer
            End If
            Return strConnectVKN
        End Get
        Set(ByVal value As String)
            strConnectVKN = value
        End Set
    End Property

End Class
