' Keeps a list of TextbausteinTyp items as the TextbausteinListe root element in the EvrovanPad
' namespace and converts it to and from XML text and files. One lazily built XmlSerializer serves
' every call. Serialize produces the string in memory, SaveToFile writes that string out, and
' LoadFromFile reads the file text and hands it to Deserialize. Overloads returning Boolean wrap
' the throwing versions and report failures through a ByRef exception instead of raising them.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Namespace EvrovanPadXML

	''' <summary>
	''' As an anonymous type it has no named schema type and is used only as the document root.
	''' </summary>
	<Serializable(), _
	System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.18060"), _
	DesignerCategory("code"), _
	XmlType(AnonymousType:=True, Namespace:="http://www.quatero.de/EvrovanPad/"), _
	XmlRoot(Namespace:="http://www.quatero.de/EvrovanPad/", IsNullable:=False)> _
	Public Class TextbausteinListe

		''' <summary>
		''' Serialized as repeated Textbaustein elements straight under the root, one per item in
		''' list order, so three items produce three siblings and no wrapper element.
		''' </summary>
		Private textbausteinField As List(Of TextbausteinTyp)

		'''<remarks/>
		<XmlElement("Textbaustein", Order:=0)> _
		Public Property Textbaustein() As List(Of TextbausteinTyp)
			Get
				Return Me.textbausteinField
			End Get
			Set(ByVal value As List(Of TextbausteinTyp))
				' A Nothing list is allowed and writes no Textbaustein elements, the same output
				' as an empty list.
				Me.textbausteinField = value
			End Set
		End Property

#Region "Serialize/Deserialize"
		''' <summary>
		''' Serializes current TextbausteinListe object into an XML document
		''' </summary>
		''' <returns>string XML value</returns>
		Public Overridable Function Serialize(ByVal encoding As System.Text.Encoding) As String
			Dim sr As StreamReader = Nothing
			Dim ms As MemoryStream = Nothing
			Try
				ms = New MemoryStream()
				Dim xws As New XmlWriterSettings()
				' The encoding set here decides both the bytes written to the stream and the
				' encoding named in the XML declaration.
				xws.Encoding = encoding
				Dim writer As XmlWriter = XmlWriter.Create(ms, xws)
				Serializer.Serialize(writer, Me)
				' Rewinds past what the writer just produced; otherwise the reader starts at the
				' end and returns nothing.
				ms.Seek(0, SeekOrigin.Begin)
				sr = New StreamReader(ms)
				Return sr.ReadToEnd()
			Finally
				' Disposing the reader also closes the MemoryStream, so the later ms.Dispose has
				' nothing left to release.
				If sr IsNot Nothing Then
					sr.Dispose()
				End If
				If ms IsNot Nothing Then
					ms.Dispose()
				End If
			End Try
		End Function
		''' <summary>
		''' Uses UTF-8, so the declaration names utf-8.
		''' </summary>
		Public Overridable Function Serialize() As String
			Return Serialize(Encoding.UTF8)
		End Function

		''' <summary>
		''' Deserializes workflow markup into an TextbausteinListe object
		''' </summary>
		''' <param name="obj">Output TextbausteinListe object</param>
		''' <param name="exception">output Exception value if deserialize failed</param>
		''' <returns>true if this XmlSerializer can deserialize the object; otherwise, false</returns>
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As TextbausteinListe, ByRef exception As Exception) As Boolean
			' Outputs are reset before parsing, so on failure obj stays Nothing and exception
			' carries the error.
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
		Public Shared Function Deserialize(ByVal xml As String, ByRef obj As TextbausteinListe) As Boolean
			Dim exception As Exception = Nothing
			Return Deserialize(xml, obj, exception)
		End Function
		Public Shared Function Deserialize(ByVal xml As String) As TextbausteinListe
			Dim stream As StringReader = Nothing
			Try
				stream = New StringReader(xml)
				' Throws if xml is Nothing, is not well-formed XML, or has a root other than
				' TextbausteinListe in the EvrovanPad namespace.
				Return DirectCast(Serializer.Deserialize(XmlReader.Create(stream)), TextbausteinListe)
			Finally
				' Runs whether or not deserialization throws, and the exception still propagates
				' to the caller.
				If stream IsNot Nothing Then
					stream.Dispose()
				End If
			End Try
		End Function
		''' <summary>
		''' Any failure while serializing or writing the file is caught and returned through
		''' exception, with False as the result.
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
				sw = New StreamWriter(fileName, False, System.Text.Encoding.UTF8)
				sw.WriteLine(xml)
				' Close flushes the text inside the Try, so a write error is raised there, and the
				' Dispose below then has nothing more to do.
				sw.Close()
			Finally
				If sw IsNot Nothing Then
					sw.Dispose()
				End If
			End Try
		End Sub
		''' <summary>
		''' A missing file, unreadable text and invalid XML all end up here as False, with obj left
		''' Nothing.
		''' </summary>
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding, ByRef obj As TextbausteinListe, ByRef exception As Exception) As Boolean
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
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As TextbausteinListe, ByRef exception As Exception) As Boolean
			Return LoadFromFile(fileName, System.Text.Encoding.UTF8, obj, exception)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String, ByRef obj As TextbausteinListe) As Boolean
			Dim exception As Exception = Nothing
			Return LoadFromFile(fileName, obj, exception)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String) As TextbausteinListe
			Return LoadFromFile(fileName, System.Text.Encoding.UTF8)
		End Function
		Public Shared Function LoadFromFile(ByVal fileName As String, ByVal encoding As System.Text.Encoding) As TextbausteinListe
			Dim file As FileStream = Nothing
			Dim sr As StreamReader = Nothing
			Try
				file = New FileStream(fileName, FileMode.Open, FileAccess.Read)
				' A byte order mark at the start of the file overrides the encoding given here.
				sr = New StreamReader(file, encoding)
				Dim xml As String = sr.ReadToEnd()
				sr.Close()
				file.Close()
				' The file is read completely and closed before parsing starts, so a parse error
				' never leaves it open.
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
		''' Clones current TextbausteinListe object
		''' </summary>
		''' <returns>TextbausteinListe object</returns>
		Public Overridable Function Clone() As TextbausteinListe
			' Shallow copy: both objects share one Textbaustein list instance, so changes to its
			' items or count show in both.
			Return DirectCast(Me.MemberwiseClone(), TextbausteinListe)
		End Function
#End Region

#Region "Object ReadXml/WriteXml"
		Private Shared sSerializer As XmlSerializer

		Private Shared ReadOnly Property Serializer() As XmlSerializer
			Get
				' The serializer is built once on first access and kept in the shared field for
				' all later calls.
				If sSerializer Is Nothing Then
					sSerializer = New XmlSerializer(GetType(TextbausteinListe))
				End If
				Return sSerializer
			End Get
		End Property
#End Region

		Public Sub New()
			MyBase.New()
			' Ensures Textbaustein is an empty list rather than Nothing on a new instance.
			Me.textbausteinField = New List(Of TextbausteinTyp)
		End Sub

	End Class

End Namespace
