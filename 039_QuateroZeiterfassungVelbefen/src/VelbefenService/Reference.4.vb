' Defines two data contracts, Benutzer and Tag. DataContractSerializer writes their public
' properties to XML and reads them back, using fixed contract names and a shared contract
' namespace. Each property wraps a private backing field. Its setter stores a new value only when
' it differs from the current one, then raises PropertyChanged with the property's name, so
' listeners see every accepted change. On the wire, unordered members come first in alphabetical
' order and the rest follow their Order values; members marked IsRequired must be present when
' reading. Elements the serializer cannot map are kept in ExtensionData and written out again on
' the next serialization. Both classes are also marked Serializable, so formatter-based
' persistence works on the backing fields rather than on the properties.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' The contract name and namespace in this attribute, not the VB class name, identify the type
    ''' in XML: renaming the class leaves the wire format alone, while editing either attribute
    ''' argument makes existing XML stop matching. DebuggerStepThrough makes the debugger step over
    ''' these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Benutzer", [Namespace]:="http://zeitportal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Benutzer
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives elements the serializer met but could not map to any member below, so writing
        ''' the object again reproduces them. NonSerialized keeps it out of formatter-based
        ''' persistence, where such content is therefore not carried.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-type fields like this start at their defaults (0, False, Date.MinValue, 0.0) until
        ''' a setter or the serializer assigns them. Their DataMember attributes leave
        ''' EmitDefaultValue at True, so they are always written, even while still at the default.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this
        ''' field, leaving it Nothing instead of failing; the XML contract is governed only by the
        ''' DataMember attributes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PWField As String
        
        Private AktivField As Boolean
        
        ''' <summary>
        ''' DataContractSerializer writes a Date as a date-time string whose time-zone suffix
        ''' depends on the value's Kind: Utc gets a zone marker, Local gets an offset, and
        ''' Unspecified gets none.
        ''' </summary>
        Private EintrittField As Date
        
        Private UrlaubField As Double
        
        Private RestUrlaubField As Double
        
        Private RestUStdField As Double
        
        Private ColorField As Integer
        
        Private OnlineField As Boolean
        
        Private ProfilField As Integer
        
        Private StdPMField As Double
        
        Private IsMontagField As Boolean
        
        Private IsDienstagField As Boolean
        
        Private IsMittwochField As Boolean
        
        Private IsDonnerstagField As Boolean
        
        Private IsFreitagField As Boolean
        
        Private IsSamstagField As Boolean
        
        Private IsSonntagField As Boolean
        
        Private InTPField As Boolean
        
        ''' <summary>
        ''' The serializer fills this while reading and replays it while writing. Browsable(False)
        ''' hides it from property grids and designers. Unlike the other setters, this one has no
        ''' change check and raises no PropertyChanged, so listeners are not told when extension
        ''' data is replaced.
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
        ''' IsRequired makes reading throw a SerializationException when the ID element is missing.
        ''' With no Order given, ID, Name and PW are written first, sorted alphabetically, ahead of
        ''' every numbered member; the numbered members below start at 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer.Equals compares values, so setting 5 while the field already holds 5
                ' returns without storing or raising anything.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue False leaves the element out entirely while the string is Nothing.
        ''' Because the member is not required, a missing Name on reading simply leaves Nothing in
        ''' place. An empty string is not the default and is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' ReferenceEquals tests identity, not content. Assigning an equal but separate
                ' string instance, for example one built by concatenation, stores it and raises
                ' PropertyChanged again, while assigning Nothing over Nothing does neither.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same rules as Name: optional, omitted while Nothing, and third among the
        ''' unordered members because P sorts after N.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property PW() As String
            Get
                Return Me.PWField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PWField, value) <> true) Then
                    Me.PWField = value
                    Me.RaisePropertyChanged("PW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' From here on, Order fixes the element sequence. The serializer expects elements in that
        ''' sequence, so an incoming element out of place is not matched to its member, and a
        ''' required member left unmatched makes the read fail.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Aktiv() As Boolean
            Get
                Return Me.AktivField
            End Get
            Set
                If (Me.AktivField.Equals(value) <> true) Then
                    Me.AktivField = value
                    Me.RaisePropertyChanged("Aktiv")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Eintritt() As Date
            Get
                Return Me.EintrittField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. Assigning the same ticks with
                ' a different Kind (Utc instead of Local) therefore counts as no change: the old
                ' Kind stays stored and no event is raised.
                If (Me.EintrittField.Equals(value) <> true) Then
                    Me.EintrittField = value
                    Me.RaisePropertyChanged("Eintritt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Urlaub() As Double
            Get
                Return Me.UrlaubField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so assigning
                ' NaN over NaN, or -0.0 over 0.0, changes nothing. Otherwise any difference
                ' counts: 0.1 + 0.2 replacing 0.3 raises an event because the two doubles differ.
                If (Me.UrlaubField.Equals(value) <> true) Then
                    Me.UrlaubField = value
                    Me.RaisePropertyChanged("Urlaub")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RestUrlaub and RestUStd are stored exactly as assigned or received; nothing in this
        ''' class relates them to Urlaub or recomputes them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property RestUrlaub() As Double
            Get
                Return Me.RestUrlaubField
            End Get
            Set
                If (Me.RestUrlaubField.Equals(value) <> true) Then
                    Me.RestUrlaubField = value
                    Me.RaisePropertyChanged("RestUrlaub")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property RestUStd() As Double
            Get
                Return Me.RestUStdField
            End Get
            Set
                If (Me.RestUStdField.Equals(value) <> true) Then
                    Me.RestUStdField = value
                    Me.RaisePropertyChanged("RestUStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Color is a plain Integer; no conversion to or from any color type happens here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Color() As Integer
            Get
                Return Me.ColorField
            End Get
            Set
                If (Me.ColorField.Equals(value) <> true) Then
                    Me.ColorField = value
                    Me.RaisePropertyChanged("Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 3 to 19 are each used once in this class. A new member given an existing number
        ''' would tie, and tied members fall back to alphabetical order among themselves, which can
        ''' shift existing elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Online() As Boolean
            Get
                Return Me.OnlineField
            End Get
            Set
                If (Me.OnlineField.Equals(value) <> true) Then
                    Me.OnlineField = value
                    Me.RaisePropertyChanged("Online")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Profil() As Integer
            Get
                Return Me.ProfilField
            End Get
            Set
                If (Me.ProfilField.Equals(value) <> true) Then
                    Me.ProfilField = value
                    Me.RaisePropertyChanged("Profil")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' StdPM is a required Double with no range check, so negative or fractional values pass
        ''' through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property StdPM() As Double
            Get
                Return Me.StdPMField
            End Get
            Set
                If (Me.StdPMField.Equals(value) <> true) Then
                    Me.StdPMField = value
                    Me.RaisePropertyChanged("StdPM")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The seven weekday flags IsMontag through IsSonntag are independent Booleans at Orders 12
        ''' to 18. Nothing here enforces any combination, so all seven may be False or all True at
        ''' once.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property IsMontag() As Boolean
            Get
                Return Me.IsMontagField
            End Get
            Set
                If (Me.IsMontagField.Equals(value) <> true) Then
                    Me.IsMontagField = value
                    Me.RaisePropertyChanged("IsMontag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property IsDienstag() As Boolean
            Get
                Return Me.IsDienstagField
            End Get
            Set
                If (Me.IsDienstagField.Equals(value) <> true) Then
                    Me.IsDienstagField = value
                    Me.RaisePropertyChanged("IsDienstag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property IsMittwoch() As Boolean
            Get
                Return Me.IsMittwochField
            End Get
            Set
                If (Me.IsMittwochField.Equals(value) <> true) Then
                    Me.IsMittwochField = value
                    Me.RaisePropertyChanged("IsMittwoch")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property IsDonnerstag() As Boolean
            Get
                Return Me.IsDonnerstagField
            End Get
            Set
                If (Me.IsDonnerstagField.Equals(value) <> true) Then
                    Me.IsDonnerstagField = value
                    Me.RaisePropertyChanged("IsDonnerstag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property IsFreitag() As Boolean
            Get
                Return Me.IsFreitagField
            End Get
            Set
                If (Me.IsFreitagField.Equals(value) <> true) Then
                    Me.IsFreitagField = value
                    Me.RaisePropertyChanged("IsFreitag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property IsSamstag() As Boolean
            Get
                Return Me.IsSamstagField
            End Get
            Set
                If (Me.IsSamstagField.Equals(value) <> true) Then
                    Me.IsSamstagField = value
                    Me.RaisePropertyChanged("IsSamstag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property IsSonntag() As Boolean
            Get
                Return Me.IsSonntagField
            End Get
            Set
                If (Me.IsSonntagField.Equals(value) <> true) Then
                    Me.IsSonntagField = value
                    Me.RaisePropertyChanged("IsSonntag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With the highest Order (19), InTP is the last element written for Benutzer. A new member
        ''' needs a number above 19 to be appended without moving existing elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property InTP() As Boolean
            Get
                Return Me.InTPField
            End Get
            Set
                If (Me.InTPField.Equals(value) <> true) Then
                    Me.InTPField = value
                    Me.RaisePropertyChanged("InTP")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RaiseEvent with no subscribers does nothing, so setters cost only the comparison when
        ''' nobody listens.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Runs after the backing field is updated, synchronously on the setter's thread, so
        ''' handlers reading the property see the new value. Listeners such as data bindings look
        ''' properties up by this string, so renaming a property without changing its literal
        ''' silently stops their updates.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same contract scheme as Benutzer, under the contract name Tag in the same namespace. The two
    ''' classes share no base class or code, so any change to the common pattern has to be made in
    ''' both.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Tag", [Namespace]:="http://zeitportal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Tag
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' As in Benutzer, unmapped XML content lands here and is excluded from formatter
        ''' persistence.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private StundenField As Double
        
        Private UeberStdField As Double
        
        Private UrlaubField As Double
        
        Private KrankField As Double
        
        Private PauseField As Double
        
        Private ZeitausglField As Double
        
        Private FahrtzeitField As Double
        
        Private SummeField As Double
        
        Private DatumField As Date
        
        ''' <summary>
        ''' Every String field in Tag carries OptionalField, and every String member's DataMember
        ''' uses EmitDefaultValue False. Every non-String member is IsRequired.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorgangsNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TageField As String
        
        ''' <summary>
        ''' Von and Bis are held as free-form strings, not Date values; nothing here parses them or
        ''' checks them against Datum.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BisField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KostenstelleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BemerkungField As String
        
        Private ProzentField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AusloeseField As String
        
        ''' <summary>
        ''' PersNr and ID are separate Integers; nothing in these classes links either one to
        ''' Benutzer.ID.
        ''' </summary>
        Private PersNrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AdresseField As String
        
        Private IDField As Integer
        
        Private ExportField As Boolean
        
        Private AufgezeichnetField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RAdresseField As String
        
        ''' <summary>
        ''' Laenge and Breite are required Doubles with no range checks; each setter changes only
        ''' its own field.
        ''' </summary>
        Private LaengeField As Double
        
        Private BreiteField As Double
        
        Private IsAbgerechnetField As Boolean
        
        Private AWField As Double
        
        Private ManAZField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZeitBezeichnungField As String
        
        ''' <summary>
        ''' As in Benutzer, assignment bypasses the change check and raises no event.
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
        ''' The unordered members come first in ordinal alphabetical order: Stunden, then UeberStd
        ''' ("Ue" sorts before "Ur"), then Urlaub, followed by Krank at Order 3.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property UeberStd() As Double
            Get
                Return Me.UeberStdField
            End Get
            Set
                If (Me.UeberStdField.Equals(value) <> true) Then
                    Me.UeberStdField = value
                    Me.RaisePropertyChanged("UeberStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Urlaub() As Double
            Get
                Return Me.UrlaubField
            End Get
            Set
                If (Me.UrlaubField.Equals(value) <> true) Then
                    Me.UrlaubField = value
                    Me.RaisePropertyChanged("Urlaub")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Krank() As Double
            Get
                Return Me.KrankField
            End Get
            Set
                If (Me.KrankField.Equals(value) <> true) Then
                    Me.KrankField = value
                    Me.RaisePropertyChanged("Krank")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Pause() As Double
            Get
                Return Me.PauseField
            End Get
            Set
                If (Me.PauseField.Equals(value) <> true) Then
                    Me.PauseField = value
                    Me.RaisePropertyChanged("Pause")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Zeitausgl() As Double
            Get
                Return Me.ZeitausglField
            End Get
            Set
                If (Me.ZeitausglField.Equals(value) <> true) Then
                    Me.ZeitausglField = value
                    Me.RaisePropertyChanged("Zeitausgl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Fahrtzeit() As Double
            Get
                Return Me.FahrtzeitField
            End Get
            Set
                If (Me.FahrtzeitField.Equals(value) <> true) Then
                    Me.FahrtzeitField = value
                    Me.RaisePropertyChanged("Fahrtzeit")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Summe is stored as set. This class does not compute it from Stunden, UeberStd, Pause or
        ''' the other hour members, so any consistency with them depends on whoever assigns it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Summe() As Double
            Get
                Return Me.SummeField
            End Get
            Set
                If (Me.SummeField.Equals(value) <> true) Then
                    Me.SummeField = value
                    Me.RaisePropertyChanged("Summe")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Datum and Aufgezeichnet are required, so reading a Tag without either element fails
        ''' rather than defaulting. A Tag built in code still writes Date.MinValue for a date never
        ''' assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        ''' String members from Order 9 onward may be absent on reading and then stay Nothing, while
        ''' a present but empty element yields an empty string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property VorgangsNr() As String
            Get
                Return Me.VorgangsNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VorgangsNrField, value) <> true) Then
                    Me.VorgangsNrField = value
                    Me.RaisePropertyChanged("VorgangsNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set
                ' The identity check means that assigning the current instance back is ignored,
                ' but a separate copy with identical text still raises PropertyChanged for
                ' Bezeichnung.
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Tage is a String, unlike the Double day and hour members above; no parsing happens in
        ''' this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property Tage() As String
            Get
                Return Me.TageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TageField, value) <> true) Then
                    Me.TageField = value
                    Me.RaisePropertyChanged("Tage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Bis() As String
            Get
                Return Me.BisField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BisField, value) <> true) Then
                    Me.BisField = value
                    Me.RaisePropertyChanged("Bis")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property Kostenstelle() As String
            Get
                Return Me.KostenstelleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KostenstelleField, value) <> true) Then
                    Me.KostenstelleField = value
                    Me.RaisePropertyChanged("Kostenstelle")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property Bemerkung() As String
            Get
                Return Me.BemerkungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BemerkungField, value) <> true) Then
                    Me.BemerkungField = value
                    Me.RaisePropertyChanged("Bemerkung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Prozent is an Integer with no range check, so values below 0 or above 100 are stored and
        ''' serialized as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Prozent() As Integer
            Get
                Return Me.ProzentField
            End Get
            Set
                If (Me.ProzentField.Equals(value) <> true) Then
                    Me.ProzentField = value
                    Me.RaisePropertyChanged("Prozent")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property Ausloese() As String
            Get
                Return Me.AusloeseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AusloeseField, value) <> true) Then
                    Me.AusloeseField = value
                    Me.RaisePropertyChanged("Ausloese")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like every value member of Tag, PersNr is always written, so a Tag whose PersNr was
        ''' never assigned sends 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property Adresse() As String
            Get
                Return Me.AdresseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AdresseField, value) <> true) Then
                    Me.AdresseField = value
                    Me.RaisePropertyChanged("Adresse")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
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
        ''' Export and IsAbgerechnet are independent flags; setting either leaves every other member
        ''' of Tag untouched.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property Export() As Boolean
            Get
                Return Me.ExportField
            End Get
            Set
                If (Me.ExportField.Equals(value) <> true) Then
                    Me.ExportField = value
                    Me.RaisePropertyChanged("Export")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
        Public Property Aufgezeichnet() As Date
            Get
                Return Me.AufgezeichnetField
            End Get
            Set
                If (Me.AufgezeichnetField.Equals(value) <> true) Then
                    Me.AufgezeichnetField = value
                    Me.RaisePropertyChanged("Aufgezeichnet")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RAdresse (Order 23) and Adresse (Order 19) are separate strings; neither setter reads or
        ''' changes the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public Property RAdresse() As String
            Get
                Return Me.RAdresseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RAdresseField, value) <> true) Then
                    Me.RAdresseField = value
                    Me.RaisePropertyChanged("RAdresse")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property Laenge() As Double
            Get
                Return Me.LaengeField
            End Get
            Set
                If (Me.LaengeField.Equals(value) <> true) Then
                    Me.LaengeField = value
                    Me.RaisePropertyChanged("Laenge")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property Breite() As Double
            Get
                Return Me.BreiteField
            End Get
            Set
                If (Me.BreiteField.Equals(value) <> true) Then
                    Me.BreiteField = value
                    Me.RaisePropertyChanged("Breite")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property IsAbgerechnet() As Boolean
            Get
                Return Me.IsAbgerechnetField
            End Get
            Set
                If (Me.IsAbgerechnetField.Equals(value) <> true) Then
                    Me.IsAbgerechnetField = value
                    Me.RaisePropertyChanged("IsAbgerechnet")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AW and ManAZ are required Doubles at Orders 27 and 28. As with every Double here, NaN or
        ''' infinity is written and read back like any other value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property AW() As Double
            Get
                Return Me.AWField
            End Get
            Set
                If (Me.AWField.Equals(value) <> true) Then
                    Me.AWField = value
                    Me.RaisePropertyChanged("AW")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
        Public Property ManAZ() As Double
            Get
                Return Me.ManAZField
            End Get
            Set
                If (Me.ManAZField.Equals(value) <> true) Then
                    Me.ManAZField = value
                    Me.RaisePropertyChanged("ManAZ")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ZeitBezeichnung holds the highest Order (29) and is written last; a new member needs an
        ''' Order above 29 to be appended without moving existing elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public Property ZeitBezeichnung() As String
            Get
                Return Me.ZeitBezeichnungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZeitBezeichnungField, value) <> true) Then
                    Me.ZeitBezeichnungField = value
                    Me.RaisePropertyChanged("ZeitBezeichnung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' As in Benutzer, raising with no subscribers is a no-op.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Handlers run in subscription order on the setter's thread. An exception thrown by a
        ''' handler propagates out of the property setter after the field has already changed, and
        ''' later handlers do not run.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
