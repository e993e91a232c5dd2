' Holds plain data classes that XmlSerializer fills from, and writes back to, the XML response
' elements of a remote service. None of them contains logic beyond storing values. Three
' containers each carry a repeated record list. EBOResponseType holds EBOResponseRecordType items.
' OLAResponseType holds OLAResponseRecordType items, each nesting an OLABestellnummerType that in
' turn nests a ReiheBandType. MMDBInfoRecordType holds MMInfoRecordType items, and
' ZusatzResponseType stands alone. Every property setter stores its value and then raises
' PropertyChanged with the property's own name, so listeners such as data bindings can react. The
' Order values fix the element sequence, and optional unsigned numbers come with paired Specified
' flags.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace KNVWebserviceV2
    
    ''' <summary>
    ''' XmlTypeAttribute puts this type in the service's XML namespace, while the Unqualified form
    ''' on each member means the child elements carry no namespace of their own. DebuggerStepThrough
    ''' makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class ZusatzResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Stays Nothing until the setter or the deserializer assigns it. An absent Bezeichnung
        ''' element therefore reads as Nothing, while an empty element reads as an empty string.
        ''' </summary>
        Private bezeichnungField As String
        
        Private datenField As String
        
        ''' <summary>
        ''' Holds one entry per Detaildaten element, in document order. The setter replaces the
        ''' whole array reference, so changing an item in place raises no PropertyChanged.
        ''' </summary>
        Private detaildatenField() As String
        
        ''' <summary>
        ''' Order 0 puts Bezeichnung first in this type's sequence. Once Order appears on one
        ''' serialized member, XmlSerializer requires it on every serialized member of the class, so
        ''' any property added here needs its own Order value or serializer construction fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.bezeichnungField
            End Get
            Set
                Me.bezeichnungField = value
                ' The event fires after the field is updated, so a handler reading Bezeichnung
                ' already sees the new value. It fires on every assignment, even when the value is
                ' unchanged, because there is no equality check.
                Me.RaisePropertyChanged("Bezeichnung")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Daten() As String
            Get
                Return Me.datenField
            End Get
            Set
                Me.datenField = value
                Me.RaisePropertyChanged("Daten")
            End Set
        End Property
        
        ''' <summary>
        ''' Giving an array property an element name makes XmlSerializer write the items as repeated
        ''' sibling Detaildaten elements directly inside this type, with no wrapper. Two items
        ''' produce two consecutive Detaildaten elements after Daten, which has Order 1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Detaildaten", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Detaildaten() As String()
            Get
                Return Me.detaildatenField
            End Get
            Set
                Me.detaildatenField = value
                Me.RaisePropertyChanged("Detaildaten")
            End Set
        End Property
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. Setters therefore need no Nothing
        ''' check before any listener subscribes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that derived classes can announce changes to their own properties. The name
        ''' passed must match the property name exactly, including case, or listeners filtering on
        ''' that name will not react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class EBOResponseRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept as String, so leading zeros in an EAN survive a round trip. No length or
        ''' check-digit test happens here.
        ''' </summary>
        Private eANField As String
        
        Private downloadLinkField As String
        
        Private eOSErgebnisField As String
        
        ''' <summary>
        ''' Held as text, unlike the ULong counters in OLAResponseRecordType. An empty or
        ''' non-numeric Fehlernummer element is therefore read without any parse failure.
        ''' </summary>
        Private fehlernummerField As String
        
        Private fehlertextField As String
        
        ''' <summary>
        ''' The five elements of EBOResponseRecordType run from Order 0 (EAN) to Order 4
        ''' (Fehlertext). Inserting a new element between them means renumbering every later one so
        ''' that the written sequence stays consistent.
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
        
        ''' <summary>
        ''' Stored as plain text. Nothing here checks that DownloadLink is well formed before
        ''' callers use it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property DownloadLink() As String
            Get
                Return Me.downloadLinkField
            End Get
            Set
                Me.downloadLinkField = value
                Me.RaisePropertyChanged("DownloadLink")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property EOSErgebnis() As String
            Get
                Return Me.eOSErgebnisField
            End Get
            Set
                Me.eOSErgebnisField = value
                Me.RaisePropertyChanged("EOSErgebnis")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Fehlernummer() As String
            Get
                Return Me.fehlernummerField
            End Get
            Set
                Me.fehlernummerField = value
                Me.RaisePropertyChanged("Fehlernummer")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property Fehlertext() As String
            Get
                Return Me.fehlertextField
            End Get
            Set
                Me.fehlertextField = value
                Me.RaisePropertyChanged("Fehlertext")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created on each call, with this record as sender.
            ' One handler attached to several records from an EBOResponseRecord array can use the
            ' sender to tell them apart.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Container for a list of EBOResponseRecordType items, framed by Datenformat before the list
    ''' and EBOCData after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class EBOResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datenformatField As String
        
        ''' <summary>
        ''' Nothing until it is assigned. A response with no EBOResponseRecord elements may leave it
        ''' Nothing, so loops over it should test for Nothing first.
        ''' </summary>
        Private eBOResponseRecordField() As EBOResponseRecordType
        
        ''' <summary>
        ''' Held independently of the record array. Nothing in this class keeps EBOCData,
        ''' Datenformat and EBOResponseRecord consistent with one another.
        ''' </summary>
        Private eBOCDataField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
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
        ''' The repeated EBOResponseRecord elements sit between Datenformat (Order 0) and EBOCData
        ''' (Order 2). With three records, the serialized order is Datenformat, three
        ''' EBOResponseRecord elements, then EBOCData.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("EBOResponseRecord", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property EBOResponseRecord() As EBOResponseRecordType()
            Get
                Return Me.eBOResponseRecordField
            End Get
            Set
                ' Replacing the array raises one notification for the whole list. Editing a record
                ' inside it raises only that record's own PropertyChanged, which listeners on this
                ' container do not receive.
                Me.eBOResponseRecordField = value
                Me.RaisePropertyChanged("EBOResponseRecord")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property EBOCData() As String
            Get
                Return Me.eBOCDataField
            End Get
            Set
                Me.eBOCDataField = value
                Me.RaisePropertyChanged("EBOCData")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One result line inside OLAResponseType. It has 19 XML elements (Orders 0 to 18), three of
    ''' them unsigned numbers that are optional through companion Specified flags, and a nested
    ''' Bestellnummer object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class OLAResponseRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private statusPositionField As String
        
        ''' <summary>
        ''' A nested object reference. When it is Nothing, XmlSerializer writes no Bestellnummer
        ''' element at all, and an incoming record without one leaves it Nothing.
        ''' </summary>
        Private bestellnummerField As OLABestellnummerType
        
        ''' <summary>
        ''' A ULong cannot be Nothing, so a value of 0 alone cannot distinguish a missing
        ''' Bestellmenge from a real zero. bestellmengeFieldSpecified records which case applies.
        ''' </summary>
        Private bestellmengeField As ULong
        
        Private bestellmengeFieldSpecified As Boolean
        
        Private lieferbaremengeField As ULong
        
        Private lieferbaremengeFieldSpecified As Boolean
        
        Private meldenummerField As ULong
        
        Private meldenummerFieldSpecified As Boolean
        
        Private meldetextField As String
        
        Private erscheinungsterminField As String
        
        Private erscheinungstagField As String
        
        Private auftragsnummerField As String
        
        Private referenzField As String
        
        Private nummerInternField As String
        
        Private timestampInternField As String
        
        Private kennzeichenVormerkungField As String
        
        Private vorgemerkteMengeField As String
        
        Private lieferfristVonField As String
        
        Private lieferfristBisField As String
        
        Private cutoffZeitUeberschrittenField As String
        
        Private fehlernummerField As String
        
        Private fehlertextField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property StatusPosition() As String
            Get
                Return Me.statusPositionField
            End Get
            Set
                Me.statusPositionField = value
                Me.RaisePropertyChanged("StatusPosition")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Bestellnummer() As OLABestellnummerType
            Get
                Return Me.bestellnummerField
            End Get
            Set
                Me.bestellnummerField = value
                Me.RaisePropertyChanged("Bestellnummer")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer writes Bestellmenge only when BestellmengeSpecified is True, and sets that
        ''' flag to True when it reads the element. Setting Bestellmenge to 5 without also setting
        ''' BestellmengeSpecified to True sends no Bestellmenge at all, because this setter does not
        ''' touch the flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Bestellmenge() As ULong
            Get
                Return Me.bestellmengeField
            End Get
            Set
                Me.bestellmengeField = value
                Me.RaisePropertyChanged("Bestellmenge")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still pairs it with
        ''' Bestellmenge by its name (the property name followed by Specified), so renaming either
        ''' half breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BestellmengeSpecified() As Boolean
            Get
                Return Me.bestellmengeFieldSpecified
            End Get
            Set
                Me.bestellmengeFieldSpecified = value
                ' Flag changes raise their own notification. A caller that sets both Bestellmenge
                ' and BestellmengeSpecified produces two separate PropertyChanged events.
                Me.RaisePropertyChanged("BestellmengeSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Read as an unsigned 64-bit number. A negative, fractional or non-numeric Lieferbaremenge
        ''' in the XML makes deserialization throw rather than yield a default.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Lieferbaremenge() As ULong
            Get
                Return Me.lieferbaremengeField
            End Get
            Set
                Me.lieferbaremengeField = value
                Me.RaisePropertyChanged("Lieferbaremenge")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LieferbaremengeSpecified() As Boolean
            Get
                Return Me.lieferbaremengeFieldSpecified
            End Get
            Set
                Me.lieferbaremengeFieldSpecified = value
                Me.RaisePropertyChanged("LieferbaremengeSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Meldenummer is read as ULong, while Fehlernummer (Order 17) is kept as text. Only
        ''' Meldenummer can fail to parse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property Meldenummer() As ULong
            Get
                Return Me.meldenummerField
            End Get
            Set
                Me.meldenummerField = value
                Me.RaisePropertyChanged("Meldenummer")
            End Set
        End Property
        
        ''' <summary>
        ''' A response without Meldenummer leaves this flag False and Meldenummer at 0. Check the
        ''' flag before treating 0 as a returned value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MeldenummerSpecified() As Boolean
            Get
                Return Me.meldenummerFieldSpecified
            End Get
            Set
                Me.meldenummerFieldSpecified = value
                Me.RaisePropertyChanged("MeldenummerSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property Meldetext() As String
            Get
                Return Me.meldetextField
            End Get
            Set
                Me.meldetextField = value
                Me.RaisePropertyChanged("Meldetext")
            End Set
        End Property
        
        ''' <summary>
        ''' Like Erscheinungstag, LieferfristVon and LieferfristBis, this is held as text with no
        ''' parsing. Whatever format the response uses reaches callers unchanged, and any
        ''' conversion, including handling empty text, is up to them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property Erscheinungstermin() As String
            Get
                Return Me.erscheinungsterminField
            End Get
            Set
                Me.erscheinungsterminField = value
                Me.RaisePropertyChanged("Erscheinungstermin")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property Erscheinungstag() As String
            Get
                Return Me.erscheinungstagField
            End Get
            Set
                Me.erscheinungstagField = value
                Me.RaisePropertyChanged("Erscheinungstag")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property Auftragsnummer() As String
            Get
                Return Me.auftragsnummerField
            End Get
            Set
                Me.auftragsnummerField = value
                Me.RaisePropertyChanged("Auftragsnummer")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property Referenz() As String
            Get
                Return Me.referenzField
            End Get
            Set
                Me.referenzField = value
                Me.RaisePropertyChanged("Referenz")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property NummerIntern() As String
            Get
                Return Me.nummerInternField
            End Get
            Set
                Me.nummerInternField = value
                Me.RaisePropertyChanged("NummerIntern")
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as an opaque string. This class neither parses nor compares TimestampIntern.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property TimestampIntern() As String
            Get
                Return Me.timestampInternField
            End Get
            Set
                Me.timestampInternField = value
                Me.RaisePropertyChanged("TimestampIntern")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property KennzeichenVormerkung() As String
            Get
                Return Me.kennzeichenVormerkungField
            End Get
            Set
                Me.kennzeichenVormerkungField = value
                Me.RaisePropertyChanged("KennzeichenVormerkung")
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike Bestellmenge and Lieferbaremenge, VorgemerkteMenge is a String with no Specified
        ''' flag. An absent element reads as Nothing, and any numeric use needs a conversion by the
        ''' caller.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property VorgemerkteMenge() As String
            Get
                Return Me.vorgemerkteMengeField
            End Get
            Set
                Me.vorgemerkteMengeField = value
                Me.RaisePropertyChanged("VorgemerkteMenge")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property LieferfristVon() As String
            Get
                Return Me.lieferfristVonField
            End Get
            Set
                Me.lieferfristVonField = value
                Me.RaisePropertyChanged("LieferfristVon")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property LieferfristBis() As String
            Get
                Return Me.lieferfristBisField
            End Get
            Set
                Me.lieferfristBisField = value
                Me.RaisePropertyChanged("LieferfristBis")
            End Set
        End Property
        
        ''' <summary>
        ''' Held as text rather than Boolean, so callers must compare CutoffZeitUeberschritten as a
        ''' string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property CutoffZeitUeberschritten() As String
            Get
                Return Me.cutoffZeitUeberschrittenField
            End Get
            Set
                Me.cutoffZeitUeberschrittenField = value
                Me.RaisePropertyChanged("CutoffZeitUeberschritten")
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 17 and 18 put the per-record Fehlernummer and Fehlertext last, after the 17 data
        ''' elements at Orders 0 to 16.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property Fehlernummer() As String
            Get
                Return Me.fehlernummerField
            End Get
            Set
                Me.fehlernummerField = value
                Me.RaisePropertyChanged("Fehlernummer")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property Fehlertext() As String
            Get
                Return Me.fehlertextField
            End Get
            Set
                Me.fehlertextField = value
                Me.RaisePropertyChanged("Fehlertext")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Groups the identifiers carried in a Bestellnummer element: an optional ULong Titelnummer
    ''' with its flag, ISBN and EAN as text, and a nested ReiheBandType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class OLABestellnummerType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private titelnummerField As ULong
        
        ''' <summary>
        ''' Pairs with titelnummerField the same way the flags in OLAResponseRecordType pair with
        ''' their counters. It stays False until set or until a Titelnummer element is read.
        ''' </summary>
        Private titelnummerFieldSpecified As Boolean
        
        Private iSBNField As String
        
        Private eANField As String
        
        Private reiheBandField As ReiheBandType
        
        ''' <summary>
        ''' Titelnummer leads at Order 0 but is written only when TitelnummerSpecified is True. An
        ''' object with only ISBN set, the flag False and the other references Nothing serializes to
        ''' a single ISBN element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Titelnummer() As ULong
            Get
                Return Me.titelnummerField
            End Get
            Set
                Me.titelnummerField = value
                Me.RaisePropertyChanged("Titelnummer")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TitelnummerSpecified() As Boolean
            Get
                Return Me.titelnummerFieldSpecified
            End Get
            Set
                Me.titelnummerFieldSpecified = value
                Me.RaisePropertyChanged("TitelnummerSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Stored verbatim, so any separators or leading zeros in the ISBN pass through unchanged.
        ''' No format check happens here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property ISBN() As String
            Get
                Return Me.iSBNField
            End Get
            Set
                Me.iSBNField = value
                Me.RaisePropertyChanged("ISBN")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property EAN() As String
            Get
                Return Me.eANField
            End Get
            Set
                Me.eANField = value
                Me.RaisePropertyChanged("EAN")
            End Set
        End Property
        
        ''' <summary>
        ''' Third level of nesting: OLAResponseType holds OLAResponseRecordType, which holds
        ''' OLABestellnummerType, which holds ReiheBandType. Each level's PropertyChanged reports
        ''' only its own properties.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property ReiheBand() As ReiheBandType
            Get
                Return Me.reiheBandField
            End Get
            Set
                Me.reiheBandField = value
                Me.RaisePropertyChanged("ReiheBand")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The attributes are listed in a different order from the sibling classes, which has no
    ''' effect. The same namespace, serializable, designer and debugger settings apply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ReiheBandType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private reiheField As String
        
        ''' <summary>
        ''' Band is a String, not a number, so values that are not purely numeric are kept as given.
        ''' </summary>
        Private bandField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Reihe() As String
            Get
                Return Me.reiheField
            End Get
            Set
                Me.reiheField = value
                Me.RaisePropertyChanged("Reihe")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property Band() As String
            Get
                Return Me.bandField
            End Get
            Set
                Me.bandField = value
                Me.RaisePropertyChanged("Band")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Container for OLAResponseRecordType items. Art (Order 0) and Datenformat (Order 1) come
    ''' before the list, and OLACData (Order 3) comes after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class OLAResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private artField As String
        
        Private datenformatField As String
        
        ''' <summary>
        ''' Nothing until it is assigned. A response with no OLAResponseRecord elements may leave it
        ''' Nothing, so callers should test it before iterating.
        ''' </summary>
        Private oLAResponseRecordField() As OLAResponseRecordType
        
        Private oLACDataField As String
        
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
        ''' Like the other record lists, the items are repeated OLAResponseRecord elements with no
        ''' wrapper. With two records, the sequence is Art, Datenformat, two OLAResponseRecord
        ''' elements, then OLACData.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("OLAResponseRecord", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property OLAResponseRecord() As OLAResponseRecordType()
            Get
                Return Me.oLAResponseRecordField
            End Get
            Set
                Me.oLAResponseRecordField = value
                Me.RaisePropertyChanged("OLAResponseRecord")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property OLACData() As String
            Get
                Return Me.oLACDataField
            End Get
            Set
                ' Assigning OLACData changes nothing about the record array. The two values are
                ' stored and reported separately.
                Me.oLACDataField = value
                Me.RaisePropertyChanged("OLACData")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Its property names begin in lower case, and since no element names are given apart from
    ''' mmVariante's matching one, the XML tags are exactly mmTyp, mmVariante and mmRang. XML names
    ''' are case-sensitive, so renaming a property changes the tag the serializer expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class MMInfoRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private mmTypField As String
        
        ''' <summary>
        ''' Holds one entry per repeated mmVariante element, in document order.
        ''' </summary>
        Private mmVarianteField() As String
        
        Private mmRangField As String
        
        Private bemerkungField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property mmTyp() As String
            Get
                Return Me.mmTypField
            End Get
            Set
                Me.mmTypField = value
                Me.RaisePropertyChanged("mmTyp")
            End Set
        End Property
        
        ''' <summary>
        ''' Each mmVariante element becomes one array entry, between mmTyp (Order 0) and mmRang
        ''' (Order 2). A record with no mmVariante elements may leave the array Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("mmVariante", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property mmVariante() As String()
            Get
                Return Me.mmVarianteField
            End Get
            Set
                Me.mmVarianteField = value
                Me.RaisePropertyChanged("mmVariante")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property mmRang() As String
            Get
                Return Me.mmRangField
            End Get
            Set
                Me.mmRangField = value
                Me.RaisePropertyChanged("mmRang")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property Bemerkung() As String
            Get
                Return Me.bemerkungField
            End Get
            Set
                Me.bemerkungField = value
                Me.RaisePropertyChanged("Bemerkung")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a Datenbank value with a repeated list of MMInfoRecordType items. It is the only
    ''' container here with no trailing string element after its list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class MMDBInfoRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private datenbankField As String
        
        Private mMInfoRecordField() As MMInfoRecordType
        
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
        
        ''' <summary>
        ''' The repeated MMInfoRecord elements follow Datenbank directly. Replacing the array raises
        ''' one notification, and edits inside an item are reported only by that item.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("MMInfoRecord", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property MMInfoRecord() As MMInfoRecordType()
            Get
                Return Me.mMInfoRecordField
            End Get
            Set
                Me.mMInfoRecordField = value
                Me.RaisePropertyChanged("MMInfoRecord")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same notification pattern as the other classes: one new event-argument object per
            ' setter call, with no check for an unchanged value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
