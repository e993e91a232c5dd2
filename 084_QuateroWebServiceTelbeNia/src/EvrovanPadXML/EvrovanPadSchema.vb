' Defines four XML-serializable data classes in one schema namespace: a work-time record, an
' address record, and two root list wrappers that hold article and address entries as repeated
' child elements. Each class pairs its data properties with the same set of helpers. Serialize
' renders the object through a shared XmlSerializer into a string, and Deserialize parses a string
' back. SaveToFile writes the serialized string to disk, while LoadFromFile reads a file's text
' and passes it to Deserialize. The Boolean overloads wrap the throwing ones: they clear their
' ByRef outputs first, then report any caught exception instead of throwing, and Clone returns a
' shallow copy.
Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Namespace EvrovanPadXML

''' <summary>
''' Root and type both belong to the schema namespace, so a document read by Deserialize must use
''' that namespace on its root element. IsNullable on the root allows the root to be written as an
''' xsi:nil element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example/EvrovanPad/"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.vendor.example/EvrovanPad/", IsNullable:=true)>  _
Public Class ArbeitszeitStruct
    
    ''' <summary>
    ''' Kept as text even though the element is typed xsd:integer (see the DataType on LfdNr), so
    ''' the number is not limited to the range of a fixed-size numeric type.
    ''' </summary>
    Private lfdNrField As String
    
    Private zeitTypField As ArbeitszeitTyp
    
    Private anfangField As Date
    
    ''' <summary>
    ''' A Date can never be Nothing, so this flag marks whether Anfang exists. XmlSerializer writes
    ''' the element only when the flag is True, and sets the flag to True when it reads the element.
    ''' </summary>
    Private anfangFieldSpecified As Boolean
    
    Private endeField As Date
    
    Private endeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Holds a duration in a Date. Because Dauer is typed xsd:time, only the time-of-day part is
    ''' written, so the value must fit within one day; for example, a 90-minute span goes out as
    ''' 01:30:00.
    ''' </summary>
    Private dauerField As Date
    
    Private dauerFieldSpecified As Boolean
    
    Private fahrStreckeField As String
    
    Private zeitMonteurNrField As String
    
    ''' <summary>
    ''' Order fixes each element's position in the output. Once any member carries Order,
    ''' XmlSerializer requires an explicit Order on every serialized member, so a new property here
    ''' needs Order 7.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=0)>  _
    Public Property LfdNr() As String
        Get
            Return Me.lfdNrField
        End Get
        Set
            Me.lfdNrField = value
        End Set
    End Property
    
    ''' <summary>
    ''' There is no Specified companion, so this enum element is always written, carrying whatever
    ''' value the field holds, which is the enum default until it is set.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ZeitTyp() As ArbeitszeitTyp
        Get
            Return Me.zeitTypField
        End Get
        Set
            Me.zeitTypField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as xsd:dateTime with both date and time. It is omitted on output unless
    ''' AnfangSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Anfang() As Date
        Get
            Return Me.anfangField
        End Get
        Set
            Me.anfangField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. Code that assigns Anfang must also set this
    ''' to True, or the value is left out of the output without any error.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AnfangSpecified() As Boolean
        Get
            Return Me.anfangFieldSpecified
        End Get
        Set
            Me.anfangFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Follows the same presence rule as Anfang, controlled by EndeSpecified.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Ende() As Date
        Get
            Return Me.endeField
        End Get
        Set
            Me.endeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EndeSpecified() As Boolean
        Get
            Return Me.endeFieldSpecified
        End Get
        Set
            Me.endeFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written only when DauerSpecified is True, and then without any date part.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="time", Order:=4)>  _
    Public Property Dauer() As Date
        Get
            Return Me.dauerField
        End Get
        Set
            Me.dauerField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DauerSpecified() As Boolean
        Get
            Return Me.dauerFieldSpecified
        End Get
        Set
            Me.dauerFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Like LfdNr, this is an xsd:integer carried as text. With no Specified flag, a Nothing value
    ''' is simply omitted and comes back as Nothing on reading.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=5)>  _
    Public Property FahrStrecke() As String
        Get
            Return Me.fahrStreckeField
        End Get
        Set
            Me.fahrStreckeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The last element, at Order 6.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=6)>  _
    Public Property ZeitMonteurNr() As String
        Get
            Return Me.zeitMonteurNrField
        End Get
        Set
            Me.zeitMonteurNrField = value
        End Set
    End Property
    
#Region "Serialize/Deserialize"
' 
'     * Serializes current ArbeitszeitStruct object into an XML document
'     * <returns>string XML value</returns>
'     
    Public Overridable Function Serialize(ByVal encoding As Encoding) As String
        ' Writes into an in-memory buffer using the requested encoding, which also becomes the
        ' encoding named in the XML declaration, and then decodes the bytes back into a string.
        Dim sr As StreamReader = Nothing
        Dim ms As MemoryStream = Nothing

        Try
            ms = New MemoryStream()
            Dim xsSettings As New XmlWriterSettings()
            xsSettings.Encoding = encoding
            Dim xw As XmlWriter = XmlWriter.Create(ms, xsSettings)

            ' All instances share the one serializer returned by the Serializer property.
            Serializer.Serialize(xw, Me)
            ' The rewind is required. Without it, ReadToEnd would start at the end of the written
            ' bytes and return an empty string.
            ms.Seek(0, SeekOrigin.Begin)
            ' The StreamReader chooses its decoding from a byte order mark if the writer emitted
            ' one; otherwise it reads UTF-8.
            sr = New StreamReader(ms)
            Return sr.ReadToEnd()
        Finally

            ' The reader is disposed before the stream it wraps. The separate check on ms still
            ' releases the buffer when the code throws before the reader exists.
            If sr IsNot Nothing Then
                sr.Dispose()
            End If

            If ms IsNot Nothing Then
                ms.Dispose()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Uses UTF-8 by default.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an ArbeitszeitStruct object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output ArbeitszeitStruct object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As ArbeitszeitStruct, ByRef exception As System.Exception) As Boolean
        ' Both outputs are cleared first, so a failed call always leaves obj as Nothing and a
        ' successful call leaves exception as Nothing.
        exception = Nothing
        obj = Nothing

        Try
            obj = Deserialize(xml)
            Return True
        Catch ex As System.Exception
            ' Any failure, whether malformed XML or an unexpected root element name or namespace,
            ' is returned through the ByRef argument instead of propagating.
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As ArbeitszeitStruct) As Boolean
        ' This overload discards the exception detail, so callers learn only whether the call
        ' succeeded.
        Dim exception As System.Exception = Nothing
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(ByVal xml As String) As ArbeitszeitStruct
        Dim ss As StringReader = Nothing

        Try
            ' A Nothing xml makes the StringReader constructor throw ArgumentNullException, which
            ' the Boolean overloads turn into a False result.
            ss = New StringReader(xml)
            Dim xr As XmlReader = XmlReader.Create(ss)
            ' The serializer throws InvalidOperationException when the document does not match
            ' this type, for example when the root element is different.
            Dim obj As ArbeitszeitStruct = CType(Serializer.Deserialize(xr), ArbeitszeitStruct)
            Return obj
        Finally

            If ss IsNot Nothing Then
                ss.Dispose()
            End If

        End Try
    End Function
#End Region


#Region "Save/Load Methods"
    ''' <summary>
    ''' Wraps the throwing overload, so I/O errors such as a missing directory or denied access come
    ''' back through exception together with False.
    ''' </summary>
    Public Overridable Function SaveToFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef exception As System.Exception) As Boolean
        exception = Nothing

        Try
            SaveToFile(fileName, encoding)
            Return True
        Catch e As System.Exception
            exception = e
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses UTF-8 by default while still reporting failures.
    ''' </summary>
    Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
        Return SaveToFile(fileName, Encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(ByVal fileName As String)
        SaveToFile(fileName, Encoding.UTF8)
    End Sub

    Public Overridable Sub SaveToFile(ByVal fileName As String, ByVal encoding As Encoding)
        Dim sw As StreamWriter = Nothing

        Try
            ' The encoding argument reaches only Serialize, where it sets the writer settings and
            ' the encoding named in the XML declaration.
            Dim xml As String = Serialize(encoding)
            ' The file writer is fixed to UTF-8, and append False replaces any existing file.
            ' WriteLine adds a line break after the document.
            sw = New StreamWriter(fileName, False, Encoding.UTF8)
            sw.WriteLine(xml)
            sw.Close()
        Finally

            ' Runs even when Serialize or opening the file throws, so the file handle is released
            ' on every path.
            If sw IsNot Nothing Then
                sw.Dispose()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same clear-then-try pattern as Deserialize. A missing file makes FileMode.Open
    ''' throw, which produces False with the exception set.
    ''' </summary>
    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef obj As ArbeitszeitStruct,
     ByRef exception As System.Exception) As Boolean
        exception = Nothing
        obj = Nothing

        Try
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch e As System.Exception
            exception = e
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ArbeitszeitStruct, ByRef exception As System.Exception) As Boolean
        Return LoadFromFile(fileName, Encoding.UTF8, obj, exception)
    End Function

    ''' <summary>
    ''' Convenience form that reports only success or failure and drops the exception.
    ''' </summary>
    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ArbeitszeitStruct) As Boolean
        Dim exception As System.Exception = Nothing
        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String) As ArbeitszeitStruct
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding) As ArbeitszeitStruct
        Dim fs As FileStream = Nothing
        Dim sr As StreamReader = Nothing

        Try
            ' FileMode.Open with read access means the file must already exist and is never
            ' created or changed.
            fs = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            ' The given encoding decodes the file unless a byte order mark at the start overrides
            ' it, since the StreamReader detects BOMs by default.
            sr = New StreamReader(fs, encoding)
            Dim xml As String = sr.ReadToEnd()
            ' The streams are closed before parsing so the file handle is released while
            ' Deserialize runs. The Finally block handles the path where reading throws.
            sr.Close()
            fs.Close()
            ' The text is parsed through Deserialize(xml), so load failures and parse failures
            ' surface in the same way.
            Return Deserialize(xml)
        Finally
            If fs IsNot Nothing Then
                fs.Dispose()
            End If

            If sr IsNot Nothing Then
                sr.Dispose()
            End If
        End Try
    End Function
#End Region

    ''' <summary>
    ''' MemberwiseClone copies the field values. Every field in this class is a String, Date,
    ''' Boolean or enum, so changing a property on the copy leaves the original unchanged.
    ''' </summary>
    Public Overridable Function Clone() As ArbeitszeitStruct
        Return CType(Me.MemberwiseClone(), ArbeitszeitStruct)
    End Function

    ''' <summary>
    ''' Cache holding one XmlSerializer per class, built on first use because constructing a
    ''' serializer is costly. Every Serialize and Deserialize call of this class goes through it.
    ''' </summary>
    Private Shared sSerializer As XmlSerializer
    Private Shared ReadOnly Property Serializer As XmlSerializer
        Get
            If sSerializer Is Nothing Then
                sSerializer = New XmlSerializer(GetType(ArbeitszeitStruct))
            End If
            Return sSerializer
        End Get
    End Property
End Class
    
''' <summary>
''' An address record in the same namespace. Apart from the enum, every field is a String, so any
''' element missing from the input reads back as Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example/EvrovanPad/"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.vendor.example/EvrovanPad/", IsNullable:=true)>  _
Public Class AdressTyp
    
    ''' <summary>
    ''' Holds an xsd:integer as text, in the same way as LfdNr in the work-time record.
    ''' </summary>
    Private adressNrField As String
    
    Private suchnameField As String
    
    Private anredeField As String
    
    Private name1Field As String
    
    Private name2Field As String
    
    Private name3Field As String
    
    Private strasseField As String
    
    Private pLZField As String
    
    Private ortField As String
    
    Private landField As String
    
    Private telefonnummerField As String
    
    Private mobilField As String
    
    Private faxField As String
    
    Private eMailField As String
    
    ''' <summary>
    ''' The only value-type field here, so it is the only one that needs a Specified companion to
    ''' express absence.
    ''' </summary>
    Private bonitaetsAmpelField As AmpelTyp
    
    Private bonitaetsAmpelFieldSpecified As Boolean
    
    ''' <summary>
    ''' Orders run from 0 to 14 in property order, and a new element here would need Order 15.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Order:=0)>  _
    Public Property AdressNr() As String
        Get
            Return Me.adressNrField
        End Get
        Set
            Me.adressNrField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Suchname() As String
        Get
            Return Me.suchnameField
        End Get
        Set
            Me.suchnameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Anrede() As String
        Get
            Return Me.anredeField
        End Get
        Set
            Me.anredeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Name1() As String
        Get
            Return Me.name1Field
        End Get
        Set
            Me.name1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Name2() As String
        Get
            Return Me.name2Field
        End Get
        Set
            Me.name2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property Name3() As String
        Get
            Return Me.name3Field
        End Get
        Set
            Me.name3Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property Strasse() As String
        Get
            Return Me.strasseField
        End Get
        Set
            Me.strasseField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property PLZ() As String
        Get
            Return Me.pLZField
        End Get
        Set
            Me.pLZField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property Ort() As String
        Get
            Return Me.ortField
        End Get
        Set
            Me.ortField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property Land() As String
        Get
            Return Me.landField
        End Get
        Set
            Me.landField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property Telefonnummer() As String
        Get
            Return Me.telefonnummerField
        End Get
        Set
            Me.telefonnummerField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property Mobil() As String
        Get
            Return Me.mobilField
        End Get
        Set
            Me.mobilField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property Fax() As String
        Get
            Return Me.faxField
        End Get
        Set
            Me.faxField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XML element names are case-sensitive, so incoming documents must spell this element exactly
    ''' as eMail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property eMail() As String
        Get
            Return Me.eMailField
        End Get
        Set
            Me.eMailField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written only when BonitaetsAmpelSpecified is True. When the element is present on reading,
    ''' the serializer sets that flag to True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property BonitaetsAmpel() As AmpelTyp
        Get
            Return Me.bonitaetsAmpelField
        End Get
        Set
            Me.bonitaetsAmpelField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Must be set to True together with BonitaetsAmpel; otherwise the enum value is never written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BonitaetsAmpelSpecified() As Boolean
        Get
            Return Me.bonitaetsAmpelFieldSpecified
        End Get
        Set
            Me.bonitaetsAmpelFieldSpecified = value
        End Set
    End Property
    
#Region "Serialize/Deserialize"
' 
'     * Serializes current AdressTyp object into an XML document
'     * <returns>string XML value</returns>
'     
    Public Overridable Function Serialize(ByVal encoding As Encoding) As String
        ' This is the same buffer-then-decode routine as the work-time record's, but it uses this
        ' class's own cached serializer.
        Dim sr As StreamReader = Nothing
        Dim ms As MemoryStream = Nothing

        Try
            ms = New MemoryStream()
            Dim xsSettings As New XmlWriterSettings()
            xsSettings.Encoding = encoding
            Dim xw As XmlWriter = XmlWriter.Create(ms, xsSettings)

            Serializer.Serialize(xw, Me)
            ' Rewinds so ReadToEnd starts at the first written byte.
            ms.Seek(0, SeekOrigin.Begin)
            sr = New StreamReader(ms)
            Return sr.ReadToEnd()
        Finally

            If sr IsNot Nothing Then
                sr.Dispose()
            End If

            If ms IsNot Nothing Then
                ms.Dispose()
            End If

        End Try
    End Function

    Public Overridable Function Serialize() As String
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an AdressTyp object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output AdressTyp object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As AdressTyp, ByRef exception As System.Exception) As Boolean
        ' Clearing the outputs first means that after a failure obj is always Nothing, never a
        ' partially filled object.
        exception = Nothing
        obj = Nothing

        Try
            obj = Deserialize(xml)
            Return True
        Catch ex As System.Exception
            ' The caught exception is handed back to the caller, and the method returns False
            ' instead of throwing.
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As AdressTyp) As Boolean
        Dim exception As System.Exception = Nothing
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(ByVal xml As String) As AdressTyp
        Dim ss As StringReader = Nothing

        Try
            ' Passing Nothing throws here, and the Boolean overloads capture that exception.
            ss = New StringReader(xml)
            Dim xr As XmlReader = XmlReader.Create(ss)
            ' The cast succeeds only because this serializer was built for AdressTyp. A root
            ' element of another type throws inside Deserialize before the cast runs.
            Dim obj As AdressTyp = CType(Serializer.Deserialize(xr), AdressTyp)
            Return obj
        Finally

            If ss IsNot Nothing Then
                ss.Dispose()
            End If

        End Try
    End Function
#End Region


#Region "Save/Load Methods"
    ''' <summary>
    ''' Returns False with the exception set for any failure, whether in serialization or in file
    ''' I/O.
    ''' </summary>
    Public Overridable Function SaveToFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef exception As System.Exception) As Boolean
        exception = Nothing

        Try
            SaveToFile(fileName, encoding)
            Return True
        Catch e As System.Exception
            exception = e
            Return False
        End Try
    End Function

    Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
        Return SaveToFile(fileName, Encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(ByVal fileName As String)
        SaveToFile(fileName, Encoding.UTF8)
    End Sub

    Public Overridable Sub SaveToFile(ByVal fileName As String, ByVal encoding As Encoding)
        Dim sw As StreamWriter = Nothing

        Try
            Dim xml As String = Serialize(encoding)
            ' The file is written in UTF-8 regardless of the encoding argument, and any existing
            ' file at fileName is overwritten.
            sw = New StreamWriter(fileName, False, Encoding.UTF8)
            sw.WriteLine(xml)
            sw.Close()
        Finally

            If sw IsNot Nothing Then
                sw.Dispose()
            End If

        End Try
    End Sub

    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef obj As AdressTyp,
     ByRef exception As System.Exception) As Boolean
        ' The outputs are reset so that stale values from an earlier call never survive a failure.
        exception = Nothing
        obj = Nothing

        Try
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch e As System.Exception
            exception = e
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As AdressTyp, ByRef exception As System.Exception) As Boolean
        Return LoadFromFile(fileName, Encoding.UTF8, obj, exception)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As AdressTyp) As Boolean
        Dim exception As System.Exception = Nothing
        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String) As AdressTyp
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding) As AdressTyp
        Dim fs As FileStream = Nothing
        Dim sr As StreamReader = Nothing

        Try
            ' The file must exist, and it is opened read-only.
            fs = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(fs, encoding)
            Dim xml As String = sr.ReadToEnd()
            ' Closing before Deserialize releases the file while parsing runs. The later Dispose
            ' calls in Finally then have nothing left to release.
            sr.Close()
            fs.Close()
            Return Deserialize(xml)
        Finally
            If fs IsNot Nothing Then
                fs.Dispose()
            End If

            If sr IsNot Nothing Then
                sr.Dispose()
            End If
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Shallow copy. Because the fields are only strings and an enum, the copy behaves as an
    ''' independent object.
    ''' </summary>
    Public Overridable Function Clone() As AdressTyp
        Return CType(Me.MemberwiseClone(), AdressTyp)
    End Function

    ''' <summary>
    ''' Shared fields belong to the class that declares them, so this cache is separate from the
    ''' ones in the other classes.
    ''' </summary>
    Private Shared sSerializer As XmlSerializer
    Private Shared ReadOnly Property Serializer As XmlSerializer
        Get
            If sSerializer Is Nothing Then
                sSerializer = New XmlSerializer(GetType(AdressTyp))
            End If
            Return sSerializer
        End Get
    End Property
End Class
    
''' <summary>
''' A root-only wrapper. AnonymousType gives it no named schema type, and IsNullable False means the
''' root is never written as xsi:nil.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.vendor.example/EvrovanPad/"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.vendor.example/EvrovanPad/", IsNullable:=false)>  _
Public Class ArtikelListe
    
    ''' <summary>
    ''' XmlElement on a List without XmlArray writes each item as a sibling Artikel element directly
    ''' under the root, with no wrapping element. An empty list writes no child elements.
    ''' </summary>
    Private artikelField As Global.System.Collections.Generic.List(Of ArtikelTyp)
    
    Public Sub New()
        MyBase.New
        ' The list is created here so that Artikel is not Nothing on a new object. On reading, the
        ' serializer adds the parsed items to this existing list.
        Me.artikelField = New Global.System.Collections.Generic.List(Of ArtikelTyp)
    End Sub
    
    <System.Xml.Serialization.XmlElementAttribute("Artikel", Order:=0)>  _
    Public Property Artikel() As Global.System.Collections.Generic.List(Of ArtikelTyp)
        Get
            Return Me.artikelField
        End Get
        Set
            ' Assigning Nothing is allowed; serialization then writes no Artikel elements.
            Me.artikelField = value
        End Set
    End Property
    
