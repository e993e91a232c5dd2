''' <summary>
''' Stores and reads the server number that each web service uses, keeping them as integer presets
''' under keys that start with "WarenkorbServerNr". WebserviceConfigEdit only writes, through
''' VorgabeInt.SaveVorgabewert, and passes the same fallback that the matching reader in
''' WebserviceConfig uses. WebserviceConfig only reads, through GetServerNr, which opens a new SQL
''' connection for every property access and returns the default when no value is stored. Each
''' writer key must stay identical to its reader key, or a saved value is never read back.
''' SetServerNrVonNach and SetServerNrByDienstName move services from one server number to another
''' by reading the current value first.
''' </summary>
Public Class WebserviceConfigEdit

    ''' <summary>
    ''' These field initializers run when an instance is created, so _DefaultServerNr captures the
    ''' stored WarenkorbServerNr, or 20, at that moment. A later change to the stored value is not
    ''' seen by the same instance.
    ''' </summary>
    Private _DefaultServerNr As Integer = WebserviceConfig.DefaultServerNr
    Private _DefaultServerNrII As Integer = WebserviceConfig.DefaultServerNrII
    Private _DefaultServerNrMobileZeitErf As Integer = WebserviceConfig.DefaultServerNrMobileZeitErf
    Private _DefaultServerNrNachrichtenAbgleich As Integer = WebserviceConfig.DefaultServerNrNachrichtenAbgleich
    Private _DefaultServerNrStammdatenAbgleich As Integer = WebserviceConfig.DefaultServerNrStammdatenAbgleich

    Public WriteOnly Property DefaultServerNr As Integer
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr", value, _DefaultServerNr)
        End Set
    End Property

    Public WriteOnly Property ServerNr_Onlineaufträge As Integer
        Set(value As Integer)
            ' Falls back to the general default rather than to 23, which matches
            ' ServerNr_Onlineaufträge in WebserviceConfig.
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_Onlineaufträge", value, _DefaultServerNr)
        End Set
    End Property

    Public WriteOnly Property ServerNr_DatanormSHKConnect As Integer
        Set(value As Integer)
            ' The key says SHKConnect while the property says DatanormSHKConnect, and the reader
            ' uses the same key, "WarenkorbServerNr_SHKConnect".
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_SHKConnect", value, _DefaultServerNrII)
        End Set
    End Property

    Public WriteOnly Property ServerNr_IDSWarenkorb As Integer
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_IDSWarenkorb", value, _DefaultServerNrII)
        End Set
    End Property

    Public WriteOnly Property ServerNr_MareonSchnittstelle As Integer
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_Mareon", value, _DefaultServerNrII)
        End Set
    End Property

    Public WriteOnly Property ServerNr_GoogleKalenderSchnittstelle As Integer
        Set(value As Integer)
            ' Unlike Google Maps, the calendar falls back to the general default number, not to
            ' 23.
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_GoogleKalender", value, _DefaultServerNr)
        End Set
    End Property

    Public WriteOnly Property ServerNr_GoogleMapsSchnittstelle As Integer
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_GoogleMaps", value, _DefaultServerNrII)
        End Set
    End Property

    Public WriteOnly Property ServerNr_MobileZeitErf As Integer
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_MobileZeitErf", value, _DefaultServerNrMobileZeitErf)
        End Set
    End Property

    Public WriteOnly Property ServerNr_NachrichtenAbgleich As Integer
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_NachrichtenAbgleich", value, _DefaultServerNrNachrichtenAbgleich)
        End Set
    End Property

    Public WriteOnly Property ServerNr_StammdatenAbgleich As Integer
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("WarenkorbServerNr_StammdatenAbgleich", value, _DefaultServerNrStammdatenAbgleich)
        End Set
    End Property

    ''' <summary>
    ''' Compares each of the ten settings with ServerNrVon and rewrites only those that match. The
    ''' result is True when at least one matched, otherwise it stays at the Boolean default, False.
    ''' For example, moving 23 to 25 with nothing stored: SHKConnect, IDSWarenkorb, Mareon and
    ''' Google Maps all read their fallback 23 and are saved as 25, while the general default 20 is
    ''' left alone. Every comparison is a separate database read.
    ''' </summary>
    Public Function SetServerNrVonNach(ServerNrVon As Integer, ServerNrNach As Integer) As Boolean
        ' The general default is checked first. Onlineaufträge and the calendar fall back to it,
        ' so when either has no value of its own, it is read after the default may already have
        ' been rewritten.
        If WebserviceConfig.DefaultServerNr = ServerNrVon Then
            DefaultServerNr = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_Onlineaufträge = ServerNrVon Then
            ServerNr_Onlineaufträge = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_DatanormSHKConnect = ServerNrVon Then
            ServerNr_DatanormSHKConnect = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_IDSWarenkorb = ServerNrVon Then
            ServerNr_IDSWarenkorb = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_MareonSchnittstelle = ServerNrVon Then
            ServerNr_MareonSchnittstelle = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_GoogleKalenderSchnittstelle = ServerNrVon Then
            ServerNr_GoogleKalenderSchnittstelle = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_GoogleMapsSchnittstelle = ServerNrVon Then
            ServerNr_GoogleMapsSchnittstelle = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_MobileZeitErf = ServerNrVon Then
            ServerNr_MobileZeitErf = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_NachrichtenAbgleich = ServerNrVon Then
            ServerNr_NachrichtenAbgleich = ServerNrNach
            SetServerNrVonNach = True
        End If
        If WebserviceConfig.ServerNr_StammdatenAbgleich = ServerNrVon Then
            ServerNr_StammdatenAbgleich = ServerNrNach
            SetServerNrVonNach = True
        End If
    End Function

    ''' <summary>
    ''' Does nothing and returns False when IsStringLeer reports the name as empty. Otherwise it
    ''' saves ServerNrNach only when the current value equals ServerNrVon. The comparison always
    ''' uses the general default as the fallback, so a service whose reader falls back to 23 and has
    ''' no stored value is compared as if it were on the general default server.
    ''' </summary>
    Public Function SetServerNrByDienstName(DienstName As String, ServerNrVon As Integer, ServerNrNach As Integer) As Boolean
        If Datentypen.UtilString.IsStringLeer(DienstName) Then Exit Function

        ' For example, the name "Mareon" gives "WarenkorbServerNr_Mareon", which is the same key
        ' that ServerNr_MareonSchnittstelle reads and writes.
        Dim Key As String = "WarenkorbServerNr_" + DienstName

        If VorgabeInt.GetVorgabewert(Key, _DefaultServerNr) = ServerNrVon Then
            VorgabeInt.SaveVorgabewert(Key, ServerNrNach, _DefaultServerNr)
            Return True
        End If
    End Function


