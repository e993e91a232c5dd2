Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text

''' <summary>
''' Root of an installation's equipment document in the KDAusstattung_Warenkorb namespace: the
''' template (MakroID), its columns and the equipment rows. The lists are Nothing until assigned or
''' read from XML.
''' </summary>
<System.Serializable(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDAusstattung_Warenkorb/"),
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.vendor.example/KDAusstattung_Warenkorb/", IsNullable:=False)>
Public Class KDAusstattungWarenkorb

    <XmlElement(DataType:="integer")> Public Property MakroID As String
    <XmlElement(DataType:="integer")> Public Property AusstattungsNr As String
    Public Property Bezeichnung As String
    <XmlElement("Spalten")> Public Property Spalten As List(Of KDAusstattungWarenkorbSpalten)
    <XmlElement("Zeilen")> Public Property Zeilen As List(Of KDAusstattungWarenkorbZeilen)

    Public Shared Function Deserialize(ByVal xml As String) As KDAusstattungWarenkorb
        Using strRead As New StringReader(xml)
            Dim serializer As New XmlSerializer(GetType(KDAusstattungWarenkorb))
            Return CType(serializer.Deserialize(XmlReader.Create(strRead)), KDAusstattungWarenkorb)
        End Using
    End Function

    ''' <summary>
    ''' The document as UTF-8 XML text.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Using XMLMem As New MemoryStream()
            Dim xmlWS As New XmlWriterSettings
            xmlWS.Encoding = Encoding.UTF8
            Using w As XmlWriter = XmlWriter.Create(XMLMem, xmlWS)
                Dim serializer As New XmlSerializer(GetType(KDAusstattungWarenkorb))
                serializer.Serialize(w, Me)
            End Using
            XMLMem.Seek(0, SeekOrigin.Begin)
            Using sReader As New StreamReader(XMLMem)
                Return sReader.ReadToEnd
            End Using
        End Using
    End Function

End Class

''' <summary>
''' A column of the template: number, caption, width and database type (VARCHAR, INT, ...).
''' </summary>
<System.Serializable(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDAusstattung_Warenkorb/")>
Public Class KDAusstattungWarenkorbSpalten
    <XmlElement(DataType:="integer")> Public Property SpaltenNr As String
    Public Property Bezeichnung As String
    <XmlElement(DataType:="integer")> Public Property Breite As String
    Public Property Typ As String
End Class

''' <summary>
''' An equipment row: its number, its status (0 unchanged, 1 new, 2 changed, 3 deleted) and one
''' value per column.
''' </summary>
<System.Serializable(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDAusstattung_Warenkorb/")>
Public Class KDAusstattungWarenkorbZeilen
    <XmlElement(DataType:="integer")> Public Property ZeilenNr As String
    <XmlElement(DataType:="integer")> Public Property Status As String
    <XmlElement("Werte")> Public Property Werte As List(Of KDAusstattungWarenkorbZeilenWerte)
End Class
