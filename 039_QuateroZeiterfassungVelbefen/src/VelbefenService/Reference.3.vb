' Defines two serializable data contracts, AuftragL and FInfo, that carry records between a
' service and its client under a fixed contract name and XML namespace. AuftragL holds scalar
' fields plus references to Kunde objects and arrays of FInfo and Tag; FInfo carries a single Name
' string. Each class keeps its state in private backing fields and exposes each one through a
' property whose DataMember attribute decides whether the element must be present, whether a
' default value is written and where it sits in the message. Setters raise PropertyChanged only
' when the stored value counts as changed. Both types implement IExtensibleDataObject, so elements
' the contract does not know survive a read-then-write round trip; no call order is needed, and an
' instance can be filled through its setters or by the serializer.
Namespace VelbefenService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AuftragL", [Namespace]:="http://www.projektportal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Partial Public Class AuftragL
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements found in an incoming message that match no DataMember of this contract.
        ''' The serializer fills it on read and writes its contents back on write, so a record read
        ''' from a sender with a larger contract keeps those extra elements when it is sent back.
        ''' NonSerialized keeps it out of the field-based formatter path enabled by
        ''' SerializableAttribute, which works on fields rather than on DataMember properties.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-typed fields such as this one carry no OptionalField attribute, so the field-based
        ''' formatter path expects them in every stream it reads. On the data-contract path, the
        ''' IsRequired flag on the matching property governs presence instead.
        ''' </summary>
        Private PersNrField As Integer
        
        ''' <summary>
        ''' Date fields hold Date.MinValue until assigned. Their members are required and write
        ''' default values, so an unassigned date is still sent as Date.MinValue rather than left
        ''' out.
        ''' </summary>
        Private BeginnField As Date
        
        Private EndeField As Date
        
        Private SollBeginnField As Date
        
        Private SollEndeField As Date
        
        ''' <summary>
        ''' OptionalField lets the field-based formatter read a stream that lacks this field,
        ''' leaving it Nothing instead of failing. Every reference-typed data field below carries
        ''' it, while none of the value-typed fields do.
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
        ''' Dauer and MAZ are the only Double fields; their setters follow Double.Equals rules,
        ''' described at the Dauer setter.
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
        ''' Stores whatever Kunde reference is assigned, with no copy. Changes made later through
        ''' that object bypass this class's setters and raise no PropertyChanged here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASField As Kunde
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RAField As Kunde
        
        Private IsDelField As Boolean
        
        ''' <summary>
        ''' For the array members, Nothing and an empty array differ on the wire. Nothing is omitted
        ''' because of EmitDefaultValue false, while an empty array is still written as an empty
        ''' element and read back as an empty array.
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
        ''' Zeiten follows the same array rules as BFiles and MFiles: change detection is by array
        ''' identity, and Nothing is omitted on write.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZeitenField() As Tag
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IntBemField As String
        
        ''' <summary>
        ''' Browsable(false) hides this plumbing property from property grids and designers. Its
        ''' setter has no change check and raises no PropertyChanged, so restoring extension data
        ''' never notifies listeners.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer assigns this while reading. Code that copies a record property by
                ' property without also copying ExtensionData loses the unknown elements on the
                ' next write.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' PersNr sets no Order, so it keeps the default. Members without an explicit order are
        ''' written before all ordered ones, which puts PersNr first, followed by Beginn (Order 1)
        ''' through IntBem (Order 56). IsRequired true makes reading fail with a
        ''' SerializationException when the element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                ' Value-typed members compare with Equals, so assigning the current value again,
                ' for example 42 over a stored 42, stores nothing and raises no event. Only a
                ' different number is stored and notified.
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    ' The event fires after the field is updated, so a handler that reads PersNr
                    ' inside its callback already sees the new value.
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Beginn() As Date
            Get
                Return Me.BeginnField
            End Get
            Set
                ' Date.Equals compares only the tick count and ignores Kind. If 10:00 is stored as
                ' Local and 10:00 with Kind Utc is assigned, the ticks match, so the field keeps
                ' its Local Kind and no event is raised.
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
        ''' EmitDefaultValue false omits the element whenever the field is Nothing. IsRequired stays
        ''' false, so a receiver accepts a message without it and leaves the property Nothing. An
        ''' empty string is not the default and is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Beschreibung() As String
            Get
                Return Me.BeschreibungField
            End Get
            Set
                ' Reference-typed members compare by identity, not content. Assigning a freshly
                ' built string "abc" over a stored, separately built "abc" replaces the field and
                ' raises PropertyChanged although the text is the same, while assigning Nothing
                ' over Nothing does nothing.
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
        ''' Status is required and keeps the default emit setting, so a value of 0 is written
        ''' explicitly. Only members marked EmitDefaultValue false are ever dropped.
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
        ''' Boolean members use the same Equals check. Being required and emitting defaults, False
        ''' is always sent explicitly rather than left out.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' ID is checked only for change like any other Integer. Nothing in this class
                ' enforces uniqueness or a range, so duplicates or zero pass through unchanged.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property Dauer() As Double
            Get
                Return Me.DauerField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, unlike the = operator, so assigning
                ' NaN over a stored NaN raises nothing. 0.0 and -0.0 also compare equal, so
                ' assigning -0.0 over a stored 0.0 leaves the field at 0.0 with no event.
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
        ''' GUID is stored as a plain String, not as System.Guid. This class never checks its
        ''' format, and its setter compares by reference like every other string member.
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
        ''' The property name is bracketed because AS is a Visual Basic keyword. Both the data
        ''' member name on the wire and the string passed to RaisePropertyChanged are the bare name
        ''' "AS", which is what handlers must compare against.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=47)>  _
        Public Property [AS]() As Kunde
            Get
                Return Me.ASField
            End Get
            Set
                ' Change detection is by reference, so editing the Kunde object already stored
                ' here does not notify. Only assigning a different instance, or Nothing in place
                ' of an instance, raises the event.
                If (Object.ReferenceEquals(Me.ASField, value) <> true) Then
                    Me.ASField = value
                    Me.RaisePropertyChanged("AS")
                End If
            End Set
        End Property
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=50)>  _
        Public Property BFiles() As FInfo()
            Get
                Return Me.BFilesField
            End Get
            Set
                ' Replacing an element inside the stored array leaves the reference unchanged and
                ' raises nothing. Listeners are notified only when a different array instance is
                ' assigned, for example a copy holding the added FInfo.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=52)>  _
        Public Property MAZ() As Double
            Get
                Return Me.MAZField
            End Get
            Set
                ' MAZ uses the same Double.Equals rules as Dauer, so NaN over NaN and -0.0 over
                ' 0.0 count as unchanged.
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
        ''' Zeiten has Order 55, just before IntBem. Because BFiles, MFiles and Zeiten keep
        ''' EmitDefaultValue false, a record with none of these arrays produces no elements for them
        ''' at all.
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
        ''' IntBem carries the highest Order, 56, so it is the last element written for each record,
        ''' after Zeiten.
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
        ''' Visual Basic's RaiseEvent does nothing when no handler is attached. Setters can
        ''' therefore run before any subscriber exists, for instance while the serializer fills a
        ''' new instance, without a null check.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only this class and derived classes can raise the event. Handlers run
        ''' synchronously on the thread that called the setter, so if a handler throws, the
        ''' exception reaches the setter's caller after the field has already been updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is Me, so a handler shared by many records can tell which instance
            ' changed, and the argument carries only the name, not the old or new value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FInfo", [Namespace]:="http://www.projektportal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Partial Public Class FInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Preserves unknown elements of an incoming FInfo message in the same way as the matching
        ''' field of AuftragL.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Name is the only data field of FInfo. OptionalField lets the field-based formatter read
        ''' a stream that lacks it, leaving Name Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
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
        ''' Without Order or IsRequired, Name is optional on the wire. A Nothing name is omitted on
        ''' write, and a message without the element yields Name Nothing, so code reading BFiles or
        ''' MFiles entries must allow for a Nothing name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Same identity check as the string members of AuftragL: an equal string held in a
                ' different instance still counts as a change and notifies.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Mirrors AuftragL.RaisePropertyChanged, so each FInfo instance has its own subscriber
        ''' list and notifies only about its own Name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
