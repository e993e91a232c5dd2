' Declares three serializable record types, Benutzer, Tag and Aufgabe, which share one data
' contract namespace and are exchanged through data contract serialization as flat sets of
' numbers, flags, dates and strings. Every type follows the same pattern. Each member has a
' private backing field and a public property whose setter stores a value only when it differs
' from the current one, then raises PropertyChanged with that property's name. An ExtensionData
' slot keeps elements the type does not recognise, so they survive a read-then-write round trip.
' The DataMember attributes fix which members must be present, whether null strings are written
' and the order of elements, while no member computes, checks or depends on another.
Option Strict On
Option Explicit On


Namespace VelbefenRegService
    
    ''' <summary>
    ''' The contract name and namespace given here decide the XML identity of a Benutzer, so a
    ''' reader must use the identical pair to map the elements back onto this type. Serializable
    ''' also opens the type to field-based binary serialization, which is where the NonSerialized
    ''' and OptionalField markers below take effect. DebuggerStepThrough makes the debugger step
    ''' over these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Benutzer", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Benutzer
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from binary serialization. It only holds unknown elements collected during data
        ''' contract deserialization, which the serializer reaches through the ExtensionData
        ''' property rather than this field directly.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing fields are read and written only by their properties here. Writing a field
        ''' directly bypasses the change check and PropertyChanged, so bound listeners would miss
        ''' the update.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this string field still deserialize,
        ''' leaving the field Nothing. The value-type fields of this class carry no such marker.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PWField As String
        
        Private AktivField As Boolean
        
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
        ''' Browsable(False) hides this from property grids. The data contract serializer fills it
        ''' with elements it cannot map to a member and writes them back out when serializing, so
        ''' replacing or clearing it drops that unknown data. Unlike the other setters, this one
        ''' raises no PropertyChanged.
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
        ''' IsRequired makes deserialization throw when the ID element is missing. Members without
        ''' an Order are written first and sorted alphabetically, so a Benutzer goes out as ID,
        ''' Name, PW, then Aktiv (Order 3) through InTP (Order 19). Renaming a member or changing an
        ''' Order changes that sequence on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer Equals compares values, so reassigning the current ID does nothing.
                ' Going from 5 to 5 raises nothing, while going from 5 to 6 updates the field and
                ' raises exactly one PropertyChanged("ID").
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue False leaves the Name element out of the output while the field is
        ''' Nothing. Because Name is not required, a reader that finds no Name element simply keeps
        ''' the field Nothing, so an absent element and a null value look the same after a round
        ''' trip.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' ReferenceEquals compares string instances, not their text. Assigning a second
                ' string object holding the same characters, say a freshly built "abc" over a
                ' stored "abc", still replaces the field and raises PropertyChanged. Reassigning
                ' the identical instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PW is handled exactly like Name: stored as given, left out of the output while Nothing,
        ''' and replaced whenever a different string instance is assigned.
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
        ''' Order 3 places Aktiv directly after the three unordered members. Order values need
        ''' neither start at zero nor be contiguous; only their relative size matters, and equal
        ''' values are broken alphabetically.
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
        
        ''' <summary>
        ''' Date Equals compares ticks only and ignores Kind. A value with the same ticks but a
        ''' different Kind, such as a Utc value assigned over a Local one, counts as unchanged: the
        ''' old Kind stays in the field and no event is raised.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Eintritt() As Date
            Get
                Return Me.EintrittField
            End Get
            Set
                If (Me.EintrittField.Equals(value) <> true) Then
                    Me.EintrittField = value
                    Me.RaisePropertyChanged("Eintritt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Double Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Repeating NaN
        ''' therefore raises nothing, and -0.0 never replaces a stored 0.0. Any other difference,
        ''' even 25.0 to 25.000001, stores the new value and raises the event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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
        
        ''' <summary>
        ''' Nothing here links RestUrlaub to Urlaub or to any other member. Each is stored and
        ''' serialized on its own, so changing one leaves the other untouched.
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
        ''' Color is a plain Integer with no range check. Any assigned value, negative ones
        ''' included, is stored and serialized unchanged.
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
        ''' IsMontag through IsSonntag (Order 12 to 18) are seven independent Boolean members. Each
        ''' is required on read and raises its own event, and no combination is enforced, so all
        ''' False and all True are both accepted.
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
        ''' InTP carries the highest Order, 19, so it is the last element written for a Benutzer.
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
        ''' Handlers receive the instance as sender and the property name as text. They run
        ''' synchronously inside the setter after the field has already been updated, so a handler
        ''' that reads the property gets the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work the same before
        ''' anyone subscribes. An exception from a handler leaves the setter with the new value
        ''' already stored. The name strings passed by the setters must match the property names
        ''' exactly, because listeners bind by name. Being Protected, this lets a derived class
        ''' announce its own properties through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Tag uses the same pattern as Benutzer under the same contract namespace with its own
    ''' contract name. It holds Double amounts, two dates, integers, flags and strings, each kept
    ''' exactly as assigned.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Tag", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Tag
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' As in Benutzer, this keeps unrecognised elements for round trips and is left out of
        ''' binary serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The Double fields start at 0.0 on a fresh instance. Because their members are all
        ''' required on read, a deserialized Tag always takes every one of them from the stream
        ''' rather than keeping a default.
        ''' </summary>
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
        ''' All string fields of Tag carry OptionalField, so a binary stream lacking any of them
        ''' still loads and leaves the missing ones Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorgangsNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BisField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KostenstelleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BemerkungField As String
        
        ''' <summary>
        ''' ProzentField is an unbounded Integer: 150 or -10 is stored as readily as 50.
        ''' </summary>
        Private ProzentField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AusloeseField As String
        
        Private PersNrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AdresseField As String
        
        Private IDField As Integer
        
        Private ExportField As Boolean
        
        Private AufgezeichnetField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RAdresseField As String
        
        Private LaengeField As Double
        
        Private BreiteField As Double
        
        Private IsAbgerechnetField As Boolean
        
        Private AWField As Double
        
        Private ManAZField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZeitBezeichnungField As String
        
        ''' <summary>
        ''' Elements in an incoming Tag that match none of the members below end up here and are
        ''' written back on the next serialization.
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
        ''' Stunden, UeberStd and Urlaub carry no Order, so they are written first in alphabetical
        ''' order: Stunden, UeberStd, Urlaub. Krank follows at Order 3, and the rest continue up to
        ''' ZeitBezeichnung at Order 29.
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
        
        ''' <summary>
        ''' Pause is an ordinary stored Double. Nothing here subtracts it from Stunden or Summe, and
        ''' no sign or range is checked.
        ''' </summary>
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
        ''' Summe is its own stored value. Setting Stunden, UeberStd, Pause or any other member
        ''' never updates it, and assigning Summe never alters them, so a caller that changes the
        ''' parts must also set Summe if the two are meant to agree.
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
        ''' Datum shares the Kind caveat of Benutzer.Eintritt: only ticks are compared, so a changed
        ''' Kind alone is neither stored nor announced.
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
        ''' VorgangsNr is optional on the wire. It is omitted while Nothing and replaced by instance
        ''' comparison, so the same text in a new string object still raises PropertyChanged.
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
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Von and Bis are strings, not dates, so nothing parses them or compares one with the
        ''' other. Any text is stored and written exactly as given.
        ''' </summary>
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
        ''' Prozent is required on read, but its value is not limited to any range here.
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
        ''' PersNr is a required Integer. A new instance holds 0 until it is assigned, and 0 is
        ''' serialized like any other value.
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
        
        ''' <summary>
        ''' In Tag, ID has Order 20, so it is written after Adresse near the end, unlike Benutzer's
        ''' ID, which is written first.
        ''' </summary>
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
        
        ''' <summary>
        ''' Aufgezeichnet is a second Date, independent of Datum. Neither is checked against the
        ''' other.
        ''' </summary>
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
        
        ''' <summary>
        ''' Laenge and Breite are required Doubles, and 0.0 is written like any other value. An
        ''' instance whose pair was never assigned is therefore indistinguishable on the wire from
        ''' one assigned 0.0.
        ''' </summary>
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
        
        ''' <summary>
        ''' IsAbgerechnet starts False on a new instance and is always written, because Boolean
        ''' members have no omitted default here.
        ''' </summary>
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
        ''' ZeitBezeichnung has Order 29, the highest in Tag. When it is not Nothing, it is the last
        ''' element written.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This raises PropertyChanged for Tag's properties in the same way as the Benutzer
        ''' version; a call with no subscribers has no effect.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Aufgabe is the smallest of the three contracts and follows the same pattern under the shared
    ''' namespace, with its own contract name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Aufgabe", [Namespace]:="http://www.zeitportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Aufgabe
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' IDField and StatusField have no OptionalField marker, unlike the string fields below.
        ''' </summary>
        Private IDField As Integer
        
        Private StatusField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeschreibungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FuerField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        Private DatumField As Date
        
        ''' <summary>
        ''' StatusStrField is a separate string and is not derived from StatusField.
        ''' </summary>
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
        ''' ID and Status carry no Order, so they come first in alphabetical order (ID, Status).
        ''' Beschreibung (Order 2), Fuer, Von, Datum and StatusStr (Order 6) follow.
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
        ''' Status and StatusStr are separate members. Setting one never changes the other, and each
        ''' raises only its own PropertyChanged, so a listener showing StatusStr sees no update when
        ''' only Status changes.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Beschreibung() As String
            Get
                Return Me.BeschreibungField
            End Get
            Set
                ' Instance comparison applies here as well: new string objects with unchanged text
                ' still replace the field and notify listeners.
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
        ''' Datum is required, so an Aufgabe read from a stream without a Datum element fails to
        ''' deserialize rather than defaulting.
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
        ''' StatusStr is written last and is omitted entirely while Nothing.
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
        
        ''' <summary>
        ''' This is Aufgabe's own copy of the notification helper. It passes the property name
        ''' unchanged to every subscriber, synchronously, on the thread that ran the setter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
