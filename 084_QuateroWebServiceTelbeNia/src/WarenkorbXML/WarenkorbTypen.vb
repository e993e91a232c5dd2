' Defines four XML-serializable data classes. AdressenTyp holds string contact fields,
' RohstoffAnteilTyp holds decimal share and quotation values, AusstattungTyp holds one text value,
' and KundenDienstTyp wraps an AusstattungTyp. Every class carries the same serialize,
' deserialize, save and load helpers. Each class lazily builds one shared XmlSerializer for its
' own type. Every string, file and Boolean-returning variant funnels into a single core
' Serialize(encoding) or Deserialize(xml) method. The Boolean overloads wrap the throwing ones,
' reset the output object to Nothing first and capture any exception in a ByRef argument.
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Text
Imports System.IO

Namespace WarenkorbXML

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.quatero.de/Warenkorb/"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.quatero.de/Warenkorb/", IsNullable:=true)>  _
Public Class AdressenTyp
    
    ''' <summary>
    ''' Every value is held as a String, including AdressGruppe whose element is typed xs:integer.
    ''' Unset fields stay Nothing, and XmlSerializer leaves their elements out of the output.
    ''' </summary>
    Private adressGruppeField As String
    
    Private adressNrField As String
    
    Private suchnameField As String
    
    Private anredeField As String
    
    Private name1Field As String
    
    Private name2Field As String
    
    Private name3Field As String
    
    Private name4Field As String
    
    Private strasseField As String
    
    Private pLZField As String
    
    Private ortField As String
    
    Private landField As String
    
    Private iLNField As String
    
    Private ansprechpartnerField As String
    
    Private telefonnummerField As String
    
    Private mobilField As String
    
    Private faxField As String
    
    Private eMailField As String
    
    ''' <summary>
    ''' Shared by all instances of AdressenTyp and filled on first use by the Serializer property
    ''' rather than when the class loads.
    ''' </summary>
    Private Shared sSerializer As System.Xml.Serialization.XmlSerializer
    
    ''' <summary>
    ''' XmlSerializer needs this parameterless constructor because Deserialize creates the instance
    ''' first and then assigns each property it finds in the XML.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=0)>  _
    Public Property AdressGruppe() As String
        Get
            ' Returned unchanged. The integer data type only sets the schema type the serializer
            ' maps the element to; nothing here converts the text to a number.
            Return Me.adressGruppeField
        End Get
        Set
            Me.adressGruppeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property AdressNr() As String
        Get
            ' Order values 0 through 17 fix the sequence in which child elements are written.
            ' XmlSerializer rejects a type where only some serialized members carry Order, so a
            ' new property needs one too.
            Return Me.adressNrField
        End Get
        Set
            Me.adressNrField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Suchname() As String
        Get
            Return Me.suchnameField
        End Get
        Set
            Me.suchnameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Anrede() As String
        Get
            Return Me.anredeField
        End Get
        Set
            Me.anredeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Name1() As String
        Get
            Return Me.name1Field
        End Get
        Set
            Me.name1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property Name2() As String
        Get
            Return Me.name2Field
        End Get
        Set
            Me.name2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property Name3() As String
        Get
            Return Me.name3Field
        End Get
        Set
            Me.name3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Name4() As String
        Get
            Return Me.name4Field
        End Get
        Set
            Me.name4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property Strasse() As String
        Get
            ' Like the other string properties, an empty string is still written as an empty
            ' element, while Nothing drops the element entirely.
            Return Me.strasseField
        End Get
        Set
            Me.strasseField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property PLZ() As String
        Get
            Return Me.pLZField
        End Get
        Set
            Me.pLZField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property Ort() As String
        Get
            Return Me.ortField
        End Get
        Set
            Me.ortField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property Land() As String
        Get
            Return Me.landField
        End Get
        Set
            Me.landField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property ILN() As String
        Get
            Return Me.iLNField
        End Get
        Set
            Me.iLNField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property Ansprechpartner() As String
        Get
            Return Me.ansprechpartnerField
        End Get
        Set
            Me.ansprechpartnerField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property Telefonnummer() As String
        Get
            Return Me.telefonnummerField
        End Get
        Set
            Me.telefonnummerField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
    Public Property Mobil() As String
        Get
            Return Me.mobilField
        End Get
        Set
            Me.mobilField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
    Public Property Fax() As String
        Get
            Return Me.faxField
        End Get
        Set
            Me.faxField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
    Public Property eMail() As String
        Get
            ' The lower-case first letter carries into the element name eMail. Renaming the
            ' property renames the element, and existing documents would then no longer fill it.
            Return Me.eMailField
        End Get
        Set
            Me.eMailField = value
        End Set
    End Property
    
    Private Shared ReadOnly Property Serializer() As System.Xml.Serialization.XmlSerializer
        Get
            ' Building an XmlSerializer generates serialization code for the type and is costly,
            ' so the instance is kept in the shared field after the first call.
            If (sSerializer Is Nothing) Then
                sSerializer = New System.Xml.Serialization.XmlSerializer(GetType(AdressenTyp))
            End If
            Return sSerializer
        End Get
    End Property

#Region "Serialize/Deserialize"

    ''' <summary>
    ''' Serializes current AdressenTyp object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize(encoding As Encoding) As String

        ' Both start as Nothing so the Finally block can tell which objects were actually created
        ' when an exception is thrown part way through.
        Dim sr As StreamReader = Nothing
        Dim ms As MemoryStream = Nothing

        Try

            ms = New MemoryStream

            ' The chosen encoding sets both the encoding attribute in the XML declaration and the
            ' bytes written to the memory stream. For example, Encoding.UTF8 gives
            ' encoding="utf-8" preceded by a byte-order mark.
            Dim xmlWriterSettings As New XmlWriterSettings
            xmlWriterSettings.Encoding = encoding

            Dim xmlWriter As XmlWriter = XmlWriter.Create(ms, xmlWriterSettings)
            ' Writes the AdressenTyp root element in the namespace set by XmlRoot, with child
            ' elements in Order sequence.
            Serializer.Serialize(xmlWriter, Me)

            ' Writing leaves the position at the end of the stream, so it must be rewound to 0, or
            ' ReadToEnd would return an empty string.
            ms.Seek(0, SeekOrigin.Begin)
            ' StreamReader detects a byte-order mark and decodes accordingly, falling back to
            ' UTF-8. For example, the FF FE mark of Encoding.Unicode switches it to UTF-16, and
            ' the mark itself is not part of the returned text.
            sr = New StreamReader(ms)

            Return sr.ReadToEnd

        Finally
            ' Disposing the reader also closes the memory stream. The second dispose then has no
            ' effect and only matters when the reader was never created.
            If Not sr Is Nothing Then
                sr.Dispose()
            End If

            If Not ms Is Nothing Then
                ms.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Serializes current AdressenTyp object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize() As String
        ' Convenience overload for UTF-8 output.
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an AdressenTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output AdressenTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(xml As String, ByRef obj As AdressenTyp, ByRef exception As Exception) As Boolean
        ' Outputs are cleared before the attempt, so a failed call never leaves a previous object
        ' in obj, and a successful one leaves exception as Nothing.
        exception = Nothing
        obj = Nothing
        Try
            ' Malformed XML, a wrong root element or a Nothing argument all surface here as an
            ' exception, which is caught and returned through the ByRef parameter instead of being
            ' thrown.
            obj = Deserialize(xml)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an AdressenTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output AdressenTyp object</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(xml As String, ByRef obj As AdressenTyp) As Boolean
        ' The captured exception lands in this local and is discarded, so callers of this overload
        ' only learn True or False.
        Dim exception As Exception = Nothing
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(xml As String) As AdressenTyp
        ' If xml is Nothing, the StringReader constructor throws ArgumentNullException.
        ' stringReader then remains Nothing, and Finally skips the dispose.
        Dim stringReader As StringReader = Nothing
        Try
            stringReader = New StringReader(xml)
            ' XmlSerializer throws InvalidOperationException when the text is not well formed or
            ' the root does not match AdressenTyp in its namespace. Because the input is already a
            ' string, any encoding attribute in the declaration plays no part in decoding.
            Return DirectCast(Serializer.Deserialize(XmlReader.Create(stringReader)), AdressenTyp)
        Finally
            If Not stringReader Is Nothing Then
                stringReader.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Serializes current AdressenTyp object into file
    ''' </summary>
    ''' <param name="fileName">full path of outupt xml file</param>
    ''' <param name="exception">output Exception value if failed</param>
    ''' <returns>true if can serialize and save into file; otherwise, false</returns>
    Public Overridable Function SaveToFile(fileName As String, encoding As Encoding, ByRef exception As Exception) As Boolean
        ' Uses the same reset-then-capture pattern as Deserialize: failures while serializing,
        ' opening or writing the file all end in exception with a False result.
        exception = Nothing
        Try
            SaveToFile(fileName, encoding)
            Return True
        Catch e As Exception
            exception = e
            Return False
        End Try
    End Function

    Public Overridable Function SaveToFile(fileName As String, ByRef exception As Exception) As Boolean
        ' UTF-8 variant of the Boolean overload.
        Return SaveToFile(fileName, encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(fileName As String)
        ' Throwing variant: errors from serialization or file access reach the caller directly.
        SaveToFile(fileName, encoding.UTF8)
    End Sub

    Public Overridable Sub SaveToFile(fileName As String, encoding As Encoding)
        Dim streamWriter As StreamWriter = Nothing
        Try
            ' The complete XML is built in memory before the file is opened, so a serialization
            ' error leaves any existing file untouched.
            Dim xml As String = Serialize(encoding)
            ' encoding.UTF8 reads the shared UTF8 property through the parameter name, so the file
            ' bytes are UTF-8 with a byte-order mark. Append is False, so an existing file is
            ' replaced.
            streamWriter = New StreamWriter(fileName, False, encoding.UTF8)
            ' WriteLine adds a line break after the closing root tag.
            streamWriter.WriteLine(xml)
            ' Closing flushes the buffered text to disk. The Dispose in Finally only does work
            ' when an exception occurred before this line.
            streamWriter.Close()
            
        Finally
            If Not streamWriter Is Nothing Then
                streamWriter.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deserializes xml markup from file into an AdressenTyp object
    ''' </summary>
    ''' <param name="fileName">string xml file to load and deserialize</param>
    ''' <param name="obj">Output AdressenTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function LoadFromFile(fileName As String, encoding As Encoding, ByRef obj As AdressenTyp, ByRef exception As Exception) As Boolean
        ' obj is cleared first so that it is Nothing whenever this method returns False.
        exception = Nothing
        obj = Nothing
        Try
            ' A missing file, an access error or invalid XML is captured in exception rather than
            ' thrown.
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(fileName As String, ByRef obj As AdressenTyp, ByRef exception As Exception) As Boolean
        ' Decodes the file as UTF-8 unless a byte-order mark says otherwise.
        Return LoadFromFile(fileName, encoding.UTF8, obj, exception)
    End Function

    Public Shared Function LoadFromFile(fileName As String, ByRef obj As AdressenTyp) As Boolean
        Dim exception As Exception = Nothing
        ' The exception detail is dropped here; only the Boolean result reports success.
        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(fileName As String) As AdressenTyp
        ' Throwing variant with UTF-8 decoding.
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    Public Shared Function LoadFromFile(fileName As String, encoding As Encoding) As AdressenTyp
        Dim fileStream As FileStream = Nothing
        Dim streamReader As StreamReader = Nothing
        Try
            ' FileMode.Open requires an existing file and throws FileNotFoundException otherwise.
            ' Read access is all that is needed.
            fileStream = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            ' This constructor still follows a byte-order mark at the start of the file. A file
            ' written by SaveToFile, which begins with the UTF-8 mark, is therefore decoded as
            ' UTF-8 even if another encoding is passed.
            streamReader = New StreamReader(fileStream, encoding)
            Dim xml As String = streamReader.ReadToEnd
            ' Both are closed before parsing, so the file handle is released before the XML is
            ' deserialized.
            streamReader.Close()
            fileStream.Close()

            ' Parsing runs on the in-memory text through the string Deserialize, and its
            ' exceptions propagate unchanged to the caller.
            Return Deserialize(xml)
        Finally
            ' Dispose after Close has no further effect. These calls matter when the constructors
            ' or ReadToEnd throw before the explicit Close.
            If Not fileStream Is Nothing Then
                fileStream.Dispose()
            End If

            If Not streamReader Is Nothing Then
                streamReader.Dispose()
            End If
        End Try
    End Function

