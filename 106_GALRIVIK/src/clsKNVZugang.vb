''' <summary>
''' Holds KNV web service, FTP and price display settings on top of clsBaseZugang, mostly as simple
''' get/set pairs. Several string getters turn an empty value into a default. The FTP defaults
''' contain "?" placeholders, and FTPSendenAktiv reads them to decide whether sending is enabled.
''' The two "ÜberSockelbetrag" price values inherit the plain percentage and fixed amounts while
''' they are "0" or empty. Numeric settings are stored as strings, so parsing is left to the
''' callers.
''' </summary>
Public Class clsKNVZugang
    Inherits clsBaseZugang
    'Klasse
    Private strRecordsPerRead As String = "2"
    ''' <summary>
    ''' The KNV source starts active and the KNVBG source starts deactivated.
    ''' </summary>
    Private UseDB_KNV As UseDBArt = UseDBArt.Aktiv
    Private UseDB_KNVBG As UseDBArt = UseDBArt.Deaktiviert
    Private blnWarengruppe_Neu As Boolean = False
    Private blnCoverDownloadOnlyONDetaill As Boolean = False
    Private blnLagerbestandManuell As Boolean = False

    Private strFTPUser As String = ""
    Private strFTPPasswort As String = ""
    Private strFTPSendFolder As String = ""
    Private strFTPReceiveFolder As String = ""
    ''' <summary>
    ''' The field starts with the host already set, so the getter's fallback only applies after the
    ''' property has been assigned "".
    ''' </summary>
    Private strFTPURL As String = "ftp.knv.de"
    Private strVKN_KNV_BS As String = ""
    Private strVKN_KNV_Bestellanstalt As String = ""


    Private blnAlteWarengruppensystematikAbrufen As Boolean = False
    Private blnPreisanzeigeerhoehen As Boolean = False
    ''' <summary>
    ''' Price adjustments are kept as text and default to "0". These two also act as sources for the
    ''' "ÜberSockelbetrag" fallbacks below.
    ''' </summary>
    Private strPreisProzentsatz As String = "0"
    Private strPreisFix As String = "0"

    ''' <summary>
    ''' A value of "0" or "" here means "use the plain value" (see the getters further down).
    ''' </summary>
    Private strPreisProzentsatzÜberSockelbetrag As String = "0"
    Private strPreisFixÜberSockelbetrag As String = "0"
    Private blnPreiskalkBeiInaktiverPreisbindung As Boolean = False
    Private blnPreisanzeigeErhoehenFix As Boolean = False


    Private blnKNVEbookBestellungFreigeschaltet As Boolean = False
    Private blnUseGeneralSearch As Boolean = False
    Property propRecordsPerRead() As String
        Get
            Return strRecordsPerRead
        End Get
        Set(ByVal value As String)
            strRecordsPerRead = value
        End Set
    End Property
    Property propUseDB_KNV() As UseDBArt
        Get
            Return UseDB_KNV
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_KNV = value
        End Set
    End Property
    Property propUseDB_KNVBG() As UseDBArt
        Get
            Return UseDB_KNVBG
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_KNVBG = value
        End Set
    End Property
    Property WarengruppeNeu() As Boolean
        Get
            Return blnWarengruppe_Neu
        End Get
        Set(ByVal value As Boolean)
            blnWarengruppe_Neu = value
        End Set
    End Property

    ''' <summary>
    ''' If the inherited strURL is empty, the getter returns a built-in service address without
    ''' storing it.
    ''' </summary>
    Public Overrides Property propURL() As String
        Get
            If strURL = "" Then
                Return "http://ws.pcbis.de/knv-2.0/services/KNVWebService?wsdl"
            End If
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
        End Set
    End Property

    Public Property CoverDownloadOnlyOnDetail() As Boolean
        Get
            Return blnCoverDownloadOnlyONDetaill
        End Get
        Set(ByVal value As Boolean)
            blnCoverDownloadOnlyONDetaill = value
        End Set
    End Property

    Public Property LagerbestandManuell() As Boolean
        Get
            Return blnLagerbestandManuell
        End Get
        Set(ByVal value As Boolean)
            blnLagerbestandManuell = value
        End Set
    End Property

    ''' <summary>
    ''' The placeholder default is stored on first read. Because it contains "?", FTPSendenAktiv
    ''' stays False until a real user name replaces it.
    ''' </summary>
    Public Property FTPUser() As String
        Get
            If strFTPUser = "" Then
                strFTPUser = "00?????"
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

    ''' <summary>
    ''' The placeholder folder is stored on first read. It is not derived from FTPUser.
    ''' </summary>
    Public Property FTPSendFolder() As String
        Get
            If strFTPSendFolder = "" Then
                strFTPSendFolder = "~00?????/in"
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
                strFTPReceiveFolder = "~00?????/out"
            End If
            Return strFTPReceiveFolder
        End Get
        Set(ByVal value As String)
            strFTPReceiveFolder = value
        End Set
    End Property

    ''' <summary>
    ''' The field starts with this same host, so the returned-but-not-stored fallback only matters
    ''' once the property has been set to "".
    ''' </summary>
    Property FTPURL() As String
        Get
            If strFTPURL = "" Then
                Return "ftp.knv.de"
            End If

            Return strFTPURL
        End Get
        Set(ByVal value As String)
            strFTPURL = value
        End Set
    End Property

    ''' <summary>
    ''' An empty value is replaced by a fixed default that is stored into the field.
    ''' </summary>
    Public Property VKN_KNV_BS() As String
        Get
            If strVKN_KNV_BS = "" Then
                strVKN_KNV_BS = "13540"
            End If
            Return strVKN_KNV_BS
        End Get
        Set(ByVal value As String)
            strVKN_KNV_BS = value
        End Set
    End Property

    Public Property VKN_KNV_Bestellanstalt() As String
        Get
            If strVKN_KNV_Bestellanstalt = "" Then
                strVKN_KNV_Bestellanstalt = "75269"
            End If
            Return strVKN_KNV_Bestellanstalt
        End Get
        Set(ByVal value As String)
            strVKN_KNV_Bestellanstalt = value
        End Set
    End Property

    Public Property AlteWarengruppensystematikAbrufen() As Boolean
        Get
            Return blnAlteWarengruppensystematikAbrufen
        End Get
        Set(ByVal value As Boolean)
            blnAlteWarengruppensystematikAbrufen = value
        End Set
    End Property

    ''' <summary>
    ''' Requires a non-empty password and a user without "?". For example, the default user
    ''' "00?????" with password "x" gives False, while user "0012345" with password "x" gives True.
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

    Public Property PreisanzeigeErhoehen() As Boolean
        Get
            Return blnPreisanzeigeerhoehen
        End Get
        Set(ByVal value As Boolean)
            blnPreisanzeigeerhoehen = value
        End Set
    End Property

    Public Property PreisProzentsatz() As String
        Get
            Return strPreisProzentsatz
        End Get
        Set(ByVal value As String)
            strPreisProzentsatz = value
        End Set
    End Property

    Public Property PreisFix() As String
        Get
            Return strPreisFix
        End Get
        Set(ByVal value As String)
            strPreisFix = value
        End Set
    End Property
    Public Property PreisanzeigeErhoehenFix() As Boolean
        Get
            Return blnPreisanzeigeErhoehenFix
        End Get
        Set(ByVal value As Boolean)
            blnPreisanzeigeErhoehenFix = value
        End Set
    End Property
    Public Property KNVEbookBestellungFreigeschaltet() As Boolean
        Get
            Return blnKNVEbookBestellungFreigeschaltet
        End Get
        Set(ByVal value As Boolean)
            blnKNVEbookBestellungFreigeschaltet = value
        End Set
    End Property
    Public Property UseGeneralSearch() As Boolean
        Get
            Return blnUseGeneralSearch
        End Get
        Set(ByVal value As Boolean)
            blnUseGeneralSearch = value
        End Set
    End Property

    ''' <summary>
    ''' While the stored value is "0" or "", the getter copies PreisProzentsatz into the field and
    ''' returns it. For example, with PreisProzentsatz "5" and this value "0", it returns and keeps
    ''' "5". If PreisProzentsatz later becomes "7", this still returns "5", because the field is no
    ''' longer "0". Only the exact texts "0" and "" count as unset.
    ''' </summary>
    Property PreisProzentsatzÜberSockelbetrag As String
        Get
            If strPreisProzentsatzÜberSockelbetrag = "0" Or strPreisProzentsatzÜberSockelbetrag = "" Then strPreisProzentsatzÜberSockelbetrag = strPreisProzentsatz
            Return strPreisProzentsatzÜberSockelbetrag
        End Get
        Set(ByVal value As String)
            strPreisProzentsatzÜberSockelbetrag = value
        End Set
    End Property

    ''' <summary>
    ''' Same copy-once fallback as PreisProzentsatzÜberSockelbetrag, taking strPreisFix as its
    ''' source.
    ''' </summary>
    Property PreisFixÜberSockelbetrag As String
        Get
            If strPreisFixÜberSockelbetrag = "0" Or strPreisFixÜberSockelbetrag = "" Then strPreisFixÜberSockelbetrag = strPreisFix
            Return strPreisFixÜberSockelbetrag
        End Get
        Set(value As String)
            strPreisFixÜberSockelbetrag = value
        End Set
    End Property

    Property PreiskalkBeiInaktiverPreisbindung As Boolean
        Get
            Return blnPreiskalkBeiInaktiverPreisbindung
        End Get
        Set(value As Boolean)
            blnPreiskalkBeiInaktiverPreisbindung = value
        End Set
    End Property

End Class
