' Maps the root element KDMesswerteWarenkorb in the KDMesswerte_Warenkorb namespace and its nested
' types for XmlSerializer, and lets the root convert itself to and from a UTF-8 XML string. A root
' holds MakroID, AnlagenID, Bezeichnung and BaumID, followed by three repeated lists: Brennstoffe,
' Spalten and Zeilen. Each Zeilen entry carries its own Werte list of SpaltenNr and Wert pairs.
' Deserialize and Serialize each construct a new XmlSerializer on every call instead of sharing
' one.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text

<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDMesswerte_Warenkorb/"), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.vendor.example/KDMesswerte_Warenkorb/", IsNullable:=False)> _
Public Class KDMesswerteWarenkorb
    Private makroIDField As String

    Private anlagenIDField As String

    Private bezeichnungField As String

    Private baumIDField As String

    ''' <summary>
    ''' None of the three lists is created by a constructor, so each is Nothing on a new instance
    ''' until assigned.
    ''' </summary>
    Private brennstoffeField As List(Of KDMesswerteWarenkorbBrennstoffe)

    Private spaltenField As List(Of KDMesswerteWarenkorbSpalten)

    Private zeilenField As List(Of KDMesswerteWarenkorbZeilen)

    ''' <summary>
    ''' MakroID and AnlagenID are Strings written as integer-typed text. No conversion or range
    ''' check happens in this class.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property MakroID() As String
        Get
            Return Me.makroIDField
        End Get
        Set(ByVal Value As String)
            Me.makroIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property AnlagenID() As String
        Get
            Return Me.anlagenIDField
        End Get
        Set(ByVal Value As String)
            Me.anlagenIDField = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return Me.bezeichnungField
        End Get
        Set(ByVal Value As String)
            Me.bezeichnungField = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the ID members above, BaumID has no DataType and is written as plain string text.
    ''' </summary>
    Public Property BaumID() As String
        Get
            Return Me.baumIDField
        End Get
        Set(ByVal Value As String)
            Me.baumIDField = Value
        End Set
    End Property

    ''' <summary>
    ''' Repeated unwrapped Brennstoffe elements, followed by all Spalten and then all Zeilen, in
    ''' declaration order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Brennstoffe")> _
    Public Property Brennstoffe() As List(Of KDMesswerteWarenkorbBrennstoffe)
        Get
            Return Me.brennstoffeField
        End Get
        Set(ByVal Value As List(Of KDMesswerteWarenkorbBrennstoffe))
            Me.brennstoffeField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Spalten")> _
    Public Property Spalten() As List(Of KDMesswerteWarenkorbSpalten)
        Get
            Return Me.spaltenField
        End Get
        Set(ByVal Value As List(Of KDMesswerteWarenkorbSpalten))
            Me.spaltenField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Zeilen")> _
    Public Property Zeilen() As List(Of KDMesswerteWarenkorbZeilen)
        Get
            Return Me.zeilenField
        End Get
        Set(ByVal Value As List(Of KDMesswerteWarenkorbZeilen))
            Me.zeilenField = Value
        End Set
    End Property

    ''' <summary>
    ''' Deserialisiert  die xml-Datei <see>KDMesswerteWarenkorb</see>
    ''' </summary>
    ''' <param name="xml">string  xml-Datei</param>
    ''' <returns>Objekt vom Typ <see>KDMesswerteWarenkorb</see></returns>
    Public Shared Function Deserialize(ByVal xml As String) As KDMesswerteWarenkorb

        Dim strRead As StringReader = Nothing
        Try
            strRead = New StringReader(xml)
            ' A fresh serializer is created on each call; nothing is cached between calls.
            Dim serializer As New XmlSerializer(GetType(KDMesswerteWarenkorb))
            Return CType(serializer.Deserialize(XmlReader.Create(strRead)), KDMesswerteWarenkorb)
        Finally
            If Not strRead Is Nothing Then strRead.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Serialisiert ein Objekt vom Typ <see>KDMesswerteWarenkorb</see>
    ''' </summary>
    ''' <returns>xml als string</returns>
    Public Overridable Function Serialize() As String
        Dim sReader As StreamReader = Nothing
        Dim XMLMem As MemoryStream = Nothing
        Try
            XMLMem = New MemoryStream()
            Dim serializer As New XmlSerializer(GetType(KDMesswerteWarenkorb))
            Dim xmlWS As New XmlWriterSettings
            ' Encoding.UTF8 writes a byte order mark. StreamReader detects and skips it when
            ' reading back, so the mark is not in the returned string.
            xmlWS.Encoding = Encoding.UTF8
            Dim xmlTextWriter As XmlWriter = XmlWriter.Create(XMLMem, xmlWS)

            serializer.Serialize(xmlTextWriter, Me)

            ' Rewinds the stream; otherwise ReadToEnd would start at the end and return an empty
            ' string.
            XMLMem.Seek(0, SeekOrigin.Begin)
            sReader = New StreamReader(XMLMem)

            Return sReader.ReadToEnd
        Finally
            ' Disposing the reader also closes the MemoryStream, which makes the second Dispose a
            ' no-op. It still matters when an exception came before the reader existed.
            If Not sReader Is Nothing Then sReader.Dispose()
            If Not XMLMem Is Nothing Then XMLMem.Dispose()
        End Try
    End Function

