' Maps one XML configuration document onto an object and back through a single shared
' XmlSerializer. The document holds a company address, a list of Geraet entries, and e-mail and
' number settings. Outbound, Serialize turns the object into a string and SaveToFile writes that
' string to a file. Inbound, LoadFromFile reads a file's text and hands it to Deserialize(String),
' which returns a fresh object. Each Boolean-returning overload wraps a throwing one, catching any
' exception and reporting it through ByRef parameters. Element order in the XML follows the Order
' values on the properties.
Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text
Imports System.ComponentModel

Namespace EvrovanPadXML
	
	''' <summary>
	''' Root element and type sit in a fixed XML namespace, so Deserialize throws when the input's
	''' root element is in any other namespace or none.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18060"),  _
	 System.SerializableAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example/EvrovanPad/"),  _
	 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.vendor.example/EvrovanPad/", IsNullable:=true)>  _
	Public Class iPadConfig
		
		Private firmenadresseField As AdressTyp
		
		''' <summary>
		''' Paired with the Specified flag below: XmlSerializer writes eMailAnKundeSenden only while
		''' that flag is True, and sets the flag to True when it reads the element.
		''' </summary>
		Private eMailAnKundeSendenField As Boolean
		
		Private eMailAnKundeSendenFieldSpecified As Boolean
		
		''' <summary>
		''' Each item becomes its own Geraet element directly under the root, with no wrapping list
		''' element.
		''' </summary>
		Private geraetField As List(Of iPadConfigGeraeteTyp)
		
		Private eMailTextField As String
		
		Private eMailBetreffField As String
		
		Private eMailCCField As String
		
		Private eMailAbsenderAdresseField As String
		
		Private eMailAbsenderDisplaynameField As String
		
		Private gcFirmennummerField As String
		
		Private gcKundennummerField As String
		
		''' <summary>
		''' The list and address start non-null, so callers can add Geraet items or fill the address
		''' without checks. XmlSerializer runs this constructor before reading, so input lacking
		''' those elements still yields usable objects.
		''' </summary>
		Public Sub New()
			MyBase.New
			Me.geraetField = New List(Of iPadConfigGeraeteTyp)
			Me.firmenadresseField = New AdressTyp
		End Sub
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
		Public Property Firmenadresse() As AdressTyp
			Get
				Return Me.firmenadresseField
			End Get
			Set
				Me.firmenadresseField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
		Public Property eMailAnKundeSenden() As Boolean
			Get
				Return Me.eMailAnKundeSendenField
			End Get
			Set
				Me.eMailAnKundeSendenField = value
			End Set
		End Property
		
		''' <summary>
		''' Example: setting eMailAnKundeSenden to True while this stays False writes no element at
		''' all, and a reread object reports False, so both must be set.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property eMailAnKundeSendenSpecified() As Boolean
			Get
				Return Me.eMailAnKundeSendenFieldSpecified
			End Get
			Set
				Me.eMailAnKundeSendenFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' An empty or Nothing list writes no Geraet elements; on reading, each Geraet element
		''' becomes one list item in document order.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("Geraet", Order:=2)>  _
		Public Property Geraet() As List(Of iPadConfigGeraeteTyp)
			Get
				Return Me.geraetField
			End Get
			Set
				Me.geraetField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
		Public Property eMailText() As String
			Get
				Return Me.eMailTextField
			End Get
			Set
				Me.eMailTextField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
		Public Property eMailBetreff() As String
			Get
				Return Me.eMailBetreffField
			End Get
			Set
				Me.eMailBetreffField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
		Public Property eMailCC() As String
			Get
				Return Me.eMailCCField
			End Get
			Set
				Me.eMailCCField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
		Public Property eMailAbsenderAdresse() As String
			Get
				Return Me.eMailAbsenderAdresseField
			End Get
			Set
				Me.eMailAbsenderAdresseField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
		Public Property eMailAbsenderDisplayname() As String
			Get
				Return Me.eMailAbsenderDisplaynameField
			End Get
			Set
				Me.eMailAbsenderDisplaynameField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
		Public Property GCFirmennummer() As String
			Get
				Return Me.gcFirmennummerField
			End Get
			Set
				Me.gcFirmennummerField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
		Public Property GCKundennummer() As String
			Get
				Return Me.gcKundennummerField
			End Get
			Set
				Me.gcKundennummerField = value
			End Set
		End Property
		
		''' <summary>
		''' Created on first use and reused by every Serialize and Deserialize call, since building
		''' an XmlSerializer for a type is costly.
		''' </summary>
		Private Shared ReadOnly Property Serializer() As XmlSerializer
			Get
				If (sSerializer Is Nothing) Then
					sSerializer = New XmlSerializer(GetType(iPadConfig))
				End If
				Return sSerializer
			End Get
		End Property
		
		Private Shared sSerializer As XmlSerializer
		
		'''<summary>
		'''Serializes current iPadConfig object into an XML document
		'''</summary>
		'''<returns>string XML value</returns>
		Public Overridable Function Serialize(ByVal encoding As Encoding) As String
			Dim sReader As StreamReader = Nothing
			Dim sSerial As MemoryStream = Nothing
			Try
				sSerial = New MemoryStream
				Dim sXS As XmlWriterSettings = New XmlWriterSettings
				sXS.Encoding = encoding
				' The writer puts bytes in the chosen encoding into the memory stream, and its XML
				' declaration names that encoding.
				Dim sXW As XmlWriter = XmlWriter.Create(sSerial, sXS)
				Serializer.Serialize(sXW, Me)
				' Serialization leaves the position at the end of the stream; rewinding lets
				' ReadToEnd return the whole document rather than an empty string.
				sSerial.Seek(0, SeekOrigin.Begin)
				sReader = New StreamReader(sSerial)
				Return sReader.ReadToEnd
			Finally
				If (sReader IsNot Nothing) Then
					sReader.Dispose
				End If
				If (sSerial IsNot Nothing) Then
					sSerial.Dispose
				End If
			End Try
		End Function
		
		'''<summary>
		'''Serializes current iPadConfig object into an XML document
		'''</summary>
		'''<returns>string XML value</returns>
		Public Overridable Function Serialize() As String
			Return Me.Serialize(Encoding.UTF8)
		End Function
		
		'''<summary>
		'''Deserializes XML markup into an iPadConfig object
		'''</summary>
		'''<param name="xml">string XML markup to deserialize</param>
		'''<param name="obj">Output iPadConfig object</param>
		'''<param name="exception">output Exception value if deserialize failed</param>
		'''<returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As iPadConfig, ByRef exception As Exception) As Boolean
			' Outputs are cleared first, so a failed call leaves obj as Nothing with exception
			' set, and a successful one leaves exception as Nothing.
			exception = Nothing
			obj = Nothing
			Try
				obj = iPadConfig.Deserialize(xml)
				Return true
			Catch ex As Exception
				exception = ex
				Return false
			End Try
		End Function
		
		'''<summary>
		'''Deserializes XML markup into an iPadConfig object
		'''</summary>
		'''<param name="xml">string XML markup to deserialize</param>
		'''<param name="obj">Output iPadConfig object</param>
		'''<returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As iPadConfig) As Boolean
			Dim ignoredException As Exception = Nothing
			Return iPadConfig.Deserialize(xml, obj, ignoredException)
		End Function
		
		Public Shared Function Deserialize(ByVal xml As String) As iPadConfig
			Dim sReader As StringReader = Nothing
			Try
				sReader = New StringReader(xml)
				' A null xml makes StringReader throw, and malformed markup or a foreign root
				' namespace makes the serializer throw InvalidOperationException; this overload
				' lets both propagate.
				Return CType(Serializer.Deserialize(XmlReader.Create(sReader)),iPadConfig)
			Finally
				If (sReader IsNot Nothing) Then
					sReader.Dispose
				End If
			End Try
		End Function
		
		'''<summary>
		'''Serializes current iPadConfig object into file
		'''</summary>
		'''<param name="fileName">full path of outupt xml file</param>
		'''<param name="exception">output Exception value if failed</param>
		'''<returns>true if can serialize and save into file; otherwise, false</returns>
		Public Overridable Function SaveToFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef exception As Exception) As Boolean
			exception = Nothing
			Try
				Me.SaveToFile(fileName, encoding)
				Return true
			Catch ex As Exception
				exception = ex
				Return false
			End Try
		End Function
		
		Public Overridable Function SaveToFile(ByVal fileName As String, ByRef exception As Exception) As Boolean
			Return Me.SaveToFile(fileName, Encoding.UTF8, exception)
		End Function
		
		Public Overridable Sub SaveToFile(ByVal fileName As String)
			Me.SaveToFile(fileName, Encoding.UTF8)
		End Sub
		
		''' <summary>
		''' The whole document is serialized before the file is opened, so a serialization error
		''' leaves an existing file untouched; otherwise the append flag False replaces its
		''' contents.
		''' </summary>
		Public Overridable Sub SaveToFile(ByVal fileName As String, ByVal encoding As Encoding)
			Dim writer As StreamWriter = Nothing
			Try
				Dim xmlString As String = Me.Serialize(encoding)
				writer = New StreamWriter(fileName, false, Encoding.UTF8)
				writer.WriteLine(xmlString)
				writer.Close
			Finally
				If (writer IsNot Nothing) Then
					writer.Dispose
				End If
			End Try
		End Sub
		
		'''<summary>
		'''load iPadConfig object from file
		'''</summary>
		'''<param name="fileName">full path of source xml file</param>
		'''<param name="exception">output Exception value if failed</param>
		'''<returns>true if can load from file and deserialize successfully; otherwise, false</returns>
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding, ByRef obj As iPadConfig, ByRef exception As Exception) As Boolean
			exception = Nothing
			obj = Nothing
			Try
				obj = iPadConfig.LoadFromFile(fileName, encoding)
				Return true
			Catch ex As Exception
				exception = ex
				Return false
			End Try
		End Function
		
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As iPadConfig, ByRef exception As Exception) As Boolean
			Return iPadConfig.LoadFromFile(fileName, Encoding.UTF8, obj, exception)
		End Function
		
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As iPadConfig) As Boolean
			Dim ignoredException As Exception = Nothing
			Return iPadConfig.LoadFromFile(fileName, obj, ignoredException)
		End Function
		
		Public Shared Function LoadFromFile(ByVal fileName As String) As iPadConfig
			Return iPadConfig.LoadFromFile(fileName, Encoding.UTF8)
		End Function
		
		''' <summary>
		''' FileMode.Open needs an existing file and throws otherwise. The text is read with the
		''' given encoding unless a byte order mark overrides it, and both streams are closed before
		''' parsing.
		''' </summary>
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As Encoding) As iPadConfig
			Dim fs As System.IO.FileStream = Nothing
			Dim sr As System.IO.StreamReader = Nothing
			Try
				fs = New System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
				sr = New System.IO.StreamReader(fs, encoding)
				Dim xmlString As String = sr.ReadToEnd
				sr.Close
				fs.Close
				Return iPadConfig.Deserialize(xmlString)
			Finally
				If (fs IsNot Nothing) Then
					fs.Dispose
				End If
				If (sr IsNot Nothing) Then
					sr.Dispose
				End If
			End Try
		End Function
		
		''' <summary>
		''' MemberwiseClone copies shallowly: strings are immutable, but the Geraet list and
		''' Firmenadresse object are the same instances in both copies, so a change through one
		''' shows in the other.
		''' </summary>
		Public Overridable Function Clone() As iPadConfig
			Return CType(Me.MemberwiseClone,iPadConfig)
		End Function
	End Class
	
End Namespace
