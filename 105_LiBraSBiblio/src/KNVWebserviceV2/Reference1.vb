' These classes hold the XML messages of a web service and convert to and from them through
' XmlSerializer: a multimedia info response, a filter list response, index entries with hit counts
' per database, and a single data record. Each value sits in a private backing field behind a
' property. Each setter stores the value and then raises PropertyChanged with the property's name,
' so bound views see every assignment. Objects nest by array properties:
' GetMultimediaInfoResponseType holds MMDBInfoRecordType items, GetFilterListResponseType holds
' FilterGruppeType items that hold FilterDefinitionType items, and RegisterErgebnis holds
' DBTreffer items. Instances share no state with each other.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace KNVWebserviceV2
    
    ''' <summary>
    ''' Every class here has the same set of attributes. Serializable allows runtime serialization,
    ''' DebuggerStepThrough makes the debugger step over the accessors, and XmlType puts the type in
    ''' the service's XML namespace. Incoming elements must carry that namespace string to be
    ''' matched. MMDBInfoRecordType groups the MMInfoRecord entries under one Datenbank value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class MMDBInfoRecordType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Read and written only through Datenbank, so every change passes through
        ''' RaisePropertyChanged.
        ''' </summary>
        Private datenbankField As String
        
        ''' <summary>
        ''' Stores the reference to the array it is given. Changing an element of that array later
        ''' does not go through the setter and raises no notification.
        ''' </summary>
        Private mMInfoRecordField() As MMInfoRecordType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Datenbank() As String
            Get
                Return Me.datenbankField
            End Get
            Set
                ' The value is stored before the event fires, so a handler that reads Datenbank
                ' back sees the new value. There is no equality check, so assigning the same value
                ' again still raises the event.
                Me.datenbankField = value
                ' This literal must match the property name exactly, because binding code compares
                ' it with property names. Renaming the property without changing the string
                ' silently stops updates.
                Me.RaisePropertyChanged("Datenbank")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("MMInfoRecord", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property MMInfoRecord() As MMInfoRecordType()
            Get
                Return Me.mMInfoRecordField
            End Get
            Set
                Me.mMInfoRecordField = value
                ' Only replacing the whole array raises MMInfoRecord. Writing through the getter,
                ' as in MMInfoRecord(0) = x, changes the shared array without any notification.
                Me.RaisePropertyChanged("MMInfoRecord")
            End Set
        End Property
        
        ''' <summary>
        ''' Event required by INotifyPropertyChanged. VB keeps its delegate in the hidden field
        ''' PropertyChangedEvent, which RaisePropertyChanged reads.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every setter in this class. It is Protected, so a derived class can raise
        ''' notifications for its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied into a local before the check. If another thread removes the
            ' last handler between the check and the call, the local still holds a delegate and no
            ' Nothing reference is invoked.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and nothing happens, so setters also
            ' work on objects that nobody observes.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run one after another on the setter's thread, with this object as
                ' sender. An exception thrown by a handler leaves the property setter, after the
                ' field has already been assigned.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class GetMultimediaInfoResponseType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the Sprache element text. It is written before MultimediaInfo because its Order is
        ''' 0.
        ''' </summary>
        Private spracheField As String
        
        ''' <summary>
        ''' Top level of a two-level tree: each MMDBInfoRecordType here carries its own MMInfoRecord
        ''' items.
        ''' </summary>
        Private multimediaInfoField() As MMDBInfoRecordType
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("MultimediaInfo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property MultimediaInfo() As MMDBInfoRecordType()
            Get
                Return Me.multimediaInfoField
            End Get
            Set
                Me.multimediaInfoField = value
                ' If this is Nothing when serializing, no MultimediaInfo elements are written. A
                ' receiver therefore cannot tell Nothing apart from an empty array.
                Me.RaisePropertyChanged("MultimediaInfo")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same snapshot-then-invoke pattern as in MMDBInfoRecordType. Setting Sprache and then
            ' MultimediaInfo raises two separate events, in that order.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class FilterDefinitionType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Code, Name, Beschreibung and SuchString are independent strings. This class does not
        ''' check that Code is unique within a FilterGruppeType, or that any of them is set.
        ''' </summary>
        Private codeField As String
        
        Private nameField As String
        
        Private beschreibungField As String
        
        ''' <summary>
        ''' SuchString is stored and serialized as plain text. XmlSerializer escapes characters such
        ''' as &lt; and &amp; when writing and restores them when reading.
        ''' </summary>
        Private suchStringField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
                ' Order values 0 to 3 fix the sequence of child elements: Code, Name,
                ' Beschreibung, SuchString. Renumbering them changes the XML that is written.
                Me.RaisePropertyChanged("Code")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property SuchString() As String
            Get
                Return Me.suchStringField
            End Get
            Set
                Me.suchStringField = value
                ' Raised after the new search text is stored, so a handler can read SuchString
                ' directly.
                Me.RaisePropertyChanged("SuchString")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy guard as in the other classes of this namespace.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class FilterGruppeType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Code, Name and Beschreibung repeat the fields of FilterDefinitionType, but describe the
        ''' group itself.
        ''' </summary>
        Private codeField As String
        
        Private nameField As String
        
        Private beschreibungField As String
        
        ''' <summary>
        ''' Because the element name is given on an array, each definition becomes a direct
        ''' FilterDefinition child of the group element, with no wrapper element. For example, three
        ''' such children produce an array of length 3.
        ''' </summary>
        Private filterDefinitionField() As FilterDefinitionType
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FilterDefinition", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property FilterDefinition() As FilterDefinitionType()
            Get
                Return Me.filterDefinitionField
            End Get
            Set
                Me.filterDefinitionField = value
                ' Only assigning a new array raises FilterDefinition. Adding a definition needs a
                ' new, larger array assigned here, or the change goes unnoticed.
                Me.RaisePropertyChanged("FilterDefinition")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy guard as in the other classes of this namespace.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class GetFilterListResponseType
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private spracheField As String
        
        ''' <summary>
        ''' Together with FilterGruppeType and FilterDefinitionType, this forms a three-level tree:
        ''' response, groups, definitions. Each FilterGruppe element maps to one array item.
        ''' </summary>
        Private filterGruppeField() As FilterGruppeType
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FilterGruppe", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property FilterGruppe() As FilterGruppeType()
            Get
                Return Me.filterGruppeField
            End Get
            Set
                Me.filterGruppeField = value
                ' As with MultimediaInfo, a Nothing array and an empty array both serialize to no
                ' FilterGruppe elements.
                Me.RaisePropertyChanged("FilterGruppe")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class RegisterErgebnis
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Wert holds the entry's text, and Anzahl holds its hit counts.
        ''' </summary>
        Private wertField As String
        
        ''' <summary>
        ''' Despite the element name Anzahl, each item is a DBTreffer pairing a DB string with a
        ''' count, not a number. A total across databases has to be summed by the caller. For
        ''' example, items with Treffer 3 and 5 give 8.
        ''' </summary>
        Private anzahlField() As DBTreffer
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Anzahl", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Anzahl() As DBTreffer()
            Get
                Return Me.anzahlField
            End Get
            Set
                Me.anzahlField = value
                ' Replacing the array raises Anzahl. Editing a DBTreffer inside it raises that
                ' object's own Treffer event instead, not this one.
                Me.RaisePropertyChanged("Anzahl")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy guard as in the other classes of this namespace.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class DBTreffer
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private dbField As String
        
        ''' <summary>
        ''' ULong maps to an unsigned 64-bit XML value. A negative or non-numeric Treffer text makes
        ''' deserialization fail. If the element is absent, the field keeps its default of 0.
        ''' Summing counts in ULong throws OverflowException only above 18446744073709551615, the
        ''' largest ULong value.
        ''' </summary>
        Private trefferField As ULong
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Treffer() As ULong
            Get
                Return Me.trefferField
            End Get
            Set
                ' Unlike the string and array properties, this value type can never be Nothing, so
                ' the event always reports a concrete count.
                Me.trefferField = value
                Me.RaisePropertyChanged("Treffer")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy guard as in the other classes of this namespace.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class DataRecord
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datenbankField As String
        
        Private formatField As String
        
        ''' <summary>
        ''' DatensatzNummer is a String, so leading zeros and non-numeric values pass through
        ''' unchanged. Nothing here parses it as a number.
        ''' </summary>
        Private datensatzNummerField As String
        
        ''' <summary>
        ''' ArtikelDaten is a single string, while the next four fields are arrays. Each repeated
        ''' element gives one item. For example, three MultimediaDaten elements yield an array of
        ''' length 3, and none leaves the field Nothing when serializing back.
        ''' </summary>
        Private artikelDatenField As String
        
        Private multimediaDatenField() As String
        
        Private variantenField() As String
        
        Private empfehlungenField() As String
        
        ''' <summary>
        ''' The element name sonstigeDaten starts with a lower-case letter. XML names are
        ''' case-sensitive, so the incoming element must use exactly that spelling to be read.
        ''' </summary>
        Private sonstigeDatenField() As String
        
        ''' <summary>
        ''' Mapped by XmlAttribute, so index is written as an attribute on the record element rather
        ''' than as a child. Order therefore does not apply to it.
        ''' </summary>
        Private indexField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property DatensatzNummer() As String
            Get
                Return Me.datensatzNummerField
            End Get
            Set
                Me.datensatzNummerField = value
                ' Order 2 puts DatensatzNummer after Datenbank and Format, and before
                ' ArtikelDaten, in the written XML.
                Me.RaisePropertyChanged("DatensatzNummer")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("MultimediaDaten", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property MultimediaDaten() As String()
            Get
                Return Me.multimediaDatenField
            End Get
            Set
                Me.multimediaDatenField = value
                ' Raised only when the whole MultimediaDaten array is replaced, like the other
                ' array setters.
                Me.RaisePropertyChanged("MultimediaDaten")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("sonstigeDaten", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property sonstigeDaten() As String()
            Get
                Return Me.sonstigeDatenField
            End Get
            Set
                Me.sonstigeDatenField = value
                ' The notification name keeps the lower-case spelling of the property, so a
                ' handler waiting for "SonstigeDaten" never matches.
                Me.RaisePropertyChanged("sonstigeDaten")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property index() As String
            Get
                Return Me.indexField
            End Get
            Set
                Me.indexField = value
                ' Likewise lower-case "index". Handlers must compare against that exact string.
                Me.RaisePropertyChanged("index")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy guard as in the other classes of this namespace.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
