' Defines the XML-serializable data types for a single WCF request message and the message
' contract that carries them. WSCallRequest is the top-level message, and its public fields,
' written in a fixed Order, hold one parameter object per kind of operation, such as
' QueryParamType in Suchen, ReadParamType in Lesen and SuggestParamType in Suchvorschlag.
' QueryParamType holds QueryPartType entries, which can nest through ComplexTermType so that two
' parts are joined under a Verknuepfung value, forming a tree of any depth. Every data class uses
' the same pattern: a private backing field, and a public property whose setter stores the value
' and then raises PropertyChanged with the property's name. XML attributes on each property fix
' element names, order and namespace form on the wire.
Namespace KNVWebserviceV2
    
    ''' <summary>
    ''' Parameters carried in WSCallRequest.Lesen. XmlTypeAttribute puts the type into the service's
    ''' XML namespace and takes the schema type name from the class name, so renaming the class
    ''' changes that name. SerializableAttribute also allows runtime serialization, and
    ''' DebuggerStepThroughAttribute makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ReadParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for Handle. XmlSerializer omits a string element whose value is Nothing,
        ''' so an unset handle is simply absent from the request.
        ''' </summary>
        Private handleField As String
        
        ''' <summary>
        ''' SatzVon and SatzBis are value types with no Specified companion, so both elements are
        ''' always written, as 0 when never assigned.
        ''' </summary>
        Private satzVonField As ULong
        
        Private satzBisField As ULong
        
        ''' <summary>
        ''' OhneDuplikate and NeueWarengruppen are plain strings, so any text set here is sent as it
        ''' stands; the class does no checking of the value.
        ''' </summary>
        Private ohneDuplikateField As String
        
        Private neueWarengruppenField As String
        
        Private formatField As String
        
        ''' <summary>
        ''' Nested parameter objects; when Nothing, the matching element is left out of the XML
        ''' entirely.
        ''' </summary>
        Private auswahlMultimediaDatenField As MultimediaParamType
        
        Private auswahlWeitereDatenField As WeitereDatenParamType
        
        ''' <summary>
        ''' Each array entry becomes its own SonstigeWerte element. A Nothing or empty array
        ''' produces no element at all.
        ''' </summary>
        Private sonstigeWerteField() As ZusatzParamType
        
        ''' <summary>
        ''' Order values fix the sequence of child elements in the serialized XML. XmlSerializer
        ''' requires that once one member of a type uses Order, every serialized element member does
        ''' too, so a new property here must also get an Order number. Changing the numbers reorders
        ''' the request on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Handle() As String
            Get
                Return Me.handleField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads Handle
                ' already sees the new value. The event fires on every assignment, even when the
                ' value has not changed.
                Me.handleField = value
                Me.RaisePropertyChanged("Handle")
            End Set
        End Property
        
        ''' <summary>
        ''' A ULong is written as an unsigned integer, so negative values cannot be represented; the
        ''' range between SatzVon and SatzBis is not checked against each other here.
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
        ''' Sent as text in the fourth position after Handle, SatzVon and SatzBis.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property OhneDuplikate() As String
            Get
                Return Me.ohneDuplikateField
            End Get
            Set
                Me.ohneDuplikateField = value
                Me.RaisePropertyChanged("OhneDuplikate")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property NeueWarengruppen() As String
            Get
                Return Me.neueWarengruppenField
            End Get
            Set
                Me.neueWarengruppenField = value
                Me.RaisePropertyChanged("NeueWarengruppen")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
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
        ''' Serialized as a child element that contains the members of MultimediaParamType, with its
        ''' own ordering rules.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property AuswahlMultimediaDaten() As MultimediaParamType
            Get
                Return Me.auswahlMultimediaDatenField
            End Get
            Set
                Me.auswahlMultimediaDatenField = value
                Me.RaisePropertyChanged("AuswahlMultimediaDaten")
            End Set
        End Property
        
        ''' <summary>
        ''' Same treatment as AuswahlMultimediaDaten: omitted when Nothing, otherwise nested as an
        ''' element at position 7.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property AuswahlWeitereDaten() As WeitereDatenParamType
            Get
                Return Me.auswahlWeitereDatenField
            End Get
            Set
                Me.auswahlWeitereDatenField = value
                Me.RaisePropertyChanged("AuswahlWeitereDaten")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElementAttribute on an array flattens it: each entry is written as a sibling
        ''' SonstigeWerte element with no wrapper around them. This differs from
        ''' WSCallRequest.Formatauswahl, which uses a wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property SonstigeWerte() As ZusatzParamType()
            Get
                Return Me.sonstigeWerteField
            End Get
            Set
                Me.sonstigeWerteField = value
                Me.RaisePropertyChanged("SonstigeWerte")
            End Set
        End Property
        
        ''' <summary>
        ''' Backs INotifyPropertyChanged so that bound UI or other listeners can track changes to
        ''' the request before it is sent.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter passes its property name as a literal string. If a property is renamed, its
        ''' literal must be renamed too, or listeners filtering on the new name miss the change.
        ''' VB's RaiseEvent does nothing when no handler is attached, so setters work without any
        ''' subscriber.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Sort entry used in QueryParamType.Sortierung. Both members are XML attributes, so each entry
    ''' is one Sortierung element with Feld and Richtung attributes and no child elements;
    ''' attributes carry no Order because their sequence does not matter in XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class SortierungType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for the two attributes; a Nothing value means the attribute is omitted.
        ''' </summary>
        Private feldField As String
        
        Private richtungField As String
        
        ''' <summary>
        ''' Written as an attribute on the enclosing element rather than as a child element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Feld() As String
            Get
                Return Me.feldField
            End Get
            Set
                Me.feldField = value
                Me.RaisePropertyChanged("Feld")
            End Set
        End Property
        
        ''' <summary>
        ''' Free text, sent as it stands; the class does not restrict the allowed values.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Richtung() As String
            Get
                Return Me.richtungField
            End Get
            Set
                Me.richtungField = value
                Me.RaisePropertyChanged("Richtung")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Parameters carried in QueryParamType.KNVSuche. Both values are attributes of a single
    ''' KNVSuche element, and either is left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class KNVSucheType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private suchwertField As String
        
        Private alternativenvorschlagenField As String
        
        ''' <summary>
        ''' Suchwert here is an attribute, unlike SimpleTermType, where a property of the same name
        ''' also appears but belongs to a different element.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Suchwert() As String
            Get
                Return Me.suchwertField
            End Get
            Set
                Me.suchwertField = value
                Me.RaisePropertyChanged("Suchwert")
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as text in an attribute; no conversion or checking is done in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Alternativenvorschlagen() As String
            Get
                Return Me.alternativenvorschlagenField
            End Get
            Set
                Me.alternativenvorschlagenField = value
                Me.RaisePropertyChanged("Alternativenvorschlagen")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Joins two QueryPartType parts under a Verknuepfung string. Because each part can itself
    ''' contain a ComplexTerm, trees of any depth are possible. Example: for (A, B) joined, then
    ''' joined with C, the outer ComplexTermType has Teilsuche1 = a QueryPartType whose ComplexTerm
    ''' joins A and B, and Teilsuche2 = a QueryPartType whose SimpleTerm is C.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ComplexTermType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for the two operands; either may be Nothing, in which case its element is
        ''' absent.
        ''' </summary>
        Private teilsuche1Field As QueryPartType
        
        Private teilsuche2Field As QueryPartType
        
        Private verknuepfungField As String
        
        ''' <summary>
        ''' Operands come first, in Order 0 and 1, so the written XML always lists both parts before
        ''' the Verknuepfung element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Teilsuche1() As QueryPartType
            Get
                Return Me.teilsuche1Field
            End Get
            Set
                Me.teilsuche1Field = value
                Me.RaisePropertyChanged("Teilsuche1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Teilsuche2() As QueryPartType
            Get
                Return Me.teilsuche2Field
            End Get
            Set
                Me.teilsuche2Field = value
                Me.RaisePropertyChanged("Teilsuche2")
            End Set
        End Property
        
        ''' <summary>
        ''' Written after both operands, at Order 2. Any string is accepted here; the class does not
        ''' limit the set of values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Verknuepfung() As String
            Get
                Return Me.verknuepfungField
            End Get
            Set
                Me.verknuepfungField = value
                Me.RaisePropertyChanged("Verknuepfung")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One node in a search tree, used in QueryParamType.Suche and in both operands of
    ''' ComplexTermType. It can hold a SimpleTerm, a TeilSuchString, a QueryHandle, a
    ''' DatensatzNummer or a ComplexTerm. Nothing here forces exactly one to be set: every member
    ''' that is not Nothing is written, in Order 0 to 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class QueryPartType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Leaf form of the node; see SimpleTermType.
        ''' </summary>
        Private simpleTermField As SimpleTermType
        
        Private teilSuchStringField As String
        
        Private queryHandleField As String
        
        Private datensatzNummerField As String
        
        ''' <summary>
        ''' Link back into ComplexTermType, which is what makes the structure recursive. The object
        ''' graph must stay a tree: XmlSerializer rejects circular references, so a part must never
        ''' contain itself, directly or through nested terms.
        ''' </summary>
        Private complexTermField As ComplexTermType
        
        ''' <summary>
        ''' SimpleTerm is written first, at Order 0, before the string alternatives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property SimpleTerm() As SimpleTermType
            Get
                Return Me.simpleTermField
            End Get
            Set
                Me.simpleTermField = value
                Me.RaisePropertyChanged("SimpleTerm")
            End Set
        End Property
        
        ''' <summary>
        ''' The string alternatives sit between the two structured forms, at Order 1 to 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property TeilSuchString() As String
            Get
                Return Me.teilSuchStringField
            End Get
            Set
                Me.teilSuchStringField = value
                Me.RaisePropertyChanged("TeilSuchString")
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as text; the class does not check that the value has any particular format.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property QueryHandle() As String
            Get
                Return Me.queryHandleField
            End Get
            Set
                Me.queryHandleField = value
                Me.RaisePropertyChanged("QueryHandle")
            End Set
        End Property
        
        ''' <summary>
        ''' A String rather than a number, so leading zeros or other text pass through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property DatensatzNummer() As String
            Get
                Return Me.datensatzNummerField
            End Get
            Set
                Me.datensatzNummerField = value
                Me.RaisePropertyChanged("DatensatzNummer")
            End Set
        End Property
        
        ''' <summary>
        ''' Written last, at Order 4; recursion into ComplexTermType happens here during
        ''' serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property ComplexTerm() As ComplexTermType
            Get
                Return Me.complexTermField
            End Get
            Set
                Me.complexTermField = value
                Me.RaisePropertyChanged("ComplexTerm")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Leaf search condition. All four members are XML attributes of one SimpleTerm element, and
    ''' any that is Nothing is omitted. Suchwert2 lets a condition carry a second value next to
    ''' Suchwert; how the pair is read depends on Suchfeld and Suchart on the receiving side, not in
    ''' this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class SimpleTermType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for the four attributes; all are plain strings with no validation.
        ''' </summary>
        Private suchfeldField As String
        
        Private suchwertField As String
        
        Private suchwert2Field As String
        
        Private suchartField As String
        
        ''' <summary>
        ''' Written as an attribute; the same holds for Suchwert, Suchwert2 and Suchart below.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Suchfeld() As String
            Get
                Return Me.suchfeldField
            End Get
            Set
                Me.suchfeldField = value
                Me.RaisePropertyChanged("Suchfeld")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Suchwert() As String
            Get
                Return Me.suchwertField
            End Get
            Set
                Me.suchwertField = value
                Me.RaisePropertyChanged("Suchwert")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Suchwert2() As String
            Get
                Return Me.suchwert2Field
            End Get
            Set
                Me.suchwert2Field = value
                Me.RaisePropertyChanged("Suchwert2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Suchart() As String
            Get
                Return Me.suchartField
            End Get
            Set
                Me.suchartField = value
                Me.RaisePropertyChanged("Suchart")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Parameters carried in WSCallRequest.Suchen. Most members are arrays that XmlSerializer
    ''' flattens into repeated sibling elements, in the Order given on each property, so the XML
    ''' lists every Datenbank before any Suche, every Suche before KNVSuche, and so on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class QueryParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each string becomes one Datenbank element. Nothing or empty writes none.
        ''' </summary>
        Private datenbankField() As String
        
        ''' <summary>
        ''' Top-level query parts; each entry is written as a Suche element and may nest further
        ''' through ComplexTerm.
        ''' </summary>
        Private sucheField() As QueryPartType
        
        Private kNVSucheField As KNVSucheType
        
        Private suchStringField As String
        
        Private suchFilterField() As String
        
        Private einschraenkungField() As String
        
        ''' <summary>
        ''' Sort entries are written in array order, so the position of an entry in the array
        ''' decides its position in the request.
        ''' </summary>
        Private sortierungField() As SortierungType
        
        ''' <summary>
        ''' Each string becomes its own ClusterParameter element.
        ''' </summary>
        Private clusterParameterField() As String
        
        Private clusterDatenLiefernField As String
        
        Private ergebnisNameField As String
        
        Private sonstigeWerteField() As ZusatzParamType
        
        ''' <summary>
        ''' The name passed to XmlElementAttribute sets the element name for each array item;
        ''' without it the property name would be used, which happens to match.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Datenbank", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Datenbank() As String()
            Get
                Return Me.datenbankField
            End Get
            Set
                Me.datenbankField = value
                Me.RaisePropertyChanged("Datenbank")
            End Set
        End Property
        
        ''' <summary>
        ''' Written at Order 1, directly after all Datenbank elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Suche", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Suche() As QueryPartType()
            Get
                Return Me.sucheField
            End Get
            Set
                Me.sucheField = value
                Me.RaisePropertyChanged("Suche")
            End Set
        End Property
        
        ''' <summary>
        ''' A single nested element at Order 2, omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property KNVSuche() As KNVSucheType
            Get
                Return Me.kNVSucheField
            End Get
            Set
                Me.kNVSucheField = value
                Me.RaisePropertyChanged("KNVSuche")
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text element at Order 3; omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property SuchString() As String
            Get
                Return Me.suchStringField
            End Get
            Set
                Me.suchStringField = value
                Me.RaisePropertyChanged("SuchString")
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened like Datenbank: one SuchFilter element per entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SuchFilter", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property SuchFilter() As String()
            Get
                Return Me.suchFilterField
            End Get
            Set
                Me.suchFilterField = value
                Me.RaisePropertyChanged("SuchFilter")
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened array: one Einschraenkung element per entry at Order 5.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Einschraenkung", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property Einschraenkung() As String()
            Get
                Return Me.einschraenkungField
            End Get
            Set
                Me.einschraenkungField = value
                Me.RaisePropertyChanged("Einschraenkung")
            End Set
        End Property
        
        ''' <summary>
        ''' Each SortierungType becomes one Sortierung element carrying its attributes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Sortierung", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property Sortierung() As SortierungType()
            Get
                Return Me.sortierungField
            End Get
            Set
                Me.sortierungField = value
                Me.RaisePropertyChanged("Sortierung")
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened array at Order 7, before the single ClusterDatenLiefern element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ClusterParameter", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property ClusterParameter() As String()
            Get
                Return Me.clusterParameterField
            End Get
            Set
                Me.clusterParameterField = value
                Me.RaisePropertyChanged("ClusterParameter")
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as text, not as a Boolean, so the value is passed through as the caller wrote it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property ClusterDatenLiefern() As String
            Get
                Return Me.clusterDatenLiefernField
            End Get
            Set
                Me.clusterDatenLiefernField = value
                Me.RaisePropertyChanged("ClusterDatenLiefern")
            End Set
        End Property
        
        ''' <summary>
        ''' Single text element at Order 9; omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property ErgebnisName() As String
            Get
                Return Me.ergebnisNameField
            End Get
            Set
                Me.ergebnisNameField = value
                Me.RaisePropertyChanged("ErgebnisName")
            End Set
        End Property
        
        ''' <summary>
        ''' Same flattened SonstigeWerte pattern as in ReadParamType, placed last at Order 10.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property SonstigeWerte() As ZusatzParamType()
            Get
                Return Me.sonstigeWerteField
            End Get
            Set
                Me.sonstigeWerteField = value
                Me.RaisePropertyChanged("SonstigeWerte")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Parameters carried in WSCallRequest.Suchvorschlag. The two counts use XmlSerializer's
    ''' Specified pattern: a Boolean property named after the value plus "Specified" decides whether
    ''' the value's element is written at all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class SuggestParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for Teilsuchwert; omitted when Nothing.
        ''' </summary>
        Private teilsuchwertField As String
        
        ''' <summary>
        ''' Each count is paired with its own Specified flag below; the count alone never causes the
        ''' element to be written.
        ''' </summary>
        Private anzahlWortVorschlaegeField As ULong
        
        ''' <summary>
        ''' Defaults to False, so until a caller sets it, AnzahlWortVorschlaege is left out of the
        ''' request.
        ''' </summary>
        Private anzahlWortVorschlaegeFieldSpecified As Boolean
        
        Private anzahlTitelVorschlaegeField As ULong
        
        Private anzahlTitelVorschlaegeFieldSpecified As Boolean
        
        Private sonstigeWerteField() As ZusatzParamType
        
        ''' <summary>
        ''' Written first, at Order 0; a plain string with no checks.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Teilsuchwert() As String
            Get
                Return Me.teilsuchwertField
            End Get
            Set
                Me.teilsuchwertField = value
                Me.RaisePropertyChanged("Teilsuchwert")
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when AnzahlWortVorschlaegeSpecified is True. Example: setting the count to
        ''' 5 but leaving the flag False sends no element; setting the flag True with the count left
        ''' at 0 sends the element with value 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property AnzahlWortVorschlaege() As ULong
            Get
                Return Me.anzahlWortVorschlaegeField
            End Get
            Set
                ' Assigning the count does not set the Specified flag; callers must set both.
                Me.anzahlWortVorschlaegeField = value
                Me.RaisePropertyChanged("AnzahlWortVorschlaege")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnoreAttribute keeps the flag itself out of the XML. When reading XML, XmlSerializer
        ''' sets the flag to True if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AnzahlWortVorschlaegeSpecified() As Boolean
            Get
                Return Me.anzahlWortVorschlaegeFieldSpecified
            End Get
            Set
                Me.anzahlWortVorschlaegeFieldSpecified = value
                Me.RaisePropertyChanged("AnzahlWortVorschlaegeSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified pattern as AnzahlWortVorschlaege, with its own flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property AnzahlTitelVorschlaege() As ULong
            Get
                Return Me.anzahlTitelVorschlaegeField
            End Get
            Set
                Me.anzahlTitelVorschlaegeField = value
                Me.RaisePropertyChanged("AnzahlTitelVorschlaege")
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True alongside AnzahlTitelVorschlaege for the count to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AnzahlTitelVorschlaegeSpecified() As Boolean
            Get
                Return Me.anzahlTitelVorschlaegeFieldSpecified
            End Get
            Set
                Me.anzahlTitelVorschlaegeFieldSpecified = value
                Me.RaisePropertyChanged("AnzahlTitelVorschlaegeSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened array placed last, at Order 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property SonstigeWerte() As ZusatzParamType()
            Get
                Return Me.sonstigeWerteField
            End Get
            Set
                Me.sonstigeWerteField = value
                Me.RaisePropertyChanged("SonstigeWerte")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for the service operation. MessageContractAttribute with IsWrapped set to
    ''' True makes WCF wrap all body members in a single wscallParam element in the service
    ''' namespace. EditorBrowsableAttribute set to Advanced hides the type from default IntelliSense
    ''' lists. Unlike the data classes, this type exposes public fields and raises no change events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="wscallParam", WrapperNamespace:="http://ws.pcbis.de/", IsWrapped:=true)>  _
    Public Class WSCallRequest
        
        ''' <summary>
        ''' MessageBodyMemberAttribute Order fixes the sequence of members inside the wrapper, from
        ''' 0 to 12; the XmlElementAttribute form keeps child names unqualified.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public SessionID As String
        
        ''' <summary>
        ''' LoginInfoType is serialized as a nested element at Order 1, after SessionID.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public LoginInfo As LoginInfoType
        
        ''' <summary>
        ''' Each operation slot, from Suchvorschlag to EBookBestellung, is a separate member; the
        ''' message itself does not limit how many are filled.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Suchvorschlag As SuggestParamType
        
        ''' <summary>
        ''' The query tree built from QueryParamType, QueryPartType and ComplexTermType is
        ''' serialized here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Suchen As QueryParamType
        
        ''' <summary>
        ''' Unlike the flattened arrays, XmlArrayAttribute with XmlArrayItemAttribute writes one
        ''' Formatauswahl wrapper element containing one Feld child per string.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=4),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Feld", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Formatauswahl() As String
        
        ''' <summary>
        ''' ReadParamType is serialized here, with its fixed element order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Lesen As ReadParamType
        
        ''' <summary>
        ''' The remaining parameter types, RegisterParamType through EBOParamType, are nested the
        ''' same way, each as one element at its own Order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Register As RegisterParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public GetFilterList As GetFilterListParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public GetMultimediaInfo As GetMultimediaInfoParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public OLA As OLAParamType
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public EBookBestellung As EBOParamType
        
        ''' <summary>
        ''' Flattened: each ZusatzParamType is written as a sibling Zusatzangabe element with no
        ''' wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute("Zusatzangabe", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Zusatzangabe() As ZusatzParamType
        
        ''' <summary>
        ''' Last body member, at Order 12; a plain string element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.pcbis.de/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Logout As String
        
        ''' <summary>
        ''' The parameterless constructor lets WCF create an empty message and then fill the fields
        ''' while reading one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets every body member in a single call; pass Nothing for slots that are not used.
        ''' </summary>
        Public Sub New(ByVal SessionID As String, ByVal LoginInfo As LoginInfoType, ByVal Suchvorschlag As SuggestParamType, ByVal Suchen As QueryParamType, ByVal Formatauswahl() As String, ByVal Lesen As ReadParamType, ByVal Register As RegisterParamType, ByVal GetFilterList As GetFilterListParamType, ByVal GetMultimediaInfo As GetMultimediaInfoParamType, ByVal OLA As OLAParamType, ByVal EBookBestellung As EBOParamType, ByVal Zusatzangabe() As ZusatzParamType, ByVal Logout As String)
            ' VB names are case-insensitive, so each parameter hides the field of the same name;
            ' Me. is what makes each line below assign the field rather than the parameter.
            MyBase.New
            ' Arrays and objects are assigned by reference, so later changes to a passed-in array
            ' or parameter object also show up in this message.
            Me.SessionID = SessionID
            Me.LoginInfo = LoginInfo
            Me.Suchvorschlag = Suchvorschlag
            Me.Suchen = Suchen
            Me.Formatauswahl = Formatauswahl
            Me.Lesen = Lesen
            Me.Register = Register
            Me.GetFilterList = GetFilterList
            Me.GetMultimediaInfo = GetMultimediaInfo
            Me.OLA = OLA
            Me.EBookBestellung = EBookBestellung
            Me.Zusatzangabe = Zusatzangabe
            Me.Logout = Logout
        End Sub
    End Class
    
End Namespace