#Region "Serialize/Deserialize"
' 
'     * Serializes current ArtikelListe object into an XML document
'     * <returns>string XML value</returns>
'     
    Public Overridable Function Serialize(ByVal encoding As Encoding) As String
        Dim sr As StreamReader = Nothing
        Dim ms As MemoryStream = Nothing

        Try
            ' The output carries the root element and one Artikel child per list item, in list
            ' order.
            ms = New MemoryStream()
            Dim xsSettings As New XmlWriterSettings()
            xsSettings.Encoding = encoding
            Dim xw As XmlWriter = XmlWriter.Create(ms, xsSettings)

            Serializer.Serialize(xw, Me)
            ' Without this rewind, the returned string would be empty.
            ms.Seek(0, SeekOrigin.Begin)
            sr = New StreamReader(ms)
            Return sr.ReadToEnd()
        Finally

            If sr IsNot Nothing Then
                sr.Dispose()
            End If

            If ms IsNot Nothing Then
                ms.Dispose()
            End If

        End Try
    End Function

    Public Overridable Function Serialize() As String
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an ArtikelListe object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output ArtikelListe object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As ArtikelListe, ByRef exception As System.Exception) As Boolean
        ' Follows the reset-then-try contract used by every Boolean overload in this file.
        exception = Nothing
        obj = Nothing

        Try
            obj = Deserialize(xml)
            Return True
        Catch ex As System.Exception
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As ArtikelListe) As Boolean
        Dim exception As System.Exception = Nothing
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(ByVal xml As String) As ArtikelListe
        Dim ss As StringReader = Nothing

        Try
            ' A Nothing argument throws ArgumentNullException here.
            ss = New StringReader(xml)
            Dim xr As XmlReader = XmlReader.Create(ss)
            ' An empty document, or one whose root is not this wrapper element, makes the
            ' serializer throw.
            Dim obj As ArtikelListe = CType(Serializer.Deserialize(xr), ArtikelListe)
            Return obj
        Finally

            If ss IsNot Nothing Then
                ss.Dispose()
            End If

        End Try
    End Function
