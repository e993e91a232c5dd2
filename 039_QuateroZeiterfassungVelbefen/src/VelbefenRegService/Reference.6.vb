' Defines two data contracts, AuftragL and FInfo, that carry a record and its attached name lists
' between this program and a web service using WCF's DataContractSerializer. Each public property
' wraps one private field, and its setter raises PropertyChanged only when the stored value
' actually changes, so data-bound views refresh. AuftragL holds arrays of FInfo plus references to
' Kunde and Tag objects that travel inside the same message. Both classes keep unknown XML
' elements in ExtensionData, so data sent by a newer contract survives a read-modify-write round
' trip. Option Strict forbids implicit narrowing conversions and late binding.
Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace VelbefenRegService
    
    ''' <summary>
    ''' The contract Name and Namespace set the XML element name and namespace on the wire, so both
    ''' must match what the service expects or every member deserializes as missing. Serializable
    ''' also lets the class go through the runtime's field-based serialization, where the private
    ''' fields, not the properties, are what gets written. DebuggerStepThrough makes the debugger
    ''' step over these members, so breakpoints inside the setters are passed by when stepping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AuftragL", [Namespace]:="http://www.registration.example/Registrierung")>  _
    Public Class AuftragL
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown XML elements are kept here for the DataContractSerializer path. The
        ''' NonSerialized mark excludes them from field-based serialization, so such elements are
        ''' lost if the object only goes through that path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Each value-typed field like this one lacks OptionalField, so a field-based stream that
        ''' omits it fails to load instead of defaulting to zero.
        ''' </summary>
        Private PersNrField As Integer
        
        ''' <summary>
        ''' Date fields start at Date.MinValue until set; because their DataMembers are required,
        ''' that default still goes out on the wire when the caller never assigns them.
        ''' </summary>
        Private BeginnField As Date
        
        Private EndeField As Date
        
        Private SollBeginnField As Date
        
        Private SollEndeField As Date
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field and
        ''' leave it Nothing. Each reference-typed data field in both classes carries it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeschreibungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LocationField As String
        
        Private StatusField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReminderField As String
        
        Private LabelField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecurrenceInfoField As String
        
        Private AllDayField As Boolean
        
        Private EventTypeField As Integer
        
        Private IDField As Integer
        
        Private PrioritaetField As Integer
        
        Private ProjektterminField As Boolean
        
        Private TerminannahmeField As Date
        
        ''' <summary>
        ''' A plain Double with no stated unit; callers define what the number measures.
        ''' </summary>
        Private DauerField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SBIDField As String
        
        Private ASNRField As Integer
        
        Private RANRField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AArtField As String
        
        Private ErneutField As Boolean
        
        Private AnrufField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MaschinenField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AGAField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnfahrtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KategorieField As String
        
        Private KFZField As Integer
        
        Private IsPrintedField As Boolean
        
        Private QuelleField As Integer
        
        Private IsDragField As Boolean
        
        Private IsShownField As Boolean
        
        Private SerieField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GUIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EvrovanTHField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EvrovanBEMField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EvrovanASField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EvrovanMWField As String
        
        ''' <summary>
        ''' Holds a reference to a Kunde instance. The whole Kunde graph is serialized inline with
        ''' this record, not by key.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASField As Kunde
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RAField As Kunde
        
        Private IsDelField As Boolean
        
        ''' <summary>
        ''' BFilesField and MFilesField are separate arrays of the same FInfo type, serialized as
        ''' two independent lists under their own element names.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BFilesField() As FInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MFilesField() As FInfo
        
        Private MAZField As Double
        
        Private IsExpField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EvrovanVNRField As String
        
        ''' <summary>
        ''' An array of Tag objects; Nothing and an empty array differ on the wire, since Nothing
        ''' omits the element and an empty array writes an empty one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZeitenField() As Tag
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IntBemField As String
        
        ''' <summary>
        ''' IExtensibleDataObject requires this property. The serializer fills it with elements it
        ''' cannot map to a DataMember and writes them back on output. Replacing or clearing it
        ''' drops those elements from the next message.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' PersNr has no Order and takes the default, so it is written before every member with an
        ''' explicit Order. IsRequired makes deserialization throw a SerializationException when the
        ''' element is absent, even though zero is a legal value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                ' Value-typed setters compare with Equals, so assigning the current value again
                ' raises no PropertyChanged event and leaves the field untouched.
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Explicit Order values 1 to 56 fix the XML element sequence, and the serializer reads
        ''' members in that order. Renumbering or inserting a member changes the wire layout the
        ''' service sees.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Beginn() As Date
            Get
                Return Me.BeginnField
            End Get
            Set
                ' Date.Equals compares ticks only. If the stored value is 08:00 Local and 08:00
                ' Utc is assigned, the guard sees them as equal, so the Kind is not updated and no
                ' event fires.
                If (Me.BeginnField.Equals(value) <> true) Then
                    Me.BeginnField = value
                    Me.RaisePropertyChanged("Beginn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Ende() As Date
            Get
                Return Me.EndeField
            End Get
            Set
                If (Me.EndeField.Equals(value) <> true) Then
                    Me.EndeField = value
                    Me.RaisePropertyChanged("Ende")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property SollBeginn() As Date
            Get
                Return Me.SollBeginnField
            End Get
            Set
                If (Me.SollBeginnField.Equals(value) <> true) Then
                    Me.SollBeginnField = value
                    Me.RaisePropertyChanged("SollBeginn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property SollEnde() As Date
            Get
                Return Me.SollEndeField
            End Get
            Set
                If (Me.SollEndeField.Equals(value) <> true) Then
                    Me.SollEndeField = value
                    Me.RaisePropertyChanged("SollEnde")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing string writes no element at all, while an empty
        ''' string still writes an empty element. The receiver can therefore tell the two apart.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Beschreibung() As String
            Get
                Return Me.BeschreibungField
            End Get
            Set
                ' String setters compare references, not text. Assigning a different string
                ' instance that has the same characters still replaces the field and raises
                ' PropertyChanged; assigning Nothing over Nothing does not.
                If (Object.ReferenceEquals(Me.BeschreibungField, value) <> true) Then
                    Me.BeschreibungField = value
                    Me.RaisePropertyChanged("Beschreibung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Location() As String
            Get
                Return Me.LocationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LocationField, value) <> true) Then
                    Me.LocationField = value
                    Me.RaisePropertyChanged("Location")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Integer, so a zero status is always written and must always be present when
        ''' reading.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property Reminder() As String
            Get
                Return Me.ReminderField
            End Get
            Set
                ' Stored and sent as opaque text; nothing here parses or validates it.
                If (Object.ReferenceEquals(Me.ReminderField, value) <> true) Then
                    Me.ReminderField = value
                    Me.RaisePropertyChanged("Reminder")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Label() As Integer
            Get
                Return Me.LabelField
            End Get
            Set
                If (Me.LabelField.Equals(value) <> true) Then
                    Me.LabelField = value
                    Me.RaisePropertyChanged("Label")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Subject() As String
            Get
                Return Me.SubjectField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubjectField, value) <> true) Then
                    Me.SubjectField = value
                    Me.RaisePropertyChanged("Subject")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a plain string, so whatever format it holds is passed through unchanged and
        ''' never checked here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property RecurrenceInfo() As String
            Get
                Return Me.RecurrenceInfoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecurrenceInfoField, value) <> true) Then
                    Me.RecurrenceInfoField = value
                    Me.RaisePropertyChanged("RecurrenceInfo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Boolean members are always written, False included, because IsRequired forces
        ''' emission of default values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property AllDay() As Boolean
            Get
                Return Me.AllDayField
            End Get
            Set
                If (Me.AllDayField.Equals(value) <> true) Then
                    Me.AllDayField = value
                    Me.RaisePropertyChanged("AllDay")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EventType is a bare Integer with no enumeration behind it here, so any Int32 value is
        ''' accepted and sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property EventType() As Integer
            Get
                Return Me.EventTypeField
            End Get
            Set
                If (Me.EventTypeField.Equals(value) <> true) Then
                    Me.EventTypeField = value
                    Me.RaisePropertyChanged("EventType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Integer at Order 14; a value of zero is still written and expected back.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        ''' Same guard as the other Integer setters: repeat assignments of an equal value produce no
        ''' notification.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Projekttermin() As Boolean
            Get
                Return Me.ProjektterminField
            End Get
            Set
                If (Me.ProjektterminField.Equals(value) <> true) Then
                    Me.ProjektterminField = value
                    Me.RaisePropertyChanged("Projekttermin")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Another required Date. An unset value goes out as Date.MinValue rather than being
        ''' omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Terminannahme() As Date
            Get
                Return Me.TerminannahmeField
            End Get
            Set
                If (Me.TerminannahmeField.Equals(value) <> true) Then
                    Me.TerminannahmeField = value
                    Me.RaisePropertyChanged("Terminannahme")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A Double member set to 0 is still emitted because it is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property Dauer() As Double
            Get
                Return Me.DauerField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Storing NaN
                ' twice raises one event, and assigning -0.0 over 0.0 changes nothing.
                If (Me.DauerField.Equals(value) <> true) Then
                    Me.DauerField = value
                    Me.RaisePropertyChanged("Dauer")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property SBID() As String
            Get
                Return Me.SBIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SBIDField, value) <> true) Then
                    Me.SBIDField = value
                    Me.RaisePropertyChanged("SBID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ASNR and RANR are required Integers written as separate elements; nothing here links
        ''' them to the AS or RA references below.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property ASNR() As Integer
            Get
                Return Me.ASNRField
            End Get
            Set
                If (Me.ASNRField.Equals(value) <> true) Then
                    Me.ASNRField = value
                    Me.RaisePropertyChanged("ASNR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property RANR() As Integer
            Get
                Return Me.RANRField
            End Get
            Set
                If (Me.RANRField.Equals(value) <> true) Then
                    Me.RANRField = value
                    Me.RaisePropertyChanged("RANR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VNR and EvrovanVNR are independent string members at different Orders; setting one never
        ''' updates the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public Property BNR() As String
            Get
                Return Me.BNRField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BNRField, value) <> true) Then
                    Me.BNRField = value
                    Me.RaisePropertyChanged("BNR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public Property AArt() As String
            Get
                Return Me.AArtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AArtField, value) <> true) Then
                    Me.AArtField = value
                    Me.RaisePropertyChanged("AArt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Erneut and Anruf are independent required flags; any combination of the two is accepted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property Erneut() As Boolean
            Get
                Return Me.ErneutField
            End Get
            Set
                If (Me.ErneutField.Equals(value) <> true) Then
                    Me.ErneutField = value
                    Me.RaisePropertyChanged("Erneut")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property Anruf() As Boolean
            Get
                Return Me.AnrufField
            End Get
            Set
                If (Me.AnrufField.Equals(value) <> true) Then
                    Me.AnrufField = value
                    Me.RaisePropertyChanged("Anruf")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Despite its name Send is just a stored string; reading or setting it triggers no
        ''' transmission.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=27)>  _
        Public Property Send() As String
            Get
                Return Me.SendField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SendField, value) <> true) Then
                    Me.SendField = value
                    Me.RaisePropertyChanged("Send")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=28)>  _
        Public Property MName() As String
            Get
                Return Me.MNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MNameField, value) <> true) Then
                    Me.MNameField = value
                    Me.RaisePropertyChanged("MName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public Property Maschinen() As String
            Get
                Return Me.MaschinenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MaschinenField, value) <> true) Then
                    Me.MaschinenField = value
                    Me.RaisePropertyChanged("Maschinen")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=30)>  _
        Public Property AGA() As String
            Get
                Return Me.AGAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AGAField, value) <> true) Then
                    Me.AGAField = value
                    Me.RaisePropertyChanged("AGA")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Z1, Z2 and Z3 are separate optional strings, each omitted from the message when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=31)>  _
        Public Property Z1() As String
            Get
                Return Me.Z1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z1Field, value) <> true) Then
                    Me.Z1Field = value
                    Me.RaisePropertyChanged("Z1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=32)>  _
        Public Property Z2() As String
            Get
                Return Me.Z2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z2Field, value) <> true) Then
                    Me.Z2Field = value
                    Me.RaisePropertyChanged("Z2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=33)>  _
        Public Property Z3() As String
            Get
                Return Me.Z3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z3Field, value) <> true) Then
                    Me.Z3Field = value
                    Me.RaisePropertyChanged("Z3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Anfahrt and Kategorie follow the same optional-string rule: a Nothing value produces no
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=34)>  _
        Public Property Anfahrt() As String
            Get
                Return Me.AnfahrtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnfahrtField, value) <> true) Then
                    Me.AnfahrtField = value
                    Me.RaisePropertyChanged("Anfahrt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=35)>  _
        Public Property Kategorie() As String
            Get
                Return Me.KategorieField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KategorieField, value) <> true) Then
                    Me.KategorieField = value
                    Me.RaisePropertyChanged("Kategorie")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Integer at Order 36; zero is emitted like any other value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
        Public Property KFZ() As Integer
            Get
                Return Me.KFZField
            End Get
            Set
                If (Me.KFZField.Equals(value) <> true) Then
                    Me.KFZField = value
                    Me.RaisePropertyChanged("KFZ")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsPrinted, IsDrag, IsShown, Serie, IsDel and IsExp are required Booleans, each always
        ''' written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
        Public Property IsPrinted() As Boolean
            Get
                Return Me.IsPrintedField
            End Get
            Set
                If (Me.IsPrintedField.Equals(value) <> true) Then
                    Me.IsPrintedField = value
                    Me.RaisePropertyChanged("IsPrinted")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Integer; its meaning is not constrained by anything in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
        Public Property Quelle() As Integer
            Get
                Return Me.QuelleField
            End Get
            Set
                If (Me.QuelleField.Equals(value) <> true) Then
                    Me.QuelleField = value
                    Me.RaisePropertyChanged("Quelle")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
        Public Property IsDrag() As Boolean
            Get
                Return Me.IsDragField
            End Get
            Set
                If (Me.IsDragField.Equals(value) <> true) Then
                    Me.IsDragField = value
                    Me.RaisePropertyChanged("IsDrag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)>  _
        Public Property IsShown() As Boolean
            Get
                Return Me.IsShownField
            End Get
            Set
                If (Me.IsShownField.Equals(value) <> true) Then
                    Me.IsShownField = value
                    Me.RaisePropertyChanged("IsShown")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
        Public Property Serie() As Boolean
            Get
                Return Me.SerieField
            End Get
            Set
                If (Me.SerieField.Equals(value) <> true) Then
                    Me.SerieField = value
                    Me.RaisePropertyChanged("Serie")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as String rather than System.Guid, so no format check or parsing happens, and any
        ''' text, including an empty string, is accepted and sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=42)>  _
        Public Property GUID() As String
            Get
                Return Me.GUIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GUIDField, value) <> true) Then
                    Me.GUIDField = value
                    Me.RaisePropertyChanged("GUID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Evrovan members are independent optional strings at Orders 43 to 46 and 54.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=43)>  _
        Public Property EvrovanTH() As String
            Get
                Return Me.EvrovanTHField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EvrovanTHField, value) <> true) Then
                    Me.EvrovanTHField = value
                    Me.RaisePropertyChanged("EvrovanTH")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=44)>  _
        Public Property EvrovanBEM() As String
            Get
                Return Me.EvrovanBEMField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EvrovanBEMField, value) <> true) Then
                    Me.EvrovanBEMField = value
                    Me.RaisePropertyChanged("EvrovanBEM")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=45)>  _
        Public Property EvrovanAS() As String
            Get
                Return Me.EvrovanASField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EvrovanASField, value) <> true) Then
                    Me.EvrovanASField = value
                    Me.RaisePropertyChanged("EvrovanAS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=46)>  _
        Public Property EvrovanMW() As String
            Get
                Return Me.EvrovanMWField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EvrovanMWField, value) <> true) Then
                    Me.EvrovanMWField = value
                    Me.RaisePropertyChanged("EvrovanMW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Brackets escape the VB keyword AS so it can serve as a property name. The serialized
        ''' element name is still AS.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=47)>  _
        Public Property [AS]() As Kunde
            Get
                Return Me.ASField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ASField, value) <> true) Then
                    Me.ASField = value
                    ' The event argument is the plain name without brackets, matching what
                    ' reflection and data binding report for this property.
                    Me.RaisePropertyChanged("AS")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Compared by reference, so changing fields inside the current Kunde instance raises no
        ''' PropertyChanged here; only assigning another instance or Nothing does.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=48)>  _
        Public Property RA() As Kunde
            Get
                Return Me.RAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RAField, value) <> true) Then
                    Me.RAField = value
                    Me.RaisePropertyChanged("RA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=49)>  _
        Public Property IsDel() As Boolean
            Get
                Return Me.IsDelField
            End Get
            Set
                If (Me.IsDelField.Equals(value) <> true) Then
                    Me.IsDelField = value
                    Me.RaisePropertyChanged("IsDel")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Arrays are exposed directly, so callers share the stored instance.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=50)>  _
        Public Property BFiles() As FInfo()
            Get
                Return Me.BFilesField
            End Get
            Set
                ' Writing an element into the existing array bypasses this setter entirely, so no
                ' notification fires. To signal a change, assign a new array.
                If (Object.ReferenceEquals(Me.BFilesField, value) <> true) Then
                    Me.BFilesField = value
                    Me.RaisePropertyChanged("BFiles")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=51)>  _
        Public Property MFiles() As FInfo()
            Get
                Return Me.MFilesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MFilesField, value) <> true) Then
                    Me.MFilesField = value
                    Me.RaisePropertyChanged("MFiles")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MAZ follows the Double rules described for Dauer: NaN and signed-zero assignments may be
        ''' treated as no change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=52)>  _
        Public Property MAZ() As Double
            Get
                Return Me.MAZField
            End Get
            Set
                If (Me.MAZField.Equals(value) <> true) Then
                    Me.MAZField = value
                    Me.RaisePropertyChanged("MAZ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=53)>  _
        Public Property IsExp() As Boolean
            Get
                Return Me.IsExpField
            End Get
            Set
                If (Me.IsExpField.Equals(value) <> true) Then
                    Me.IsExpField = value
                    Me.RaisePropertyChanged("IsExp")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=54)>  _
        Public Property EvrovanVNR() As String
            Get
                Return Me.EvrovanVNRField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EvrovanVNRField, value) <> true) Then
                    Me.EvrovanVNRField = value
                    Me.RaisePropertyChanged("EvrovanVNR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Tag elements are serialized in array order; a Nothing entry inside the array is
        ''' written as a nil element rather than skipped.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=55)>  _
        Public Property Zeiten() As Tag()
            Get
                Return Me.ZeitenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZeitenField, value) <> true) Then
                    Me.ZeitenField = value
                    Me.RaisePropertyChanged("Zeiten")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IntBem carries the highest Order, 56, so it is the last element written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=56)>  _
        Public Property IntBem() As String
            Get
                Return Me.IntBemField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IntBemField, value) <> true) Then
                    Me.IntBemField = value
                    Me.RaisePropertyChanged("IntBem")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attached here receive every property name passed to RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived classes can notify through the same event. The name passed in must
        ''' match a property name exactly, or bound listeners will not match it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' VB's RaiseEvent does nothing when no handler is attached, so setters are safe to
            ' call on objects that nobody observes, such as those the serializer creates.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' FInfo shares the same contract namespace as AuftragL, which lets it appear as the element
    ''' type of the BFiles and MFiles arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FInfo", [Namespace]:="http://www.registration.example/Registrierung")>  _
    Public Class FInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in AuftragL: unknown elements are kept for data-contract round trips but
        ''' excluded from field-based serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The single data field; marked OptionalField, so a field-based stream without it leaves
        ''' Name as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Order and no IsRequired, Name may be missing on input without error, and it is
        ''' skipped on output when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Same reference comparison as AuftragL's strings: an equal but distinct string
                ' instance still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each FInfo raises its own event. AuftragL does not forward these events, so a change
        ''' inside an FInfo does not surface as a change to BFiles or MFiles.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Identical to AuftragL's helper; the name argument must match a property name exactly for
        ''' binding listeners to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
