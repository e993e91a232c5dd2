' Defines record classes that the DataContractSerializer reads from and writes to XML, all under
' one shared contract namespace, plus a list of strings. Each record class follows the same
' pattern: a private backing field for each value, and a public property whose attributes set the
' wire rules. Those rules say whether the element is required or left out when null, and where it
' sits in the element order. Each setter raises PropertyChanged only when the stored value
' actually changes, so bound views refresh. Elements the classes do not know about are kept in
' ExtensionData and written back out when the same object is serialized again.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' The contract Name and Namespace fix the XML element name and namespace, whatever the class
    ''' is called in code. Serializable also allows field-based runtime serialization, which is why
    ''' the fields carry NonSerialized and OptionalField markers. DebuggerStepThrough makes the
    ''' debugger step over these accessors. Instances nest Kunde and Haendler objects by reference,
    ''' so serializing an order line also serializes those objects when they are set.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ArtikelBestell", [Namespace]:="http://www.portal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class ArtikelBestell
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds unknown XML elements for round-tripping. It is excluded from field-based runtime
        ''' serialization, so a copy made that way loses those elements, while
        ''' DataContractSerializer output keeps them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-type fields carry no OptionalField marker, so a field-based payload that lacks
        ''' them is not tolerated on load. Their matching properties are all IsRequired on the wire.
        ''' </summary>
        Private NrField As Integer
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept payloads that lack this field,
        ''' leaving it Nothing. Every reference-typed field in these classes is marked this way.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KT2Field As String
        
        ''' <summary>
        ''' A Double that defaults to 0. Because its property is required, the serializer still
        ''' writes 0 when nothing was ever assigned.
        ''' </summary>
        Private PreisField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EinheitField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BestNrField As String
        
        Private ArtikelNrField As Integer
        
        Private HaenIDField As Integer
        
        Private MengeField As Double
        
        Private PrioritaetField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RechnungsNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LieferNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SBField As String
        
        ''' <summary>
        ''' A Char whose default is Chr(0). Its property is required, so that default value is
        ''' written on the wire if the field was never assigned.
        ''' </summary>
        Private InfoField As Char
        
        ''' <summary>
        ''' Date fields default to Date.MinValue, and their properties are all required. An unset
        ''' date is therefore serialized as the minimum date rather than being left out.
        ''' </summary>
        Private BestellDatumField As Date
        
        Private LieferDatumField As Date
        
        Private WunschterminField As Date
        
        Private WarnterminField As Date
        
        Private AnlDatumField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorgangField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BelegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LieferartField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LieferadresseField As String
        
        ''' <summary>
        ''' KAdrField and ASKField share the type Kunde but are independent slots. Assigning one
        ''' never touches the other, and the same instance may be stored in both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KAdrField As Kunde
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASKomField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASKField As Kunde
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HaendlerField As Haendler
        
        ''' <summary>
        ''' A Boolean that travels on the wire like every other member, as the last element of the
        ''' contract.
        ''' </summary>
        Private IsSelectedField As Boolean
        
        ''' <summary>
        ''' Implements IExtensibleDataObject. The serializer fills it with unrecognised elements
        ''' while reading and emits them again while writing. Browsable(False) hides it from
        ''' property grids, and the setter raises no change notification.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when the element is
        ''' missing. With no Order given, this member is written before every member that has an
        ''' explicit Order. The resulting element sequence is Nr, then KT1 with Order 1, up to
        ''' IsSelected with Order 27.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Nr() As Integer
            Get
                Return Me.NrField
            End Get
            Set
                ' Value-type properties compare with Equals before storing. Assigning the current
                ' value, for example setting Nr to 5 when it already holds 5, neither stores the
                ' value nor raises PropertyChanged.
                If (Me.NrField.Equals(value) <> true) Then
                    Me.NrField = value
                    Me.RaisePropertyChanged("Nr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=False means that when KT1 is Nothing, no element is written at all.
        ''' Readers must then treat a missing element as Nothing, which OptionalField and the lack
        ''' of IsRequired both allow.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property KT1() As String
            Get
                Return Me.KT1Field
            End Get
            Set
                ' String and object properties compare references, not contents. Assigning a
                ' different String instance with the same text counts as a change and raises
                ' PropertyChanged, while assigning the very same instance does not.
                If (Object.ReferenceEquals(Me.KT1Field, value) <> true) Then
                    Me.KT1Field = value
                    Me.RaisePropertyChanged("KT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property KT2() As String
            Get
                Return Me.KT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.KT2Field, value) <> true) Then
                    Me.KT2Field = value
                    Me.RaisePropertyChanged("KT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This is required and at Order 3, so it is emitted between KT2 and Einheit even when the
        ''' value is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Preis() As Double
            Get
                Return Me.PreisField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN. If the field already holds Double.NaN
                ' and NaN is assigned again, nothing is stored and no event fires. By contrast,
                ' 0.0 and -0.0 count as equal, so switching between them raises nothing.
                If (Me.PreisField.Equals(value) <> true) Then
                    Me.PreisField = value
                    Me.RaisePropertyChanged("Preis")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Einheit() As String
            Get
                Return Me.EinheitField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EinheitField, value) <> true) Then
                    Me.EinheitField = value
                    Me.RaisePropertyChanged("Einheit")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property BestNr() As String
            Get
                Return Me.BestNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BestNrField, value) <> true) Then
                    Me.BestNrField = value
                    Me.RaisePropertyChanged("BestNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property ArtikelNr() As Integer
            Get
                Return Me.ArtikelNrField
            End Get
            Set
                If (Me.ArtikelNrField.Equals(value) <> true) Then
                    Me.ArtikelNrField = value
                    Me.RaisePropertyChanged("ArtikelNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property HaenID() As Integer
            Get
                Return Me.HaenIDField
            End Get
            Set
                If (Me.HaenIDField.Equals(value) <> true) Then
                    Me.HaenIDField = value
                    Me.RaisePropertyChanged("HaenID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Menge() As Double
            Get
                Return Me.MengeField
            End Get
            Set
                If (Me.MengeField.Equals(value) <> true) Then
                    Me.MengeField = value
                    Me.RaisePropertyChanged("Menge")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Prioritaet() As Integer
            Get
                Return Me.PrioritaetField
            End Get
            Set
                If (Me.PrioritaetField.Equals(value) <> true) Then
                    Me.PrioritaetField = value
                    Me.RaisePropertyChanged("Prioritaet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property RechnungsNr() As String
            Get
                Return Me.RechnungsNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RechnungsNrField, value) <> true) Then
                    Me.RechnungsNrField = value
                    Me.RaisePropertyChanged("RechnungsNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property LieferNr() As String
            Get
                Return Me.LieferNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LieferNrField, value) <> true) Then
                    Me.LieferNrField = value
                    Me.RaisePropertyChanged("LieferNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property SB() As String
            Get
                Return Me.SBField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SBField, value) <> true) Then
                    Me.SBField = value
                    Me.RaisePropertyChanged("SB")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A required Char. A missing element causes deserialization to fail, instead of leaving
        ''' Chr(0) in place.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property Info() As Char
            Get
                Return Me.InfoField
            End Get
            Set
                ' Char.Equals compares the code unit exactly, so changing only the letter case,
                ' such as from "a"c to "A"c, does raise PropertyChanged.
                If (Me.InfoField.Equals(value) <> true) Then
                    Me.InfoField = value
                    Me.RaisePropertyChanged("Info")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so it is always emitted. Date.MinValue is written when the value was never
        ''' set, and a reply lacking this element fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property BestellDatum() As Date
            Get
                Return Me.BestellDatumField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. Assigning the same instant
                ' with a different Kind, Utc instead of Local for example, is not seen as a
                ' change, and the field keeps its old value and Kind.
                If (Me.BestellDatumField.Equals(value) <> true) Then
                    Me.BestellDatumField = value
                    Me.RaisePropertyChanged("BestellDatum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property LieferDatum() As Date
            Get
                Return Me.LieferDatumField
            End Get
            Set
                If (Me.LieferDatumField.Equals(value) <> true) Then
                    Me.LieferDatumField = value
                    Me.RaisePropertyChanged("LieferDatum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Wunschtermin() As Date
            Get
                Return Me.WunschterminField
            End Get
            Set
                If (Me.WunschterminField.Equals(value) <> true) Then
                    Me.WunschterminField = value
                    Me.RaisePropertyChanged("Wunschtermin")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Warntermin() As Date
            Get
                Return Me.WarnterminField
            End Get
            Set
                If (Me.WarnterminField.Equals(value) <> true) Then
                    Me.WarnterminField = value
                    Me.RaisePropertyChanged("Warntermin")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property AnlDatum() As Date
            Get
                Return Me.AnlDatumField
            End Get
            Set
                If (Me.AnlDatumField.Equals(value) <> true) Then
                    Me.AnlDatumField = value
                    Me.RaisePropertyChanged("AnlDatum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property Vorgang() As String
            Get
                Return Me.VorgangField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VorgangField, value) <> true) Then
                    Me.VorgangField = value
                    Me.RaisePropertyChanged("Vorgang")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public Property Beleg() As String
            Get
                Return Me.BelegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BelegField, value) <> true) Then
                    Me.BelegField = value
                    Me.RaisePropertyChanged("Beleg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Property Lieferart() As String
            Get
                Return Me.LieferartField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LieferartField, value) <> true) Then
                    Me.LieferartField = value
                    Me.RaisePropertyChanged("Lieferart")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public Property Lieferadresse() As String
            Get
                Return Me.LieferadresseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LieferadresseField, value) <> true) Then
                    Me.LieferadresseField = value
                    Me.RaisePropertyChanged("Lieferadresse")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a Kunde by reference. Changing members inside the held object raises nothing here,
        ''' because only replacing the whole reference passes the ReferenceEquals check below.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public Property KAdr() As Kunde
            Get
                Return Me.KAdrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KAdrField, value) <> true) Then
                    Me.KAdrField = value
                    Me.RaisePropertyChanged("KAdr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public Property ASKom() As String
            Get
                Return Me.ASKomField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ASKomField, value) <> true) Then
                    Me.ASKomField = value
                    Me.RaisePropertyChanged("ASKom")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same type as KAdr but a separate slot. Because the check below is by reference,
        ''' reassigning the same Kunde instance is a no-op, while a new instance raises
        ''' PropertyChanged even if its contents are identical.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=25)>  _
        Public Property ASK() As Kunde
            Get
                Return Me.ASKField
            End Get
            Set
                ' ReferenceEquals is true only when both sides hold the same instance, or when
                ' both are Nothing. Clearing an already empty slot therefore raises nothing.
                If (Object.ReferenceEquals(Me.ASKField, value) <> true) Then
                    Me.ASKField = value
                    Me.RaisePropertyChanged("ASK")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=26)>  _
        Public Property Haendler() As Haendler
            Get
                Return Me.HaendlerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HaendlerField, value) <> true) Then
                    Me.HaendlerField = value
                    Me.RaisePropertyChanged("Haendler")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last in the order at 27, and required. Deserialization fails if the element is missing,
        ''' which also happens when a payload omits this member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property IsSelected() As Boolean
            Get
                Return Me.IsSelectedField
            End Get
            Set
                ' Toggling False to True, or back, raises "IsSelected" once. Repeatedly assigning
                ' True raises only on the first assignment.
                If (Me.IsSelectedField.Equals(value) <> true) Then
                    Me.IsSelectedField = value
                    Me.RaisePropertyChanged("IsSelected")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by every property setter except ExtensionData, always with the property's own
        ''' name as a literal string. Renaming a property without updating that string would make
        ''' listeners watch the wrong name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that derived classes can report their own property changes through the same
        ''' event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work the same with
            ' no subscriber. Handlers run synchronously on the caller's thread before the setter
            ' returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern as the order line class, under the contract name Aufgabe in the shared
    ''' namespace. Its dates and integers are required, and its strings are left out when they are
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Aufgabe", [Namespace]:="http://www.portal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Aufgabe
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps unknown elements for write-back. It is excluded from field-based runtime
        ''' serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        Private StatusField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeschreibungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FuerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        Private DatumField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusStrField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ID and Status both have no Order, so they come first and, sharing that level, sort
        ''' alphabetically: ID, then Status. After them come Beschreibung at 2 through StatusStr at
        ''' 6, giving ID, Status, Beschreibung, Fuer, Von, Datum, StatusStr.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required. An integer status of 0 is still emitted, and a missing element stops
        ''' deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Status() As Integer
            Get
                Return Me.StatusField
            End Get
            Set
                If (Me.StatusField.Equals(value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order starts at 2 here. The gap is harmless because only relative order matters, so
        ''' Beschreibung follows the unordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Beschreibung() As String
            Get
                Return Me.BeschreibungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BeschreibungField, value) <> true) Then
                    Me.BeschreibungField = value
                    Me.RaisePropertyChanged("Beschreibung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Fuer() As String
            Get
                Return Me.FuerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FuerField, value) <> true) Then
                    Me.FuerField = value
                    Me.RaisePropertyChanged("Fuer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Von() As String
            Get
                Return Me.VonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VonField, value) <> true) Then
                    Me.VonField = value
                    Me.RaisePropertyChanged("Von")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required. An unset date goes out as Date.MinValue, and equality ignores Kind, as with
        ''' the other Date setters.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Datum() As Date
            Get
                Return Me.DatumField
            End Get
            Set
                If (Me.DatumField.Equals(value) <> true) Then
                    Me.DatumField = value
                    Me.RaisePropertyChanged("Datum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and serialized independently of the integer Status. Setting one never updates the
        ''' other, so callers must keep them consistent themselves if both are used.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property StatusStr() As String
            Get
                Return Me.StatusStrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusStrField, value) <> true) Then
                    Me.StatusStrField = value
                    Me.RaisePropertyChanged("StatusStr")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A no-op when nobody subscribes. Handlers receive this instance as the sender.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern again, under the contract name BSDaten. It combines address strings, two date
    ''' ranges, a deletion flag with its date, and an integer number field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BSDaten", [Namespace]:="http://www.portal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class BSDaten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown elements received by the serializer are kept here. Field-based runtime
        ''' serialization skips it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A required Char with no Order. Its default Chr(0) is written when it is never assigned.
        ''' </summary>
        Private VARTField As Char
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StraßeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PLZField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PNameField As String
        
        Private ADateField As Date
        
        Private ZDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RAdrField As String
        
        Private PNRField As Integer
        
        ''' <summary>
        ''' GeloeschtField and GeloeschtAmField are set separately. No setter links the flag to its
        ''' date, so a record can carry True with Date.MinValue or False with a real date.
        ''' </summary>
        Private GeloeschtField As Boolean
        
        Private GeloeschtAmField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaustAdrField As String
        
        Private VLikeField As Boolean
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' VART and VNR both lack an Order, so they lead the element sequence and sort
        ''' alphabetically: VART, then VNR, then Straße at 2 through VLike at 13.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property VART() As Char
            Get
                Return Me.VARTField
            End Get
            Set
                If (Me.VARTField.Equals(value) <> true) Then
                    Me.VARTField = value
                    Me.RaisePropertyChanged("VART")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional and left out when Nothing, yet it still sits in the unordered group at the
        ''' front of the sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property VNR() As String
            Get
                Return Me.VNRField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VNRField, value) <> true) Then
                    Me.VNRField = value
                    Me.RaisePropertyChanged("VNR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the element name is the property name, including the non-ASCII
        ''' letter. Peers must match that exact element name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Straße() As String
            Get
                Return Me.StraßeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StraßeField, value) <> true) Then
                    Me.StraßeField = value
                    Me.RaisePropertyChanged("Straße")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property PLZ() As String
            Get
                Return Me.PLZField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PLZField, value) <> true) Then
                    Me.PLZField = value
                    Me.RaisePropertyChanged("PLZ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Ort() As String
            Get
                Return Me.OrtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OrtField, value) <> true) Then
                    Me.OrtField = value
                    Me.RaisePropertyChanged("Ort")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property PName() As String
            Get
                Return Me.PNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PNameField, value) <> true) Then
                    Me.PNameField = value
                    Me.RaisePropertyChanged("PName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ADate and ZDate are required. Both default to Date.MinValue and are compared by ticks
        ''' when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property ADate() As Date
            Get
                Return Me.ADateField
            End Get
            Set
                If (Me.ADateField.Equals(value) <> true) Then
                    Me.ADateField = value
                    Me.RaisePropertyChanged("ADate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property ZDate() As Date
            Get
                Return Me.ZDateField
            End Get
            Set
                If (Me.ZDateField.Equals(value) <> true) Then
                    Me.ZDateField = value
                    Me.RaisePropertyChanged("ZDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property RAdr() As String
            Get
                Return Me.RAdrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RAdrField, value) <> true) Then
                    Me.RAdrField = value
                    Me.RaisePropertyChanged("RAdr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property PNR() As Integer
            Get
                Return Me.PNRField
            End Get
            Set
                If (Me.PNRField.Equals(value) <> true) Then
                    Me.PNRField = value
                    Me.RaisePropertyChanged("PNR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Boolean. False is emitted explicitly rather than left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Geloescht() As Boolean
            Get
                Return Me.GeloeschtField
            End Get
            Set
                If (Me.GeloeschtField.Equals(value) <> true) Then
                    Me.GeloeschtField = value
                    Me.RaisePropertyChanged("Geloescht")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so Date.MinValue goes out whenever no deletion date was assigned, whatever the
        ''' Geloescht flag holds.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property GeloeschtAm() As Date
            Get
                Return Me.GeloeschtAmField
            End Get
            Set
                If (Me.GeloeschtAmField.Equals(value) <> true) Then
                    Me.GeloeschtAmField = value
                    Me.RaisePropertyChanged("GeloeschtAm")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property BaustAdr() As String
            Get
                Return Me.BaustAdrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaustAdrField, value) <> true) Then
                    Me.BaustAdrField = value
                    Me.RaisePropertyChanged("BaustAdr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and at Order 13, so it is the last element of this contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property VLike() As Boolean
            Get
                Return Me.VLikeField
            End Get
            Set
                If (Me.VLikeField.Equals(value) <> true) Then
                    Me.VLikeField = value
                    Me.RaisePropertyChanged("VLike")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by each setter after the new value is stored, so handlers that read the property
        ''' see the updated value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Serialized as a list whose items each become an element named "string" inside an
    ''' ArrayOfString element in the shared namespace. It inherits List(Of String), so Add, indexing
    ''' and enumeration work directly. It adds no change notification or extension data, so edits to
    ''' it raise no events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="http://www.portal.example/Velbefen", ItemName:="string"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
    End Class
End Namespace
