' Holds serializable entity types for articles: an author name with a lookup key, a set of four
' price slots each paired with a WKZ string, a supplier address that can be turned into a web
' service structure, and an article image that can be fetched over HTTP into a local file. The
' classes do not call each other. Each is filled through its own constructors and setters and read
' back through properties. Addresses are checked by alleDatenVersorgt before conversion, and the
' image download needs WebAdresse to be set before DownloadBild is called.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
<System.Serializable()> _
Public Class cls4BitAutor
    Private strName As String
    Private strKey As String

    Public Property Name() As String
        Get
            ' The raw value is stored untouched and trimmed only on read, so surrounding blanks
            ' never reach callers. Trim also turns a Nothing field into an empty string.
            Return Trim(strName)
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Public Property Key() As String
        Get
            Return Trim(strKey)
        End Get
        Set(ByVal value As String)
            strKey = value
        End Set
    End Property

    ''' <summary>
    ''' With one argument the key defaults to the name, so both properties read back the same
    ''' trimmed text.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        Me.Name = Name
        Key = Name
    End Sub

    Public Sub New(ByVal Name As String, ByVal Key As String)
        Me.Name = Name
        Me.Key = Key
    End Sub
End Class

<System.Serializable()> _
Public Class clsAmazonPreise
    ''' <summary>
    ''' Each price starts at 0, and 0 is what the is...Set properties treat as absent, so a genuine
    ''' price of zero reads as not set.
    ''' </summary>
    Private dblListPrice As Double
    Private dblLowestNewPrice As Double
    Private dblLowestUsedPrice As Double
    Private dblLowestCollectiblePrice As Double
    ''' <summary>
    ''' The WKZ strings travel with their price and are only echoed back, never checked.
    ''' </summary>
    Private strWKZListPrice As String
    Private strWKZLowestNewPrice As String
    Private strWKZLowestUsedPrice As String
    Private strWKZLowestCollectiblePrice As String

    Public Sub New()
        dblListPrice = 0
        dblLowestNewPrice = 0
        dblLowestUsedPrice = 0
        dblLowestCollectiblePrice = 0

        strWKZListPrice = ""
        strWKZLowestNewPrice = ""
        strWKZLowestUsedPrice = ""
        strWKZLowestCollectiblePrice = ""
    End Sub

    Public ReadOnly Property isSomethingSet() As Boolean
        Get
            ' Or evaluates all four checks, and the result is True as soon as any one price is
            ' nonzero.
            Return isListPriceSet Or isLowestNewPriceSet Or isLowestUsedPriceSet Or isLowestCollectiblePriceSet
        End Get
    End Property

    Public ReadOnly Property isListPriceSet() As Boolean
        Get
            Return dblListPrice <> 0
        End Get
    End Property

    Public ReadOnly Property isLowestNewPriceSet() As Boolean
        Get
            Return dblLowestNewPrice <> 0
        End Get
    End Property

    Public ReadOnly Property isLowestUsedPriceSet() As Boolean
        Get
            Return dblLowestUsedPrice <> 0
        End Get
    End Property

    Public ReadOnly Property isLowestCollectiblePriceSet() As Boolean
        Get
            Return dblLowestCollectiblePrice <> 0
        End Get
    End Property

    ''' <summary>
    ''' Each setter overwrites price and WKZ together. Passing 0 clears the slot as far as the
    ''' matching is...Set property is concerned.
    ''' </summary>
    Public Sub setListPreis(ByVal listPrice As Double, ByVal WKZ As String)
        dblListPrice = listPrice
        strWKZListPrice = WKZ
    End Sub

    Public Sub setLowestNewPrice(ByVal LowestNewPrice As Double, ByVal WKZ As String)
        dblLowestNewPrice = LowestNewPrice
        strWKZLowestNewPrice = WKZ
    End Sub

    Public Sub setLowestUsedPrice(ByVal LowestUsesPrice As Double, ByVal WKZ As String)
        dblLowestUsedPrice = LowestUsesPrice
        strWKZLowestUsedPrice = WKZ
    End Sub

    Public Sub setLowestCollectiblePrice(ByVal LowestCollectiblePrice As Double, ByVal WKZ As String)
        dblLowestCollectiblePrice = LowestCollectiblePrice
        strWKZLowestCollectiblePrice = WKZ
    End Sub

    Public ReadOnly Property LowestNewPrice() As Double
        Get
            Return dblLowestNewPrice
        End Get
    End Property

    Public ReadOnly Property LowestNewPriceWithWKZ() As String
        Get
            ' Formats with two decimals, then appends a space and the WKZ. For example, 12.5 with
            ' an empty WKZ gives "12.50 " with a trailing blank, and the decimal separator follows
            ' the current culture. An unset price still prints as 0.00.
            Return Format(dblLowestNewPrice, "0.00").ToString & " " & strWKZLowestNewPrice
        End Get
    End Property

    Public ReadOnly Property LowestNewPriceWKZ() As String
        Get
            Return strWKZLowestNewPrice
        End Get
    End Property

    Public ReadOnly Property LowestUsedPrice() As Double
        Get
            Return dblLowestUsedPrice
        End Get
    End Property

    Public ReadOnly Property LowestUsedPriceWithWKZ() As String
        Get
            Return Format(dblLowestUsedPrice, "0.00").ToString & " " & strWKZLowestUsedPrice
        End Get
    End Property

    Public ReadOnly Property LowestUsedPriceWKZ() As String
        Get
            Return strWKZLowestUsedPrice
        End Get
    End Property

    Public ReadOnly Property ListPrice() As Double
        Get
            Return dblListPrice
        End Get
    End Property

    Public ReadOnly Property ListPriceWithWKZ() As String
        Get
            Return Format(dblListPrice, "0.00").ToString & " " & strWKZListPrice
        End Get
    End Property

    Public ReadOnly Property ListPriceWKZ() As String
        Get
            Return strWKZListPrice
        End Get
    End Property

    Public ReadOnly Property LowestCollectiblePrice() As Double
        Get
            Return dblLowestCollectiblePrice
        End Get
    End Property

    Public ReadOnly Property LowestCollectiblePriceWithWKZ() As String
        Get
            Return Format(dblLowestCollectiblePrice, "0.00").ToString & " " & strWKZLowestCollectiblePrice
        End Get
    End Property

    Public ReadOnly Property LowestCollectiblePriceWKZ() As String
        Get
            Return strWKZLowestCollectiblePrice
        End Get
    End Property