#End Region


#Region "Save/Load Methods"
    ''' <summary>
    ''' Captures any serialization or I/O failure and returns False instead of throwing.
    ''' </summary>
    Public Overridable Function SaveToFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef exception As System.Exception) As Boolean
        exception = Nothing

        Try
            SaveToFile(fileName, encoding)
            Return True
        Catch e As System.Exception
            exception = e
            Return False
        End Try
    End Function

    Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
        Return SaveToFile(fileName, Encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(ByVal fileName As String)
        SaveToFile(fileName, Encoding.UTF8)
    End Sub

    Public Overridable Sub SaveToFile(ByVal fileName As String, ByVal encoding As Encoding)
        Dim sw As StreamWriter = Nothing

        Try
            Dim xml As String = Serialize(encoding)
            ' The file is always written as UTF-8 and replaces any existing file, with a trailing
            ' line break after the XML.
            sw = New StreamWriter(fileName, False, Encoding.UTF8)
            sw.WriteLine(xml)
            sw.Close()
        Finally

            If sw IsNot Nothing Then
                sw.Dispose()
            End If

        End Try
    End Sub

    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef obj As ArtikelListe,
     ByRef exception As System.Exception) As Boolean
        ' Resetting both outputs first makes a False result always pair with obj = Nothing.
        exception = Nothing
        obj = Nothing

        Try
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch e As System.Exception
            exception = e
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ArtikelListe, ByRef exception As System.Exception) As Boolean
        Return LoadFromFile(fileName, Encoding.UTF8, obj, exception)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As ArtikelListe) As Boolean
        Dim exception As System.Exception = Nothing
        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String) As ArtikelListe
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding) As ArtikelListe
        Dim fs As FileStream = Nothing
        Dim sr As StreamReader = Nothing

        Try
            ' Throws FileNotFoundException when the path does not exist, and the Boolean overloads
            ' return that exception.
            fs = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(fs, encoding)
            Dim xml As String = sr.ReadToEnd()
            sr.Close()
            fs.Close()
            Return Deserialize(xml)
        Finally
            If fs IsNot Nothing Then
                fs.Dispose()
            End If

            If sr IsNot Nothing Then
                sr.Dispose()
            End If
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Shallow copy: the clone shares the same List instance and the same ArtikelTyp items, so
    ''' adding or removing entries through either object changes both.
    ''' </summary>
    Public Overridable Function Clone() As ArtikelListe
        Return CType(Me.MemberwiseClone(), ArtikelListe)
    End Function

    ''' <summary>
    ''' Created on first use and then reused for every later call on this class.
    ''' </summary>
    Private Shared sSerializer As XmlSerializer
    Private Shared ReadOnly Property Serializer As XmlSerializer
        Get
            If sSerializer Is Nothing Then
                sSerializer = New XmlSerializer(GetType(ArtikelListe))
            End If
            Return sSerializer
        End Get
    End Property