#End Region

End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.quatero.de/Warenkorb/"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.quatero.de/Warenkorb/", IsNullable:=true)>  _
Public Class RohstoffAnteilTyp
    
    Private rohstoffField As RohstoffTyp
    
    ''' <summary>
    ''' Decimal fields default to 0. With no Specified companions, XmlSerializer always writes
    ''' value-type elements, so an unset value appears as 0 rather than being omitted.
    ''' </summary>
    Private gewichtsanteilsWertField As Decimal
    
    Private gewichtsanteilsEinheitField As MengeneinheitenTyp
    
    Private basisWertField As Decimal
    
    Private basisEinheitField As MengeneinheitenTyp
    
    ''' <summary>
    ''' The two quotation values and BasisWert are stored independently; no member of this class
    ''' derives one from another.
    ''' </summary>
    Private basisDELNotierungField As Decimal
    
    Private aktuellDELNotierungField As Decimal
    
    Private Shared sSerializer As System.Xml.Serialization.XmlSerializer
    
    ''' <summary>
    ''' Unlike KundenDienstTyp, nothing is pre-created here, so every field keeps its type default
    ''' until assigned or deserialized.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Rohstoff() As RohstoffTyp
        Get
            Return Me.rohstoffField
        End Get
        Set
            Me.rohstoffField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property GewichtsanteilsWert() As Decimal
        Get
            ' Decimals are written in invariant culture form. For example, 12.5 appears as 12.5 in
            ' the XML whatever the current thread culture is.
            Return Me.gewichtsanteilsWertField
        End Get
        Set
            Me.gewichtsanteilsWertField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property GewichtsanteilsEinheit() As MengeneinheitenTyp
        Get
            Return Me.gewichtsanteilsEinheitField
        End Get
        Set
            Me.gewichtsanteilsEinheitField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property BasisWert() As Decimal
        Get
            Return Me.basisWertField
        End Get
        Set
            Me.basisWertField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property BasisEinheit() As MengeneinheitenTyp
        Get
            Return Me.basisEinheitField
        End Get
        Set
            Me.basisEinheitField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property BasisDELNotierung() As Decimal
        Get
            Return Me.basisDELNotierungField
        End Get
        Set
            Me.basisDELNotierungField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property AktuellDELNotierung() As Decimal
        Get
            Return Me.aktuellDELNotierungField
        End Get
        Set
            Me.aktuellDELNotierungField = value
        End Set
    End Property
    
    Private Shared ReadOnly Property Serializer() As System.Xml.Serialization.XmlSerializer
        Get
            If (sSerializer Is Nothing) Then
                ' This serializer also has to handle the nested Rohstoff and unit members. If any
                ' member type cannot be handled by XmlSerializer, the constructor throws
                ' InvalidOperationException on first use.
                sSerializer = New System.Xml.Serialization.XmlSerializer(GetType(RohstoffAnteilTyp))
            End If
            Return sSerializer
        End Get
    End Property


#Region "Serialize/Deserialize"

    ''' <summary>
    ''' Serializes current RohstoffAnteilTyp object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize(encoding As Encoding) As String

        ' Both start as Nothing so Finally disposes only what was actually created.
        Dim sr As StreamReader = Nothing
        Dim ms As MemoryStream = Nothing

        Try

            ' The memory buffer collects the encoded bytes so they can be decoded back into a
            ' String below.
            ms = New MemoryStream

            Dim xmlWriterSettings As New XmlWriterSettings
            xmlWriterSettings.Encoding = encoding

            Dim xmlWriter As XmlWriter = XmlWriter.Create(ms, xmlWriterSettings)
            ' Writes elements 0 to 6 in Order sequence beneath the RohstoffAnteilTyp root,
            ' including all four decimal values even when they are 0.
            Serializer.Serialize(xmlWriter, Me)

            ' Rewinds to the start; without this, the reader would begin at the end of the data.
            ms.Seek(0, SeekOrigin.Begin)
            sr = New StreamReader(ms)

            ' Returns the full document, including the XML declaration produced by the writer.
            Return sr.ReadToEnd

        Finally
            If Not sr Is Nothing Then
                sr.Dispose()
            End If

            If Not ms Is Nothing Then
                ms.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Serializes current RohstoffAnteilTyp object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize() As String
        ' Convenience overload for UTF-8 output.
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an RohstoffAnteilTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output RohstoffAnteilTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(xml As String, ByRef obj As RohstoffAnteilTyp, ByRef exception As Exception) As Boolean
        ' Clears both outputs so a failure cannot leave stale values behind.
        exception = Nothing
        obj = Nothing
        Try
            ' Any parsing error, including a decimal element whose text is not a valid number, is
            ' caught and reported through exception.
            obj = Deserialize(xml)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an RohstoffAnteilTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output RohstoffAnteilTyp object</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(xml As String, ByRef obj As RohstoffAnteilTyp) As Boolean
        Dim exception As Exception = Nothing
        ' The exception is discarded; only the Boolean result tells success.
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(xml As String) As RohstoffAnteilTyp
        Dim stringReader As StringReader = Nothing
        Try
            ' A Nothing argument throws here before any reader exists, which is why Finally checks
            ' for Nothing.
            stringReader = New StringReader(xml)
            ' Decimal text is parsed in invariant form, so 12.5 is accepted and 12,5 makes the
            ' call fail.
            Return DirectCast(Serializer.Deserialize(XmlReader.Create(stringReader)), RohstoffAnteilTyp)
        Finally
            If Not stringReader Is Nothing Then
                stringReader.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Serializes current RohstoffAnteilTyp object into file
    ''' </summary>
    ''' <param name="fileName">full path of outupt xml file</param>
    ''' <param name="exception">output Exception value if failed</param>
    ''' <returns>true if can serialize and save into file; otherwise, false</returns>
    Public Overridable Function SaveToFile(fileName As String, encoding As Encoding, ByRef exception As Exception) As Boolean
        exception = Nothing
        Try
            ' Delegates to the throwing overload and turns any exception into a False result.
            SaveToFile(fileName, encoding)
            Return True
        Catch e As Exception
            exception = e
            Return False
        End Try
    End Function

    Public Overridable Function SaveToFile(fileName As String, ByRef exception As Exception) As Boolean
        Return SaveToFile(fileName, encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(fileName As String)
        SaveToFile(fileName, encoding.UTF8)
    End Sub

    Public Overridable Sub SaveToFile(fileName As String, encoding As Encoding)
        Dim streamWriter As StreamWriter = Nothing
        Try
            ' Serialization completes before the file is touched, so an invalid object never
            ' truncates an existing file.
            Dim xml As String = Serialize(encoding)
            ' The file is always written as UTF-8 with a byte-order mark, and any existing file is
            ' overwritten.
            streamWriter = New StreamWriter(fileName, False, encoding.UTF8)
            streamWriter.WriteLine(xml)
            streamWriter.Close()
            
        Finally
            If Not streamWriter Is Nothing Then
                streamWriter.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deserializes xml markup from file into an RohstoffAnteilTyp object
    ''' </summary>
    ''' <param name="fileName">string xml file to load and deserialize</param>
    ''' <param name="obj">Output RohstoffAnteilTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function LoadFromFile(fileName As String, encoding As Encoding, ByRef obj As RohstoffAnteilTyp, ByRef exception As Exception) As Boolean
        exception = Nothing
        obj = Nothing
        Try
            ' A missing or unreadable file and invalid content all lead to False with obj left as
            ' Nothing.
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(fileName As String, ByRef obj As RohstoffAnteilTyp, ByRef exception As Exception) As Boolean
        ' Uses UTF-8 as the fallback decoding when the file has no byte-order mark.
        Return LoadFromFile(fileName, encoding.UTF8, obj, exception)
    End Function

    Public Shared Function LoadFromFile(fileName As String, ByRef obj As RohstoffAnteilTyp) As Boolean
        Dim exception As Exception = Nothing
        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(fileName As String) As RohstoffAnteilTyp
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    Public Shared Function LoadFromFile(fileName As String, encoding As Encoding) As RohstoffAnteilTyp
        Dim fileStream As FileStream = Nothing
        Dim streamReader As StreamReader = Nothing
        Try
            ' Throws FileNotFoundException when the path does not exist, and no reader is created
            ' in that case.
            fileStream = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            streamReader = New StreamReader(fileStream, encoding)
            ' The whole file is read into memory before parsing begins.
            Dim xml As String = streamReader.ReadToEnd
            streamReader.Close()
            fileStream.Close()

            ' The string Deserialize performs the actual conversion and throws on invalid content.
            Return Deserialize(xml)
        Finally
            If Not fileStream Is Nothing Then
                fileStream.Dispose()
            End If

            ' Runs after the file stream is disposed; a second close of the same underlying stream
            ' has no effect.
            If Not streamReader Is Nothing Then
                streamReader.Dispose()
            End If
        End Try
    End Function

