' Defines the data shapes exchanged with SOAP web services as XML-serializable classes and enums,
' each class being private backing fields behind plain Get/Set properties with no logic of their
' own. Most container types pair a ResponseStruct (an Integer Code and a String Meldung) with an
' Item array of one row type, so a caller reads Response first and then walks Item. XmlSerializer
' names each element exactly after its public property and qualifies each type with the namespace
' set in its XmlTypeAttribute, which makes property names, enum member names and those namespaces
' part of the message format. The enums in the later namespaces are written on the wire as their
' member names. There is no shared state and no required call order: instances are filled by the
' serializer or by the caller and read back unchanged.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace EvrovanMareon
    
    ''' <summary>
    ''' Wraps one ResponseStruct and an array of UnternehmensListeItemStruct rows. The attribute
    ''' stack repeats on every class here: Serializable also allows runtime field serialization,
    ''' DebuggerStepThrough makes the debugger step over these accessors, DesignerCategory("code")
    ''' opens the file in code view, and XmlType places the type in the shared namespace of this
    ''' group, which must match the service's namespace for deserialization to recognise the
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class UnternehmensListeStruct
        
        ''' <summary>
        ''' Stays Nothing until assigned or deserialized, and a reply without a Response element
        ''' leaves it Nothing, so read Code only after checking for Nothing.
        ''' </summary>
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' Nothing by default. A reply with no Item element leaves it Nothing, while an empty Item
        ''' element yields an array of length zero, so callers need to handle both.
        ''' </summary>
        Private itemField() As UnternehmensListeItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Item is written as a wrapper element with one child element per array entry. With
        ''' IsNullable set to False, Nothing entries are skipped instead of being written as nil
        ''' elements, so an array of three entries where one is Nothing comes back from a round trip
        ''' with two rows.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As UnternehmensListeItemStruct()
            Get
                ' Returns the stored array reference itself, so changing an element through the
                ' result changes what this instance serializes next.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status block nested as the Response property of the list and result types in this namespace.
    ''' The code gives no meaning to particular Code values, so reading them is left to callers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class ResponseStruct
        
        ''' <summary>
        ''' Integer has no Nothing state and there is no companion Specified flag, so a missing Code
        ''' element deserializes to 0 and cannot be told apart from an explicit 0.
        ''' </summary>
        Private codeField As Integer
        
        ''' <summary>
        ''' Nothing when the Meldung element is absent; an empty element gives an empty string
        ''' instead.
        ''' </summary>
        Private meldungField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Meldung() As String
            Get
                Return Me.meldungField
            End Get
            Set
                Me.meldungField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries one file in a single message: its name, a stated size, the full content bytes and
    ''' the usual ResponseStruct. The whole content sits in memory as one array, both while sending
    ''' and while receiving.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class DateiStruct
        
        Private responseField As ResponseStruct
        
        Private dateinameField As String
        
        ''' <summary>
        ''' Held separately from buf and never derived from it. Nothing here keeps the two equal, so
        ''' a 1024-byte buf with Groesse 0 serializes exactly as set.
        ''' </summary>
        Private groesseField As Integer
        
        ''' <summary>
        ''' Nothing by default; when it is Nothing the element is left out of the message.
        ''' </summary>
        Private bufField() As Byte
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as received with no checks on length or characters, so any path handling built on
        ''' it has to do its own validation.
        ''' </summary>
        Public Property Dateiname() As String
            Get
                Return Me.dateinameField
            End Get
            Set
                Me.dateinameField = value
            End Set
        End Property
        
        Public Property Groesse() As Integer
            Get
                Return Me.groesseField
            End Get
            Set
                Me.groesseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The bytes travel as base64 text, which turns every 3 bytes into 4 characters. A
        ''' 3000-byte buf therefore becomes 4000 characters in the message, before any other
        ''' overhead is added.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property buf() As Byte()
            Get
                Return Me.bufField
            End Get
            Set
                Me.bufField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Metadata for one attachment row: name, ID, version number, two timestamps and two flags. It
    ''' holds no content bytes. DateiStruct is the type here that carries file bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class AttachmentItemStruct
        
        Private nameField As String
        
        ''' <summary>
        ''' Integer, so an absent element reads back as 0, which is the same value as an explicit ID
        ''' of 0.
        ''' </summary>
        Private attachmentIDField As Integer
        
        ''' <summary>
        ''' Stored independently of AttachmentID; no code here increments it or compares it with
        ''' anything.
        ''' </summary>
        Private aktuelleVersionField As Integer
        
        ''' <summary>
        ''' Written as xs:dateTime. If the element is missing, the value stays Date.MinValue, so
        ''' test for that value before treating it as a real timestamp.
        ''' </summary>
        Private erstelltField As Date
        
        ''' <summary>
        ''' Same handling as Erstellt, and the setters never compare the two values with each other.
        ''' </summary>
        Private letzteAenderungField As Date
        
        Private geloeschtField As Boolean
        
        Private isReadOnlyField As Boolean
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property AttachmentID() As Integer
            Get
                Return Me.attachmentIDField
            End Get
            Set
                Me.attachmentIDField = value
            End Set
        End Property
        
        Public Property AktuelleVersion() As Integer
            Get
                Return Me.aktuelleVersionField
            End Get
            Set
                Me.aktuelleVersionField = value
            End Set
        End Property
        
        Public Property Erstellt() As Date
            Get
                Return Me.erstelltField
            End Get
            Set
                Me.erstelltField = value
            End Set
        End Property
        
        Public Property LetzteAenderung() As Date
            Get
                Return Me.letzteAenderungField
            End Get
            Set
                Me.letzteAenderungField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Element names follow the property name exactly and are matched case-sensitively, so
        ''' renaming this to Geloescht would stop it matching incoming geloescht elements and leave
        ''' it False.
        ''' </summary>
        Public Property geloescht() As Boolean
            Get
                Return Me.geloeschtField
            End Get
            Set
                Me.geloeschtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An absent element deserializes to False, so a missing flag reads the same as an explicit
        ''' False.
        ''' </summary>
        Public Property isReadOnly() As Boolean
            Get
                Return Me.isReadOnlyField
            End Get
            Set
                Me.isReadOnlyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps one ResponseStruct and an array of AttachmentItemStruct rows, using the same
    ''' wrapper-element and null-skipping rules as the other list types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class AttachmentListeStruct
        
        Private responseField As ResponseStruct
        
        Private itemField() As AttachmentItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing entries in the array are dropped on serialization because IsNullable is False;
        ''' an absent Item element leaves the property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As AttachmentItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row of a price list. It holds text keys and descriptions, a Double price, a unit, a type
    ''' string and a validity window made of two Date values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class FestpreisItemStruct
        
        ''' <summary>
        ''' A plain String. No code here checks it against the SubUnternehmensNr values in other row
        ''' types.
        ''' </summary>
        Private subUnternehmensNrField As String
        
        Private keyField As String
        
        Private kurzTextField As String
        
        Private langTextField As String
        
        ''' <summary>
        ''' Written as xs:double, and a missing element reads back as 0, the same as an explicit
        ''' price of 0.
        ''' </summary>
        Private preisField As Double
        
        Private einheitField As String
        
        Private typField As String
        
        ''' <summary>
        ''' GueltigVon and GueltigBis are set independently, and neither setter checks that the
        ''' start comes before the end.
        ''' </summary>
        Private gueltigVonField As Date
        
        ''' <summary>
        ''' An absent element leaves Date.MinValue, which sorts before any real start date, so
        ''' compare against it with care.
        ''' </summary>
        Private gueltigBisField As Date
        
        Public Property SubUnternehmensNr() As String
            Get
                Return Me.subUnternehmensNrField
            End Get
            Set
                Me.subUnternehmensNrField = value
            End Set
        End Property
        
        Public Property Key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        Public Property KurzText() As String
            Get
                Return Me.kurzTextField
            End Get
            Set
                Me.kurzTextField = value
            End Set
        End Property
        
        Public Property LangText() As String
            Get
                Return Me.langTextField
            End Get
            Set
                Me.langTextField = value
            End Set
        End Property
        
        Public Property Preis() As Double
            Get
                Return Me.preisField
            End Get
            Set
                Me.preisField = value
            End Set
        End Property
        
        Public Property Einheit() As String
            Get
                Return Me.einheitField
            End Get
            Set
                Me.einheitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free String rather than an enum, so any text the service sends is accepted unchanged.
        ''' </summary>
        Public Property Typ() As String
            Get
                Return Me.typField
            End Get
            Set
                Me.typField = value
            End Set
        End Property
        
        Public Property GueltigVon() As Date
            Get
                Return Me.gueltigVonField
            End Get
            Set
                Me.gueltigVonField = value
            End Set
        End Property
        
        Public Property GueltigBis() As Date
            Get
                Return Me.gueltigBisField
            End Get
            Set
                Me.gueltigBisField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps one ResponseStruct and an array of FestpreisItemStruct rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class FestpreisListeStruct
        
        Private responseField As ResponseStruct
        
        Private itemField() As FestpreisItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper-element layout as the other Item arrays, with Nothing entries skipped on
        ''' write.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As FestpreisItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row that pairs a Festpreisabkommen string and a Typ string with two Double amounts,
    ''' Limit and Betrag. How the amounts combine is not defined in this code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class FestpreisAbschlagsItemStruct
        
        ''' <summary>
        ''' Has the same property name as FestpreisNamenItemStruct, but nothing here links rows of
        ''' the two types to each other.
        ''' </summary>
        Private festpreisabkommenField As String
        
        Private typField As String
        
        ''' <summary>
        ''' Limit and Betrag are separate Double values with no relation enforced between them, and
        ''' each reads back as 0 when its element is absent.
        ''' </summary>
        Private limitField As Double
        
        Private betragField As Double
        
        Public Property Festpreisabkommen() As String
            Get
                Return Me.festpreisabkommenField
            End Get
            Set
                Me.festpreisabkommenField = value
            End Set
        End Property
        
        Public Property Typ() As String
            Get
                Return Me.typField
            End Get
            Set
                Me.typField = value
            End Set
        End Property
        
        Public Property Limit() As Double
            Get
                Return Me.limitField
            End Get
            Set
                Me.limitField = value
            End Set
        End Property
        
        Public Property Betrag() As Double
            Get
                Return Me.betragField
            End Get
            Set
                Me.betragField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps one ResponseStruct and an array of FestpreisAbschlagsItemStruct rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class FestpreisAbschlagsListeStruct
        
        Private responseField As ResponseStruct
        
        Private itemField() As FestpreisAbschlagsItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As FestpreisAbschlagsItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a single string in a class so that each list entry is written as its own element
    ''' containing one Festpreisabkommen child, which keeps it in line with the other row types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class FestpreisNamenItemStruct
        
        Private festpreisabkommenField As String
        
        Public Property Festpreisabkommen() As String
            Get
                Return Me.festpreisabkommenField
            End Get
            Set
                Me.festpreisabkommenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps one ResponseStruct and an array of FestpreisNamenItemStruct rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class FestpreisNamenListeStruct
        
        Private responseField As ResponseStruct
        
        Private itemField() As FestpreisNamenItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As FestpreisNamenItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the list types, this carries one untyped XML node next to its ResponseStruct, so its
    ''' content is not described by any class in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class AuftragsStruct
        
        Private responseField As ResponseStruct
        
        ''' <summary>
        ''' The node is carried as raw XML inside the EvrovanWarenkorb element, and it reads back as
        ''' whatever the service sends. XmlSerializer applies no schema to that content, so callers
        ''' must check its structure themselves.
        ''' </summary>
        Private evrovanWarenkorbField As System.Xml.XmlNode
        
        ''' <summary>
        ''' Nothing when the reply has no Response element, just as in the list types.
        ''' </summary>
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns and stores the node reference itself. The node still belongs to its
        ''' OwnerDocument, so edits made through the getter change the data held here.
        ''' </summary>
        Public Property EvrovanWarenkorb() As System.Xml.XmlNode
            Get
                Return Me.evrovanWarenkorbField
            End Get
            Set
                Me.evrovanWarenkorbField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row describing an invoice: two company-number strings, two ID strings, a client ID, a
    ''' status, a change timestamp, a type and a gross amount as a Double.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class RechnungsItemStruct
        
        Private hauptUnternehmensNrField As String
        
        Private subUnternehmensNrField As String
        
        ''' <summary>
        ''' Lower-case property names such as this one and the next two become element names letter
        ''' for letter, so their spelling and case must match the service.
        ''' </summary>
        Private invoiceMareonIdField As String
        
        Private invoiceErpIdField As String
        
        Private clientIdField As String
        
        ''' <summary>
        ''' Status is a free String, not an enum, so no set of allowed values is checked here.
        ''' </summary>
        Private rechnungsStatusField As String
        
        ''' <summary>
        ''' An absent element leaves Date.MinValue rather than Nothing, because Date is a value
        ''' type.
        ''' </summary>
        Private letzteAenderungField As Date
        
        Private rechnungsTypField As String
        
        ''' <summary>
        ''' Double, serialized as xs:double. A missing element reads back as 0.
        ''' </summary>
        Private bruttobetragField As Double
        
        Public Property HauptUnternehmensNr() As String
            Get
                Return Me.hauptUnternehmensNrField
            End Get
            Set
                Me.hauptUnternehmensNrField = value
            End Set
        End Property
        
        Public Property SubUnternehmensNr() As String
            Get
                Return Me.subUnternehmensNrField
            End Get
            Set
                Me.subUnternehmensNrField = value
            End Set
        End Property
        
        Public Property invoiceMareonId() As String
            Get
                Return Me.invoiceMareonIdField
            End Get
            Set
                Me.invoiceMareonIdField = value
            End Set
        End Property
        
        Public Property invoiceErpId() As String
            Get
                Return Me.invoiceErpIdField
            End Get
            Set
                Me.invoiceErpIdField = value
            End Set
        End Property
        
        Public Property clientId() As String
            Get
                Return Me.clientIdField
            End Get
            Set
                Me.clientIdField = value
            End Set
        End Property
        
        Public Property RechnungsStatus() As String
            Get
                Return Me.rechnungsStatusField
            End Get
            Set
                Me.rechnungsStatusField = value
            End Set
        End Property
        
        Public Property LetzteAenderung() As Date
            Get
                Return Me.letzteAenderungField
            End Get
            Set
                Me.letzteAenderungField = value
            End Set
        End Property
        
        Public Property RechnungsTyp() As String
            Get
                Return Me.rechnungsTypField
            End Get
            Set
                Me.rechnungsTypField = value
            End Set
        End Property
        
        Public Property Bruttobetrag() As Double
            Get
                Return Me.bruttobetragField
            End Get
            Set
                Me.bruttobetragField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps one ResponseStruct and an array of RechnungsItemStruct rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class RechnungsListeStruct
        
        Private responseField As ResponseStruct
        
        Private itemField() As RechnungsItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper element with one child per row; Nothing rows are skipped when writing because
        ''' IsNullable is False.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As RechnungsItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row of an order list: two company-number strings, two order-number strings, status, a
    ''' Boolean flag, two timestamps, an estimated cost and a type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class AuftragsItemStruct
        
        Private hauptUnternehmensNrField As String
        
        Private subUnternehmensNrField As String
        
        ''' <summary>
        ''' AuftragsNr and AnzeigeAuftragsNr are independent strings. No code here derives one from
        ''' the other.
        ''' </summary>
        Private auftragsNrField As String
        
        Private anzeigeAuftragsNrField As String
        
        Private auftragsStatusField As String
        
        ''' <summary>
        ''' Boolean, so an absent element gives False with no way to tell it apart from an explicit
        ''' False.
        ''' </summary>
        Private telefonischField As Boolean
        
        ''' <summary>
        ''' ErteiltAm and LetzteAenderung are both set freely, and no ordering between them is
        ''' enforced.
        ''' </summary>
        Private erteiltAmField As Date
        
        Private letzteAenderungField As Date
        
        ''' <summary>
        ''' Double estimate that reads back as 0 when the element is missing.
        ''' </summary>
        Private schaetzkostenField As Double
        
        ''' <summary>
        ''' A String, not the AuftragsTyp enum declared in NotebookAbgleich, so any text is accepted
        ''' and nothing converts between the two.
        ''' </summary>
        Private auftragsTypField As String
        
        Public Property HauptUnternehmensNr() As String
            Get
                Return Me.hauptUnternehmensNrField
            End Get
            Set
                Me.hauptUnternehmensNrField = value
            End Set
        End Property
        
        Public Property SubUnternehmensNr() As String
            Get
                Return Me.subUnternehmensNrField
            End Get
            Set
                Me.subUnternehmensNrField = value
            End Set
        End Property
        
        Public Property AuftragsNr() As String
            Get
                Return Me.auftragsNrField
            End Get
            Set
                Me.auftragsNrField = value
            End Set
        End Property
        
        Public Property AnzeigeAuftragsNr() As String
            Get
                Return Me.anzeigeAuftragsNrField
            End Get
            Set
                Me.anzeigeAuftragsNrField = value
            End Set
        End Property
        
        Public Property AuftragsStatus() As String
            Get
                Return Me.auftragsStatusField
            End Get
            Set
                Me.auftragsStatusField = value
            End Set
        End Property
        
        Public Property Telefonisch() As Boolean
            Get
                Return Me.telefonischField
            End Get
            Set
                Me.telefonischField = value
            End Set
        End Property
        
        Public Property ErteiltAm() As Date
            Get
                Return Me.erteiltAmField
            End Get
            Set
                Me.erteiltAmField = value
            End Set
        End Property
        
        Public Property LetzteAenderung() As Date
            Get
                Return Me.letzteAenderungField
            End Get
            Set
                Me.letzteAenderungField = value
            End Set
        End Property
        
        Public Property Schaetzkosten() As Double
            Get
                Return Me.schaetzkostenField
            End Get
            Set
                Me.schaetzkostenField = value
            End Set
        End Property
        
        Public Property AuftragsTyp() As String
            Get
                Return Me.auftragsTypField
            End Get
            Set
                Me.auftragsTypField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps one ResponseStruct and an array of AuftragsItemStruct rows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class AuftragsListeStruct
        
        Private responseField As ResponseStruct
        
        Private itemField() As AuftragsItemStruct
        
        Public Property Response() As ResponseStruct
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same array layout and null handling as the other Item properties.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Item() As AuftragsItemStruct()
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row of the list wrapped by UnternehmensListeStruct. It holds identifier strings, a
    ''' Bezeichnung and several Boolean switches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri1.org/")>  _
    Public Class UnternehmensListeItemStruct
        
        Private hauptUnternehmensNrField As String
        
        Private personenNrField As String
        
        Private subUnternehmensNrField As String
        
        Private bezeichnungField As String
        
        ''' <summary>
        ''' This flag and the Stornierungsgruende string are stored separately, and no code here
        ''' makes one depend on the other.
        ''' </summary>
        Private festeStornierungsgruendeField As Boolean
        
        ''' <summary>
        ''' A single String, not a list, so any splitting into separate entries has to happen
        ''' outside this class.
        ''' </summary>
        Private stornierungsgruendeField As String
        
        Private alleFPAKatalogeLesenField As Boolean
        
        ''' <summary>
        ''' The element name keeps the lower-case first letter, and the flag is independent of
        ''' whether SubUnternehmensNr holds a value.
        ''' </summary>
        Private benutztSubUnternehmensNrField As Boolean
        
        ''' <summary>
        ''' An absent element reads back as False, the same as an explicit False.
        ''' </summary>
        Private zahlungsZielDeaktiviertField As Boolean
        
        Public Property HauptUnternehmensNr() As String
            Get
                Return Me.hauptUnternehmensNrField
            End Get
            Set
                Me.hauptUnternehmensNrField = value
            End Set
        End Property
        
        Public Property PersonenNr() As String
            Get
                Return Me.personenNrField
            End Get
            Set
                Me.personenNrField = value
            End Set
        End Property
        
        Public Property SubUnternehmensNr() As String
            Get
                Return Me.subUnternehmensNrField
            End Get
            Set
                Me.subUnternehmensNrField = value
            End Set
        End Property
        
        Public Property Bezeichnung() As String
            Get
                Return Me.bezeichnungField
            End Get
            Set
                Me.bezeichnungField = value
            End Set
        End Property
        
        Public Property FesteStornierungsgruende() As Boolean
            Get
                Return Me.festeStornierungsgruendeField
            End Get
            Set
                Me.festeStornierungsgruendeField = value
            End Set
        End Property
        
        Public Property Stornierungsgruende() As String
            Get
                Return Me.stornierungsgruendeField
            End Get
            Set
                Me.stornierungsgruendeField = value
            End Set
        End Property
        
        Public Property AlleFPAKatalogeLesen() As Boolean
            Get
                Return Me.alleFPAKatalogeLesenField
            End Get
            Set
                Me.alleFPAKatalogeLesenField = value
            End Set
        End Property
        
        Public Property benutztSubUnternehmensNr() As Boolean
            Get
                Return Me.benutztSubUnternehmensNrField
            End Get
            Set
                Me.benutztSubUnternehmensNrField = value
            End Set
        End Property
        
        Public Property ZahlungsZielDeaktiviert() As Boolean
            Get
                Return Me.zahlungsZielDeaktiviertField
            End Get
            Set
                Me.zahlungsZielDeaktiviertField = value
            End Set
        End Property
    End Class
