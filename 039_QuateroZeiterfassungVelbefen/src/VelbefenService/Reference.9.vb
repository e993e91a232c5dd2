' Defines three data contracts exchanged with a web service: PersI, KoStI and
' Import_TagesAbweichung. DataContractSerializer reads and writes them under fixed contract names
' and one shared XML namespace. The DataMember attributes fix the element order and decide which
' members must be present and which are left out when Nothing. Each class also stores members it
' does not recognise in ExtensionData, so they survive a read-then-write round trip. Each class
' raises PropertyChanged from its setters only when a new value differs from the stored one, so
' bound UI or tracking code sees real changes only.
Namespace VelbefenService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PersI", [Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Partial Public Class PersI
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements from incoming XML that match no member of this contract, so
        ''' DataContractSerializer can write them back unchanged. NonSerialized keeps it out of the
        ''' binary path that SerializableAttribute enables, so unknown members are lost if the
        ''' object is copied that way.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to 0 on a new instance, and 0 is still written on output because the member is
        ''' required and keeps the default EmitDefaultValue.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field deserialize with the field left
        ''' Nothing instead of failing. Every String field in the class carries it, but none of the
        ''' Integer, Double or Boolean fields do.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PWField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EintrittField As String
        
        ''' <summary>
        ''' Urlaub, RestUrlaub and RestUStd are Doubles with no rounding or range check anywhere in
        ''' the class, so fractional and negative values pass through as given.
        ''' </summary>
        Private UrlaubField As Double
        
        Private RestUrlaubField As Double
        
        Private RestUStdField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnredeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KategorieField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VornameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StraßeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PLZField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TelefonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobilField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EMailField As String
        
        ''' <summary>
        ''' AModell, PMod and ZMod close the wire order as Orders 17 to 19, and all three are
        ''' required on input.
        ''' </summary>
        Private AModellField As Integer
        
        Private PModField As Boolean
        
        Private ZModField As Boolean
        
        ''' <summary>
        ''' Browsable(False) hides this member from property grids. Unlike every other setter, it
        ''' raises no PropertyChanged, because replacing the extension data changes no data member.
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
        ''' Members without an Order are written first, sorted alphabetically, so ID then PW lead
        ''' the element, followed by Eintritt at Order 2. If the ID element is missing when reading,
        ''' the serializer throws a SerializationException instead of leaving 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Int32.Equals compares values, so setting 7 over a stored 7 leaves the field
                ' alone and raises nothing. Setting 8 stores it first and then notifies, so
                ' handlers read the new value.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=False omits the element entirely when the value is Nothing. An empty
        ''' string is not the default, so "" is still written and is read back as "" rather than
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property PW() As String
            Get
                Return Me.PWField
            End Get
            Set
                ' ReferenceEquals compares object identity, not text. Assigning a different String
                ' instance with the same characters counts as a change and raises the event.
                ' Assigning Nothing over Nothing, or the very same instance, raises nothing.
                If (Object.ReferenceEquals(Me.PWField, value) <> true) Then
                    Me.PWField = value
                    Me.RaisePropertyChanged("PW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order values need not be continuous. No member uses 1 here, and only the relative order
        ''' matters, so Eintritt follows the two unordered members directly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Eintritt() As String
            Get
                Return Me.EintrittField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EintrittField, value) <> true) Then
                    Me.EintrittField = value
                    Me.RaisePropertyChanged("Eintritt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required with Order 3, so a reply that omits Urlaub fails to deserialize even though all
        ''' the optional strings around it may be absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Urlaub() As Double
            Get
                Return Me.UrlaubField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so storing NaN twice notifies once. It
                ' also treats 0.0 and -0.0 as equal, so switching the sign of zero keeps the old
                ' value and raises nothing.
                If (Me.UrlaubField.Equals(value) <> true) Then
                    Me.UrlaubField = value
                    Me.RaisePropertyChanged("Urlaub")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property RestUrlaub() As Double
            Get
                Return Me.RestUrlaubField
            End Get
            Set
                ' Same comparison as Urlaub. A change from 12.5 to 12.50 is no change, because
                ' both parse to the same Double.
                If (Me.RestUrlaubField.Equals(value) <> true) Then
                    Me.RestUrlaubField = value
                    Me.RaisePropertyChanged("RestUrlaub")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property RestUStd() As Double
            Get
                Return Me.RestUStdField
            End Get
            Set
                ' RestUStd is required at Order 5. Its setter follows the same Double comparison,
                ' so only a numerically different value is stored and announced.
                If (Me.RestUStdField.Equals(value) <> true) Then
                    Me.RestUStdField = value
                    Me.RaisePropertyChanged("RestUStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The optional strings fill Orders 6 to 16 in declaration order, from Anrede through
        ''' EMail. Any of them may be missing from a message, and each then stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Anrede() As String
            Get
                Return Me.AnredeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnredeField, value) <> true) Then
                    Me.AnredeField = value
                    Me.RaisePropertyChanged("Anrede")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Kategorie() As String
            Get
                Return Me.KategorieField
            End Get
            Set
                ' Identity comparison again. Text read from two separate messages gives distinct
                ' instances, so reassigning an equal Kategorie after a reload still raises
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.KategorieField, value) <> true) Then
                    Me.KategorieField = value
                    Me.RaisePropertyChanged("Kategorie")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property Vorname() As String
            Get
                Return Me.VornameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VornameField, value) <> true) Then
                    Me.VornameField = value
                    Me.RaisePropertyChanged("Vorname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No Name is set on the DataMember, so the XML element is named exactly like the property,
        ''' including the ß character. An element spelled with "ss" instead is not matched and lands
        ''' in ExtensionData.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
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
        
        ''' <summary>
        ''' PLZ is kept as a String with no format check, so leading zeros survive and any text is
        ''' accepted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Telefon() As String
            Get
                Return Me.TelefonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TelefonField, value) <> true) Then
                    Me.TelefonField = value
                    Me.RaisePropertyChanged("Telefon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property Fax() As String
            Get
                Return Me.FaxField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FaxField, value) <> true) Then
                    Me.FaxField = value
                    Me.RaisePropertyChanged("Fax")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property Mobil() As String
            Get
                Return Me.MobilField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MobilField, value) <> true) Then
                    Me.MobilField = value
                    Me.RaisePropertyChanged("Mobil")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EMail is the last optional member at Order 16. Anything appended after it must use an
        ''' Order above 19 to keep the existing wire sequence unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Property EMail() As String
            Get
                Return Me.EMailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EMailField, value) <> true) Then
                    Me.EMailField = value
                    Me.RaisePropertyChanged("EMail")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A required Integer, so 0 is written explicitly rather than omitted, and a message
        ''' without it is rejected.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property AModell() As Integer
            Get
                Return Me.AModellField
            End Get
            Set
                If (Me.AModellField.Equals(value) <> true) Then
                    Me.AModellField = value
                    Me.RaisePropertyChanged("AModell")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean.Equals means only a real flip between True and False notifies. Because the
        ''' member is required with the default EmitDefaultValue, False is always written on output.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property PMod() As Boolean
            Get
                Return Me.PModField
            End Get
            Set
                If (Me.PModField.Equals(value) <> true) Then
                    Me.PModField = value
                    Me.RaisePropertyChanged("PMod")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property ZMod() As Boolean
            Get
                Return Me.ZModField
            End Get
            Set
                If (Me.ZModField.Equals(value) <> true) Then
                    Me.ZModField = value
                    Me.RaisePropertyChanged("ZMod")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously on whatever thread calls the setter, after the field has
        ''' already been updated.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every notifying setter, which passes its own property name as a literal
        ''' string. Renaming a property without changing that literal makes handlers receive a name
        ''' that no longer exists. RaiseEvent with no subscribers does nothing, so no check for
        ''' handlers is needed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="KoStI", [Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Partial Public Class KoStI
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same round-trip storage as in PersI, and equally excluded from the binary path by
        ''' NonSerialized.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All three KoStI fields are optional strings and none is required. An empty KoStI element
        ''' therefore deserializes successfully with Nr, Bezeich and Art all Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArtField As String
        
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
        ''' Nr has no Order, so it is written before Bezeich (Order 1) and Art (Order 2). It is
        ''' omitted entirely when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Nr() As String
            Get
                Return Me.NrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NrField, value) <> true) Then
                    Me.NrField = value
                    Me.RaisePropertyChanged("Nr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Bezeich() As String
            Get
                Return Me.BezeichField
            End Get
            Set
                ' An identity check, as with every String setter here. Assigning an equal but
                ' separately created text still notifies.
                If (Object.ReferenceEquals(Me.BezeichField, value) <> true) Then
                    Me.BezeichField = value
                    Me.RaisePropertyChanged("Bezeich")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Art() As String
            Get
                Return Me.ArtField
            End Get
            Set
                ' Art is the last KoStI member. A Nothing value produces no Art element at all,
                ' not an empty one.
                If (Object.ReferenceEquals(Me.ArtField, value) <> true) Then
                    Me.ArtField = value
                    Me.RaisePropertyChanged("Art")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as in PersI: the event is raised only after the setter has stored the new
        ''' value, and nothing happens when there are no subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Import_TagesAbweichung", [Namespace]:="http://www.timeservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Import_TagesAbweichung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps elements of incoming Import_TagesAbweichung messages that the contract does not
        ''' know, so they can be written back when the object is serialized again.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ID, PersNr and Stunden are required and unordered, so they are written first in
        ''' alphabetical order: ID, PersNr, Stunden.
        ''' </summary>
        Private IDField As Integer
        
        Private PersNrField As Integer
        
        Private StundenField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeginnField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EndeField As String
        
        ''' <summary>
        ''' A Date field starts as Date.MinValue. Because Tag is required and emits defaults, an
        ''' unset Tag is still sent with that minimum value.
        ''' </summary>
        Private TagField As Date
        
        ''' <summary>
        ''' The twelve B and E strings are optional and paired by digit, from Z1 to Z6. A missing
        ''' one stays Nothing after binary or XML reading.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Z6EField As String
        
        ''' <summary>
        ''' The six P fields are plain Integers without OptionalField. They default to 0 and are
        ''' required on the XML side.
        ''' </summary>
        Private Z1PField As Integer
        
        Private Z2PField As Integer
        
        Private Z3PField As Integer
        
        Private Z4PField As Integer
        
        Private Z5PField As Integer
        
        Private Z6PField As Integer
        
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
        ''' Required and written first. A message without ID throws on deserialization instead of
        ''' producing a record with ID 0.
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
        ''' PersNr is an Integer and is not validated here, so 0 or negative numbers are accepted as
        ''' given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stunden is independent of Beginn, Ende and the Z times. Nothing in this class derives it
        ''' from them or keeps it consistent with them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Beginn and Ende are strings at Orders 3 and 4, and the class does no time parsing. Any
        ''' text, including "", is carried as is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Beginn() As String
            Get
                Return Me.BeginnField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BeginnField, value) <> true) Then
                    Me.BeginnField = value
                    Me.RaisePropertyChanged("Beginn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Ende() As String
            Get
                Return Me.EndeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EndeField, value) <> true) Then
                    Me.EndeField = value
                    Me.RaisePropertyChanged("Ende")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required at Order 5, so Tag must be present even when every surrounding string is
        ''' omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Tag() As Date
            Get
                Return Me.TagField
            End Get
            Set
                ' DateTime.Equals compares ticks and ignores Kind. A value with the same ticks but
                ' a different Kind, such as Local against Utc, raises no event and leaves the old
                ' Kind stored.
                If (Me.TagField.Equals(value) <> true) Then
                    Me.TagField = value
                    Me.RaisePropertyChanged("Tag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The B and E members alternate over Orders 6 to 17, so the wire sequence is Z1B, Z1E,
        ''' Z2B, Z2E and so on up to Z6E.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Z1B() As String
            Get
                Return Me.Z1BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z1BField, value) <> true) Then
                    Me.Z1BField = value
                    Me.RaisePropertyChanged("Z1B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Z1E() As String
            Get
                Return Me.Z1EField
            End Get
            Set
                ' Identity comparison. Clearing Z1E to Nothing notifies once, and a later Nothing
                ' assignment does not notify again.
                If (Object.ReferenceEquals(Me.Z1EField, value) <> true) Then
                    Me.Z1EField = value
                    Me.RaisePropertyChanged("Z1E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property Z2B() As String
            Get
                Return Me.Z2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z2BField, value) <> true) Then
                    Me.Z2BField = value
                    Me.RaisePropertyChanged("Z2B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property Z2E() As String
            Get
                Return Me.Z2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z2EField, value) <> true) Then
                    Me.Z2EField = value
                    Me.RaisePropertyChanged("Z2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Z3B sits at Order 10, between Z2E (Order 9) and Z3E (Order 11). Reordering these
        ''' attributes changes the XML sequence that the other side expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Z3B() As String
            Get
                Return Me.Z3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z3BField, value) <> true) Then
                    Me.Z3BField = value
                    Me.RaisePropertyChanged("Z3B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property Z3E() As String
            Get
                Return Me.Z3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z3EField, value) <> true) Then
                    Me.Z3EField = value
                    Me.RaisePropertyChanged("Z3E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property Z4B() As String
            Get
                Return Me.Z4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z4BField, value) <> true) Then
                    Me.Z4BField = value
                    Me.RaisePropertyChanged("Z4B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Z4E() As String
            Get
                Return Me.Z4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z4EField, value) <> true) Then
                    Me.Z4EField = value
                    Me.RaisePropertyChanged("Z4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each optional Z string at Orders 14 to 17 is omitted from the XML when Nothing, so a
        ''' message may carry only some of the pairs.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property Z5B() As String
            Get
                Return Me.Z5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z5BField, value) <> true) Then
                    Me.Z5BField = value
                    Me.RaisePropertyChanged("Z5B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property Z5E() As String
            Get
                Return Me.Z5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z5EField, value) <> true) Then
                    Me.Z5EField = value
                    Me.RaisePropertyChanged("Z5E")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Property Z6B() As String
            Get
                Return Me.Z6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z6BField, value) <> true) Then
                    Me.Z6BField = value
                    Me.RaisePropertyChanged("Z6B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property Z6E() As String
            Get
                Return Me.Z6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Z6EField, value) <> true) Then
                    Me.Z6EField = value
                    Me.RaisePropertyChanged("Z6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' All six P members follow the twelve strings, at Orders 18 to 23. Unlike the strings they
        ''' are required, so a message missing Z6P fails even when Z6B and Z6E are absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property Z1P() As Integer
            Get
                Return Me.Z1PField
            End Get
            Set
                If (Me.Z1PField.Equals(value) <> true) Then
                    Me.Z1PField = value
                    Me.RaisePropertyChanged("Z1P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property Z2P() As Integer
            Get
                Return Me.Z2PField
            End Get
            Set
                If (Me.Z2PField.Equals(value) <> true) Then
                    Me.Z2PField = value
                    Me.RaisePropertyChanged("Z2P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property Z3P() As Integer
            Get
                Return Me.Z3PField
            End Get
            Set
                ' Integer comparison. Writing the current value, for example 3 over 3, is silently
                ' ignored.
                If (Me.Z3PField.Equals(value) <> true) Then
                    Me.Z3PField = value
                    Me.RaisePropertyChanged("Z3P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property Z4P() As Integer
            Get
                Return Me.Z4PField
            End Get
            Set
                If (Me.Z4PField.Equals(value) <> true) Then
                    Me.Z4PField = value
                    Me.RaisePropertyChanged("Z4P")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
        Public Property Z5P() As Integer
            Get
                Return Me.Z5PField
            End Get
            Set
                If (Me.Z5PField.Equals(value) <> true) Then
                    Me.Z5PField = value
                    Me.RaisePropertyChanged("Z5P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Z6P is the final member at Order 23. Any member added later needs a higher Order to stay
        ''' after it on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property Z6P() As Integer
            Get
                Return Me.Z6PField
            End Get
            Set
                If (Me.Z6PField.Equals(value) <> true) Then
                    Me.Z6PField = value
                    Me.RaisePropertyChanged("Z6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Any listener on this event sees every changed member of the record, including the times
        ''' and the P values, by property name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called from every data-member setter except ExtensionData, and only after the new value
        ''' is stored. Having no subscribers is harmless.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
