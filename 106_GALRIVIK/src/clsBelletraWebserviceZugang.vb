''' <summary>
''' Holds settings for one web-service access as a subclass of clsBaseZugang: three database
''' switches, whether posting offers and requests is active, the registered customer number, a
''' provider address, and the number of records per read, kept as a string. propURL reads and writes
''' the inherited strURL with no default, so an empty URL stays empty. AnbieterAdresse creates an
''' empty clsAnbieterAdresse whenever its field is Nothing, so its getter never returns Nothing,
''' even after Nothing is assigned. The other properties store and return their fields without
''' checks.
''' </summary>
Public Class clsBelletraWebserviceZugang


    Inherits clsBaseZugang

    Private UseDB_Gesuche As UseDBArt = UseDBArt.Deaktiviert
    Private UseDB_GratiaArtis As UseDBArt = UseDBArt.Deaktiviert
    Private UseDB_AngeboteAllgemein As UseDBArt = UseDBArt.Deaktiviert
    Private blnAngeboteGesucheEinstellenAktiv As Boolean = False
    Private strRegistrierteKundenNr As String = ""

    Private objAnbieterAdresse As clsAnbieterAdresse

    Public Property AnbieterAdresse() As clsAnbieterAdresse
        Get
            If objAnbieterAdresse Is Nothing Then objAnbieterAdresse = New clsAnbieterAdresse
            Return objAnbieterAdresse
        End Get
        Set(ByVal value As clsAnbieterAdresse)
            objAnbieterAdresse = value
        End Set
    End Property

    Public Property RegistrierteKundenNr() As String
        Get
            Return strRegistrierteKundenNr
        End Get
        Set(ByVal value As String)
            strRegistrierteKundenNr = value
        End Set
    End Property

    Public Property AngeboteGesucheEinstellenAktiv() As Boolean
        Get
            Return blnAngeboteGesucheEinstellenAktiv
        End Get
        Set(ByVal value As Boolean)
            blnAngeboteGesucheEinstellenAktiv = value
        End Set
    End Property

    Private strRecordsPerRead As String = "100"


    Public Overrides Property propURL() As String
        Get
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
        End Set
    End Property

    Public Property propUseDB_GratiaArtis() As UseDBArt
        Get
            Return UseDB_Gesuche
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_Gesuche = value
        End Set
    End Property

    Public Property propUseDB_AngeboteAllgemein() As UseDBArt
        Get
            Return UseDB_AngeboteAllgemein
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_AngeboteAllgemein = value
        End Set
    End Property


    Public Property propUseDB_Gesuche() As UseDBArt
        Get
            Return UseDB_GratiaArtis
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_GratiaArtis = value
        End Set
    End Property


    Public Property propRecordsPerRead() As String
        Get
            Return strRecordsPerRead
        End Get
        Set(ByVal value As String)
            strRecordsPerRead = value
        End Set
    End Property


End Class