End Class
    
''' <summary>
''' Mirrors ArtikelListe, holding AdressTyp records as repeated Adresse elements under a root that
''' is never nil.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.vendor.example/EvrovanPad/"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.vendor.example/EvrovanPad/", IsNullable:=false)>  _
Public Class AdressListe
    
    ''' <summary>
    ''' Each entry becomes an Adresse element in the schema namespace, using the structure that
    ''' AdressTyp defines.
    ''' </summary>
    Private adresseField As Global.System.Collections.Generic.List(Of AdressTyp)
    
    Public Sub New()
        MyBase.New
        ' Created up front so that both new and deserialized objects have a usable list; an input
        ' document with no Adresse elements leaves it empty.
        Me.adresseField = New Global.System.Collections.Generic.List(Of AdressTyp)
    End Sub
    
    <System.Xml.Serialization.XmlElementAttribute("Adresse", Order:=0)>  _
    Public Property Adresse() As Global.System.Collections.Generic.List(Of AdressTyp)
        Get
            Return Me.adresseField
        End Get
        Set
            ' Replacing the list with Nothing makes Serialize write a bare root element.
            Me.adresseField = value
        End Set
    End Property
    
#Region "Serialize/Deserialize"
' 
'     * Serializes current AdressListe object into an XML document
'     * <returns>string XML value</returns>
'     
    Public Overridable Function Serialize(ByVal encoding As Encoding) As String
        Dim sr As StreamReader = Nothing
        Dim ms As MemoryStream = Nothing

        Try
            ' The output bytes use the requested encoding before being decoded back into a string.
            ms = New MemoryStream()
            Dim xsSettings As New XmlWriterSettings()
            xsSettings.Encoding = encoding
            Dim xw As XmlWriter = XmlWriter.Create(ms, xsSettings)

            Serializer.Serialize(xw, Me)
            ' Rewinds to the start of the buffer so the whole document is read back.
            ms.Seek(0, SeekOrigin.Begin)
            sr = New StreamReader(ms)
            Return sr.ReadToEnd()
        Finally

            If sr IsNot Nothing Then
                sr.Dispose()
            End If

            If ms IsNot Nothing Then
                ms.Dispose()
            End If

        End Try
    End Function

    Public Overridable Function Serialize() As String
        Return Serialize(Encoding.UTF8)
    End Function

    ''' <summary>
    ''' Deserializes workflow markup into an AdressListe object
    ''' </summary>
    ''' <param name="xml">string workflow markup to deserialize</param>
    ''' <param name="obj">Output AdressListe object</param>
    ''' <param name="exception">output Exception value if deserialize failed</param>
    ''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As AdressListe, ByRef exception As System.Exception) As Boolean
        ' The outputs are cleared before the attempt so that neither one carries values from an
        ' earlier call.
        exception = Nothing
        obj = Nothing

        Try
            obj = Deserialize(xml)
            Return True
        Catch ex As System.Exception
            exception = ex
            Return False
        End Try
    End Function

    Public Shared Function Deserialize(ByVal xml As String, ByRef obj As AdressListe) As Boolean
        Dim exception As System.Exception = Nothing
        Return Deserialize(xml, obj, exception)
    End Function

    Public Shared Function Deserialize(ByVal xml As String) As AdressListe
        Dim ss As StringReader = Nothing

        Try
            ' A Nothing xml throws ArgumentNullException here, which the Boolean overload reports
            ' as False.
            ss = New StringReader(xml)
            Dim xr As XmlReader = XmlReader.Create(ss)
            ' The serializer rejects any root other than this list's own element and namespace.
            Dim obj As AdressListe = CType(Serializer.Deserialize(xr), AdressListe)
            Return obj
        Finally

            If ss IsNot Nothing Then
                ss.Dispose()
            End If

        End Try
    End Function
#End Region


#Region "Save/Load Methods"
    ''' <summary>
    ''' Any exception raised while serializing or writing comes back through the ByRef argument.
    ''' </summary>
    Public Overridable Function SaveToFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef exception As System.Exception) As Boolean
        exception = Nothing

        Try
            SaveToFile(fileName, encoding)
            Return True
        Catch e As System.Exception
            exception = e
            Return False
        End Try
    End Function

    Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As System.Exception) As Boolean
        Return SaveToFile(fileName, Encoding.UTF8, exception)
    End Function

    Public Overridable Sub SaveToFile(ByVal fileName As String)
        SaveToFile(fileName, Encoding.UTF8)
    End Sub

    Public Overridable Sub SaveToFile(ByVal fileName As String, ByVal encoding As Encoding)
        Dim sw As StreamWriter = Nothing

        Try
            Dim xml As String = Serialize(encoding)
            ' UTF-8 output that replaces any existing file, followed by a line break after the
            ' document.
            sw = New StreamWriter(fileName, False, Encoding.UTF8)
            sw.WriteLine(xml)
            sw.Close()
        Finally

            If sw IsNot Nothing Then
                sw.Dispose()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' A missing or unreadable file yields False, with obj left as Nothing.
    ''' </summary>
    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef obj As AdressListe,
     ByRef exception As System.Exception) As Boolean
        exception = Nothing
        obj = Nothing

        Try
            obj = LoadFromFile(fileName, encoding)
            Return True
        Catch e As System.Exception
            exception = e
            Return False
        End Try
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As AdressListe, ByRef exception As System.Exception) As Boolean
        Return LoadFromFile(fileName, Encoding.UTF8, obj, exception)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As AdressListe) As Boolean
        Dim exception As System.Exception = Nothing
        Return LoadFromFile(fileName, obj, exception)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String) As AdressListe
        Return LoadFromFile(fileName, Encoding.UTF8)
    End Function

    Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding) As AdressListe
        Dim fs As FileStream = Nothing
        Dim sr As StreamReader = Nothing

        Try
            ' Opens an existing file read-only and never creates one.
            fs = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(fs, encoding)
            Dim xml As String = sr.ReadToEnd()
            sr.Close()
            fs.Close()
            Return Deserialize(xml)
        Finally
            ' Releases the file handle on every path, including when ReadToEnd throws.
            If fs IsNot Nothing Then
                fs.Dispose()
            End If

            If sr IsNot Nothing Then
                sr.Dispose()
            End If
        End Try
    End Function
#End Region

    ''' <summary>
    ''' The copy shares the same List and the same AdressTyp entries, so changes to the list or its
    ''' items show through both objects.
    ''' </summary>
    Public Overridable Function Clone() As AdressListe
        Return CType(Me.MemberwiseClone(), AdressListe)
    End Function

    ''' <summary>
    ''' Kept per class and created lazily on first use.
    ''' </summary>
    Private Shared sSerializer As XmlSerializer
    Private Shared ReadOnly Property Serializer As XmlSerializer
        Get
            If sSerializer Is Nothing Then
                sSerializer = New XmlSerializer(GetType(AdressListe))
            End If
            Return sSerializer
        End Get
    End Property
End Class

End Namespace
