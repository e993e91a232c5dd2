' Defines the request-side data types that XmlSerializer turns into XML elements in one fixed XML
' namespace, so a caller can build a web service query and its read options as ordinary objects.
' ReadParamType carries paging numbers, option strings, a MultimediaParamType and further nested
' parameter objects. QueryPartType and ComplexTermType refer to each other, so a query can be a
' tree: a complex term joins two query parts, and each part may hold another complex term. Every
' property setter stores the value and then raises PropertyChanged. No member checks or normalises
' its input.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace KNVWebserviceV2
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ws.pcbis.de/")>  _
    Public Class MultimediaParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Stays Nothing until set. XmlSerializer leaves a Nothing string element out of the
        ''' output, so the server only sees this member when a caller assigns it.
        ''' </summary>
        Private mmDatenLiefernField As String
        
        ''' <summary>
        ''' Because the XmlElementAttribute on the property names the item, this array is written as
        ''' repeated sibling elements with no wrapper element. A Nothing or empty array writes no
        ''' elements at all.
        ''' </summary>
        Private mmTypFilterField() As String
        
        ''' <summary>
        ''' The array reference is kept as given. Changing one of its items after assignment does
        ''' not raise PropertyChanged, and the change does show up in the next serialization.
        ''' </summary>
        Private mmVarianteFilterField() As String
        
        ''' <summary>
        ''' Serialized as the last child (Order 3). XmlSerializer requires every element member of a
        ''' type to carry an Order once any member does, so a new member needs an Order value too.
        ''' </summary>
        Private mmRangFilterField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property mmDatenLiefern() As String
            Get
                ' Returns the stored reference directly, without a copy or a default, so a caller
                ' can get Nothing.
                Return Me.mmDatenLiefernField
            End Get
            Set
                Me.mmDatenLiefernField = value
                ' Notification comes after the field is written, so a handler that reads the
                ' property sees the new value. There is no equality check: assigning the same
                ' value again still raises the event.
                Me.RaisePropertyChanged("mmDatenLiefern")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("mmTypFilter", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property mmTypFilter() As String()
            Get
                Return Me.mmTypFilterField
            End Get
            Set
                ' Stores the caller's array itself. Later changes through that array are visible
                ' here, but they raise no notification.
                Me.mmTypFilterField = value
                Me.RaisePropertyChanged("mmTypFilter")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("mmVarianteFilter", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property mmVarianteFilter() As String()
            Get
                Return Me.mmVarianteFilterField
            End Get
            Set
                Me.mmVarianteFilterField = value
                Me.RaisePropertyChanged("mmVarianteFilter")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("mmRangFilter", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property mmRangFilter() As String()
            Get
                Return Me.mmRangFilterField
            End Get
            Set
                Me.mmRangFilterField = value
                Me.RaisePropertyChanged("mmRangFilter")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared with a VB event, so raising it with no subscribers does nothing instead of
        ''' failing.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so a derived class can raise notifications for members it adds. The name
        ''' passed should match the property name, because binding code matches on that string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passes Me as the sender, so one handler attached to several instances can tell which
            ' object changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ws.pcbis.de/")>  _
    Public Class ReadParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Sent first (Order 0). Like every string member here, it is omitted from the XML while it
        ''' is Nothing.
        ''' </summary>
        Private handleField As String
        
        ''' <summary>
        ''' A value type with no matching Specified flag, so XmlSerializer always writes it. When
        ''' unset it is sent as 0, and negative values cannot be represented.
        ''' </summary>
        Private satzVonField As ULong
        
        ''' <summary>
        ''' Also always written, 0 by default. Nothing compares it with SatzVon, so a caller can
        ''' send a value below SatzVon, for example SatzVon 10 with SatzBis 5, unchecked.
        ''' </summary>
        Private satzBisField As ULong
        
        ''' <summary>
        ''' Free text. No set of allowed values is enforced, and whatever string is assigned is sent
        ''' as is.
        ''' </summary>
        Private ohneDuplikateField As String
        
        Private neueWarengruppenField As String
        
        ''' <summary>
        ''' Written as the element Format at position 5. The property name is used as the element
        ''' name.
        ''' </summary>
        Private formatField As String
        
        ''' <summary>
        ''' Serialized as a nested element whose children follow MultimediaParamType's own Order
        ''' values. When Nothing, the whole nested block is left out.
        ''' </summary>
        Private auswahlMultimediaDatenField As MultimediaParamType
        
        ''' <summary>
        ''' Holds a WeitereDatenParamType reference, serialized as a child element at Order 7. It is
        ''' omitted when Nothing.
        ''' </summary>
        Private auswahlWeitereDatenField As WeitereDatenParamType
        
        ''' <summary>
        ''' Written as repeated SonstigeWerte elements, one per array item, after all other
        ''' children.
        ''' </summary>
        Private sonstigeWerteField() As ZusatzParamType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Handle() As String
            Get
                Return Me.handleField
            End Get
            Set
                Me.handleField = value
                ' Every setter in this class follows this same order: store the value, then
                ' notify.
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
                ' Raised even when the number is unchanged, because value types are not compared
                ' either.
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
        Public Property OhneDuplikate() As String
            Get
                Return Me.ohneDuplikateField
            End Get
            Set
                Me.ohneDuplikateField = value
                Me.RaisePropertyChanged("OhneDuplikate")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property AuswahlMultimediaDaten() As MultimediaParamType
            Get
                Return Me.auswahlMultimediaDatenField
            End Get
            Set
                Me.auswahlMultimediaDatenField = value
                ' Replacing the nested object notifies. Changing a property on the nested object
                ' raises that object's own event, not this one.
                Me.RaisePropertyChanged("AuswahlMultimediaDaten")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property SonstigeWerte() As ZusatzParamType()
            Get
                Return Me.sonstigeWerteField
            End Get
            Set
                Me.sonstigeWerteField = value
                ' Only reassigning the whole array notifies here.
                Me.RaisePropertyChanged("SonstigeWerte")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ws.pcbis.de/")>  _
    Public Class SortierungType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Both members of this type are XML attributes, not child elements, so they carry no
        ''' Order. A Nothing value leaves the attribute off the element.
        ''' </summary>
        Private feldField As String
        
        ''' <summary>
        ''' Accepts any string. Nothing limits it to particular direction values.
        ''' </summary>
        Private richtungField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Feld() As String
            Get
                Return Me.feldField
            End Get
            Set
                Me.feldField = value
                ' Same store-then-notify order as the element-based types.
                Me.RaisePropertyChanged("Feld")
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ws.pcbis.de/")>  _
    Public Class KNVSucheType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Written as an attribute on the element that holds this object. It is left off while
        ''' Nothing.
        ''' </summary>
        Private suchwertField As String
        
        ''' <summary>
        ''' An attribute string, sent verbatim without checking.
        ''' </summary>
        Private alternativenvorschlagenField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ws.pcbis.de/")>  _
    Public Class ComplexTermType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Together with Teilsuche2 this makes a binary node. Each part is a QueryPartType, which
        ''' can itself hold a ComplexTermType, so the XML nests as deep as the object tree does.
        ''' </summary>
        Private teilsuche1Field As QueryPartType
        
        ''' <summary>
        ''' If an instance appears inside its own subtree, XmlSerializer stops with a circular
        ''' reference error. The object tree has to be acyclic.
        ''' </summary>
        Private teilsuche2Field As QueryPartType
        
        ''' <summary>
        ''' Written after both parts (Order 2) as a plain string. Any value is accepted.
        ''' </summary>
        Private verknuepfungField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Teilsuche1() As QueryPartType
            Get
                Return Me.teilsuche1Field
            End Get
            Set
                Me.teilsuche1Field = value
                ' Replacing a part notifies here. Edits deep inside the subtree raise events only
                ' on the objects actually changed.
                Me.RaisePropertyChanged("Teilsuche1")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ws.pcbis.de/")>  _
    Public Class QueryPartType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' QueryPartType has five alternative ways to describe a part. No code chooses between
        ''' them, so every member that is not Nothing is written, in Order 0 to 4.
        ''' </summary>
        Private simpleTermField As SimpleTermType
        
        ''' <summary>
        ''' A string form of the part. It is sent alongside any other members that are set.
        ''' </summary>
        Private teilSuchStringField As String
        
        ''' <summary>
        ''' Written only when non-Nothing, at position 2, between TeilSuchString and
        ''' DatensatzNummer.
        ''' </summary>
        Private queryHandleField As String
        
        ''' <summary>
        ''' Kept as a string rather than a number, so it is sent exactly as assigned, including any
        ''' leading zeros.
        ''' </summary>
        Private datensatzNummerField As String
        
        ''' <summary>
        ''' Points back to ComplexTermType. This is the recursive link that lets query parts nest.
        ''' </summary>
        Private complexTermField As ComplexTermType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property SimpleTerm() As SimpleTermType
            Get
                Return Me.simpleTermField
            End Get
            Set
                Me.simpleTermField = value
                ' Same unconditional notify as every other setter here.
                Me.RaisePropertyChanged("SimpleTerm")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ws.pcbis.de/")>  _
    Public Class SimpleTermType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' All four members are XML attributes, so a SimpleTermType serializes as one element whose
        ''' attributes are only the non-Nothing values.
        ''' </summary>
        Private suchfeldField As String
        
        Private suchwertField As String
        
        ''' <summary>
        ''' Independent of Suchwert. Nothing requires the two to be set together.
        ''' </summary>
        Private suchwert2Field As String
        
        ''' <summary>
        ''' Free text, sent unchanged when set.
        ''' </summary>
        Private suchartField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Suchwert2() As String
            Get
                Return Me.suchwert2Field
            End Get
            Set
                Me.suchwert2Field = value
                ' Raised on every assignment, including setting Nothing, which also removes the
                ' attribute from later output.
                Me.RaisePropertyChanged("Suchwert2")
            End Set
        End Property
        
        '''<remarks/>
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

        ''' <summary>
        ''' Identical in each class: each type raises its own event and shares no base class or
        ''' handler.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