End Namespace

Namespace NotebookAbgleich
    
    ''' <summary>
    ''' Declared in its own namespace, separate from the other enums in this block, so its XML type
    ''' name is qualified differently from theirs. Members are written as their names, not as
    ''' numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.quatero.de/EvrovanPad/")>  _
    Public Enum ArtikelArtTyp
        
        Material
        
        Lohn
        
        ''' <summary>
        ''' Enum text is matched case-sensitively when reading, so an incoming value written Manuell
        ''' instead of manuell makes XmlSerializer throw InvalidOperationException.
        ''' </summary>
        manuell
    End Enum
    
    ''' <summary>
    ''' Implicit values run from 0 upward, so undefiniert is 0 and is also what an uninitialised
    ''' field of this type holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum AttachmentStatusTyp
        
        undefiniert
        
        neuVomBuero
        
        neuVomTablet
        
        anstehendeUploads
        
        ''' <summary>
        ''' Renaming any member changes the text written on the wire, even though the numeric values
        ''' stay the same.
        ''' </summary>
        Loading
        
        geladen
    End Enum
    
    ''' <summary>
    ''' Alle is 0 and is therefore the default value of any unassigned AttachmentTyp field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum AttachmentTyp
        
        Alle
        
        Sonstiges
        
        Signatur
        
        PDF
        
        Bild
        
        ''' <summary>
        ''' Has the same name as a member of DateiTyp, but the two enums are unrelated types in
        ''' different namespaces, and no conversion between them is defined.
        ''' </summary>
        UGL
    End Enum
    
    ''' <summary>
    ''' Alle, Buero, Notebook, IPad and Cloud take the values 0 to 4 in that order. On the wire only
    ''' the names are used.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum AuftragsTyp
        
        Alle
        
        Buero
        
        Notebook
        
        IPad
        
        Cloud
    End Enum
    
    ''' <summary>
    ''' ungepackt is 0, so a field of this type that is never assigned means no packing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum PackTyp
        
        ungepackt
        
        SevenZip
        
        Zip
    End Enum
    
    ''' <summary>
    ''' Two members with values 0 and 1; eMailCheck is the default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum SendeModus
        
        eMailCheck
        
        BatchModus
    End Enum
    
    ''' <summary>
    ''' Alle is 0. Inserting a member anywhere except at the end shifts the numeric values of all
    ''' the members after it, although the names sent on the wire do not change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum StammdatenTyp
        
        Alle
        
        Artikel
        
        Adressen
        
        Monteure
        
        Textbausteine
        
        iPadConfig
        
        Logo
        
        AGB
    End Enum
    
    ''' <summary>
    ''' Implicit numbering follows declaration order, so alleAktivenOderNeueAttachments is 0,
    ''' iPadAbruf 1, Alle 2, AlleAktiven 3 and Neu 4. Reordering the members changes these numbers
    ''' wherever values are cast to Integer, while the XML text stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum StatusTyp
        
        alleAktivenOderNeueAttachments
        
        iPadAbruf
        
        Alle
        
        AlleAktiven
        
        Neu
        
        Gesehen
        
        Bestaetigt
        
        VomHandwerkerAbgelehnt
        
        StorniertVomBuero
        
        TeilErledigt
        
        Zwischenbericht
        
        LeistungErbracht
        
        Erledigt
        
        Archiviert
    End Enum
End Namespace

Namespace EvrovanConnect
    
    ''' <summary>
    ''' Two members, Datanorm as 0 and UGL as 1, written as their names in this type's own
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum DateiTyp
        
        Datanorm
        
        UGL
    End Enum
End Namespace

Namespace de.quatero.ftp
    
    ''' <summary>
    ''' AnonymousType set to True means the type has no named schema type and only describes the
    ''' content of the element that uses it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlTransaction")>  _
    Public Enum SqlTransactionType
        
        Begin
        
        Commit
        
        Rollback
        
        EnlistDTC
        
        ''' <summary>
        ''' Like every enum here, values are sent as these member names, so an unknown name in a
        ''' reply makes deserialization fail rather than map to a default.
        ''' </summary>
        Defect
    End Enum
End Namespace
