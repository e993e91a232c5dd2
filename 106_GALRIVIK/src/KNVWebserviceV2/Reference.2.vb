' Defines plain data classes that XmlSerializer maps to and from XML elements of one namespace, so
' a response document becomes a graph of objects rather than raw text. The classes nest through
' array properties: GetFilterListResponseType holds FilterGruppeType entries that hold
' FilterDefinitionType entries, AltDataType holds AltWordType entries that hold AltSuggestionType
' entries, ReadResponseType holds DataRecord entries, RegisterErgebnis holds DBTreffer entries,
' and GetMultimediaInfoResponseType holds MMDBInfoRecordType entries. Every class keeps one
' private field per property, and every setter stores the value and then raises PropertyChanged
' with that property's name. There is no other logic, so the XML names, the element order, the
' nesting and the parsing of values all come from the serialization attributes.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace KNVWebserviceV2
    
    ''' <summary>
    ''' XmlType places this schema type in the service namespace that the serializer matches
    ''' against; Serializable allows runtime serialization of the fields, and DebuggerStepThrough
    ''' makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class GetMultimediaInfoResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Starts as Nothing and keeps that value when the XML has no Sprache element, so readers
        ''' must allow for a missing language value.
        ''' </summary>
        Private spracheField As String
        
        ''' <summary>
        ''' Filled from repeated MultimediaInfo elements; it stays Nothing until the serializer or a
        ''' caller assigns an array.
        ''' </summary>
        Private multimediaInfoField() As MMDBInfoRecordType
        
        ''' <summary>
        ''' Order fixes the position of this element in the XML sequence. Once any element member of
        ''' a class has an Order, XmlSerializer requires one on every element member, so a new
        ''' element property needs its own Order. Unqualified means the child element is written
        ''' without the namespace, even though the type itself is in it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Sprache() As String
            Get
                Return Me.spracheField
            End Get
            Set
                ' There is no comparison with the old value, so assigning the same string again
                ' still raises PropertyChanged.
                Me.spracheField = value
                Me.RaisePropertyChanged("Sprache")
            End Set
        End Property
        
        ''' <summary>
        ''' Because XmlElement is used on an array, the items appear as repeated sibling
        ''' MultimediaInfo elements with no wrapper element. For example, two such elements after
        ''' Sprache deserialize into an array of length 2.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("MultimediaInfo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property MultimediaInfo() As MMDBInfoRecordType()
            Get
                ' Returns the stored array itself, so replacing an item in place changes this
                ' object without raising PropertyChanged; only assigning a whole array through the
                ' setter notifies listeners.
                Return Me.multimediaInfoField
            End Get
            Set
                Me.multimediaInfoField = value
                Me.RaisePropertyChanged("MultimediaInfo")
            End Set
        End Property
        
        ''' <summary>
        ''' Each instance has its own event, and handlers attached to one response object are not
        ''' told about changes made to the objects held in its arrays.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. The serializer creates and fills
        ''' the object before the caller gets it, so notifications raised during deserialization
        ''' reach no one. The name passed in is a literal string, so renaming a property also means
        ''' changing that string, or listeners will receive a name that no longer exists.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Four text elements in the fixed order Code, Name, Beschreibung, SuchString. Instances arrive
    ''' as the FilterDefinition items of a FilterGruppeType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class FilterDefinitionType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Like the other fields here, it is Nothing until its element is read or a caller sets it.
        ''' No default text is supplied.
        ''' </summary>
        Private codeField As String
        
        Private nameField As String
        
        Private beschreibungField As String
        
        Private suchStringField As String
        
        ''' <summary>
        ''' No name is given to XmlElement, so the element name is taken from the property name.
        ''' Renaming the property would change the XML name, and an incoming Code element would no
        ''' longer match, leaving the field Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads Code
                ' sees the new value.
                Me.codeField = value
                Me.RaisePropertyChanged("Code")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        ''' <summary>
        ''' Any text is accepted and none is trimmed or checked, because the property type is
        ''' String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Beschreibung() As String
            Get
                Return Me.beschreibungField
            End Get
            Set
                Me.beschreibungField = value
                Me.RaisePropertyChanged("Beschreibung")
            End Set
        End Property
        
        ''' <summary>
        ''' The highest Order in this class. A new element appended after it needs Order 4;
        ''' inserting one earlier means renumbering the Orders that follow it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property SuchString() As String
            Get
                Return Me.suchStringField
            End Get
            Set
                ' Stores the text unchanged. Nothing here parses or checks its syntax before it is
                ' kept.
                Me.suchStringField = value
                Me.RaisePropertyChanged("SuchString")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared separately in every class with no shared base class, so a listener must
        ''' subscribe to each object it wants to watch.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The same attributes as the other classes, in a different order. Attribute order has no
    ''' effect on the result.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")>  _
    Public Class FilterGruppeType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Code, Name and Beschreibung repeat the field layout of FilterDefinitionType, but the two
        ''' classes are separate types with no shared code.
        ''' </summary>
        Private codeField As String
        
        Private nameField As String
        
        Private beschreibungField As String
        
        ''' <summary>
        ''' The child array for the second level of the filter shape.
        ''' </summary>
        Private filterDefinitionField() As FilterDefinitionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
                Me.RaisePropertyChanged("Code")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Beschreibung() As String
            Get
                Return Me.beschreibungField
            End Get
            Set
                Me.beschreibungField = value
                Me.RaisePropertyChanged("Beschreibung")
            End Set
        End Property
        
        ''' <summary>
        ''' The FilterDefinition elements follow Beschreibung as a flat run of siblings. Each one
        ''' becomes a FilterDefinitionType, in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FilterDefinition", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property FilterDefinition() As FilterDefinitionType()
            Get
                Return Me.filterDefinitionField
            End Get
            Set
                ' Raises FilterDefinition on this group only. A change later made inside one
                ' FilterDefinitionType raises that item's own event and is not forwarded here.
                Me.filterDefinitionField = value
                Me.RaisePropertyChanged("FilterDefinition")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The top of the filter shape: one language string, then any number of FilterGruppe elements,
    ''' each of which carries its own FilterDefinition elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class GetFilterListResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private spracheField As String
        
        ''' <summary>
        ''' Nothing until assigned, so code that walks groups and then definitions must allow for a
        ''' missing array at either level.
        ''' </summary>
        Private filterGruppeField() As FilterGruppeType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Sprache() As String
            Get
                Return Me.spracheField
            End Get
            Set
                Me.spracheField = value
                Me.RaisePropertyChanged("Sprache")
            End Set
        End Property
        
        ''' <summary>
        ''' The items are repeated FilterGruppe siblings with no wrapper. Their order in the array
        ''' is their order in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FilterGruppe", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property FilterGruppe() As FilterGruppeType()
            Get
                Return Me.filterGruppeField
            End Get
            Set
                ' Replacing the group array raises FilterGruppe. Listeners then have to re-read
                ' any nested data they cached from the old array.
                Me.filterGruppeField = value
                Me.RaisePropertyChanged("FilterGruppe")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One Wert text element followed by repeated Anzahl elements, each of which is read as a
    ''' DBTreffer.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")>  _
    Public Class RegisterErgebnis
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private wertField As String
        
        ''' <summary>
        ''' The property is named Anzahl but its items are DBTreffer objects, not numbers. The count
        ''' of items is the array's Length.
        ''' </summary>
        Private anzahlField() As DBTreffer
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Wert() As String
            Get
                Return Me.wertField
            End Get
            Set
                Me.wertField = value
                Me.RaisePropertyChanged("Wert")
            End Set
        End Property
        
        ''' <summary>
        ''' Each Anzahl element in the XML becomes one DBTreffer, in document order. With three such
        ''' elements, the array has a Length of 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Anzahl", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Anzahl() As DBTreffer()
            Get
                Return Me.anzahlField
            End Get
            Set
                Me.anzahlField = value
                Me.RaisePropertyChanged("Anzahl")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A pair of values: a DB text element and an unsigned 64-bit Treffer element, read in that
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class DBTreffer
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dbField As String
        
        ''' <summary>
        ''' A ULong defaults to 0 when the object is created, not Nothing.
        ''' </summary>
        Private trefferField As ULong
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property DB() As String
            Get
                Return Me.dbField
            End Get
            Set
                Me.dbField = value
                Me.RaisePropertyChanged("DB")
            End Set
        End Property
        
        ''' <summary>
        ''' The element text is parsed as an unsigned 64-bit integer: "42" gives 42, while "-1",
        ''' text that is not a number, or anything above 18446744073709551615 makes deserialization
        ''' fail. There is no companion Specified member, so a missing element also leaves 0, and an
        ''' absent value looks the same as a real zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Treffer() As ULong
            Get
                Return Me.trefferField
            End Get
            Set
                ' Arithmetic on this value in VB uses ULong, so subtracting a larger count from a
                ' smaller one overflows instead of going negative.
                Me.trefferField = value
                Me.RaisePropertyChanged("Treffer")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One record: four single text elements, then four runs of repeated text elements, plus an
    ''' index attribute on the record's own element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class DataRecord
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datenbankField As String
        
        Private formatField As String
        
        Private datensatzNummerField As String
        
        ''' <summary>
        ''' Held as one string. The serializer keeps the element's text as it is and does not check
        ''' its structure.
        ''' </summary>
        Private artikelDatenField As String
        
        ''' <summary>
        ''' These four arrays each collect a flat run of same-named elements. Any of them is Nothing
        ''' when the caller has not assigned it.
        ''' </summary>
        Private multimediaDatenField() As String
        
        Private variantenField() As String
        
        Private empfehlungenField() As String
        
        Private sonstigeDatenField() As String
        
        Private indexField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Datenbank() As String
            Get
                Return Me.datenbankField
            End Get
            Set
                Me.datenbankField = value
                Me.RaisePropertyChanged("Datenbank")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Format() As String
            Get
                Return Me.formatField
            End Get
            Set
                Me.formatField = value
                Me.RaisePropertyChanged("Format")
            End Set
        End Property
        
        ''' <summary>
        ''' A String, even where the content is numeric, so leading zeros and any other characters
        ''' survive unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property DatensatzNummer() As String
            Get
                Return Me.datensatzNummerField
            End Get
            Set
                Me.datensatzNummerField = value
                Me.RaisePropertyChanged("DatensatzNummer")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property ArtikelDaten() As String
            Get
                Return Me.artikelDatenField
            End Get
            Set
                Me.artikelDatenField = value
                Me.RaisePropertyChanged("ArtikelDaten")
            End Set
        End Property
        
        ''' <summary>
        ''' Each MultimediaDaten element's text becomes one string. Three such elements give an
        ''' array of Length 3, in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("MultimediaDaten", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property MultimediaDaten() As String()
            Get
                Return Me.multimediaDatenField
            End Get
            Set
                Me.multimediaDatenField = value
                Me.RaisePropertyChanged("MultimediaDaten")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 places every Varianten element after all MultimediaDaten elements and before the
        ''' Empfehlungen elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Varianten", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property Varianten() As String()
            Get
                Return Me.variantenField
            End Get
            Set
                Me.variantenField = value
                Me.RaisePropertyChanged("Varianten")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("Empfehlungen", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property Empfehlungen() As String()
            Get
                Return Me.empfehlungenField
            End Get
            Set
                Me.empfehlungenField = value
                Me.RaisePropertyChanged("Empfehlungen")
            End Set
        End Property
        
        ''' <summary>
        ''' The explicit element name keeps the lowercase XML name fixed, so renaming this property
        ''' would not change the wire format, unlike properties whose name is taken from the member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("sonstigeDaten", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property sonstigeDaten() As String()
            Get
                Return Me.sonstigeDatenField
            End Get
            Set
                Me.sonstigeDatenField = value
                Me.RaisePropertyChanged("sonstigeDaten")
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an XML attribute named index on the record's element, not as a child element.
        ''' Attributes carry no Order and are not part of the element sequence, so this member sits
        ''' outside the numbering used by the elements.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property index() As String
            Get
                Return Me.indexField
            End Get
            Set
                Me.indexField = value
                Me.RaisePropertyChanged("index")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Handle, two ULong bounds and two text values, followed by a wrapped list of DataRecord
    ''' items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ReadResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private handleField As String
        
        ''' <summary>
        ''' Like satzBisField, it starts at 0 and stays 0 when its element is missing, because no
        ''' Specified member tracks presence.
        ''' </summary>
        Private satzVonField As ULong
        
        Private satzBisField As ULong
        
        Private weitereVorhandenField As String
        
        Private doppelteGefiltertField As String
        
        Private datensaetzeField() As DataRecord
        
        ''' <summary>
        ''' Kept as opaque text. Nothing in this class reads or builds it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Handle() As String
            Get
                Return Me.handleField
            End Get
            Set
                Me.handleField = value
                Me.RaisePropertyChanged("Handle")
            End Set
        End Property
        
        ''' <summary>
        ''' Parsed as unsigned 64-bit, so negative text fails deserialization. Nothing here relates
        ''' SatzVon to SatzBis or to the length of Datensaetze; for example, 1 and 10 with only 4
        ''' records is accepted as is.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property SatzVon() As ULong
            Get
                Return Me.satzVonField
            End Get
            Set
                Me.satzVonField = value
                Me.RaisePropertyChanged("SatzVon")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property SatzBis() As ULong
            Get
                Return Me.satzBisField
            End Get
            Set
                Me.satzBisField = value
                Me.RaisePropertyChanged("SatzBis")
            End Set
        End Property
        
        ''' <summary>
        ''' A String rather than a Boolean, so the serializer accepts any text here. How the value
        ''' is compared is left to the code that reads it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property WeitereVorhanden() As String
            Get
                Return Me.weitereVorhandenField
            End Get
            Set
                Me.weitereVorhandenField = value
                Me.RaisePropertyChanged("WeitereVorhanden")
            End Set
        End Property
        
        ''' <summary>
        ''' Also plain text. It has no effect on the contents of Datensaetze within this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property DoppelteGefiltert() As String
            Get
                Return Me.doppelteGefiltertField
            End Get
            Set
                Me.doppelteGefiltertField = value
                Me.RaisePropertyChanged("DoppelteGefiltert")
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the flat arrays elsewhere, XmlArray gives a single Datensaetze wrapper element,
        ''' and XmlArrayItem names each child Record. Each Record becomes one DataRecord. IsNullable
        ''' false means a Nothing entry is not written as a nil Record element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Record", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property Datensaetze() As DataRecord()
            Get
                Return Me.datensaetzeField
            End Get
            Set
                ' Setting a new array raises Datensaetze once, whatever the number of records.
                ' Changes inside a DataRecord raise only on that record.
                Me.datensaetzeField = value
                Me.RaisePropertyChanged("Datensaetze")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A Status element, an Anzahlfelder element, then a flat run of Feld elements, all kept as
    ''' strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class FormatauswahlResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private statusField As String
        
        ''' <summary>
        ''' Held as text and never compared with the number of Feld items. Any count check between
        ''' them has to be done by the code that uses them.
        ''' </summary>
        Private anzahlfelderField As String
        
        Private feldField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
                Me.RaisePropertyChanged("Status")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Anzahlfelder() As String
            Get
                Return Me.anzahlfelderField
            End Get
            Set
                Me.anzahlfelderField = value
                Me.RaisePropertyChanged("Anzahlfelder")
            End Set
        End Property
        
        ''' <summary>
        ''' Each Feld element becomes one string in document order. An empty Feld element gives an
        ''' empty string, not a missing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Feld", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Feld() As String()
            Get
                Return Me.feldField
            End Get
            Set
                Me.feldField = value
                Me.RaisePropertyChanged("Feld")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' All three members are XML attributes, so a suggestion is a single element with no child
    ''' elements. Because the class has no element members, no Order values are needed.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")>  _
    Public Class AltSuggestionType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private wertField As String
        
        Private aehnlichkeitField As String
        
        Private nummerField As String
        
        ''' <summary>
        ''' An attribute that is absent from the element leaves Wert as Nothing. An attribute with
        ''' an empty value gives an empty string.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Wert() As String
            Get
                Return Me.wertField
            End Get
            Set
                Me.wertField = value
                Me.RaisePropertyChanged("Wert")
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String, so the serializer does no number parsing here. A value that is not a
        ''' number is accepted, and any conversion is up to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Aehnlichkeit() As String
            Get
                Return Me.aehnlichkeitField
            End Get
            Set
                Me.aehnlichkeitField = value
                Me.RaisePropertyChanged("Aehnlichkeit")
            End Set
        End Property
        
        ''' <summary>
        ''' Also a String attribute, with no numeric type checking and no limit on its range.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Nummer() As String
            Get
                Return Me.nummerField
            End Get
            Set
                Me.nummerField = value
                Me.RaisePropertyChanged("Nummer")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One Suchwort element followed by a flat run of Alternativen elements, each of which is read
    ''' as an AltSuggestionType from its attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AltWordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private suchwortField As String
        
        ''' <summary>
        ''' Nothing until assigned. When it is filled from XML, the item order matches the order of
        ''' the Alternativen elements.
        ''' </summary>
        Private alternativenField() As AltSuggestionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Suchwort() As String
            Get
                Return Me.suchwortField
            End Get
            Set
                Me.suchwortField = value
                Me.RaisePropertyChanged("Suchwort")
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated Alternativen siblings with no wrapper element. Each carries its values as
        ''' attributes, not as child elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Alternativen", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Alternativen() As AltSuggestionType()
            Get
                Return Me.alternativenField
            End Get
            Set
                Me.alternativenField = value
                Me.RaisePropertyChanged("Alternativen")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The top of the suggestion shape. Unlike the other classes, its array comes first, at Order
    ''' 0, and the two text elements follow it.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234")>  _
    Public Class AltDataType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The first level of the nesting. Each AltWordType item carries its own array of
        ''' AltSuggestionType.
        ''' </summary>
        Private alternativeField() As AltWordType
        
        Private info1Field As String
        
        Private info2Field As String
        
        ''' <summary>
        ''' Every Alternative element must come before Info1 and Info2, because they hold Orders 1
        ''' and 2. A new element property would take Order 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Alternative", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Alternative() As AltWordType()
            Get
                Return Me.alternativeField
            End Get
            Set
                Me.alternativeField = value
                Me.RaisePropertyChanged("Alternative")
            End Set
        End Property
        
        ''' <summary>
        ''' A single optional text element. It is Nothing when the XML leaves it out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Info1() As String
            Get
                Return Me.info1Field
            End Get
            Set
                Me.info1Field = value
                Me.RaisePropertyChanged("Info1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Info2() As String
            Get
                Return Me.info2Field
            End Get
            Set
                ' Stores the text unchanged and raises Info2. No other property depends on it.
                Me.info2Field = value
                Me.RaisePropertyChanged("Info2")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as the other classes. Changes inside nested AltWordType or
        ''' AltSuggestionType objects raise only on those objects, not here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
