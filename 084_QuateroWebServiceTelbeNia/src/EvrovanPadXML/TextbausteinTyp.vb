' Models one TextbausteinTyp record of three text fields, Kuerzel, Bezeichnung and Text, in the
' EvrovanPad namespace, and reads and writes it as a standalone XML document. The serialization
' members follow the same path as the list classes. A cached XmlSerializer writes the object into
' a memory buffer for Serialize, and SaveToFile writes that string to disk. LoadFromFile reads a
' file into a string for Deserialize. The Boolean overloads catch exceptions and return them
' through ByRef arguments.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Namespace EvrovanPadXML

	''' <summary>
	''' Unlike the list classes this is a named schema type, so it also describes each Textbaustein
	''' item of TextbausteinListe; IsNullable True lets a root marked xsi:nil read back as Nothing.
	''' </summary>
	<Serializable(), _
	System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.18060"), _
	DesignerCategory("code"), _
	XmlType(Namespace:="http://www.quatero.de/EvrovanPad/"), _
	XmlRoot(Namespace:="http://www.quatero.de/EvrovanPad/", IsNullable:=True)> _
	Public Class TextbausteinTyp

		''' <summary>
		''' There is no constructor, so all three strings start as Nothing; a Nothing string writes
		''' no element, and a new, unfilled object serializes as an empty root.
		''' </summary>
		Private kuerzelField As String

		Private bezeichnungField As String

		Private textField As String

		'''<remarks/>
		<XmlElement(Order:=0)> _
		Public Property Kuerzel() As String
			Get
				Return Me.kuerzelField
			End Get
			Set(ByVal value As String)
				' Order 0 puts Kuerzel first, followed by Bezeichnung at 1 and Text at 2.
				Me.kuerzelField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=1)> _
		Public Property Bezeichnung() As String
			Get
				Return Me.bezeichnungField
			End Get
			Set(ByVal value As String)
				Me.bezeichnungField = value
			End Set
		End Property

		'''<remarks/>
		<XmlElement(Order:=2)> _
		Public Property Text() As String
			Get
				Return Me.textField
			End Get
			Set(ByVal value As String)
				' Text is written as element content and escaped by the writer, so ampersands and
				' less-than signs in it round-trip.
				Me.textField = value
			End Set
		End Property

#Region "Serialize/Deserialize"
		''' <summary>
		''' Serializes current TextbausteinTyp object into an XML document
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
				' Seek back to the beginning so the reader sees the bytes just written.
				ms.Seek(0, SeekOrigin.Begin)
				' A byte order mark from the chosen encoding is recognized and removed, leaving
				' the declaration as the first characters.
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
		''' The default encoding is UTF-8.
		''' </summary>
		Public Overridable Function Serialize() As String
			Return Serialize(Encoding.UTF8)
		End Function

		''' <summary>
		''' Deserializes workflow markup into an TextbausteinTyp object
		''' </summary>
		''' <param name="obj">Output TextbausteinTyp object</param>
		''' <param name="exception">output Exception value if deserialize failed</param>
		''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As TextbausteinTyp, ByRef exception As Exception) As Boolean
			' Resets both outputs so no stale value from the caller survives a failed parse.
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
		''' Drops the exception and keeps only the success flag.
		''' </summary>
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As TextbausteinTyp) As Boolean
			Dim exception As Exception = Nothing
			Return Deserialize(xml, obj, exception)
		End Function
		Public Shared Function Deserialize(ByVal xml As String) As TextbausteinTyp
			Dim stream As StringReader = Nothing
			Try
				stream = New StringReader(xml)
				' Throws if xml is Nothing, is not well-formed XML, or has a root other than
				' TextbausteinTyp in the EvrovanPad namespace.
				Return DirectCast(Serializer.Deserialize(XmlReader.Create(stream)), TextbausteinTyp)
			Finally
				' Executes even when deserialization throws, and the exception then continues to
				' the caller.
				If stream IsNot Nothing Then
					stream.Dispose()
				End If
			End Try
		End Function
		''' <summary>
		''' Returns False with the caught exception instead of throwing when serializing or writing
		''' fails.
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
				' Opens for overwrite, replacing any earlier file content, and WriteLine ends the
				' text with a line break.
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
		''' Covers a missing file, a read error and malformed XML alike; in each case obj is Nothing
		''' and the result is False.
		''' </summary>
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding, ByRef obj As TextbausteinTyp, ByRef exception As Exception) As Boolean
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
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As TextbausteinTyp, ByRef exception As Exception) As Boolean
			Return LoadFromFile(fileName, System.Text.Encoding.UTF8, obj, exception)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As TextbausteinTyp) As Boolean
			Dim exception As Exception = Nothing
			Return LoadFromFile(fileName, obj, exception)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String) As TextbausteinTyp
			Return LoadFromFile(fileName, System.Text.Encoding.UTF8)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding) As TextbausteinTyp
			Dim file As FileStream = Nothing
			Dim sr As StreamReader = Nothing
			Try
				' Read-only access is enough, and FileMode.Open throws if the path does not exist.
				file = New FileStream(fileName, FileMode.Open, FileAccess.Read)
				sr = New StreamReader(file, encoding)
				Dim xml As String = sr.ReadToEnd()
				sr.Close()
				file.Close()
				' Parsing happens only after both the reader and the file are closed.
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
		''' Clones current TextbausteinTyp object
		''' </summary>
		''' <returns>TextbausteinTyp object</returns>
		Public Overridable Function Clone() As TextbausteinTyp
			' Shallow copy, but all three fields are strings, which cannot be changed in place, so
			' setting a property on the clone leaves the original as it was.
			Return DirectCast(Me.MemberwiseClone(), TextbausteinTyp)
		End Function
#End Region

#Region "Object ReadXml/WriteXml"
		Private Shared sSerializer As XmlSerializer

		Private Shared ReadOnly Property Serializer() As XmlSerializer
			Get
				' Lazily creates the serializer on first use and keeps it in the shared field for
				' later calls.
				If sSerializer Is Nothing Then
					sSerializer = New XmlSerializer(GetType(TextbausteinTyp))
				End If
				Return sSerializer
			End Get
		End Property
#End Region


	End Class

End Namespace