End Class

<System.Serializable()> _
Public Class clsAnbieterAdresse
    Inherits clsBaseAdresse

    ''' <summary>
    ''' Name3 and the GUID start empty, while KdNummer and KdGruppe stay 0 until set.
    ''' </summary>
    Private strName3 As String
    Private strAnbieterGUID As String
    Private strKdNummer As Integer
    Private strKdGruppe As Integer

    Public Sub New()
        strName3 = ""
        strAnbieterGUID = ""
    End Sub

    ''' <summary>
    ''' Every listed address field and the global Online_KundenID must be non-blank after trimming,
    ''' while Telefon is not required. The name, street and contact fields come from clsBaseAdresse.
    ''' </summary>
    Public Function alleDatenVersorgt() As Boolean
        If Trim(Name1) = String.Empty Then Return False
        If Trim(Name2) = String.Empty Then Return False
        If Trim(Name3) = String.Empty Then Return False
        If Trim(Strasse) = String.Empty Then Return False
        If Trim(PLZ) = String.Empty Then Return False
        If Trim(Ort) = String.Empty Then Return False
        If Trim(Land) = String.Empty Then Return False
        If Trim(Email) = String.Empty Then Return False
        If Trim(ObjectHandler.GlobaleVariablen.Online_KundenID) = "" Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Builds the structure only when alleDatenVersorgt passes. Otherwise it shows a notice and
    ''' returns Nothing, so callers must test for Nothing before sending.
    ''' </summary>
    Public Function toAnbieterStruct() As BelleTra.WebService.SOAP.AnbieterStruct
        Dim objAnbieter As BelleTra.WebService.SOAP.AnbieterStruct
        If alleDatenVersorgt() Then
            objAnbieter = New BelleTra.WebService.SOAP.AnbieterStruct
            objAnbieter.Name1 = Name1
            objAnbieter.Name2 = Name2
            objAnbieter.Name3 = Name3
            objAnbieter.Strasse = Strasse
            objAnbieter.PLZ = PLZ
            objAnbieter.Ort = Ort
            objAnbieter.Land = Land
            objAnbieter.eMail = Email
            objAnbieter.Telefon = Telefon
            ' The group is always written as 2 and the number comes from the global customer ID,
            ' not from this object's KdGruppe and KdNummer properties.
            objAnbieter.KdGruppe = 2
            ' CInt throws if the global ID is not numeric text, since the earlier check only rules
            ' out blank values.
            objAnbieter.KdNummer = CInt(ObjectHandler.GlobaleVariablen.Online_KundenID)
            Return objAnbieter
        End If
        Dim objUtil As New clsUtils
        objUtil.showPushInfo("Nicht alle Anbieterinformationen sind versorgt. Bitte vervollständigen Sie Ihre Angaben.", 10)
        Return Nothing
    End Function

    Public Property Name3() As String
        Get
            Return strName3
        End Get
        Set(ByVal value As String)
            strName3 = value
        End Set
    End Property

    Public Property AnbieterGUID() As String
        Get
            Return strAnbieterGUID
        End Get
        Set(ByVal value As String)
            strAnbieterGUID = value
        End Set
    End Property

    Public Property KdNummer() As Integer
        Get
            Return strKdNummer
        End Get
        Set(ByVal value As Integer)
            strKdNummer = value
        End Set
    End Property

    Public Property KdGruppe() As Integer
        Get
            Return strKdGruppe
        End Get
        Set(ByVal value As Integer)
            strKdGruppe = value
        End Set
    End Property
End Class

''' <summary>
''' Keeps an image's web address and the local file it was saved to. DownloadBild needs WebAdresse
''' set first.
''' </summary>
Public Class clsArtikelBild
    Private strBezeichnung As String
    Private strDateiName As String
    Private strWebAdresse As String
    Private objUtil As clsUtils

    ''' <summary>
    ''' Reads the response into one in-memory buffer, then writes the bytes received to SaveAs,
    ''' overwriting any existing file, and returns True. Errors while reading or writing are shown
    ''' through objUtil and give False.
    ''' </summary>
    Public Function DownloadBild(ByVal SaveAs As String) As Boolean
        Const bufferSize As Int32 = 100000
        ' VB array bounds are inclusive, so this allocates bufferSize + 1 bytes, and the read loop
        ' stops once that many have arrived.
        Dim buffer(bufferSize) As Byte
        Dim BytesRead, ChunkSize, offset As Int32

        If Me.WebAdresse = "" Then Return False

        ' create the request and format it to get the file

        Dim request As HttpWebRequest = WebRequest.Create(Me.WebAdresse)
        ' Creating the request and fetching the response sit outside the Try, so network failures
        ' propagate to the caller rather than producing a message.
        Dim response As HttpWebResponse = request.GetResponse
        Dim StreamInput As Stream
        StreamInput = response.GetResponseStream
        ChunkSize = buffer.Length
        offset = 0
        ' Dateiname is set to the target path before any bytes are written, so it holds SaveAs
        ' even if the download then fails.
        Me.Dateiname = SaveAs
        Try
            ' Each Read may return fewer bytes than asked, so offset advances and ChunkSize
            ' shrinks by the amount read, and a 0 return means the stream has ended. Example:
            ' reads of 40000 and then 0 leave offset at 40000, which is the count written.
            Do While ChunkSize > 0
                BytesRead = StreamInput.Read(buffer, offset, ChunkSize)
                If BytesRead = 0 Then Exit Do
                offset += BytesRead
                ChunkSize -= BytesRead
            Loop
            Dim StreamOutput As New IO.FileStream(SaveAs, IO.FileMode.Create, IO.FileAccess.Write)
            StreamOutput.Write(buffer, 0, offset)
            StreamInput.Close()
            StreamOutput.Close()
            Me.Dateiname = SaveAs
            DownloadBild = True
        Catch ex As Exception
            objUtil.showMessageOK("Fehler beim Download des Bildes aufgetreten!" & vbNewLine & ex.Message, "Fehler")
            Return False
        End Try
    End Function

    Public Property Dateiname() As String
        Get
            Return strDateiName
        End Get
        Set(ByVal value As String)
            strDateiName = value
        End Set
    End Property

    Public Property WebAdresse() As String
        Get
            Return strWebAdresse
        End Get
        Set(ByVal value As String)
            strWebAdresse = value
        End Set
    End Property

    Public Sub New()
        ' objUtil must exist before the Catch in DownloadBild uses it to show errors.
        objUtil = New clsUtils
    End Sub
End Class
