' Maps the root element Auftrag in the EvrovanPad namespace for XmlSerializer and adds helpers
' that turn an instance into an XML string or file and back. Each XmlElement carries an Order
' value, which fixes the element sequence. Eight members (mobilAngelegt, AuftragsQuelle,
' AuftragsStatus, ErfassungsDatum, erteiltAm, geplanterTermin, MwStProzent and eMailSenden) each
' have an XmlIgnore'd ...Specified flag that the serializer reads to decide whether to write that
' element. The SaveToFile overloads go through Serialize(encoding), LoadFromFile reads the file
' into a string and passes it to Deserialize(xml), and all of them share one lazily built
' XmlSerializer. The ByRef overloads wrap the throwing ones and return False with the caught
' exception instead of throwing.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text

Namespace EvrovanPadXML

''' <summary>
''' Auftrag mit xmlns="http://www.vendor.example/EvrovanPad/" im Tablet
''' </summary>
<Serializable> _
<XmlType(AnonymousType:=True, Namespace:="http://www.vendor.example/EvrovanPad/")> _
<XmlRoot(Namespace:="http://www.vendor.example/EvrovanPad/", IsNullable:=False)> _
<CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060")> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class Auftrag

    ''' <summary>
    ''' Root element Auftrag in the EvrovanPad namespace. The members use XmlElement Order, so every
    ''' serialized member needs an Order value. Adding one without it makes the XmlSerializer
    ''' constructor throw. The numbers also fix the element sequence in the written XML.
    ''' </summary>
    Private evrovanKdNrField As String

    Private vorgangsNrField As String

    Private arbeitsAuftragsNrField As String

    Private auftragsGUIDField As String

    Private xmlGUIDField As String

    Private mobilAngelegtField As Boolean

    Private mobilAngelegtFieldSpecified As Boolean

    Private bezeichnungField As String

    Private anlagenBezeichnungField As String

    Private auftragsQuelleField As GeraeteArtTyp

    Private auftragsQuelleFieldSpecified As Boolean

    Private auftragsStatusField As StatusTyp

    Private auftragsStatusFieldSpecified As Boolean

    Private erfassungsDatumField As Date

    Private erfassungsDatumFieldSpecified As Boolean

    Private monteurField As MonteurTyp

    Private durchzufuehrendeArbeitenField As String

    Private ausgefuehrteArbeitenField As String

    Private freitextField As String

    Private sachbearbeiterField As String

    Private erteiltDurchField As String

    Private erteiltAmField As Date

    Private erteiltAmFieldSpecified As Boolean

    Private geplanterTerminField As Date

    Private geplanterTerminFieldSpecified As Boolean

    Private mwStProzentField As Decimal

    Private mwStProzentFieldSpecified As Boolean

    Private mwStKennzeichenField As String

    Private adrBaustelleField As AdressTyp

    Private adrRechnungField As AdressTyp

    Private arbeitszeitField As List(Of ArbeitszeitStruct)

    Private signaturField As Byte()

    Private unterzeichnerField As String

    Private pDFField As Byte()

    Private eMailSendenField As Boolean

    Private eMailSendenFieldSpecified As Boolean

    Private eMailTextField As String

    Private eMailBetreffField As String

    Private eMailCCField As String

    Private historieTextField As String

    Private messwerteTextField As String

    Private ausstattungTextField As String

    Private positionField As List(Of PositionsTyp)

    Private attachmentField As List(Of AttachmentItemTyp)

    ''' <summary>
    ''' Pre-creates the three lists and the three nested objects so callers can add items or set
    ''' sub-fields without null checks. Because Monteur and both addresses are not Nothing, they are
    ''' written as elements even when nothing was set on them.
    ''' </summary>
    Public Sub New()
        Me.attachmentField = New List(Of AttachmentItemTyp)()
        Me.positionField = New List(Of PositionsTyp)()
        Me.arbeitszeitField = New List(Of ArbeitszeitStruct)()
        Me.adrRechnungField = New AdressTyp()
        Me.adrBaustelleField = New AdressTyp()
        Me.monteurField = New MonteurTyp()
    End Sub

    ''' <summary>
    ''' The value stays a String and is written as element text under the schema type integer; this
    ''' class does no numeric conversion or range check on it.
    ''' </summary>
    <XmlElement(Order:=0, DataType:="integer")> _
    Public Property EvrovanKdNr() As String

        Get
            Return evrovanKdNrField
        End Get

        Set(ByVal Value As String)
            evrovanKdNrField = Value
        End Set

    End Property

    <XmlElement(Order:=1)> _
    Public Property VorgangsNr() As String

        Get
            Return vorgangsNrField
        End Get

        Set(ByVal Value As String)
            vorgangsNrField = Value
        End Set

    End Property

    <XmlElement(Order:=2)> _
    Public Property ArbeitsAuftragsNr() As String

        Get
            Return arbeitsAuftragsNrField
        End Get

        Set(ByVal Value As String)
            arbeitsAuftragsNrField = Value
        End Set

    End Property

    <XmlElement(Order:=3)> _
    Public Property AuftragsGUID() As String

        Get
            Return auftragsGUIDField
        End Get

        Set(ByVal Value As String)
            auftragsGUIDField = Value
        End Set

    End Property

    <XmlElement(Order:=4)> _
    Public Property xmlGUID() As String

        Get
            Return xmlGUIDField
        End Get

        Set(ByVal Value As String)
            xmlGUIDField = Value
        End Set

    End Property

    ''' <summary>
    ''' By the XmlSerializer naming convention, this element is written only when
    ''' mobilAngelegtSpecified is True. The flag starts False, so setting mobilAngelegt = True alone
    ''' produces no element. On reading, the flag is set to True when the element is present.
    ''' </summary>
    <XmlElement(Order:=5)> _
    Public Property mobilAngelegt() As Boolean

        Get
            Return mobilAngelegtField
        End Get

        Set(ByVal Value As Boolean)
            mobilAngelegtField = Value
        End Set

    End Property

    <XmlIgnore()> _
    Public Property mobilAngelegtSpecified() As Boolean

        Get
            Return mobilAngelegtFieldSpecified
        End Get

        Set(ByVal Value As Boolean)
            mobilAngelegtFieldSpecified = Value
        End Set

    End Property

    <XmlElement(Order:=6)> _
    Public Property Bezeichnung() As String

        Get
            Return bezeichnungField
        End Get

        Set(ByVal Value As String)
            bezeichnungField = Value
        End Set

    End Property

    <XmlElement(Order:=7)> _
    Public Property AnlagenBezeichnung() As String

        Get
            Return anlagenBezeichnungField
        End Get

        Set(ByVal Value As String)
            anlagenBezeichnungField = Value
        End Set

    End Property

    ''' <summary>
    ''' Like the other paired members, this element is written only when AuftragsQuelleSpecified is
    ''' True.
    ''' </summary>
    <XmlElement(Order:=8)> _
    Public Property AuftragsQuelle() As GeraeteArtTyp

        Get
            Return auftragsQuelleField
        End Get

        Set(ByVal Value As GeraeteArtTyp)
            auftragsQuelleField = Value
        End Set

    End Property

    <XmlIgnore()> _
    Public Property AuftragsQuelleSpecified() As Boolean

        Get
            Return auftragsQuelleFieldSpecified
        End Get

        Set(ByVal Value As Boolean)
            auftragsQuelleFieldSpecified = Value
        End Set

    End Property

    <XmlElement(Order:=9)> _
    Public Property AuftragsStatus() As StatusTyp

        Get
            Return auftragsStatusField
        End Get

        Set(ByVal Value As StatusTyp)
            auftragsStatusField = Value
        End Set

    End Property

    <XmlIgnore()> _
    Public Property AuftragsStatusSpecified() As Boolean

        Get
            Return auftragsStatusFieldSpecified
        End Get

        Set(ByVal Value As Boolean)
            auftragsStatusFieldSpecified = Value
        End Set

    End Property

    <XmlElement(Order:=10)> _
    Public Property ErfassungsDatum() As Date

        Get
            Return erfassungsDatumField
        End Get

        Set(ByVal Value As Date)
            erfassungsDatumField = Value
        End Set

    End Property

    ''' <summary>
    ''' Example: if ErfassungsDatum is given a value but this flag is left False, no ErfassungsDatum
    ''' element is written. After reading XML that lacks the element, the property holds Date's
    ''' default value and the flag is False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ErfassungsDatumSpecified() As Boolean

        Get
            Return erfassungsDatumFieldSpecified
        End Get

        Set(ByVal Value As Boolean)
            erfassungsDatumFieldSpecified = Value
        End Set

    End Property

    ''' <summary>
    ''' Written as a nested element whenever it is not Nothing. Assigning Nothing omits the element,
    ''' because the element is not marked nullable.
    ''' </summary>
    <XmlElement(Order:=11)> _
    Public Property Monteur() As MonteurTyp

        Get
            Return monteurField
        End Get

        Set(ByVal Value As MonteurTyp)
            monteurField = Value
        End Set

    End Property

    <XmlElement(Order:=12)> _
    Public Property durchzufuehrendeArbeiten() As String

        Get
            Return durchzufuehrendeArbeitenField
        End Get

        Set(ByVal Value As String)
            durchzufuehrendeArbeitenField = Value
        End Set

    End Property

    <XmlElement(Order:=13)> _
    Public Property ausgefuehrteArbeiten() As String

        Get
            Return ausgefuehrteArbeitenField
        End Get

        Set(ByVal Value As String)
            ausgefuehrteArbeitenField = Value
        End Set

    End Property

    <XmlElement(Order:=14)> _
    Public Property Freitext() As String

        Get
            Return freitextField
        End Get

        Set(ByVal Value As String)
            freitextField = Value
        End Set

    End Property

    <XmlElement(Order:=15)> _
    Public Property Sachbearbeiter() As String

        Get
            Return sachbearbeiterField
        End Get

        Set(ByVal Value As String)
            sachbearbeiterField = Value
        End Set

    End Property

    <XmlElement(Order:=16)> _
    Public Property erteiltDurch() As String

        Get
            Return erteiltDurchField
        End Get

        Set(ByVal Value As String)
            erteiltDurchField = Value
        End Set

    End Property

    <XmlElement(Order:=17)> _
    Public Property erteiltAm() As Date

        Get
            Return erteiltAmField
        End Get

        Set(ByVal Value As Date)
            erteiltAmField = Value
        End Set

    End Property

    <XmlIgnore()> _
    Public Property erteiltAmSpecified() As Boolean

        Get
            Return erteiltAmFieldSpecified
        End Get

        Set(ByVal Value As Boolean)
            erteiltAmFieldSpecified = Value
        End Set

    End Property

    <XmlElement(Order:=18)> _
    Public Property geplanterTermin() As Date

        Get
            Return geplanterTerminField
        End Get

        Set(ByVal Value As Date)
            geplanterTerminField = Value
        End Set

    End Property

    <XmlIgnore()> _
    Public Property geplanterTerminSpecified() As Boolean

        Get
            Return geplanterTerminFieldSpecified
        End Get

        Set(ByVal Value As Boolean)
            geplanterTerminFieldSpecified = Value
        End Set

    End Property

    ''' <summary>
    ''' The Decimal is written only when MwStProzentSpecified is True. An unflagged 0 and an absent
    ''' element therefore read back the same way.
    ''' </summary>
    <XmlElement(Order:=19)> _
    Public Property MwStProzent() As Decimal

        Get
            Return mwStProzentField
        End Get

        Set(ByVal Value As Decimal)
            mwStProzentField = Value
        End Set

    End Property

    <XmlIgnore()> _
    Public Property MwStProzentSpecified() As Boolean

        Get
            Return mwStProzentFieldSpecified
        End Get

        Set(ByVal Value As Boolean)
            mwStProzentFieldSpecified = Value
        End Set

    End Property

    ''' <summary>
    ''' Same handling as EvrovanKdNr: text typed as integer in the schema, with no conversion in
    ''' this class.
    ''' </summary>
    <XmlElement(Order:=20, DataType:="integer")> _
    Public Property MwStKennzeichen() As String

        Get
            Return mwStKennzeichenField
        End Get

        Set(ByVal Value As String)
            mwStKennzeichenField = Value
        End Set

    End Property

    <XmlElement(Order:=21)> _
    Public Property AdrBaustelle() As AdressTyp

        Get
            Return adrBaustelleField
        End Get

        Set(ByVal Value As AdressTyp)
            adrBaustelleField = Value
        End Set

    End Property

    <XmlElement(Order:=22)> _
    Public Property AdrRechnung() As AdressTyp

        Get
            Return adrRechnungField
        End Get

        Set(ByVal Value As AdressTyp)
            adrRechnungField = Value
        End Set

    End Property

    ''' <summary>
    ''' Each list item becomes its own Arbeitszeit element directly under Auftrag, with no wrapping
    ''' container. Three entries give three sibling Arbeitszeit elements at position 23. An empty
    ''' list writes nothing.
    ''' </summary>
    <XmlElement("Arbeitszeit", Order:=23)> _
    Public Property Arbeitszeit() As List(Of ArbeitszeitStruct)

        Get
            Return arbeitszeitField
        End Get

        Set(ByVal Value As List(Of ArbeitszeitStruct))
            arbeitszeitField = Value
        End Set

    End Property

    ''' <summary>
    ''' Bytes are written as Base64 text, for example the bytes 1, 2, 3 become AQID. Nothing omits
    ''' the element.
    ''' </summary>
    <XmlElement(Order:=24, DataType:="base64Binary")> _
    Public Property Signatur() As Byte()

        Get
            Return signaturField
        End Get

        Set(ByVal Value As Byte())
            signaturField = Value
        End Set

    End Property

    <XmlElement(Order:=25)> _
    Public Property Unterzeichner() As String

        Get
            Return unterzeichnerField
        End Get

        Set(ByVal Value As String)
            unterzeichnerField = Value
        End Set

    End Property

    ''' <summary>
    ''' Encoded the same way as Signatur: Base64 text, and no element when the array is Nothing.
    ''' </summary>
    <XmlElement(Order:=26, DataType:="base64Binary")> _
    Public Property PDF() As Byte()

        Get
            Return pDFField
        End Get

        Set(ByVal Value As Byte())
            pDFField = Value
        End Set

    End Property

    ''' <summary>
    ''' Written only when eMailSendenSpecified is True, so False and absent are told apart only
    ''' through the flag.
    ''' </summary>
    <XmlElement(Order:=27)> _
    Public Property eMailSenden() As Boolean

        Get
            Return eMailSendenField
        End Get

        Set(ByVal Value As Boolean)
            eMailSendenField = Value
        End Set

    End Property

    <XmlIgnore()> _
    Public Property eMailSendenSpecified() As Boolean

        Get
            Return eMailSendenFieldSpecified
        End Get

        Set(ByVal Value As Boolean)
            eMailSendenFieldSpecified = Value
        End Set

    End Property

    <XmlElement(Order:=28)> _
    Public Property eMailText() As String

        Get
            Return eMailTextField
        End Get

        Set(ByVal Value As String)
            eMailTextField = Value
        End Set

    End Property

    <XmlElement(Order:=29)> _
    Public Property eMailBetreff() As String

        Get
            Return eMailBetreffField
        End Get

        Set(ByVal Value As String)
            eMailBetreffField = Value
        End Set

    End Property

    <XmlElement(Order:=30)> _
    Public Property eMailCC() As String

        Get
            Return eMailCCField
        End Get

        Set(ByVal Value As String)
            eMailCCField = Value
        End Set

    End Property

    <XmlElement(Order:=31)> _
    Public Property HistorieText() As String

        Get
            Return historieTextField
        End Get

        Set(ByVal Value As String)
            historieTextField = Value
        End Set

    End Property

    <XmlElement(Order:=32)> _
    Public Property MesswerteText() As String

        Get
            Return messwerteTextField
        End Get

        Set(ByVal Value As String)
            messwerteTextField = Value
        End Set

    End Property

    <XmlElement(Order:=33)> _
    Public Property AusstattungText() As String

        Get
            Return ausstattungTextField
        End Get

        Set(ByVal Value As String)
            ausstattungTextField = Value
        End Set

    End Property

    ''' <summary>
    ''' Repeated, unwrapped Position elements, one per list entry, placed after all the text
    ''' members.
    ''' </summary>
    <XmlElement("Position", Order:=34)> _
    Public Property Position() As List(Of PositionsTyp)

        Get
            Return positionField
        End Get

        Set(ByVal Value As List(Of PositionsTyp))
            positionField = Value
        End Set

    End Property

    ''' <summary>
    ''' Repeated, unwrapped Attachment elements. With Order 35 they are always the last children of
    ''' Auftrag.
    ''' </summary>
    <XmlElement("Attachment", Order:=35)> _
    Public Property Attachment() As List(Of AttachmentItemTyp)

        Get
            Return attachmentField
        End Get

        Set(ByVal Value As List(Of AttachmentItemTyp))
            attachmentField = Value
        End Set

    End Property