#End Region

End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.quatero.de/Warenkorb/"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.quatero.de/Warenkorb/", IsNullable:=true)>  _
Public Class AusstattungTyp
    
    ''' <summary>
    ''' The only data value. When it is Nothing, no Bezeichnung element is written and the root
    ''' element has no children.
    ''' </summary>
    Private bezeichnungField As String
    
    ''' <summary>
    ''' Kept separate from the other classes' shared serializers because each is built for its own
    ''' type.
    ''' </summary>
    Private Shared sSerializer As System.Xml.Serialization.XmlSerializer
    
    ''' <summary>
    ''' The parameterless constructor required by XmlSerializer; Bezeichnung stays Nothing until
    ''' assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Bezeichnung() As String
        Get
            Return Me.bezeichnungField
        End Get
        Set
            Me.bezeichnungField = value
        End Set
    End Property
    
    Private Shared ReadOnly Property Serializer() As System.Xml.Serialization.XmlSerializer
        Get
            If (sSerializer Is Nothing) Then
                ' Built once and reused; later calls skip the costly construction.
                sSerializer = New System.Xml.Serialization.XmlSerializer(GetType(AusstattungTyp))
            End If
            Return sSerializer
        End Get
    End Property


#Region "Serialize/Deserialize"

    ''' <summary>
    ''' Serializes current AusstattungTyp object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize(encoding As Encoding) As String

        Dim sr As StreamReader = Nothing
        Dim ms As MemoryStream = Nothing

        Try

            ms = New MemoryStream

            Dim xmlWriterSettings As New XmlWriterSettings
            xmlWriterSettings.Encoding = encoding

            Dim xmlWriter As XmlWriter = XmlWriter.Create(ms, xmlWriterSettings)
            ' With one property the output is just the root and at most one child. For example,
            ' Bezeichnung "X" yields a Bezeichnung element containing X.
            Serializer.Serialize(xmlWriter, Me)

            ' Rewind is needed because the writer leaves the position at the end of the data.
            ms.Seek(0, SeekOrigin.Begin)
            sr = New StreamReader(ms)

            Return sr.ReadToEnd

        Finally
            If Not sr Is Nothing Then
                sr.Dispose()
            End If

            If Not ms Is Nothing Then
                ms.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Serializes current AusstattungTyp object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize() As String
        ' UTF-8 shortcut for the encoding overload.
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an AusstattungTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output AusstattungTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(xml As String, ByRef obj As AusstattungTyp, ByRef exception As Exception) As Boolean
        exception = Nothing
        obj = Nothing
        Try
            ' Errors from the core Deserialize are caught here and returned through exception.
            obj = Deserialize(xml)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an AusstattungTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output AusstattungTyp object</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(xml As String, ByRef obj As AusstattungTyp) As Boolean
        Dim exception As Exception = Nothing
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(xml As String) As AusstattungTyp
        Dim stringReader As StringReader = Nothing
        Try
            ' A Nothing input fails at this constructor with ArgumentNullException.
            stringReader = New StringReader(xml)
            ' The root must be an AusstattungTyp element in the XmlRoot namespace; any other root
            ' makes the serializer throw.
            Return DirectCast(Serializer.Deserialize(XmlReader.Create(stringReader)), AusstattungTyp)
        Finally
            If Not stringReader Is Nothing Then
                stringReader.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Serializes current AusstattungTyp object into file
    ''' </summary>
    ''' <param name="fileName">full path of outupt xml file</param>
    ''' <param name="exception">output Exception value if failed</param>
    ''' <returns>true if can serialize and save into file; otherwise, false</returns>
    Public Overridable Function SaveToFile(fileName As String, encoding As Encoding, ByRef exception As Exception) As Boolean
        exception = Nothing
        Try
            ' Any exception from the save is returned through exception instead of being thrown.
            SaveToFile(fileName, encoding)
            Return True
        Catch e As Exception
            exception = e
            Return False
        End Try
    End Function

    Public Overridable Function SaveToFile(fileName As String, ByRef exception As Exception) As Boolean
        Return SaveToFile(fileName, encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(fileName As String)
        SaveToFile(fileName, encoding.UTF8)
    End Sub

    Public Overridable Sub SaveToFile(fileName As String, encoding As Encoding)
        Dim streamWriter As StreamWriter = Nothing
        Try
            ' The XML is built before the file is opened.
            Dim xml As String = Serialize(encoding)
            ' The file is written as UTF-8 with a byte-order mark, replacing any existing content.
            streamWriter = New StreamWriter(fileName, False, encoding.UTF8)
            streamWriter.WriteLine(xml)
            streamWriter.Close()
            
        Finally
            If Not streamWriter Is Nothing Then
                streamWriter.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deserializes xml markup from file into an AusstattungTyp object
    ''' </summary>
    ''' <param name="fileName">string xml file to load and deserialize</param>
    ''' <param name="obj">Output AusstattungTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function LoadFromFile(fileName As String, encoding As Encoding, ByRef obj As AusstattungTyp, ByRef exception As Exception) As Boolean
        exception = Nothing
        obj = Nothing
        Try
            ' obj stays Nothing when loading fails, because it was cleared first.
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(fileName As String, ByRef obj As AusstattungTyp, ByRef exception As Exception) As Boolean
        Return LoadFromFile(fileName, encoding.UTF8, obj, exception)
    End Function

    Public Shared Function LoadFromFile(fileName As String, ByRef obj As AusstattungTyp) As Boolean
        Dim exception As Exception = Nothing
        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(fileName As String) As AusstattungTyp
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    Public Shared Function LoadFromFile(fileName As String, encoding As Encoding) As AusstattungTyp
        Dim fileStream As FileStream = Nothing
        Dim streamReader As StreamReader = Nothing
        Try
            ' The file must already exist; otherwise FileNotFoundException ends the call before
            ' any reader is created.
            fileStream = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            streamReader = New StreamReader(fileStream, encoding)
            Dim xml As String = streamReader.ReadToEnd
            ' Releases the file before parsing starts.
            streamReader.Close()
            fileStream.Close()

            Return Deserialize(xml)
        Finally
            If Not fileStream Is Nothing Then
                fileStream.Dispose()
            End If

            If Not streamReader Is Nothing Then
                streamReader.Dispose()
            End If
        End Try
    End Function

