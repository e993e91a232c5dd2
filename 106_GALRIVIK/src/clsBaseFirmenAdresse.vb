''' <summary>
''' Holds a company's address and contact details as get/set text properties, with no checks or
''' derived values. Every field starts as Nothing.
''' </summary>
Public Class clsBaseFirmenAdresse
    ''' <summary>
    ''' These fields have no initializer, so any property read before it is set returns Nothing, not
    ''' "". A caller that concatenates a value or takes its length must allow for that.
    ''' </summary>
    Private strFirmenname As String
    Private strStrasse As String
    Private strPLZ As String
    Private strOrt As String
    Private strTelefonnummer As String
    Private strFax As String
    Private strEmail As String
    Private strInternet As String
    Private strUstID As String
    Private strLand As String
    Private strBundesland As String

    ''' <summary>
    ''' Creates an empty address; all values are filled through the properties afterwards.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Property names and backing fields differ in each pair (Firma_Telefonnummer is stored in
    ''' strTelefonnummer), so keep them matched when adding fields.
    ''' </summary>
    Public Property Firma_Name() As String
        Get
            Return strFirmenname
        End Get
        Set(ByVal value As String)
            strFirmenname = value
        End Set
    End Property

    Public Property Firma_Strasse() As String
        Get
            Return strStrasse
        End Get
        Set(ByVal value As String)
            strStrasse = value
        End Set
    End Property

    Public Property Firma_PLZ() As String
        Get
            Return strPLZ
        End Get
        Set(ByVal value As String)
            strPLZ = value
        End Set
    End Property

    Public Property Firma_Ort() As String
        Get
            Return strOrt
        End Get
        Set(ByVal value As String)
            strOrt = value
        End Set
    End Property

    Public Property Firma_Telefonnummer() As String
        Get
            Return strTelefonnummer
        End Get
        Set(ByVal value As String)
            strTelefonnummer = value
        End Set
    End Property

    ''' <summary>
    ''' Bundesland and Land are independent; setting one neither changes nor checks the other.
    ''' </summary>
    Public Property Firma_Bundesland() As String
        Get
            Return strBundesland
        End Get
        Set(ByVal value As String)
            strBundesland = value
        End Set
    End Property

    Public Property Firma_Land() As String
        Get
            Return strLand
        End Get
        Set(ByVal value As String)
            strLand = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no check of format or country.
    ''' </summary>
    Public Property Firma_UstID() As String
        Get
            Return strUstID
        End Get
        Set(ByVal value As String)
            strUstID = value
        End Set
    End Property

    ''' <summary>
    ''' Web address kept as plain text; nothing opens or validates it.
    ''' </summary>
    Public Property Firma_Internet() As String
        Get
            Return strInternet
        End Get
        Set(ByVal value As String)
            strInternet = value
        End Set
    End Property

    Public Property Firma_Email() As String
        Get
            Return strEmail
        End Get
        Set(ByVal value As String)
            strEmail = value
        End Set
    End Property

    Public Property Firma_Fax() As String
        Get
            Return strFax
        End Get
        Set(ByVal value As String)
            strFax = value
        End Set
    End Property
End Class