End Class

Public Class WebserviceConfig
    ''' <summary>
    ''' WarenkorbserverNummer
    ''' </summary>
    Public Shared ReadOnly Property DefaultServerNr() As Integer
        Get
            ' 20 is used when nothing is stored under WarenkorbServerNr. Onlineaufträge and the
            ' Google calendar inherit whatever this returns as their own fallback.
            Return GetServerNr("WarenkorbServerNr", 20)
        End Get
    End Property

    Public Shared ReadOnly Property DefaultServerNrII() As Integer
        Get
            ' Fixed fallbacks for other service groups. Unlike DefaultServerNr, these are never
            ' looked up in the database.
            Return 23
        End Get
    End Property

    Public Shared ReadOnly Property DefaultServerNrMobileZeitErf() As Integer
        Get
            Return 32
        End Get
    End Property

    Public Shared ReadOnly Property DefaultServerNrNachrichtenAbgleich() As Integer
        Get
            Return 33
        End Get
    End Property

    Public Shared ReadOnly Property DefaultServerNrStammdatenAbgleich() As Integer
        Get
            Return 27
        End Get
    End Property

    ''' <summary>
    ''' WarenkorbserverNummer_Onlineaufträge
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_Onlineaufträge() As Integer
        Get
            ' Two levels of fallback: the own key first, then the stored general number, then 20.
            Return GetServerNr("WarenkorbServerNr_Onlineaufträge", DefaultServerNr)
        End Get
    End Property

    ''' <summary>
    ''' WarenkorbserverNummer_SHKConnect
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_DatanormSHKConnect() As Integer
        Get
            Return GetServerNr("WarenkorbServerNr_SHKConnect", DefaultServerNrII)
        End Get
    End Property

    ''' <summary>
    ''' WarenkorbserverNummer_IDSWarenkorb
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_IDSWarenkorb() As Integer
        Get
            Return GetServerNr("WarenkorbServerNr_IDSWarenkorb", DefaultServerNrII)
        End Get
    End Property

    ''' <summary>
    ''' WarenkorbserverNummer_Mareon
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_MareonSchnittstelle() As Integer
        Get
            Return GetServerNr("WarenkorbServerNr_Mareon", DefaultServerNrII)
        End Get
    End Property

    ''' <summary>
    ''' Webservers ServerNummer 
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_GoogleKalenderSchnittstelle() As Integer
        Get
            Return GetServerNr("WarenkorbServerNr_GoogleKalender", DefaultServerNr)
        End Get
    End Property

    ''' <summary>
    ''' GoogleMaps ServerNummer
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_GoogleMapsSchnittstelle() As Integer
        Get
            Return GetServerNr("WarenkorbServerNr_GoogleMaps", DefaultServerNrII)
        End Get
    End Property

    ''' <summary>
    ''' Webservers ServerNummer Mobile Zeiterfassung
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_MobileZeitErf() As Integer
        Get
            Return GetServerNr("WarenkorbServerNr_MobileZeitErf", DefaultServerNrMobileZeitErf)
        End Get
    End Property

    ''' <summary>
    ''' Webservers ServerNummer Nachrichten Abgleich
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_NachrichtenAbgleich() As Integer
        Get
            Return GetServerNr("WarenkorbServerNr_NachrichtenAbgleich", DefaultServerNrNachrichtenAbgleich)
        End Get
    End Property

    ''' <summary>
    ''' Webservers ServerNummer Stammdaten Abgleich (Mobile Zeiterfassung)
    ''' </summary>
    Public Shared ReadOnly Property ServerNr_StammdatenAbgleich() As Integer
        Get
            Return GetServerNr("WarenkorbServerNr_StammdatenAbgleich", DefaultServerNrStammdatenAbgleich)
        End Get
    End Property


    ''' <summary>
    ''' Rückgabe Webserver ServerNummer
    ''' </summary>
    Private Shared Function GetServerNr(ByVal Key As String, ByVal DefaultNr As Integer) As Integer
        ' Sets the result to the default before the lookup. GetVorgabewertFromDb then receives the
        ' same default for the case of a missing key.
        GetServerNr = DefaultNr

        ' A new connection per call means no caching, so a value saved by WebserviceConfigEdit is
        ' visible on the next property access, at the cost of one round trip each time.
        Using Conn = New SqlClient.SqlConnection(Datenbank.SqlConnect.GetConnectionString)
            Conn.Open()

            ' Vorgabe: Welcher Server, welche Datenbank. z.B. Suche von Teilen online oder: am PC
            Dim Vorg As New VorgabeInt(Conn)
            GetServerNr = Vorg.GetVorgabewertFromDb(Key, DefaultNr)

            Conn.Close()
        End Using
    End Function

End Class