#End Region

End Class

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.quatero.de/Warenkorb/"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.quatero.de/Warenkorb/", IsNullable:=true)>  _
Public Class KundenDienstTyp
    
    ''' <summary>
    ''' The nested AusstattungTyp is written as an Ausstattung child element whose content is that
    ''' object's Bezeichnung.
    ''' </summary>
    Private ausstattungField As AusstattungTyp
    
    Private Shared sSerializer As System.Xml.Serialization.XmlSerializer
    
    Public Sub New()
        MyBase.New
        ' Pre-creating an empty AusstattungTyp means Ausstattung is not Nothing after New. The
        ' serializer runs this constructor during Deserialize and replaces the object only when
        ' the XML has an Ausstattung element, so a document without one yields an empty
        ' AusstattungTyp.
        Me.ausstattungField = New AusstattungTyp()
    End Sub
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Ausstattung() As AusstattungTyp
        Get
            Return Me.ausstattungField
        End Get
        Set
            ' Assigning Nothing removes the Ausstattung element from later output.
            Me.ausstattungField = value
        End Set
    End Property
    
    Private Shared ReadOnly Property Serializer() As System.Xml.Serialization.XmlSerializer
        Get
            If (sSerializer Is Nothing) Then
                ' Built for KundenDienstTyp, this serializer writes the nested object itself and
                ' does not use AusstattungTyp's own shared serializer.
                sSerializer = New System.Xml.Serialization.XmlSerializer(GetType(KundenDienstTyp))
            End If
            Return sSerializer
        End Get
    End Property

