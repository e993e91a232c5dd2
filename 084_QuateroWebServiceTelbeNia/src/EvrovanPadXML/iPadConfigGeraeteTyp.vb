' Holds the settings for one device as an iPadConfigGeraeteTyp XML element and reads or writes it
' as a standalone document in the EvrovanPad namespace. Boolean, Decimal and GeraeteArtTyp
' settings are paired with an XmlIgnore'd Specified flag. XmlSerializer writes such an element
' only when its flag is True, and it sets the flag to True when it reads the element. String
' settings need no flag, because a Nothing string simply writes no element. Serialization, file
' access and cloning follow the same path as the list classes, through one cached XmlSerializer.
Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Namespace EvrovanPadXML

	''' <summary>
	''' Settings for one device, written as an iPadConfigGeraeteTyp element in the EvrovanPad
	''' namespace. Every element has an Order, and once one member has an Order, XmlSerializer
	''' requires one on every serialized member. The numbers fix the element sequence in the XML, so
	''' a new property needs the next free number.
	''' </summary>
	<Serializable(), _
	 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.18060"), _
	 DesignerCategory("code"), _
	 XmlType(Namespace:="http://www.quatero.de/EvrovanPad/"), _
	 XmlRoot(Namespace:="http://www.quatero.de/EvrovanPad/", IsNullable:=True)> _
	Public Class iPadConfigGeraeteTyp

		''' <summary>
		''' Text fields need no Specified partner, and leaving one as Nothing omits its element.
		''' </summary>
		Private mitarbeiterNrField As String

		Private geraeteIDField As String

		''' <summary>
		''' Written only while geraeteArtFieldSpecified is True; otherwise the stored value is
		''' ignored on output.
		''' </summary>
		Private geraeteArtField As GeraeteArtTyp

		Private geraeteArtFieldSpecified As Boolean

		Private geraeteeMailCCField As String

		Private benutzerField As String

		''' <summary>
		''' Example: MwSt = 19.5 with MwStSpecified False writes no MwSt element; with the flag True
		''' it writes 19.5, with a dot whatever the current culture.
		''' </summary>
		Private mwStField As Decimal

		Private mwStFieldSpecified As Boolean

		''' <summary>
		''' Each Boolean from here on has its own Specified field, so False and absent are different
		''' states. PreiseZeigen False with its flag True writes false, and with its flag False it
		''' writes nothing.
		''' </summary>
		Private preiseZeigenField As Boolean

		Private preiseZeigenFieldSpecified As Boolean

		Private rechnungsAdresseZeigenField As Boolean

		Private rechnungsAdresseZeigenFieldSpecified As Boolean

		Private adressenAbrufenField As Boolean

		Private adressenAbrufenFieldSpecified As Boolean

		''' <summary>
		''' Like MitarbeiterNr, GeraeteID and StatusTimerMinuten, this is kept as a String but typed
		''' xs:integer in the XML, so the number is not limited to a .NET integer range.
		''' </summary>
		Private zeitrasterField As String

		Private terminAendernField As Boolean

		Private terminAendernFieldSpecified As Boolean

		Private artikelNummerDruckenField As Boolean

		Private artikelNummerDruckenFieldSpecified As Boolean

		Private skinField As String

		Private statusTimerMinutenField As String

		Private gcBenutzerField As String

		Private gcPasswortField As String

		Private messwerteBearbeitenField As Boolean

		Private messwerteBearbeitenFieldSpecified As Boolean

		Private ausstattungBearbeitenField As Boolean

		Private ausstattungBearbeitenFieldSpecified As Boolean

		'''<remarks/>
		<XmlElement(DataType:="integer", Order:=0)> _
		Public Property MitarbeiterNr() As String
			Get
				Return Me.mitarbeiterNrField
			End Get
			Set(ByVal value As String)
				Me.mitarbeiterNrField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(DataType:="integer", Order:=1)> _
		Public Property GeraeteID() As String
			Get
				Return Me.geraeteIDField
			End Get
			Set(ByVal value As String)
				Me.geraeteIDField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=2)> _
		Public Property GeraeteArt() As GeraeteArtTyp
			Get
				Return Me.geraeteArtField
			End Get
			Set(ByVal value As GeraeteArtTyp)
				Me.geraeteArtField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property GeraeteArtSpecified() As Boolean
			Get
				' Set to True by XmlSerializer when a GeraeteArt element is read; code that sets
				' GeraeteArt must also set this to True for the value to be written.
				Return Me.geraeteArtFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.geraeteArtFieldSpecified = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=3)> _
		Public Property GeraeteeMailCC() As String
			Get
				Return Me.geraeteeMailCCField
			End Get
			Set(ByVal value As String)
				Me.geraeteeMailCCField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=4)> _
		Public Property Benutzer() As String
			Get
				Return Me.benutzerField
			End Get
			Set(ByVal value As String)
				Me.benutzerField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=5)> _
		Public Property MwSt() As Decimal
			Get
				Return Me.mwStField
			End Get
			Set(ByVal value As Decimal)
				' Setting MwSt does not touch MwStSpecified, so both must be set for the value to
				' appear in the XML.
				Me.mwStField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property MwStSpecified() As Boolean
			Get
				' Stays False after reading a document without an MwSt element, which tells a
				' missing value apart from 0.
				Return Me.mwStFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.mwStFieldSpecified = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=6)> _
		Public Property PreiseZeigen() As Boolean
			Get
				' On reading, the XML Schema boolean form accepts true, false, 1 and 0.
				Return Me.preiseZeigenField
			End Get
			Set(ByVal value As Boolean)
				Me.preiseZeigenField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property PreiseZeigenSpecified() As Boolean
			Get
				' After deserialization, True means the PreiseZeigen element was present; False
				' means it was absent and PreiseZeigen holds the default False.
				Return Me.preiseZeigenFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.preiseZeigenFieldSpecified = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=7)> _
		Public Property RechnungsAdresseZeigen() As Boolean
			Get
				Return Me.rechnungsAdresseZeigenField
			End Get
			Set(ByVal value As Boolean)
				Me.rechnungsAdresseZeigenField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property RechnungsAdresseZeigenSpecified() As Boolean
			Get
				Return Me.rechnungsAdresseZeigenFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.rechnungsAdresseZeigenFieldSpecified = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=8)> _
		Public Property AdressenAbrufen() As Boolean
			Get
				Return Me.adressenAbrufenField
			End Get
			Set(ByVal value As Boolean)
				Me.adressenAbrufenField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property AdressenAbrufenSpecified() As Boolean
			Get
				Return Me.adressenAbrufenFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.adressenAbrufenFieldSpecified = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(DataType:="integer", Order:=9)> _
		Public Property Zeitraster() As String
			Get
				Return Me.zeitrasterField
			End Get
			Set(ByVal value As String)
				Me.zeitrasterField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=10)> _
		Public Property TerminAendern() As Boolean
			Get
				' Order 10 follows Zeitraster at 9, so Zeitraster is written before TerminAendern
				' when both are present.
				Return Me.terminAendernField
			End Get
			Set(ByVal value As Boolean)
				Me.terminAendernField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property TerminAendernSpecified() As Boolean
			Get
				Return Me.terminAendernFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.terminAendernFieldSpecified = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=11)> _
		Public Property ArtikelNummerDrucken() As Boolean
			Get
				Return Me.artikelNummerDruckenField
			End Get
			Set(ByVal value As Boolean)
				Me.artikelNummerDruckenField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property ArtikelNummerDruckenSpecified() As Boolean
			Get
				Return Me.artikelNummerDruckenFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.artikelNummerDruckenFieldSpecified = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=12)> _
		Public Property Skin() As String
			Get
				Return Me.skinField
			End Get
			Set(ByVal value As String)
				Me.skinField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(DataType:="integer", Order:=13)> _
		Public Property StatusTimerMinuten() As String
			Get
				' Order 13 keeps StatusTimerMinuten between Skin at 12 and GCBenutzer at 14 in the
				' output.
				Return Me.statusTimerMinutenField
			End Get
			Set(ByVal value As String)
				Me.statusTimerMinutenField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=14)> _
		Public Property GCBenutzer() As String
			Get
				Return Me.gcBenutzerField
			End Get
			Set(ByVal value As String)
				Me.gcBenutzerField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=15)> _
		Public Property GCPasswort() As String
			Get
				Return Me.gcPasswortField
			End Get
			Set(ByVal value As String)
				Me.gcPasswortField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=16)> _
		Public Property MesswerteBearbeiten() As Boolean
			Get
				Return Me.messwerteBearbeitenField
			End Get
			Set(ByVal value As Boolean)
				Me.messwerteBearbeitenField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property MesswerteBearbeitenSpecified() As Boolean
			Get
				' A freshly created object has this False, so MesswerteBearbeiten is not written
				' until the flag is set.
				Return Me.messwerteBearbeitenFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.messwerteBearbeitenFieldSpecified = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=17)> _
		Public Property AusstattungBearbeiten() As Boolean
			Get
				Return Me.ausstattungBearbeitenField
			End Get
			Set(ByVal value As Boolean)
				Me.ausstattungBearbeitenField = value
			End Set
		End Property

		'''<remarks/>
		<XmlIgnore()> _
		Public Property AusstattungBearbeitenSpecified() As Boolean
			Get
				' All flags start False, so a new object with only Benutzer set serializes to a
				' root holding just a Benutzer element.
				Return Me.ausstattungBearbeitenFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.ausstattungBearbeitenFieldSpecified = value
			End Set
		End Property

