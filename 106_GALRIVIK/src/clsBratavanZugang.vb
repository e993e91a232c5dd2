''' <summary>
''' Access settings for the Bratavan catalogue web service and FTP order exchange.
''' </summary>
Public Class clsBratavanZugang
    Inherits clsBaseZugang

    'Klasse
    Private strRecordsPerRead As String = "15"
    ''' <summary>
    ''' Kept as a String like propRecordsPerRead, so any numeric use means the caller has to parse
    ''' it.
    ''' </summary>
    Private strMaxHits As String = "100"
    'Web Properties
    Private UseDB_Bratavan As UseDBArt = UseDBArt.Aktiv
    ''' <summary>
    ''' The FTP and connect fields start empty. The getters below treat an empty value as "not
    ''' configured" and fall back to a built-in default.
    ''' </summary>
    Private strFTPUser As String = ""
    Private strFTPPasswort As String = ""
    Private strFTPSendFolder As String = ""
    Private strFTPFeedbackFolder As String = ""
    Private strFTPReceiveFolder As String = ""
    Private strFTPURL As String = ""
    Private strBratavanVerkehrsnummer As String = ""
    Private strConnectBenutzer As String = ""
    Private strConnectVKN As String = ""
    ''' <summary>
    ''' Defaults to False because no initialiser is given. It is read and written only through
    ''' INaktiveTitelImmerAbrufen.
    ''' </summary>
    Private blnInaktiveTitelImmerABrufen As Boolean
    Property INaktiveTitelImmerAbrufen() As Boolean
        Get
            Return blnInaktiveTitelImmerABrufen
        End Get
        Set(ByVal value As Boolean)
            blnInaktiveTitelImmerABrufen = value
        End Set
    End Property
    ''' <summary>
    ''' Held as text ("15" by default). Callers must convert it before using it as a count.
    ''' </summary>
    Property propRecordsPerRead() As String
        Get
            Return strRecordsPerRead
        End Get
        Set(ByVal value As String)
            strRecordsPerRead = value
        End Set
    End Property
    Property propUseDB_Bratavan() As UseDBArt
        Get
            Return UseDB_Bratavan
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_Bratavan = value
        End Set
    End Property


    ''' <summary>
    ''' If the inherited strURL is empty, the getter returns a built-in service address without
    ''' storing it. Setting the property back to "" therefore restores that default on the next
    ''' read.
    ''' </summary>
    Public Overrides Property propURL() As String
        Get
            If strURL = "" Then
                Return "http://xkat.catalogue.librinet.de:8087/webservice/soap/katalog"
            End If
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
        End Set
    End Property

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
    ''' The first read while the field is empty writes the placeholder path into the field, so later
    ''' reads return the stored placeholder. Assigning "" clears it until the next read.
    ''' </summary>
    Public Property FTPSendFolder() As String
        Get
            If strFTPSendFolder = "" Then
                strFTPSendFolder = "/order/VXXXXX/bwa/"
            End If
            Return strFTPSendFolder
        End Get
        Set(ByVal value As String)
            strFTPSendFolder = value
        End Set
    End Property

    ''' <summary>
    ''' Same store-on-first-read fallback as FTPSendFolder, with its own placeholder path.
    ''' </summary>
    Public Property FTPFeedbackFolder() As String
        Get
            If strFTPFeedbackFolder = "" Then
                strFTPFeedbackFolder = "/erm/VXXXXX/bwa/"
            End If
            Return strFTPFeedbackFolder
        End Get
        Set(ByVal value As String)
            strFTPFeedbackFolder = value
        End Set
    End Property

    ''' <summary>
    ''' Same store-on-first-read fallback as the other folder properties.
    ''' </summary>
    Public Property FTPReceiveFolder() As String
        Get
            If strFTPReceiveFolder = "" Then
                strFTPReceiveFolder = "/els/VXXXXX/bwa/"
            End If
            Return strFTPReceiveFolder
        End Get
        Set(ByVal value As String)
            strFTPReceiveFolder = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike propURL, this default host is written into the field on first read, not just
    ''' returned.
    ''' </summary>
    Public Property FTPURL() As String
        Get
            If strFTPURL = "" Then
                strFTPURL = "ftp11.librinet.de"
            End If
            Return strFTPURL
        End Get
        Set(ByVal value As String)
            strFTPURL = value
        End Set
    End Property

    ''' <summary>
    ''' An empty value is replaced by a fixed default that is stored into the field on first read.
    ''' </summary>
    Property VerkehrsnummerVonBratavan() As String
        Get
            If strBratavanVerkehrsnummer = "" Then
                strBratavanVerkehrsnummer = "13931"
            End If
            Return strBratavanVerkehrsnummer
        End Get
        Set(ByVal value As String)
            strBratavanVerkehrsnummer = value
        End Set
    End Property

    ''' <summary>
    ''' True only when the password is non-empty, the user is non-empty and the user contains no
    ''' "?". FTPUser has no default here, so the result stays False until both credentials are set.
    ''' For example, user "v?????" with any password gives False. VB's And evaluates all three
    ''' operands.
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
    ''' The first read while empty copies the inherited propBenutzer into the field. Later changes
    ''' to propBenutzer are not picked up until ConnectBenutzer is set back to "".
    ''' </summary>
    Public Property ConnectBenutzer() As String
        Get
            If strConnectBenutzer = "" Then
                strConnectBenutzer = Me.propBenutzer
            End If
            Return strConnectBenutzer
        End Get
        Set(ByVal value As String)
            strConnectBenutzer = value
        End Set
    End Property

    ''' <summary>
    ''' Same copy-once fallback as ConnectBenutzer, using the inherited propVerkehrsnummer.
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