#Region "Serializer"

    ''' <summary>
    ''' Serializes current Auftrag object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize(ByVal encoding As Encoding) As String
        ' Writes into a MemoryStream instead of a StringWriter so that the XmlWriter produces
        ' bytes in the requested encoding. The declaration in the returned text then names that
        ' encoding.
        Dim sReader As StreamReader = Nothing
        Dim XMLMem As MemoryStream = Nothing
        Try
            ' Create an instance with encoding es aus Implementierung uebergeben als UTF8 oder UTF16
            XMLMem = New MemoryStream()
            ' All other writer settings keep their defaults, so the output is a single unindented
            ' line.
            Dim XmlWS As New XmlWriterSettings()
            XmlWS.Encoding = encoding
            Dim xmlTextWriter As XmlWriter = XmlWriter.Create(XMLMem, XmlWS)

            ' Serialize using the XmlTextWriter
            Serializer.Serialize(xmlTextWriter, Me)
            ' Rewinds the stream first; without this the reader would start at the end and return
            ' an empty string.
            XMLMem.Seek(0, SeekOrigin.Begin)
            ' When the encoding writes a byte order mark, as Encoding.UTF8 and Encoding.Unicode
            ' do, StreamReader detects it, decodes accordingly and leaves the mark out of the
            ' string. Otherwise it reads the bytes as UTF-8.
            sReader = New StreamReader(XMLMem)
            Return sReader.ReadToEnd
        Finally
            ' Disposing the reader also closes the MemoryStream, which makes the second Dispose a
            ' no-op. The second call still matters when the failure happened before the reader was
            ' created.
            If Not sReader Is Nothing Then sReader.Dispose()
            If Not XMLMem Is Nothing Then XMLMem.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Serializes current Auftrag object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize() As String
        ' Defaults to UTF-8, so the declaration in the result names utf-8.
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an Auftrag object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output Auftrag object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As Auftrag, ByRef exception As Exception) As Boolean
        ' Both outputs are cleared first, so a failed call leaves obj as Nothing instead of a
        ' value from an earlier call.
        exception = Nothing
        obj = Nothing
        Try
            obj = Deserialize(xml)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Discards the exception; the caller only learns from the Boolean whether obj was filled.
    ''' </summary>
    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As Auftrag) As Boolean
        Dim exception As Exception = Nothing
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(ByVal xml As String) As Auftrag
        Dim stringReader As StringReader = Nothing
        Try
            stringReader = New StringReader(xml)
            ' Throws InvalidOperationException if the XML is malformed or its root is not Auftrag
            ' in the EvrovanPad namespace.
            Return CType(Serializer.Deserialize(XmlReader.Create(stringReader)), Auftrag)
        Finally
            If Not stringReader Is Nothing Then stringReader.Dispose()
        End Try
    End Function

#End Region

#Region "Serialize to file"

    ''' <summary>
    ''' Serializes current Auftrag object into file
    ''' </summary>
    ''' <param name="fileName">full path of outupt xml file</param>
    ''' <param name="exception">output Exception value if failed</param>
    ''' <returns>true if can serialize and save into file; otherwise, false</returns>
    Public Overridable Function SaveToFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef exception As Exception) As Boolean
        ' A True result always comes with exception set to Nothing, and any failure, whether in
        ' serializing or in file access, returns False.
        exception = Nothing
        Try
            SaveToFile(fileName, encoding)
            Return True
        Catch e As Exception
            exception = e
            Return False
        End Try
    End Function

    Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As Exception) As Boolean
        Return SaveToFile(fileName, Encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(ByVal fileName As String)
        SaveToFile(fileName, Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' The encoding argument only reaches Serialize, where it sets the XML writer's encoding and
    ''' the declaration. The text is then written through a StreamWriter set to UTF-8. False means
    ''' an existing file is overwritten, not appended to, and WriteLine adds a line break after the
    ''' document.
    ''' </summary>
    Public Overridable Sub SaveToFile(ByVal fileName As String, ByVal encoding As Encoding)
        Dim streamWriter As StreamWriter = Nothing
        Try
            Dim xmlString As String = Serialize(encoding)
            streamWriter = New StreamWriter(fileName, False, Encoding.UTF8)
            streamWriter.WriteLine(xmlString)
            ' Closing here flushes the text to disk. The Finally block then only matters when
            ' Serialize or the write throws.
            streamWriter.Close()
        Finally
            If Not streamWriter Is Nothing Then streamWriter.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deserializes xml markup from file into an Auftrag object
    ''' </summary>
    ''' <param name="fileName">string xml file to load and deserialize</param>
    ''' <param name="obj">Output Auftrag object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef obj As Auftrag, ByRef exception As Exception) As Boolean
        ' Same wrapper pattern as Deserialize: obj is Nothing and exception is set whenever False
        ' is returned, including for a missing file.
        exception = Nothing
        obj = Nothing
        Try
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As Auftrag, ByRef exception As Exception) As Boolean
        Return LoadFromFile(fileName, Encoding.UTF8, obj, exception)
    End Function

    ''' <summary>
    ''' Uses UTF-8 and discards the exception.
    ''' </summary>
    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As Auftrag) As Boolean
        Dim exception As Exception = Nothing

        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String) As Auftrag
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    ''' <summary>
    ''' The encoding decides how the file bytes are decoded, but a byte order mark in the file takes
    ''' precedence, because StreamReader detects one by default. The declaration inside the XML is
    ''' not consulted, since parsing runs on the already decoded string.
    ''' </summary>
    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding) As Auftrag
        Dim file As FileStream = Nothing
        Dim sr As StreamReader = Nothing
        Try
            ' FileMode.Open throws FileNotFoundException when the file does not exist, and the
            ' file is opened for reading only.
            file = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(file, encoding)
            Dim xmlString As String = sr.ReadToEnd()
            sr.Close()
            file.Close()
            Return Deserialize(xmlString)
        Finally
            ' On success the streams are already closed and these calls do nothing. They release
            ' the file when opening the reader or reading throws.
            If Not file Is Nothing Then file.Dispose()
            If Not sr Is Nothing Then sr.Dispose()
        End Try
    End Function

#End Region

    ''' <summary>
    ''' MemberwiseClone copies fields only. The clone shares the same lists, byte arrays, Monteur
    ''' and address objects, so adding a Position to the clone also changes the original. Strings
    ''' and value fields are independent copies.
    ''' </summary>
    Public Overridable Function Clone() As Auftrag
        Return CType(Me.MemberwiseClone, Auftrag)
    End Function

    Private Shared sSerializer As XmlSerializer

    ''' <summary>
    ''' Built on first use and then reused by every Serialize and Deserialize call. No lock guards
    ''' the check, so concurrent first calls may each build one, and the last one stored is kept.
    ''' </summary>
    Private Shared ReadOnly Property Serializer() As XmlSerializer
        Get
            If sSerializer Is Nothing Then
                sSerializer = New XmlSerializer(GetType(Auftrag))
            End If
            Return sSerializer
        End Get
    End Property
End Class
End Namespace