#Region "Serialize/Deserialize"
		''' <summary>
		''' Serializes current iPadConfigGeraeteTyp object into an XML document
		''' </summary>
		''' <returns>string XML value</returns>
		Public Overridable Function Serialize(ByVal encoding As System.Text.Encoding) As String
			Dim sr As StreamReader = Nothing
			Dim ms As MemoryStream = Nothing
			Try
				ms = New MemoryStream()
				Dim xws As New XmlWriterSettings()
				xws.Encoding = encoding
				Dim writer As XmlWriter = XmlWriter.Create(ms, xws)
				Serializer.Serialize(writer, Me)
				' Return to the start of the buffer; without this, ReadToEnd reads from the end
				' and returns an empty string.
				ms.Seek(0, SeekOrigin.Begin)
				' The reader strips a byte order mark written for the chosen encoding, so the
				' string starts at the declaration.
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
		''' <summary>
		''' Uses UTF-8 as the encoding, so the declaration names utf-8.
		''' </summary>
		Public Overridable Function Serialize() As String
			Return Serialize(Encoding.UTF8)
		End Function

		''' <summary>
		''' Deserializes workflow markup into an iPadConfigGeraeteTyp object
		''' </summary>
		''' <param name="obj">Output iPadConfigGeraeteTyp object</param>
		''' <param name="exception">output Exception value if deserialize failed</param>
		''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As iPadConfigGeraeteTyp, ByRef exception As Exception) As Boolean
			' Clears both outputs first, so a failed parse leaves obj Nothing and the cause in
			' exception.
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
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As iPadConfigGeraeteTyp) As Boolean
			Dim exception As Exception = Nothing
			Return Deserialize(xml, obj, exception)
		End Function
		Public Shared Function Deserialize(ByVal xml As String) As iPadConfigGeraeteTyp
			Dim stream As StringReader = Nothing
			Try
				stream = New StringReader(xml)
				' Throws if xml is Nothing, is not well-formed XML, or has a root other than
				' iPadConfigGeraeteTyp in the EvrovanPad namespace.
				Return DirectCast(Serializer.Deserialize(XmlReader.Create(stream)), iPadConfigGeraeteTyp)
			Finally
				' Disposes the reader whether or not deserialization succeeded.
				If stream IsNot Nothing Then
					stream.Dispose()
				End If
			End Try
		End Function
		''' <summary>
		''' Catches any failure from serializing or writing and reports it through exception, with
		''' False as the result.
		''' </summary>
		Public Overridable Function SaveToFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding, ByRef exception As Exception) As Boolean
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
			Return SaveToFile(fileName, System.Text.Encoding.UTF8, exception)
		End Function
		Public Overridable Sub SaveToFile(ByVal fileName As String)
			SaveToFile(fileName, System.Text.Encoding.UTF8)
		End Sub
		Public Overridable Sub SaveToFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding)
			Dim sw As StreamWriter = Nothing
			Try
				Dim xml As String = Serialize(encoding)
				' Overwrites an existing file, and WriteLine appends a line break after the XML.
				sw = New StreamWriter(fileName, False, System.Text.Encoding.UTF8)
				sw.WriteLine(xml)
				sw.Close()
			Finally
				If sw IsNot Nothing Then
					sw.Dispose()
				End If
			End Try
		End Sub
		''' <summary>
		''' A missing file, a read error or invalid XML all give False, with obj Nothing and the
		''' exception filled in.
		''' </summary>
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding, ByRef obj As iPadConfigGeraeteTyp, ByRef exception As Exception) As Boolean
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
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As iPadConfigGeraeteTyp, ByRef exception As Exception) As Boolean
			Return LoadFromFile(fileName, System.Text.Encoding.UTF8, obj, exception)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As iPadConfigGeraeteTyp) As Boolean
			Dim exception As Exception = Nothing
			Return LoadFromFile(fileName, obj, exception)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String) As iPadConfigGeraeteTyp
			Return LoadFromFile(fileName, System.Text.Encoding.UTF8)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding) As iPadConfigGeraeteTyp
			Dim file As FileStream = Nothing
			Dim sr As StreamReader = Nothing
			Try
				' FileMode.Open fails when the file does not exist instead of creating it.
				file = New FileStream(fileName, FileMode.Open, FileAccess.Read)
				' A byte order mark in the file overrides the encoding passed in.
				sr = New StreamReader(file, encoding)
				Dim xml As String = sr.ReadToEnd()
				sr.Close()
				file.Close()
				Return Deserialize(xml)
			Finally
				If file IsNot Nothing Then
					file.Dispose()
				End If
				If sr IsNot Nothing Then
					sr.Dispose()
				End If
			End Try
		End Function
#End Region

#Region "Clone method"
		''' <summary>
		''' Clones current iPadConfigGeraeteTyp object
		''' </summary>
		''' <returns>iPadConfigGeraeteTyp object</returns>
		Public Overridable Function Clone() As iPadConfigGeraeteTyp
			' Shallow copy: the String, Boolean and Decimal fields and every Specified flag are
			' either copied by value or immutable, so changing one of those properties on the
			' clone leaves the original alone.
			Return DirectCast(Me.MemberwiseClone(), iPadConfigGeraeteTyp)
		End Function
#End Region

#Region "Object ReadXml/WriteXml"
		Private Shared sSerializer As XmlSerializer

		Private Shared ReadOnly Property Serializer() As XmlSerializer
			Get
				' Built on the first call and reused afterwards by every instance.
				If sSerializer Is Nothing Then
					sSerializer = New XmlSerializer(GetType(iPadConfigGeraeteTyp))
				End If
				Return sSerializer
			End Get
		End Property
#End Region


	End Class

End Namespace
