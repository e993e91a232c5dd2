' Defines the request records that a SOAP client turns into XML: an order-data record, a call
' record that wraps it with an order number and a quantity, a parameter record holding a list of
' call records, and parameter records for multimedia, filter-list, register and further-data
' requests. Each class keeps its values in private fields behind properties. Every setter stores
' the value and then raises PropertyChanged with the property's name. XmlSerializer writes the
' child elements in the Order set on each property and leaves them unqualified. Records nest
' downward: OLAParamType holds OLACallRecordType items, and each of those holds an
' OLABestelldatenType.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace KNVWebserviceV2
    
    ''' <summary>
    ''' XmlSerializer requires that once any member of a type carries an Order, every serialized
    ''' member does too. A new property added here without Order makes serializer construction throw
    ''' InvalidOperationException. DebuggerStepThrough makes the debugger step over these accessors,
    ''' so put a breakpoint inside one if you need to stop there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class OLABestelldatenType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backs Referenz, the first child element (Order 0). As with every string field here, a
        ''' Nothing value makes XmlSerializer omit the element entirely rather than write an empty
        ''' one.
        ''' </summary>
        Private referenzField As String
        
        ''' <summary>
        ''' Backs Bestellzeichen (Order 1). Where no name is given in XmlElement, the element name
        ''' comes from the property name, so renaming a property changes the wire format.
        ''' </summary>
        Private bestellzeichenField As String
        
        Private abteilungField As String
        
        Private untervknField As String
        
        Private abholnameField As String
        
        Private abholfachField As String
        
        ''' <summary>
        ''' Backs AbholEAN. It is kept as a string, so leading zeros and length survive the round
        ''' trip unchanged.
        ''' </summary>
        Private abholEANField As String
        
        ''' <summary>
        ''' Written as one Preis element per array entry with no wrapping element. A Nothing or
        ''' empty array writes no Preis elements at all. On reading, the serializer builds the array
        ''' from every Preis element it finds.
        ''' </summary>
        Private preisField() As PreisType
        
        Private vormerkkennzeichenField As String
        
        Private warengruppeField As String
        
        ''' <summary>
        ''' Backs VormerkeinstellungBeachten, the last element (Order 10), so it is written after
        ''' Warengruppe.
        ''' </summary>
        Private vormerkeinstellungBeachtenField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Referenz() As String
            Get
                Return Me.referenzField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads Referenz
                ' inside PropertyChanged already sees the new value.
                Me.referenzField = value
                ' Raised on every assignment, even when the new value equals the old one, because
                ' the setter never compares. Listeners must tolerate repeats.
                Me.RaisePropertyChanged("Referenz")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Bestellzeichen() As String
            Get
                Return Me.bestellzeichenField
            End Get
            Set
                Me.bestellzeichenField = value
                Me.RaisePropertyChanged("Bestellzeichen")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Abteilung() As String
            Get
                Return Me.abteilungField
            End Get
            Set
                Me.abteilungField = value
                Me.RaisePropertyChanged("Abteilung")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Untervkn() As String
            Get
                Return Me.untervknField
            End Get
            Set
                Me.untervknField = value
                Me.RaisePropertyChanged("Untervkn")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property Abholname() As String
            Get
                Return Me.abholnameField
            End Get
            Set
                Me.abholnameField = value
                Me.RaisePropertyChanged("Abholname")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property Abholfach() As String
            Get
                Return Me.abholfachField
            End Get
            Set
                Me.abholfachField = value
                Me.RaisePropertyChanged("Abholfach")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property AbholEAN() As String
            Get
                Return Me.abholEANField
            End Get
            Set
                ' The string passed must match the property name exactly, including case. Renaming
                ' AbholEAN without updating this literal leaves bound listeners watching a name
                ' that never fires.
                Me.abholEANField = value
                Me.RaisePropertyChanged("AbholEAN")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Preis", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property Preis() As PreisType()
            Get
                Return Me.preisField
            End Get
            Set
                ' Only replacing the whole array raises the event. Writing into an element of the
                ' existing array, such as Preis(0) = x, bypasses this setter and notifies nobody.
                Me.preisField = value
                Me.RaisePropertyChanged("Preis")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property Vormerkkennzeichen() As String
            Get
                Return Me.vormerkkennzeichenField
            End Get
            Set
                Me.vormerkkennzeichenField = value
                Me.RaisePropertyChanged("Vormerkkennzeichen")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property Warengruppe() As String
            Get
                Return Me.warengruppeField
            End Get
            Set
                Me.warengruppeField = value
                Me.RaisePropertyChanged("Warengruppe")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property VormerkeinstellungBeachten() As String
            Get
                Return Me.vormerkeinstellungBeachtenField
            End Get
            Set
                Me.vormerkeinstellungBeachtenField = value
                Me.RaisePropertyChanged("VormerkeinstellungBeachten")
            End Set
        End Property
        
        ''' <summary>
        ''' Satisfies INotifyPropertyChanged. Handlers receive this instance as sender and the
        ''' property name in the event arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own copy of this helper. It is Protected so a derived class can
        ''' raise notifications for its own added properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' In VB, RaiseEvent does nothing when no handler is attached, so no null check is
            ' needed. A new PropertyChangedEventArgs is built on every call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class OLACallRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Written as the Bestellnummer element (Order 0). Its own children come from
        ''' OLABestellnummerType's attributes.
        ''' </summary>
        Private bestellnummerField As OLABestellnummerType
        
        ''' <summary>
        ''' Menge is a ULong value type, so it can never be Nothing. It defaults to 0 and cannot go
        ''' negative. Whether it appears in the XML is decided by mengeFieldSpecified.
        ''' </summary>
        Private mengeField As ULong
        
        ''' <summary>
        ''' Follows XmlSerializer's Specified convention. When this is False, the Menge element is
        ''' left out on writing whatever mengeField holds. On reading, the serializer sets it True
        ''' when a Menge element was present.
        ''' </summary>
        Private mengeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds a nested OLABestelldatenType written as the Bestelldaten element after Menge.
        ''' Changes made inside that object raise its own PropertyChanged, not this record's.
        ''' </summary>
        Private bestelldatenField As OLABestelldatenType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Bestellnummer() As OLABestellnummerType
            Get
                Return Me.bestellnummerField
            End Get
            Set
                Me.bestellnummerField = value
                Me.RaisePropertyChanged("Bestellnummer")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Menge() As ULong
            Get
                Return Me.mengeField
            End Get
            Set
                ' Setting Menge does not touch MengeSpecified. For example, Menge = 3 with
                ' MengeSpecified still False produces XML with no Menge element, so callers must
                ' set both.
                Me.mengeField = value
                Me.RaisePropertyChanged("Menge")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MengeSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag out of the XML. It acts only as the switch for Menge.
                Return Me.mengeFieldSpecified
            End Get
            Set
                Me.mengeFieldSpecified = value
                ' Notifies under its own name, separate from Menge, so listeners on one do not
                ' hear changes to the other.
                Me.RaisePropertyChanged("MengeSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Bestelldaten() As OLABestelldatenType
            Get
                Return Me.bestelldatenField
            End Get
            Set
                ' Replacing the nested object raises the event here. Editing fields of the
                ' existing object does not.
                Me.bestelldatenField = value
                Me.RaisePropertyChanged("Bestelldaten")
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class OLAParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backs Art, written first (Order 0), ahead of the OLAItem list.
        ''' </summary>
        Private artField As String
        
        ''' <summary>
        ''' Each entry becomes a sibling OLAItem element between Art and Datenformat. Multiple order
        ''' lines travel as repeated OLAItem elements, not inside a container element.
        ''' </summary>
        Private oLAItemField() As OLACallRecordType
        
        ''' <summary>
        ''' Backs Datenformat (Order 2), written after all OLAItem elements.
        ''' </summary>
        Private datenformatField As String
        
        ''' <summary>
        ''' Written last (Order 3) as repeated SonstigeWerte elements, one per ZusatzParamType
        ''' entry. Nothing writes no elements.
        ''' </summary>
        Private sonstigeWerteField() As ZusatzParamType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Art() As String
            Get
                Return Me.artField
            End Get
            Set
                Me.artField = value
                Me.RaisePropertyChanged("Art")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("OLAItem", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property OLAItem() As OLACallRecordType()
            Get
                Return Me.oLAItemField
            End Get
            Set
                ' The array reference is stored as given. Assigning individual items afterwards,
                ' such as OLAItem(i) = rec, does not pass through this setter and raises nothing.
                Me.oLAItemField = value
                Me.RaisePropertyChanged("OLAItem")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Datenformat() As String
            Get
                Return Me.datenformatField
            End Get
            Set
                Me.datenformatField = value
                Me.RaisePropertyChanged("Datenformat")
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class GetMultimediaInfoParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backs Sprache, written first (Order 0).
        ''' </summary>
        Private spracheField As String
        
        ''' <summary>
        ''' In this class Datenbank is a single string, unlike RegisterParamType, where Datenbank is
        ''' an array of repeated elements.
        ''' </summary>
        Private datenbankField As String
        
        ''' <summary>
        ''' Repeated SonstigeWerte elements written after Datenbank (Order 2). The same shape is
        ''' used in the other parameter classes.
        ''' </summary>
        Private sonstigeWerteField() As ZusatzParamType
        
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
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property SonstigeWerte() As ZusatzParamType()
            Get
                Return Me.sonstigeWerteField
            End Get
            Set
                ' Replacing the array raises SonstigeWerte. Mutating its entries does not.
                Me.sonstigeWerteField = value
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class GetFilterListParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backs idFilterGruppe, written first (Order 0).
        ''' </summary>
        Private idFilterGruppeField As String
        
        Private spracheField As String
        
        ''' <summary>
        ''' Written last (Order 2) as repeated SonstigeWerte elements.
        ''' </summary>
        Private sonstigeWerteField() As ZusatzParamType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property idFilterGruppe() As String
            Get
                ' The property name starts in lower case, and since XmlElement gives no explicit
                ' name the XML element is spelled idFilterGruppe exactly. Changing the casing of
                ' this property changes the element name sent.
                Return Me.idFilterGruppeField
            End Get
            Set
                Me.idFilterGruppeField = value
                ' The literal keeps the lower-case first letter to match the property name for
                ' listeners.
                Me.RaisePropertyChanged("idFilterGruppe")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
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
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class RegisterParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each array entry becomes its own Datenbank element, so one register request can name
        ''' several values. An empty or Nothing array writes none.
        ''' </summary>
        Private datenbankField() As String
        
        ''' <summary>
        ''' Backs RegisterFeld (Order 1), written after every Datenbank element.
        ''' </summary>
        Private registerFeldField As String
        
        ''' <summary>
        ''' Backs StartWert (Order 2). It is kept as a string, so no numeric parsing happens here.
        ''' </summary>
        Private startWertField As String
        
        ''' <summary>
        ''' Anzahl has no Specified companion, unlike Menge, so it is always written. A request
        ''' where Anzahl was never set sends 0.
        ''' </summary>
        Private anzahlField As ULong
        
        ''' <summary>
        ''' Backs Richtung (Order 4), placed between Anzahl and SonstigeWerte.
        ''' </summary>
        Private richtungField As String
        
        ''' <summary>
        ''' Repeated SonstigeWerte elements written last (Order 5).
        ''' </summary>
        Private sonstigeWerteField() As ZusatzParamType
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property RegisterFeld() As String
            Get
                Return Me.registerFeldField
            End Get
            Set
                Me.registerFeldField = value
                Me.RaisePropertyChanged("RegisterFeld")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property StartWert() As String
            Get
                Return Me.startWertField
            End Get
            Set
                Me.startWertField = value
                Me.RaisePropertyChanged("StartWert")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Anzahl() As ULong
            Get
                Return Me.anzahlField
            End Get
            Set
                ' As with every setter here, there is no range check. Any ULong from 0 up to
                ' ULong.MaxValue is accepted and sent as is.
                Me.anzahlField = value
                Me.RaisePropertyChanged("Anzahl")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property Richtung() As String
            Get
                Return Me.richtungField
            End Get
            Set
                Me.richtungField = value
                Me.RaisePropertyChanged("Richtung")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SonstigeWerte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class WeitereDatenParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backs Empfehlungen, a single string written first (Order 0).
        ''' </summary>
        Private empfehlungenField As String
        
        ''' <summary>
        ''' Backs Varianten (Order 1), also a plain string with no validation.
        ''' </summary>
        Private variantenField As String
        
        ''' <summary>
        ''' Each entry becomes a Sonstiges element after Varianten. This class uses plain strings
        ''' rather than the ZusatzParamType entries used elsewhere.
        ''' </summary>
        Private sonstigesField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Empfehlungen() As String
            Get
                Return Me.empfehlungenField
            End Get
            Set
                Me.empfehlungenField = value
                Me.RaisePropertyChanged("Empfehlungen")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Varianten() As String
            Get
                Return Me.variantenField
            End Get
            Set
                Me.variantenField = value
                Me.RaisePropertyChanged("Varianten")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Sonstiges", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Sonstiges() As String()
            Get
                Return Me.sonstigesField
            End Get
            Set
                ' Stores the caller's array reference directly, so later edits the caller makes to
                ' that same array show up in the next serialization without any event.
                Me.sonstigesField = value
                Me.RaisePropertyChanged("Sonstiges")
            End Set
        End Property
        
        ''' <summary>
        ''' Same contract as in the other classes: sender is this instance, and the argument carries
        ''' the property name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Fires synchronously on the thread that ran the setter. Handlers that touch UI must
            ' marshal to the UI thread themselves.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