#Region "Serialize/Deserialize"

    ''' <summary>
    ''' Serializes current KundenDienstTyp object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize(encoding As Encoding) As String

        Dim sr As StreamReader = Nothing
        Dim ms As MemoryStream = Nothing

        Try

            ms = New MemoryStream

            Dim xmlWriterSettings As New XmlWriterSettings
            xmlWriterSettings.Encoding = encoding

            Dim xmlWriter As XmlWriter = XmlWriter.Create(ms, xmlWriterSettings)
            ' The nested object appears inline as an Ausstattung element, not as a separate
            ' AusstattungTyp root. Its empty default still produces an empty Ausstattung element.
            Serializer.Serialize(xmlWriter, Me)

            ' The stream must be rewound before it is read back.
            ms.Seek(0, SeekOrigin.Begin)
            sr = New StreamReader(ms)

            Return sr.ReadToEnd

        Finally
            If Not sr Is Nothing Then
                sr.Dispose()
            End If

            If Not ms Is Nothing Then
                ms.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Serializes current KundenDienstTyp object into an XML document
    ''' </summary>
    ''' <returns>string XML value</returns>
    Public Overridable Function Serialize() As String
        ' UTF-8 shortcut.
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an KundenDienstTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output KundenDienstTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(xml As String, ByRef obj As KundenDienstTyp, ByRef exception As Exception) As Boolean
        exception = Nothing
        obj = Nothing
        Try
            ' Any failure, including a malformed nested Ausstattung element, is reported through
            ' exception.
            obj = Deserialize(xml)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an KundenDienstTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output KundenDienstTyp object</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(xml As String, ByRef obj As KundenDienstTyp) As Boolean
        Dim exception As Exception = Nothing
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(xml As String) As KundenDienstTyp
        Dim stringReader As StringReader = Nothing
        Try
            stringReader = New StringReader(xml)
            ' The nested Ausstattung is rebuilt in the same pass; unknown child elements are
            ' skipped rather than failing the call.
            Return DirectCast(Serializer.Deserialize(XmlReader.Create(stringReader)), KundenDienstTyp)
        Finally
            If Not stringReader Is Nothing Then
                stringReader.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Serializes current KundenDienstTyp object into file
    ''' </summary>
    ''' <param name="fileName">full path of outupt xml file</param>
    ''' <param name="exception">output Exception value if failed</param>
    ''' <returns>true if can serialize and save into file; otherwise, false</returns>
    Public Overridable Function SaveToFile(fileName As String, encoding As Encoding, ByRef exception As Exception) As Boolean
        exception = Nothing
        Try
            ' Delegates to the throwing save and converts its exceptions into a False result.
            SaveToFile(fileName, encoding)
            Return True
        Catch e As Exception
            exception = e
            Return False
        End Try
    End Function

    Public Overridable Function SaveToFile(fileName As String, ByRef exception As Exception) As Boolean
        Return SaveToFile(fileName, encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(fileName As String)
        SaveToFile(fileName, encoding.UTF8)
    End Sub

    Public Overridable Sub SaveToFile(fileName As String, encoding As Encoding)
        Dim streamWriter As StreamWriter = Nothing
        Try
            ' Serializing first means the nested object's content is complete before the file is
            ' opened.
            Dim xml As String = Serialize(encoding)
            ' UTF-8 with a byte-order mark, overwriting any existing file.
            streamWriter = New StreamWriter(fileName, False, encoding.UTF8)
            streamWriter.WriteLine(xml)
            streamWriter.Close()
            
        Finally
            If Not streamWriter Is Nothing Then
                streamWriter.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deserializes xml markup from file into an KundenDienstTyp object
    ''' </summary>
    ''' <param name="fileName">string xml file to load and deserialize</param>
    ''' <param name="obj">Output KundenDienstTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function LoadFromFile(fileName As String, encoding As Encoding, ByRef obj As KundenDienstTyp, ByRef exception As Exception) As Boolean
        exception = Nothing
        obj = Nothing
        Try
            ' Success leaves exception as Nothing; failure leaves obj as Nothing.
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch ex As Exception
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(fileName As String, ByRef obj As KundenDienstTyp, ByRef exception As Exception) As Boolean
        Return LoadFromFile(fileName, encoding.UTF8, obj, exception)
    End Function

    Public Shared Function LoadFromFile(fileName As String, ByRef obj As KundenDienstTyp) As Boolean
        Dim exception As Exception = Nothing
        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(fileName As String) As KundenDienstTyp
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    Public Shared Function LoadFromFile(fileName As String, encoding As Encoding) As KundenDienstTyp
        Dim fileStream As FileStream = Nothing
        Dim streamReader As StreamReader = Nothing
        Try
            ' Opens the file read-only; a missing file throws FileNotFoundException.
            fileStream = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            streamReader = New StreamReader(fileStream, encoding)
            Dim xml As String = streamReader.ReadToEnd
            streamReader.Close()
            fileStream.Close()

            ' Parsing happens after both readers are closed, so the file is no longer held open.
            Return Deserialize(xml)
        Finally
            If Not fileStream Is Nothing Then
                fileStream.Dispose()
            End If

            ' Disposal runs whether the read succeeded or threw.
            If Not streamReader Is Nothing Then
                streamReader.Dispose()
            End If
        End Try
    End Function

#End Region

End Class

End Namespace
