' Defines plain data classes that XmlSerializer fills from, and writes to, the SOAP bodies of a
' remote search web service, all bound to one XML namespace. Each class keeps one private backing
' field per property, and every setter stores the value and then calls the class's own
' RaisePropertyChanged, which fires PropertyChanged with the property's name. The classes nest
' into two trees: ClusterDataType holds ClusterHeaderType items, which hold ClusterNodeType items,
' and AltDataType holds AltWordType items, which hold AltSuggestionType items. The Order values on
' the element attributes fix the sequence in which child elements are written and expected when
' read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace KNVWebserviceV2
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ReadResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ReadResponseType begins here. Handle is kept as an opaque string that nothing in this
        ''' class interprets, so whatever text arrives is stored and returned as is.
        ''' </summary>
        Private handleField As String
        
        ''' <summary>
        ''' SatzVon and SatzBis are unsigned 64-bit values. If their element is absent they stay 0.
        ''' Text that is not a non-negative integer makes deserialization throw rather than produce
        ''' a negative number.
        ''' </summary>
        Private satzVonField As ULong
        
        ''' <summary>
        ''' Nothing here checks that SatzBis is at least SatzVon: a reply with 11 and 20 is stored
        ''' as given, and so is one with 20 and 11.
        ''' </summary>
        Private satzBisField As ULong
        
        ''' <summary>
        ''' WeitereVorhanden and DoppelteGefiltert are strings rather than Boolean, so the service's
        ''' text is kept verbatim and callers must compare it themselves. An absent element leaves
        ''' Nothing.
        ''' </summary>
        Private weitereVorhandenField As String
        
        Private doppelteGefiltertField As String
        
        ''' <summary>
        ''' Datensaetze holds DataRecord items and is Nothing, not an empty array, when the reply
        ''' carries no Datensaetze element at all.
        ''' </summary>
        Private datensaetzeField() As DataRecord
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Handle() As String
            Get
                ' Form Unqualified means each child element is matched without a namespace, while
                ' XmlType binds the class itself to the service namespace. Changing Form would
                ' stop incoming elements from matching, leaving the properties unset.
                Return Me.handleField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads Handle
                ' inside PropertyChanged already sees the new value.
                Me.handleField = value
                ' The event fires on every assignment, even when the new value equals the old one.
                ' This includes each assignment XmlSerializer makes while reading a reply.
                Me.RaisePropertyChanged("Handle")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property SatzVon() As ULong
            Get
                Return Me.satzVonField
            End Get
            Set
                Me.satzVonField = value
                ' The literal passed must match the property name exactly, or listeners that
                ' filter on the name will miss the change after a rename.
                Me.RaisePropertyChanged("SatzVon")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5),  _
         System.Xml.Serialization.XmlArrayItemAttribute("Record", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property Datensaetze() As DataRecord()
            Get
                ' XmlArray with item name Record means a Datensaetze wrapper element holds one
                ' Record element per entry. IsNullable False leaves a Nothing entry out instead of
                ' writing a nil element. The stored array itself is returned, so changing its
                ' entries in place raises no notification; only replacing the whole array through
                ' the setter does.
                Return Me.datensaetzeField
            End Get
            Set
                Me.datensaetzeField = value
                Me.RaisePropertyChanged("Datensaetze")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the INotifyPropertyChanged event, and every setter in this class reaches it only
        ''' through RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise notifications for its own properties through the
        ''' same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so objects filled without
            ' listeners behave as plain data holders.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class FormatauswahlResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' FormatauswahlResponseType begins here. Status and Anzahlfelder are kept as text.
        ''' Anzahlfelder is neither parsed nor checked against the length of Feld, so a reply
        ''' stating 5 while carrying 3 Feld elements is stored as is.
        ''' </summary>
        Private statusField As String
        
        Private anzahlfelderField As String
        
        ''' <summary>
        ''' Feld is read from repeated Feld elements placed directly inside the response with no
        ''' wrapper. For example, three Feld elements become a three-item array in document order.
        ''' </summary>
        Private feldField() As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Feld", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Feld() As String()
            Get
                ' As with the other array properties, the caller receives the stored array, not a
                ' copy made here.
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class AltSuggestionType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' AltSuggestionType begins here. Wert, Aehnlichkeit and Nummer travel as XML attributes of
        ''' the element, not as child elements, so no Order applies and their position within the
        ''' tag does not matter.
        ''' </summary>
        Private wertField As String
        
        ''' <summary>
        ''' Aehnlichkeit and Nummer are strings, so any numeric meaning must be parsed by the
        ''' caller. An attribute missing from the element leaves its field Nothing.
        ''' </summary>
        Private aehnlichkeitField As String
        
        Private nummerField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class AltWordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' AltWordType begins here. Suchwort is expected first (Order 0), followed by the
        ''' Alternativen elements (Order 1). A reply with these in the reverse order would not match
        ''' that sequence.
        ''' </summary>
        Private suchwortField As String
        
        ''' <summary>
        ''' Alternativen elements sit directly under the parent with no wrapper, and each becomes
        ''' one AltSuggestionType filled from its attributes.
        ''' </summary>
        Private alternativenField() As AltSuggestionType
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class AltDataType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' AltDataType is the top of the alternatives tree: a run of Alternative elements, each an
        ''' AltWordType, followed by Info1 and Info2.
        ''' </summary>
        Private alternativeField() As AltWordType
        
        ''' <summary>
        ''' Info1 and Info2 are free text that this class neither parses nor validates.
        ''' </summary>
        Private info1Field As String
        
        Private info2Field As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Info2() As String
            Get
                Return Me.info2Field
            End Get
            Set
                Me.info2Field = value
                Me.RaisePropertyChanged("Info2")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ClusterNodeType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ClusterNodeType begins here. Each instance comes from one Werte element inside a
        ''' ClusterHeaderType and reads six child elements in the fixed order Code, AnzeigeName,
        ''' Treffer, Ebene, WeitereEbeneVorhanden, lfdNummer.
        ''' </summary>
        Private codeField As String
        
        Private anzeigeNameField As String
        
        ''' <summary>
        ''' Treffer, Ebene and WeitereEbeneVorhanden are strings, so the text is stored exactly as
        ''' received and any numeric or flag meaning is left to the caller.
        ''' </summary>
        Private trefferField As String
        
        Private ebeneField As String
        
        Private weitereEbeneVorhandenField As String
        
        ''' <summary>
        ''' lfdNummer is the only numeric field in this class. It is unsigned 64-bit and stays 0
        ''' when its element is missing.
        ''' </summary>
        Private lfdNummerField As ULong
        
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
        Public Property AnzeigeName() As String
            Get
                Return Me.anzeigeNameField
            End Get
            Set
                Me.anzeigeNameField = value
                Me.RaisePropertyChanged("AnzeigeName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Treffer() As String
            Get
                Return Me.trefferField
            End Get
            Set
                Me.trefferField = value
                Me.RaisePropertyChanged("Treffer")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Ebene() As String
            Get
                Return Me.ebeneField
            End Get
            Set
                Me.ebeneField = value
                Me.RaisePropertyChanged("Ebene")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property WeitereEbeneVorhanden() As String
            Get
                Return Me.weitereEbeneVorhandenField
            End Get
            Set
                Me.weitereEbeneVorhandenField = value
                Me.RaisePropertyChanged("WeitereEbeneVorhanden")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property lfdNummer() As ULong
            Get
                Return Me.lfdNummerField
            End Get
            Set
                Me.lfdNummerField = value
                ' The raised name keeps the lower-case first letter, so listeners must compare
                ' against lfdNummer exactly as spelled.
                Me.RaisePropertyChanged("lfdNummer")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ClusterHeaderType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ClusterHeaderType begins here. It reads Typ, four descriptive strings, a running number,
        ''' an optional InSucheBenutzt flag and then the Werte child nodes, in Order 0 through 7.
        ''' Typ is unsigned 64-bit and defaults to 0 when absent.
        ''' </summary>
        Private typField As ULong
        
        Private codeField As String
        
        Private anzeigeNameField As String
        
        Private trefferField As String
        
        Private ebeneField As String
        
        Private lfdNummerField As ULong
        
        ''' <summary>
        ''' inSucheBenutztField and inSucheBenutztFieldSpecified work as a pair under the
        ''' XmlSerializer Specified convention. The flag is written only when the Specified field is
        ''' True, and on reading the serializer sets Specified to True when the element is present.
        ''' </summary>
        Private inSucheBenutztField As Boolean
        
        ''' <summary>
        ''' This field alone records whether InSucheBenutzt appeared in the XML, since the Boolean
        ''' default of False cannot tell an absent element from one sent as false.
        ''' </summary>
        Private inSucheBenutztFieldSpecified As Boolean
        
        Private werteField() As ClusterNodeType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Typ() As ULong
            Get
                Return Me.typField
            End Get
            Set
                Me.typField = value
                Me.RaisePropertyChanged("Typ")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property AnzeigeName() As String
            Get
                Return Me.anzeigeNameField
            End Get
            Set
                Me.anzeigeNameField = value
                Me.RaisePropertyChanged("AnzeigeName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Treffer() As String
            Get
                Return Me.trefferField
            End Get
            Set
                Me.trefferField = value
                Me.RaisePropertyChanged("Treffer")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property Ebene() As String
            Get
                Return Me.ebeneField
            End Get
            Set
                Me.ebeneField = value
                Me.RaisePropertyChanged("Ebene")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property lfdNummer() As ULong
            Get
                Return Me.lfdNummerField
            End Get
            Set
                Me.lfdNummerField = value
                Me.RaisePropertyChanged("lfdNummer")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property InSucheBenutzt() As Boolean
            Get
                Return Me.inSucheBenutztField
            End Get
            Set
                ' Assigning InSucheBenutzt does not touch InSucheBenutztSpecified. A caller who
                ' sets True here but leaves Specified False will find no InSucheBenutzt element in
                ' the written output.
                Me.inSucheBenutztField = value
                Me.RaisePropertyChanged("InSucheBenutzt")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property InSucheBenutztSpecified() As Boolean
            Get
                ' XmlIgnore keeps this property out of the XML; it only steers whether
                ' InSucheBenutzt is emitted. After reading, False with Specified False means the
                ' element was absent, while False with Specified True means the reply sent false.
                Return Me.inSucheBenutztFieldSpecified
            End Get
            Set
                Me.inSucheBenutztFieldSpecified = value
                ' Changing the Specified flag raises its own notification, separate from the one
                ' for InSucheBenutzt.
                Me.RaisePropertyChanged("InSucheBenutztSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Werte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property Werte() As ClusterNodeType()
            Get
                ' Werte elements follow InSucheBenutzt directly with no wrapper, and each becomes
                ' one ClusterNodeType in document order.
                Return Me.werteField
            End Get
            Set
                Me.werteField = value
                Me.RaisePropertyChanged("Werte")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ClusterDataType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ClusterDataType is the top of the cluster tree. Each Cluster element becomes one
        ''' ClusterHeaderType, read in document order, followed by Info1 and Info2 as free text.
        ''' </summary>
        Private clusterField() As ClusterHeaderType
        
        Private info1Field As String
        
        Private info2Field As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Cluster", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Cluster() As ClusterHeaderType()
            Get
                ' No constructor here initializes any array, so code walking Cluster, then Werte,
                ' should expect Nothing at each array level.
                Return Me.clusterField
            End Get
            Set
                Me.clusterField = value
                Me.RaisePropertyChanged("Cluster")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Info2() As String
            Get
                Return Me.info2Field
            End Get
            Set
                Me.info2Field = value
                Me.RaisePropertyChanged("Info2")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each class declares its own event and raiser rather than sharing a base. A handler
            ' on a ClusterDataType therefore sees only its own three properties change, never
            ' changes made inside nested headers or nodes.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
