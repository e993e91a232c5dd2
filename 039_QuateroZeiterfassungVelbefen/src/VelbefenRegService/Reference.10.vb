' Defines four data contract types that the DataContractSerializer exchanges with a remote
' registration service under one shared XML namespace. Each private backing field has a public
' property whose setter stores a new value only when it differs from the current one and then
' raises PropertyChanged, so bound views refresh only on real changes. Each type also keeps an
' ExtensionDataObject, so elements that this contract does not declare survive a read, modify and
' write round trip. The classes share no state and need no call order. The wire layout is fixed
' entirely by the DataMember attributes (required flags, omission of null strings and element
' order), so editing those attributes changes what the service will accept.
Namespace VelbefenRegService
    
    ''' <summary>
    ''' A record keyed by ID and PersNr, with two optional strings and a Von/Bis date pair. Members
    ''' without an Order value are written first in alphabetical order (ID, PersNr, VNR), followed
    ''' by Kostenstelle (3), Von (4) and Bis (5) in ascending Order. The serializer expects incoming
    ''' elements in that same sequence, so renaming a member or changing its Order moves it on the
    ''' wire. DebuggerStepThrough makes the debugger step over these accessors rather than into
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="IAuftragsZeiten", [Namespace]:="http://www.zeitdienst.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class IAuftragsZeiten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any incoming elements that this contract does not declare, so they can be written
        ''' back on the next serialization. NonSerialized keeps it out of
        ''' SerializableAttribute-based binary serialization, so only data contract serialization
        ''' preserves that unknown data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-type fields start at 0 or Date.MinValue. Their members are marked IsRequired and
        ''' still emit default values, so these defaults are written to the message even if the
        ''' property is never set.
        ''' </summary>
        Private IDField As Integer
        
        Private PersNrField As Integer
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept an older stream that lacks this field,
        ''' in which case the field stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KostenstelleField As String
        
        ''' <summary>
        ''' Von and Bis are stored exactly as assigned, and nothing here checks that Von comes
        ''' before Bis.
        ''' </summary>
        Private VonField As Date
        
        Private BisField As Date
        
        ''' <summary>
        ''' Stores the value unconditionally and raises no PropertyChanged, so listeners are never
        ''' notified when the serializer fills this in. Browsable(false) hides it from property
        ''' grids and designers.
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
        ''' IsRequired makes deserialization throw a SerializationException when the ID element is
        ''' missing. In the setter, Integer.Equals compares by value: assigning 5 when the field
        ''' already holds 5 does nothing, while assigning 6 stores the value and raises "ID".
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
        ''' Required like ID and compared by value in the same way. It has no Order value, so
        ''' alphabetical sorting places it directly after ID on the wire.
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
        ''' EmitDefaultValue:=false drops this element from the output while the value is Nothing.
        ''' The setter uses ReferenceEquals: assigning a different String instance with the same
        ''' text still raises "VNR", and assigning Nothing when the field is already Nothing raises
        ''' nothing.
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
        ''' Order 3 places this element after the three unordered members. Like VNR, it is omitted
        ''' while Nothing and compared by reference in the setter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        ''' <summary>
        ''' DateTime.Equals compares only the tick count and ignores Kind. Assigning the same
        ''' instant with a different Kind therefore neither stores the new value nor raises "Von",
        ''' and the old Kind is kept.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Von() As Date
            Get
                Return Me.VonField
            End Get
            Set
                If (Me.VonField.Equals(value) <> true) Then
                    Me.VonField = value
                    Me.RaisePropertyChanged("Von")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required at Order 5, so it is always the last element. It follows the same tick-based
        ''' change check as Von.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Bis() As Date
            Get
                Return Me.BisField
            End Get
            Set
                If (Me.BisField.Equals(value) <> true) Then
                    Me.BisField = value
                    Me.RaisePropertyChanged("Bis")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from RaisePropertyChanged, which the setters call after a change has been
        ''' stored, so handlers that read the property already see the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived classes can signal their own properties through the same event.
        ''' RaiseEvent does nothing when no handler is attached. The name passed in must match the
        ''' property name exactly for data binding to pick up the change, so renaming a property
        ''' requires updating its string literal as well.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A set of seven integers and one Boolean. Every member is required and value-typed, so each
    ''' serialized instance carries all eight elements, and unset values are sent as 0 or False.
    ''' Wire order: ID and PersNr (unordered, alphabetical), then KWStart (2), KWEnde (3), AZMNr
    ''' (4), Jahr (5), Intervall (6) and Jaehrlich (7).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Import_WochenAbweichung", [Namespace]:="http://www.zeitdienst.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Import_WochenAbweichung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds undeclared incoming elements for round trips and is excluded from binary
        ''' serialization. This is the same arrangement as in the other three types.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        Private PersNrField As Integer
        
        ''' <summary>
        ''' KWStart, KWEnde, Jahr and Intervall are plain integers with no range check and no check
        ''' of how they relate to each other. Any value, including 0 or a negative number, is stored
        ''' and sent unchanged.
        ''' </summary>
        Private KWStartField As Integer
        
        Private KWEndeField As Integer
        
        Private AZMNrField As Integer
        
        Private JahrField As Integer
        
        Private IntervallField As Integer
        
        ''' <summary>
        ''' Defaults to False. Because the member is required and emits default values, False is
        ''' written even if the property is never assigned.
        ''' </summary>
        Private JaehrlichField As Boolean
        
        ''' <summary>
        ''' Set only by the serializer or by a caller copying extension data. No change check and no
        ''' event.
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
        ''' Order 2 is the first explicit Order here, so KWStart follows ID and PersNr directly. In
        ''' the setter, an equal integer leaves the field untouched and raises nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property KWStart() As Integer
            Get
                Return Me.KWStartField
            End Get
            Set
                If (Me.KWStartField.Equals(value) <> true) Then
                    Me.KWStartField = value
                    Me.RaisePropertyChanged("KWStart")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property KWEnde() As Integer
            Get
                Return Me.KWEndeField
            End Get
            Set
                If (Me.KWEndeField.Equals(value) <> true) Then
                    Me.KWEndeField = value
                    Me.RaisePropertyChanged("KWEnde")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required at Order 4. The value is carried as given and is not checked against anything
        ''' else here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property AZMNr() As Integer
            Get
                Return Me.AZMNrField
            End Get
            Set
                If (Me.AZMNrField.Equals(value) <> true) Then
                    Me.AZMNrField = value
                    Me.RaisePropertyChanged("AZMNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Jahr() As Integer
            Get
                Return Me.JahrField
            End Get
            Set
                If (Me.JahrField.Equals(value) <> true) Then
                    Me.JahrField = value
                    Me.RaisePropertyChanged("Jahr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required at Order 6. A value of 0 is indistinguishable from "never set" on the wire,
        ''' because both are emitted as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Intervall() As Integer
            Get
                Return Me.IntervallField
            End Get
            Set
                If (Me.IntervallField.Equals(value) <> true) Then
                    Me.IntervallField = value
                    Me.RaisePropertyChanged("Intervall")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean.Equals compares values, so assigning True twice raises "Jaehrlich" only the
        ''' first time.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Jaehrlich() As Boolean
            Get
                Return Me.JaehrlichField
            End Get
            Set
                If (Me.JaehrlichField.Equals(value) <> true) Then
                    Me.JaehrlichField = value
                    Me.RaisePropertyChanged("Jaehrlich")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Uses the same notification path as every other setter in this class, so subscribers see
        ''' one event per effective change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A record for a single day. It has required ID, PersNr, Stunden and Tag, optional Beginn and
    ''' Ende strings, six optional string pairs Z1B/Z1E through Z6B/Z6E, and six required integers
    ''' Z1P through Z6P. Wire order: ID, PersNr and Stunden (unordered, alphabetical), then Beginn
    ''' (3), Ende (4), Tag (5), the twelve strings in pairs from Order 6 to 17, and Z1P to Z6P from
    ''' Order 18 to 23.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Import_TagesAbweichung", [Namespace]:="http://www.zeitdienst.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Import_TagesAbweichung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        Private PersNrField As Integer
        
        ''' <summary>
        ''' Stored as a Double with no rounding or range check, so fractional values such as 7.5
        ''' pass through unchanged.
        ''' </summary>
        Private StundenField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeginnField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EndeField As String
        
        Private TagField As Date
        
        ''' <summary>
        ''' All twelve Z strings are optional for binary deserialization and are omitted from data
        ''' contract output while Nothing. A message can therefore carry any subset of the pairs,
        ''' and an unset pair leaves no trace.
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
        ''' Unlike the string pairs, these six integers are required. Each one is always emitted, as
        ''' 0 when never set, even if the matching B/E strings are omitted.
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
        ''' Double.Equals treats NaN as equal to NaN, unlike the = operator. Assigning NaN to a
        ''' field that already holds NaN raises nothing. Assigning -0.0 over 0.0 likewise counts as
        ''' no change.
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
        ''' Order 3 puts Beginn after the three unordered members. It is omitted while Nothing and
        ''' compared by reference in the setter.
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
        ''' Required at Order 5, between Ende and Z1B. The change check compares ticks only, so a
        ''' different Kind for the same instant is ignored.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Tag() As Date
            Get
                Return Me.TagField
            End Get
            Set
                If (Me.TagField.Equals(value) <> true) Then
                    Me.TagField = value
                    Me.RaisePropertyChanged("Tag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 6 to 17 run in B/E pairs: Z1B 6, Z1E 7, Z2B 8, and so on up to Z6E 17. Inserting
        ''' a new pair requires renumbering everything after it, including Z1P to Z6P.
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
                If (Object.ReferenceEquals(Me.Z1EField, value) <> true) Then
                    Me.Z1EField = value
                    Me.RaisePropertyChanged("Z1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as Z1B. A new String instance with equal text still counts as a change.
        ''' </summary>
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
        
        ''' <summary>
        ''' Order 12 starts the fourth pair. The same omission and reference-comparison rules apply.
        ''' </summary>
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
        
        ''' <summary>
        ''' Order 16 starts the last pair. Z6E at 17 is the final string element before the
        ''' integers.
        ''' </summary>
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
        ''' Order 18 is the first of the six required integers. They keep the same 1 to 6 numbering
        ''' as the string pairs.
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
        ''' Order 23 makes Z6P the last element of the contract.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A small record with three optional strings, an integer ID and a required date. Here ID is
    ''' not the first element: Bezeichnung and Kennzeichen have no Order value and come first
    ''' alphabetically, followed by Erinnerung (2), ID (3) and LTUV (4).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="KFZ", [Namespace]:="http://www.zeitdienst.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class KFZ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All three strings are optional for binary deserialization and omitted from data contract
        ''' output while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KennzeichenField As String
        
        ''' <summary>
        ''' Kept as a string with no parsing or date conversion, independent of LTUV.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErinnerungField As String
        
        Private IDField As Integer
        
        ''' <summary>
        ''' Required and value-typed, so it defaults to Date.MinValue and is still written when
        ''' never set.
        ''' </summary>
        Private LTUVField As Date
        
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
        ''' Has no Order value, so it is sorted alphabetically with Kennzeichen and written first.
        ''' The setter compares by reference.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Kennzeichen() As String
            Get
                Return Me.KennzeichenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KennzeichenField, value) <> true) Then
                    Me.KennzeichenField = value
                    Me.RaisePropertyChanged("Kennzeichen")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places this element after the two unordered strings and before ID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Erinnerung() As String
            Get
                Return Me.ErinnerungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErinnerungField, value) <> true) Then
                    Me.ErinnerungField = value
                    Me.RaisePropertyChanged("Erinnerung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Still required, even though it is serialized after optional members. A message without
        ''' an ID element fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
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
        ''' Order 4 makes LTUV the final element. The change check compares ticks only and ignores
        ''' Kind.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property LTUV() As Date
            Get
                Return Me.LTUVField
            End Get
            Set
                If (Me.LTUVField.Equals(value) <> true) Then
                    Me.LTUVField = value
                    Me.RaisePropertyChanged("LTUV")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The sole raiser of PropertyChanged for KFZ, called by every setter except ExtensionData.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
