' Defines plain data classes that the .NET XmlSerializer maps to and from XML elements of one
' web-service namespace: query and suggestion responses, order-call parameters and a price. Each
' property stores its value in a private backing field, then raises PropertyChanged with its own
' name so that bound views can refresh. Arrays are written as repeated sibling elements with no
' wrapper, and nested class-typed properties become child elements. Classes refer to one another
' by property type: EBOParamType holds EBOCallRecordType items, each of which holds an
' EBOBestellnummerType, and SuggestResponseType holds SuggestTitleType items. Value-typed numbers
' carry a companion Specified flag that decides whether the element is written at all.
Option Strict On
Option Explicit On


Namespace KNVWebserviceV2
    
    ''' <summary>
    ''' Maps one XML complex type of the service namespace. The Serializable attribute lets runtime
    ''' serializers copy the fields, and DebuggerStepThrough makes the debugger step over these
    ''' accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class QueryResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each private field below backs exactly one public property; the serializer goes through
        ''' the properties, so writing a field directly skips the PropertyChanged notification.
        ''' </summary>
        Private handleField As String
        
        ''' <summary>
        ''' Stays Nothing when the object is built in code and no array is assigned; callers should
        ''' test for Nothing before reading Length.
        ''' </summary>
        Private ergebnisField() As DBTreffer
        
        ''' <summary>
        ''' ULong defaults to 0, so after reading XML that lacks this element the value is 0 and
        ''' cannot by itself be told apart from a real total of zero.
        ''' </summary>
        Private trefferGesamtField As ULong
        
        ''' <summary>
        ''' Companion flag of trefferGesamtField; it, not the number, records whether the element
        ''' existed.
        ''' </summary>
        Private trefferGesamtFieldSpecified As Boolean
        
        Private ausgefuehrteSucheField As String
        
        Private sortierungInfoField As String
        
        Private clusterDatenField As ClusterDataType
        
        Private suchVorschlaegeField As AltDataType
        
        Private textField() As String
        
        ''' <summary>
        ''' Order fixes the element's position in the serialized sequence (0 first, then 1, 2...),
        ''' and Unqualified writes the child element without a namespace prefix. A Nothing string is
        ''' left out of the output entirely.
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
        ''' With a name on XmlElementAttribute over an array, each DBTreffer is written as its own
        ''' Ergebnis element directly inside the parent, with no wrapping list element; three hits
        ''' produce three sibling Ergebnis elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Ergebnis", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Ergebnis() As DBTreffer()
            Get
                Return Me.ergebnisField
            End Get
            Set
                Me.ergebnisField = value
                Me.RaisePropertyChanged("Ergebnis")
            End Set
        End Property
        
        ''' <summary>
        ''' This value is written only when TrefferGesamtSpecified is True; setting the number alone
        ''' does not make it appear in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property TrefferGesamt() As ULong
            Get
                Return Me.trefferGesamtField
            End Get
            Set
                Me.trefferGesamtField = value
                Me.RaisePropertyChanged("TrefferGesamt")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, but the serializer consults it by naming
        ''' convention. When writing, False omits the TrefferGesamt element even if the total is 25;
        ''' when reading, the flag is set True only if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TrefferGesamtSpecified() As Boolean
            Get
                Return Me.trefferGesamtFieldSpecified
            End Get
            Set
                Me.trefferGesamtFieldSpecified = value
                Me.RaisePropertyChanged("TrefferGesamtSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 places this element after TrefferGesamt and before SortierungInfo; reordering
        ''' the Order values changes the element sequence the serializer expects and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property AusgefuehrteSuche() As String
            Get
                Return Me.ausgefuehrteSucheField
            End Get
            Set
                Me.ausgefuehrteSucheField = value
                Me.RaisePropertyChanged("AusgefuehrteSuche")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property SortierungInfo() As String
            Get
                Return Me.sortierungInfoField
            End Get
            Set
                Me.sortierungInfoField = value
                Me.RaisePropertyChanged("SortierungInfo")
            End Set
        End Property
        
        ''' <summary>
        ''' A class-typed property is written as one nested element holding the ClusterDataType's
        ''' own members, and is omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property ClusterDaten() As ClusterDataType
            Get
                Return Me.clusterDatenField
            End Get
            Set
                Me.clusterDatenField = value
                Me.RaisePropertyChanged("ClusterDaten")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property SuchVorschlaege() As AltDataType
            Get
                Return Me.suchVorschlaegeField
            End Get
            Set
                Me.suchVorschlaegeField = value
                Me.RaisePropertyChanged("SuchVorschlaege")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText collects text nodes that sit directly inside this element, between its child
        ''' elements, into this array; when writing, each string is emitted as bare text rather than
        ''' as an element.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
                Me.RaisePropertyChanged("Text")
            End Set
        End Property
        
        ''' <summary>
        ''' Fired by every property setter; with no subscribers attached, raising it does nothing.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises the event on every assignment, even when the new value equals the old one, so
        ''' listeners may see repeated notifications. The name passed must match the property name
        ''' exactly for data binding to pick it up. Because the serializer fills objects through the
        ''' setters, reading XML raises these events too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Maps the item type used in the Titelvorschlag list of SuggestResponseType; it has four
    ''' string elements and no numeric fields, so it needs no Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class SuggestTitleType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private autorField As String
        
        Private titelField As String
        
        Private dokumentennummerField As String
        
        Private sortimentField As String
        
        ''' <summary>
        ''' Elements are written in the order Autor, Titel, Dokumentennummer, Sortiment (Order 0 to
        ''' 3); any one left Nothing is skipped while the others keep their relative order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Autor() As String
            Get
                Return Me.autorField
            End Get
            Set
                Me.autorField = value
                Me.RaisePropertyChanged("Autor")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Titel() As String
            Get
                Return Me.titelField
            End Get
            Set
                Me.titelField = value
                Me.RaisePropertyChanged("Titel")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Dokumentennummer() As String
            Get
                Return Me.dokumentennummerField
            End Get
            Set
                Me.dokumentennummerField = value
                Me.RaisePropertyChanged("Dokumentennummer")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Sortiment() As String
            Get
                Return Me.sortimentField
            End Get
            Set
                Me.sortimentField = value
                Me.RaisePropertyChanged("Sortiment")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Maps a suggestion response: one echoed input string followed by two independent lists, plain
    ''' word suggestions and structured title suggestions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class SuggestResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private eingabeField As String
        
        Private wortvorschlagField() As String
        
        Private titelvorschlagField() As SuggestTitleType
        
        ''' <summary>
        ''' Written first (Order 0), ahead of both suggestion lists.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Eingabe() As String
            Get
                Return Me.eingabeField
            End Get
            Set
                Me.eingabeField = value
                Me.RaisePropertyChanged("Eingabe")
            End Set
        End Property
        
        ''' <summary>
        ''' Each string becomes a separate Wortvorschlag element; an empty or Nothing array produces
        ''' no Wortvorschlag elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Wortvorschlag", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Wortvorschlag() As String()
            Get
                Return Me.wortvorschlagField
            End Get
            Set
                Me.wortvorschlagField = value
                Me.RaisePropertyChanged("Wortvorschlag")
            End Set
        End Property
        
        ''' <summary>
        ''' Each SuggestTitleType is written as a Titelvorschlag element containing its four child
        ''' elements; list order is kept, so the first array entry is the first element in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Titelvorschlag", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Titelvorschlag() As SuggestTitleType()
            Get
                Return Me.titelvorschlagField
            End Get
            Set
                Me.titelvorschlagField = value
                Me.RaisePropertyChanged("Titelvorschlag")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Wraps a single EAN string so that it is written as a nested element inside the Bestellnummer
    ''' element of EBOCallRecordType rather than as a bare value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class EBOBestellnummerType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private eANField As String
        
        ''' <summary>
        ''' No format or length check is applied; whatever string is assigned is written as is, and
        ''' Nothing omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property EAN() As String
            Get
                Return Me.eANField
            End Get
            Set
                Me.eANField = value
                Me.RaisePropertyChanged("EAN")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Maps one item of an EBO call; EBOParamType holds an array of these under its EBOItem
    ''' elements. Field order here matches the Order values 0 to 5 on the properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class EBOCallRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private bestellnummerField As EBOBestellnummerType
        
        Private formatField As String
        
        Private auftragsReferenzField As String
        
        Private referenzEndKundeField As String
        
        Private laenderCodeField As String
        
        Private geraeteIDsField() As String
        
        ''' <summary>
        ''' Nested object property: the EBOBestellnummerType is written as a Bestellnummer element
        ''' holding an EAN child, and the whole element is left out when this is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Bestellnummer() As EBOBestellnummerType
            Get
                Return Me.bestellnummerField
            End Get
            Set
                Me.bestellnummerField = value
                Me.RaisePropertyChanged("Bestellnummer")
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property AuftragsReferenz() As String
            Get
                Return Me.auftragsReferenzField
            End Get
            Set
                Me.auftragsReferenzField = value
                Me.RaisePropertyChanged("AuftragsReferenz")
            End Set
        End Property
        
        ''' <summary>
        ''' The string fields are independent; setting one never changes another, and each Nothing
        ''' one is simply skipped during writing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property ReferenzEndKunde() As String
            Get
                Return Me.referenzEndKundeField
            End Get
            Set
                Me.referenzEndKundeField = value
                Me.RaisePropertyChanged("ReferenzEndKunde")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property LaenderCode() As String
            Get
                Return Me.laenderCodeField
            End Get
            Set
                Me.laenderCodeField = value
                Me.RaisePropertyChanged("LaenderCode")
            End Set
        End Property
        
        ''' <summary>
        ''' Each entry becomes its own GeraeteIDs element; two device IDs give two sibling
        ''' GeraeteIDs elements after LaenderCode.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("GeraeteIDs", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property GeraeteIDs() As String()
            Get
                Return Me.geraeteIDsField
            End Get
            Set
                Me.geraeteIDsField = value
                Me.RaisePropertyChanged("GeraeteIDs")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Top-level parameter container for an EBO call: a list of call records, one format string,
    ''' and a free list of extra name/value pairs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class EBOParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private eBOItemField() As EBOCallRecordType
        
        Private datenformatField As String
        
        Private sonstigeWerteField() As ZusatzParamType
        
        ''' <summary>
        ''' Repeated EBOItem elements, one per EBOCallRecordType, each carrying its own nested
        ''' Bestellnummer and other fields.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EBOItem", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property EBOItem() As EBOCallRecordType()
            Get
                Return Me.eBOItemField
            End Get
            Set
                Me.eBOItemField = value
                Me.RaisePropertyChanged("EBOItem")
            End Set
        End Property
        
        ''' <summary>
        ''' Written between the EBOItem list and the SonstigeWerte list because of Order 1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Datenformat() As String
            Get
                Return Me.datenformatField
            End Get
            Set
                Me.datenformatField = value
                Me.RaisePropertyChanged("Datenformat")
            End Set
        End Property
        
        ''' <summary>
        ''' Extra values as a list of ZusatzParamType entries, each written as a SonstigeWerte
        ''' element holding Name and Wert children.
        ''' </summary>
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
    
    ''' <summary>
    ''' A single name/value pair. Nothing enforces unique names, so an array may hold duplicates,
    ''' and the serializer writes them in array order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ZusatzParamType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private nameField As String
        
        Private wertField As String
        
        ''' <summary>
        ''' Name precedes Wert in the XML (Order 0 and 1); a pair with Name set and Wert Nothing
        ''' writes only the Name element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Wert() As String
            Get
                Return Me.wertField
            End Get
            Set
                Me.wertField = value
                Me.RaisePropertyChanged("Wert")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Maps a price made of a numeric amount and a currency string, with the amount guarded by a
    ''' Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class PreisType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Single keeps about seven significant digits, so an amount like 19.99 is held as the
        ''' nearest binary value (about 19.9899998) and is written back using the serializer's text
        ''' form of that Single.
        ''' </summary>
        Private betragField As Single
        
        Private betragFieldSpecified As Boolean
        
        Private waehrungField As String
        
        ''' <summary>
        ''' Written only when BetragSpecified is True; a price of 0 with the flag False yields no
        ''' Betrag element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Betrag() As Single
            Get
                Return Me.betragField
            End Get
            Set
                Me.betragField = value
                Me.RaisePropertyChanged("Betrag")
            End Set
        End Property
        
        ''' <summary>
        ''' Not written to XML itself; it is read by the serializer to decide whether Betrag is
        ''' emitted, and set True after reading only if a Betrag element was found.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BetragSpecified() As Boolean
            Get
                Return Me.betragFieldSpecified
            End Get
            Set
                Me.betragFieldSpecified = value
                Me.RaisePropertyChanged("BetragSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of BetragSpecified: the currency is written whenever it is not Nothing, even
        ''' if the amount is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Waehrung() As String
            Get
                Return Me.waehrungField
            End Get
            Set
                Me.waehrungField = value
                Me.RaisePropertyChanged("Waehrung")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same notification pattern as the other classes: each setter calls this after storing its
        ''' value, so a listener reading the property inside the handler sees the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
