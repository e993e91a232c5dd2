''' <summary>
''' Holds one line of a reservation bundle. Each value property reads and writes the typed row in
''' objRow when one is present and otherwise falls back to its own private field. VorgangNr and
''' LfdNr are kept only in fields.
''' </summary>
Public Class clsArtikel_KundenReservierung_Details_Bundle

    ''' <summary>
    ''' When Nothing, every row-aware property below uses its backing field; when set, the fields
    ''' are bypassed and the row's columns hold the data.
    ''' </summary>
    Private objRow As tblArtikel_KundenReservierung_Details_Bundle.Artikel_KundenReservierung_Details_BundleRow


    Public Sub New()

    End Sub

    ''' <summary>
    ''' Plain field-backed key with no row fallback, so it does not depend on objRow.
    ''' </summary>
    Private strVorgangNr As String

    Public Overridable Property VorgangNr() As String
        Get
            Return strVorgangNr
        End Get
        Set(ByVal Value As String)
        strVorgangNr = Value
        End Set
    End Property

    Private intLfdNr As Short

    Public Overridable Property LfdNr() As Short
        Get
            Return intLfdNr
        End Get
        Set(ByVal Value As Short)
            intLfdNr = Value
        End Set
    End Property

    Private strEAN As String

    Public Property EAN() As String
        Get
        If objRow Is Nothing Then Return strEAN Else Return objRow.EAN
        End Get
        Set(ByVal Value As String)
            If objRow Is Nothing Then strEAN = Value Else objRow.EAN = Value
        End Set
    End Property
    Private bytMWST As Byte

    Public Property MWST() As Byte
        Get
        If objRow Is Nothing Then Return bytMWST Else Return objRow.MWST
        End Get
        Set(ByVal Value As Byte)
            If objRow Is Nothing Then bytMWST = Value Else objRow.MWST = Value
        End Set
    End Property
    ''' <summary>
    ''' Numeric fields start at 0, so the getters return 0 before anything is assigned and no row is
    ''' attached.
    ''' </summary>
    Private dblMWSTSatz As Double = 0

    Public Property MWSTSatz() As Double
        Get
        If objRow Is Nothing Then Return dblMWSTSatz Else Return objRow.MWSTSatz
        End Get
        Set(ByVal Value As Double)
            If objRow Is Nothing Then dblMWSTSatz = Value Else objRow.MWSTSatz = Value
        End Set
    End Property
    Private dblAnzahl As Double = 0

    Public Property Anzahl() As Double
        Get
        If objRow Is Nothing Then Return dblAnzahl Else Return objRow.Anzahl
        End Get
        Set(ByVal Value As Double)
            If objRow Is Nothing Then dblAnzahl = Value Else objRow.Anzahl = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty string so Bezeichnung returns "" rather than Nothing while no row is
    ''' attached.
    ''' </summary>
    Private strBezeichnung As String = ""

    Public Property Bezeichnung() As String
        Get
        If objRow Is Nothing Then Return strBezeichnung Else Return objRow.Bezeichnung
        End Get
        Set(ByVal Value As String)
            ' Both paths keep only the first 200 characters; a 250-character title is stored as
            ' characters 1 to 200, and shorter text is kept unchanged.
            If objRow Is Nothing Then strBezeichnung = Left(Value, 200) Else objRow.Bezeichnung = Left(Value, 200)
        End Set
    End Property
    Private dblVK As Double = 0

    Public Property VK() As Double
        Get
        If objRow Is Nothing Then Return dblVK Else Return objRow.VK
        End Get
        Set(ByVal Value As Double)
            If objRow Is Nothing Then dblVK = Value Else objRow.VK = Value
        End Set
    End Property
    Private bytLeistungsart As Byte

    Public Property Leistungsart() As Byte
        Get
        If objRow Is Nothing Then Return bytLeistungsart Else Return objRow.Leistungsart
        End Get
        Set(ByVal Value As Byte)
            If objRow Is Nothing Then bytLeistungsart = Value Else objRow.Leistungsart = Value
        End Set
    End Property
End Class