End Class

<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDMesswerte_Warenkorb/")> _
Public Class KDMesswerteWarenkorbBrennstoffe
    Private idField As String

    Private bezeichnungField As String

    ''' <summary>
    ''' The Single members A1, A2 and B have no Specified flags, so each is always written, as 0
    ''' when unset. The text uses the invariant xsd float form, for example 0.5, whatever the
    ''' current culture.
    ''' </summary>
    Private a1Field As Single

    Private a2Field As Single

    Private bField As Single

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set(ByVal Value As String)
            Me.idField = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return Me.bezeichnungField
        End Get
        Set(ByVal Value As String)
            Me.bezeichnungField = Value
        End Set
    End Property

    Public Property A1() As Single
        Get
            Return Me.a1Field
        End Get
        Set(ByVal Value As Single)
            Me.a1Field = Value
        End Set
    End Property

    Public Property A2() As Single
        Get
            Return Me.a2Field
        End Get
        Set(ByVal Value As Single)
            Me.a2Field = Value
        End Set
    End Property

    Public Property B() As Single
        Get
            Return Me.bField
        End Get
        Set(ByVal Value As Single)
            Me.bField = Value
        End Set
    End Property
End Class

<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDMesswerte_Warenkorb/")> _
Public Class KDMesswerteWarenkorbSpalten
    Private spaltenNrField As String

    Private bezeichnungField As String

    Private spaltenNameField As String

    Private typField As String

    ''' <summary>
    ''' Always written as true or false; an unset instance writes false.
    ''' </summary>
    Private visibleField As Boolean

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property SpaltenNr() As String
        Get
            Return Me.spaltenNrField
        End Get
        Set(ByVal Value As String)
            Me.spaltenNrField = Value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return Me.bezeichnungField
        End Get
        Set(ByVal Value As String)
            Me.bezeichnungField = Value
        End Set
    End Property

    Public Property SpaltenName() As String
        Get
            Return Me.spaltenNameField
        End Get
        Set(ByVal Value As String)
            Me.spaltenNameField = Value
        End Set
    End Property

    Public Property Typ() As String
        Get
            Return Me.typField
        End Get
        Set(ByVal Value As String)
            Me.typField = Value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return Me.visibleField
        End Get
        Set(ByVal Value As Boolean)
            Me.visibleField = Value
        End Set
    End Property
End Class

<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDMesswerte_Warenkorb/")> _
Public Class KDMesswerteWarenkorbZeilen
    Private zeilenNrField As String

    Private messwertIDField As String

    Private statusField As String

    Private werteField As List(Of KDMesswerteWarenkorbZeilenWerte)

    ''' <summary>
    ''' ZeilenNr, MesswertID and Status are all Strings written as integer-typed text. Status is
    ''' therefore not an enum here and gets no value checking.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property ZeilenNr() As String
        Get
            Return Me.zeilenNrField
        End Get
        Set(ByVal Value As String)
            Me.zeilenNrField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property MesswertID() As String
        Get
            Return Me.messwertIDField
        End Get
        Set(ByVal Value As String)
            Me.messwertIDField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property Status() As String
        Get
            Return Me.statusField
        End Get
        Set(ByVal Value As String)
            Me.statusField = Value
        End Set
    End Property

    ''' <summary>
    ''' Each Werte entry is written as its own Werte element inside the row. The list is Nothing
    ''' until assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Werte")> _
    Public Property Werte() As List(Of KDMesswerteWarenkorbZeilenWerte)
        Get
            Return Me.werteField
        End Get
        Set(ByVal Value As List(Of KDMesswerteWarenkorbZeilenWerte))
            Me.werteField = Value
        End Set
    End Property
End Class

<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.vendor.example/KDMesswerte_Warenkorb/")> _
Public Class KDMesswerteWarenkorbZeilenWerte
    Private spaltenNrField As String

    Private wertField As String

    ''' <summary>
    ''' Integer-typed text kept as a String. Wert beside it is plain string text.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property SpaltenNr() As String
        Get
            Return Me.spaltenNrField
        End Get
        Set(ByVal Value As String)
            Me.spaltenNrField = Value
        End Set
    End Property

    Public Property Wert() As String
        Get
            Return Me.wertField
        End Get
        Set(ByVal Value As String)
            Me.wertField = Value
        End Set
    End Property
End Class
