' Defines XML-serializable data classes for responses from a SOAP web service. EBOResponseType and
' OLAResponseType each hold a format string, a repeated record element and a trailing
' character-data string. OLAResponseRecordType nests OLABestellnummerType, which in turn nests
' ReiheBandType; MMInfoRecordType stands on its own here. XmlSerializer fills these objects by
' matching unqualified child element names in each class's fixed Order, and it writes them back in
' that same sequence. Every property setter stores its value in a private backing field and then
' raises PropertyChanged with the property's name, so listeners see every assignment, including
' those made while deserializing.
Option Strict On
Option Explicit On


Namespace KNVWebserviceV2
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1067.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.pcbis.de/")>  _
    Public Class EBOResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for Datenformat. Within these classes, fields are changed only through
        ''' their properties, which is what keeps PropertyChanged in step with the stored values.
        ''' </summary>
        Private datenformatField As String
        
        ''' <summary>
        ''' Holds one entry per EBOResponseRecord element, with no wrapper element around them. It
        ''' is Nothing until something assigns it, so readers should allow for Nothing as well as an
        ''' empty array before looping or taking Length.
        ''' </summary>
        Private eBOResponseRecordField() As EBOResponseRecordType
        
        ''' <summary>
        ''' Backing field for EBOCData, the last element in this type's sequence (Order 2). Its text
        ''' is kept exactly as received.
        ''' </summary>
        Private eBOCDataField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property Datenformat() As String
            Get
                Return Me.datenformatField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads
                ' Datenformat sees the new value. There is no equality check, so assigning the
                ' same value still raises the event.
                Me.datenformatField = value
                ' This string must match the property name exactly. If the property is renamed
                ' without updating it, listeners will wait for a name that is never raised.
                Me.RaisePropertyChanged("Datenformat")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("EBOResponseRecord", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property EBOResponseRecord() As EBOResponseRecordType()
            Get
                ' Returns the stored array itself, not a copy. Changing an element in place
                ' therefore raises no PropertyChanged; only assigning a whole new array through
                ' the setter does.
                Return Me.eBOResponseRecordField
            End Get
            Set
                Me.eBOResponseRecordField = value
                Me.RaisePropertyChanged("EBOResponseRecord")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property EBOCData() As String
            Get
                ' The Order values 0, 1 and 2 fix the element sequence that XmlSerializer reads
                ' and writes. Once any member carries an Order, every serialized member needs one,
                ' so a new element property must get its own Order or the type will be rejected.
                Return Me.eBOCDataField
            End Get
            Set
                Me.eBOCDataField = value
                Me.RaisePropertyChanged("EBOCData")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged. In Visual Basic, RaiseEvent does nothing when there
        ''' are no subscribers, so the raise below needs no null check.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that a derived class can raise the event for its own properties. Each call
        ''' passes Me as the sender and wraps the name in a new PropertyChangedEventArgs.
        ''' </summary>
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
    Public Class OLAResponseRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for StatusPosition. Like every string element in this record, it is stored
        ''' as raw text with no parsing or validation.
        ''' </summary>
        Private statusPositionField As String
        
        ''' <summary>
        ''' Holds the nested Bestellnummer element. It is Nothing when that element is absent, and
        ''' it refers to the same object that was assigned to it.
        ''' </summary>
        Private bestellnummerField As OLABestellnummerType
        
        ''' <summary>
        ''' Bestellmenge works as a pair with BestellmengeSpecified. XmlSerializer writes the
        ''' element only when the flag is True, and it sets the flag when it reads the element. For
        ''' example, reading a Bestellmenge of 5 gives 5 and True, while a record without the
        ''' element gives 0 and False.
        ''' </summary>
        Private bestellmengeField As ULong
        
        ''' <summary>
        ''' Setting Bestellmenge does not change this flag. Code that builds a record for output
        ''' must set both, or the quantity is left out of the XML even when it is nonzero.
        ''' </summary>
        Private bestellmengeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Lieferbaremenge follows the same value-and-Specified pattern as Bestellmenge. A value of
        ''' 0 means "delivered as zero" only when LieferbaremengeSpecified is True.
        ''' </summary>
        Private lieferbaremengeField As ULong
        
        Private lieferbaremengeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Meldenummer is a ULong with its own Specified flag. It therefore cannot be negative, and
        ''' the element is omitted on output unless MeldenummerSpecified is True.
        ''' </summary>
        Private meldenummerField As ULong
        
        Private meldenummerFieldSpecified As Boolean
        
        Private meldetextField As String
        
        ''' <summary>
        ''' Erscheinungstermin and Erscheinungstag are both kept as strings. No date conversion or
        ''' format check happens here, so any interpretation is left to the caller.
        ''' </summary>
        Private erscheinungsterminField As String
        
        Private erscheinungstagField As String
        
        Private auftragsnummerField As String
        
        Private referenzField As String
        
        ''' <summary>
        ''' NummerIntern and TimestampIntern are plain strings carried through unchanged. The
        ''' timestamp is never parsed by this class.
        ''' </summary>
        Private nummerInternField As String
        
        Private timestampInternField As String
        
        Private kennzeichenVormerkungField As String
        
        ''' <summary>
        ''' VorgemerkteMenge is a string, unlike Bestellmenge, so it has no Specified flag. A
        ''' missing element shows up as Nothing rather than 0.
        ''' </summary>
        Private vorgemerkteMengeField As String
        
        ''' <summary>
        ''' LieferfristVon and LieferfristBis are separate text fields. Nothing here checks that one
        ''' comes before the other.
        ''' </summary>
        Private lieferfristVonField As String
        
        Private lieferfristBisField As String
        
        Private cutoffZeitUeberschrittenField As String
        
        ''' <summary>
        ''' Fehlernummer is text, whereas Meldenummer is numeric. An empty or non-numeric
        ''' Fehlernummer is accepted as it stands.
        ''' </summary>
        Private fehlernummerField As String
        
        Private fehlertextField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property StatusPosition() As String
            Get
                ' This record's Order values run from 0 to 18 and must keep their relative order.
                ' Inserting a new element means choosing an Order that puts it in the right place
                ' in the sequence.
                Return Me.statusPositionField
            End Get
            Set
                Me.statusPositionField = value
                Me.RaisePropertyChanged("StatusPosition")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property Bestellmenge() As ULong
            Get
                ' Reading Bestellmenge alone cannot tell a missing element apart from a real zero,
                ' so check BestellmengeSpecified first.
                Return Me.bestellmengeField
            End Get
            Set
                Me.bestellmengeField = value
                Me.RaisePropertyChanged("Bestellmenge")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BestellmengeSpecified() As Boolean
            Get
                ' Marked XmlIgnore so it never appears as an element of its own. XmlSerializer
                ' links it to Bestellmenge only through the name ending in Specified, so renaming
                ' either property breaks the pairing.
                Return Me.bestellmengeFieldSpecified
            End Get
            Set
                Me.bestellmengeFieldSpecified = value
                ' Raises its own name, separate from the one raised for Bestellmenge. A caller
                ' that sets both the value and the flag therefore triggers two events.
                Me.RaisePropertyChanged("BestellmengeSpecified")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LieferbaremengeSpecified() As Boolean
            Get
                ' Reports whether the Lieferbaremenge element was present when read, or whether it
                ' will be written on output.
                Return Me.lieferbaremengeFieldSpecified
            End Get
            Set
                Me.lieferbaremengeFieldSpecified = value
                Me.RaisePropertyChanged("LieferbaremengeSpecified")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MeldenummerSpecified() As Boolean
            Get
                ' Reports whether the Meldenummer element was present when read, or whether it
                ' will be written on output. While it is False, Meldenummer holds the ULong
                ' default of 0.
                Return Me.meldenummerFieldSpecified
            End Get
            Set
                Me.meldenummerFieldSpecified = value
                Me.RaisePropertyChanged("MeldenummerSpecified")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        ''' <summary>
        ''' Each class declares its own event and helper instead of sharing a base class.
        ''' Subscribers must therefore attach to every nested object they want to watch.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises the event for the property whose name is passed in. This class offers no batching
        ''' and no way to suppress events during bulk updates.
        ''' </summary>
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
    Public Class OLABestellnummerType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Titelnummer is paired with TitelnummerSpecified in the same way as the quantities in
        ''' OLAResponseRecordType. For example, setting Titelnummer to 42 without also setting the
        ''' flag writes no Titelnummer element.
        ''' </summary>
        Private titelnummerField As ULong
        
        Private titelnummerFieldSpecified As Boolean
        
        ''' <summary>
        ''' ISBN and EAN are held as strings, so leading zeros and any non-digit characters survive
        ''' a round trip unchanged.
        ''' </summary>
        Private iSBNField As String
        
        Private eANField As String
        
        ''' <summary>
        ''' Holds the nested ReiheBand element, or Nothing when the element is absent.
        ''' </summary>
        Private reiheBandField As ReiheBandType
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TitelnummerSpecified() As Boolean
            Get
                ' XmlSerializer sets this flag to True when it reads a Titelnummer element, so it
                ' tells a real 0 apart from a missing value.
                Return Me.titelnummerFieldSpecified
            End Get
            Set
                Me.titelnummerFieldSpecified = value
                Me.RaisePropertyChanged("TitelnummerSpecified")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        ''' <summary>
        ''' Changes made inside the nested ReiheBand object fire on that object's own
        ''' PropertyChanged, not on this one.
        ''' </summary>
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
    Public Class ReiheBandType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Reihe and Band are both kept as strings with Order 0 and 1, so Band is not restricted to
        ''' numbers.
        ''' </summary>
        Private reiheField As String
        
        Private bandField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        ''' <summary>
        ''' Same raising pattern as the other classes here: the value is stored first, then the
        ''' event carries this object as its sender.
        ''' </summary>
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
    Public Class OLAResponseType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for Art, which comes first (Order 0) and ahead of Datenformat in this
        ''' response type. EBOResponseType has no such element.
        ''' </summary>
        Private artField As String
        
        Private datenformatField As String
        
        ''' <summary>
        ''' Holds one entry per OLAResponseRecord element, with no wrapper element. As with the EBO
        ''' records, it may be Nothing, and each entry is a full OLAResponseRecordType.
        ''' </summary>
        Private oLAResponseRecordField() As OLAResponseRecordType
        
        ''' <summary>
        ''' Backing field for OLACData, written last in the sequence (Order 3) and kept as unparsed
        ''' text.
        ''' </summary>
        Private oLACDataField As String
        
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("OLAResponseRecord", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property OLAResponseRecord() As OLAResponseRecordType()
            Get
                ' Returns the live array, so replacing a single record in place does not notify
                ' listeners. Assign a new array through the setter when listeners must react.
                Return Me.oLAResponseRecordField
            End Get
            Set
                Me.oLAResponseRecordField = value
                Me.RaisePropertyChanged("OLAResponseRecord")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property OLACData() As String
            Get
                Return Me.oLACDataField
            End Get
            Set
                Me.oLACDataField = value
                Me.RaisePropertyChanged("OLACData")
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
    Public Class MMInfoRecordType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing field for mmTyp. This property and mmRang keep the lowercase names used in the
        ''' XML, because the element name comes from the property name.
        ''' </summary>
        Private mmTypField As String
        
        ''' <summary>
        ''' Holds all repeated mmVariante elements in document order. For example, three mmVariante
        ''' elements become an array of length 3, and an array of length 0 writes none.
        ''' </summary>
        Private mmVarianteField() As String
        
        ''' <summary>
        ''' Backing field for mmRang, held as text with no numeric conversion.
        ''' </summary>
        Private mmRangField As String
        
        ''' <summary>
        ''' Backing field for Bemerkung, the last element (Order 3) of this record.
        ''' </summary>
        Private bemerkungField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("mmVariante", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property mmVariante() As String()
            Get
                ' Like the other array properties, this returns the stored array by reference.
                Return Me.mmVarianteField
            End Get
            Set
                Me.mmVarianteField = value
                Me.RaisePropertyChanged("mmVariante")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        ''' <summary>
        ''' Listeners attach here to learn about assignments to any of the four properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in this class sends its own property name through this helper.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
