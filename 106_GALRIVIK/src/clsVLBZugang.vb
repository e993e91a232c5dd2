''' <summary>
''' Holds settings for a catalog search access derived from clsBaseZugang: records per read as a
''' string, four database switches of which only VLB starts as Aktiv, and three display or session
''' flags. propURL returns a fixed default whenever the inherited strURL is empty, without storing
''' it, so assigning an empty string restores the default on the next read. All other properties
''' store and return their fields unchanged, with no range or format checks; propRecordsPerRead, for
''' example, accepts any text, including non-numeric values.
''' </summary>
Public Class clsVLBZugang

    Inherits clsBaseZugang


    Private strRecordsPerRead As String = "5"
    Private strMaxHits As String = "100"

    Private UseDB_VLB As UseDBArt = UseDBArt.Aktiv
    Private UseDB_Schulbuch As UseDBArt = UseDBArt.Deaktiviert
    Private UseDB_Petersen As UseDBArt = UseDBArt.Deaktiviert
    Private UseDB_Archiviert As UseDBArt = UseDBArt.Deaktiviert
    Private blnMediaOnDetail As Boolean = True
    Private blnVerlagsdatenOnDetail As Boolean = True
    Private blnAutoLogOff As Boolean = False

    Public Property propRecordsPerRead() As String
        Get
            Return strRecordsPerRead
        End Get
        Set(ByVal value As String)
            strRecordsPerRead = value
        End Set
    End Property

    Public Property propUseDB_VLB() As UseDBArt
        Get
            Return UseDB_VLB
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_VLB = value
        End Set
    End Property

    Public Property propUseDB_Schulbuch() As UseDBArt
        Get
            Return UseDB_Schulbuch
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_Schulbuch = value
        End Set
    End Property

    Public Property propUseDB_Petersen() As UseDBArt
        Get
            Return UseDB_Petersen
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_Petersen = value
        End Set
    End Property

    Public Property propUseDB_Archiviert() As UseDBArt
        Get
            Return UseDB_Archiviert
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_Archiviert = value
        End Set
    End Property

    Public Overrides Property propURL() As String
        Get
            If strURL = "" Then Return "api.vlb.de/api/v1/"
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
        End Set
    End Property
    Public Property MediaOnDetail() As Boolean
        Get
            Return blnMediaOnDetail
        End Get
        Set(ByVal value As Boolean)
            blnMediaOnDetail = value
        End Set
    End Property

    Public Property VerlagsdatenOnDetail() As Boolean
        Get
            Return blnVerlagsdatenOnDetail
        End Get
        Set(ByVal value As Boolean)
            blnVerlagsdatenOnDetail = value
        End Set
    End Property


    Public Property AutoLogOff() As Boolean
        Get
            Return blnAutoLogOff
        End Get
        Set(ByVal value As Boolean)
            blnAutoLogOff = value
        End Set
    End Property


End Class
