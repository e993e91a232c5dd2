' Defines three data contracts, Einstellungen, Fahrtkosten and Feiertag, whose instances are
' turned into XML and back by the DataContractSerializer. SerializableAttribute also lets the
' binary formatter serialize them. Each class keeps plain private fields behind public properties.
' A setter stores a value only when it differs from the current one, then raises PropertyChanged
' with the property's own name, so bound views refresh only on real changes. Each class also holds
' an ExtensionDataObject, so elements received in XML but not declared here survive a read
' followed by a write. No class validates its values or relates one member to another; each keeps
' exactly what was assigned or received.
Namespace VelbefenRegService
    
    ''' <summary>
    ''' Einstellungen is a flat record of an Integer ID, nineteen optional strings S1 to S19 and
    ''' twenty-eight required booleans B1 to B28, written in that order. Name and Namespace in the
    ''' DataContract attribute fix the contract name on the wire, so renaming the class leaves the
    ''' XML alone. Each DataMember takes its element name from its property name, so renaming a
    ''' property does change the XML. DebuggerStepThrough makes the debugger step over these
    ''' accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Einstellungen", [Namespace]:="http://www.registrierung.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Einstellungen
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Used only by the DataContractSerializer. NonSerialized keeps it out of binary formatter
        ''' output, so after a binary round trip it is Nothing and any unknown XML elements it held
        ''' are lost.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to 0, so an Einstellungen whose ID was never assigned cannot be told apart from
        ''' one with ID 0.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField, here and on S2Field to S19Field, lets the binary formatter read a stream
        ''' that lacks the field and leave it Nothing, instead of treating the gap as an error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S4Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S5Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S6Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S7Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S8Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S9Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S10Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S11Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S12Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S13Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S14Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S15Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S16Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S17Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S18Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S19Field As String
        
        ''' <summary>
        ''' The twenty-eight Boolean fields default to False. Their members are IsRequired, so every
        ''' one must appear in incoming XML, and False here after reading XML means False was
        ''' actually sent.
        ''' </summary>
        Private B1Field As Boolean
        
        Private B2Field As Boolean
        
        Private B3Field As Boolean
        
        Private B4Field As Boolean
        
        Private B5Field As Boolean
        
        Private B6Field As Boolean
        
        Private B7Field As Boolean
        
        Private B8Field As Boolean
        
        Private B9Field As Boolean
        
        Private B10Field As Boolean
        
        Private B11Field As Boolean
        
        Private B12Field As Boolean
        
        Private B13Field As Boolean
        
        Private B14Field As Boolean
        
        Private B15Field As Boolean
        
        Private B16Field As Boolean
        
        Private B17Field As Boolean
        
        Private B18Field As Boolean
        
        Private B19Field As Boolean
        
        Private B20Field As Boolean
        
        Private B21Field As Boolean
        
        Private B22Field As Boolean
        
        Private B23Field As Boolean
        
        Private B24Field As Boolean
        
        Private B25Field As Boolean
        
        Private B26Field As Boolean
        
        Private B27Field As Boolean
        
        Private B28Field As Boolean
        
        ''' <summary>
        ''' When reading, the DataContractSerializer fills this with any elements it does not match
        ''' to a declared member; when the object is serialized again, it writes them back out.
        ''' Browsable(false) hides the property from property grids and designers.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike every other setter in the class, this one stores unconditionally and
                ' raises no PropertyChanged. Assigning Nothing drops any stored unknown elements,
                ' so the next serialization writes only the declared members.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw if the ID element is missing, and the value is
        ''' always written, 0 included. With no Order, ID belongs to the unordered group (ID and S1
        ''' to S9), which is written first, sorted alphabetically.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer Equals compares values. Assigning 5 over a stored 5 does nothing and
                ' fires no event; assigning 6 over 5 stores 6 and notifies.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=False leaves the S1 element out of the XML while the value is Nothing,
        ''' and a missing S1 in incoming XML leaves the property Nothing. An empty string is not the
        ''' default, so it is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S1() As String
            Get
                Return Me.S1Field
            End Get
            Set
                ' The change test compares references, not text. Assigning a different String
                ' instance with the same characters over the stored one still stores it and raises
                ' PropertyChanged, while assigning Nothing over Nothing does neither.
                If (Object.ReferenceEquals(Me.S1Field, value) <> true) Then
                    Me.S1Field = value
                    ' The event fires after the field is updated, so a handler that reads S1 sees
                    ' the new value.
                    Me.RaisePropertyChanged("S1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S2() As String
            Get
                Return Me.S2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2Field, value) <> true) Then
                    Me.S2Field = value
                    Me.RaisePropertyChanged("S2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S3() As String
            Get
                Return Me.S3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S3Field, value) <> true) Then
                    Me.S3Field = value
                    Me.RaisePropertyChanged("S3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S4() As String
            Get
                Return Me.S4Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S4Field, value) <> true) Then
                    Me.S4Field = value
                    Me.RaisePropertyChanged("S4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S5() As String
            Get
                Return Me.S5Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S5Field, value) <> true) Then
                    Me.S5Field = value
                    Me.RaisePropertyChanged("S5")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S6() As String
            Get
                Return Me.S6Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S6Field, value) <> true) Then
                    Me.S6Field = value
                    Me.RaisePropertyChanged("S6")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S7() As String
            Get
                Return Me.S7Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S7Field, value) <> true) Then
                    Me.S7Field = value
                    Me.RaisePropertyChanged("S7")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S8() As String
            Get
                Return Me.S8Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S8Field, value) <> true) Then
                    Me.S8Field = value
                    Me.RaisePropertyChanged("S8")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S9() As String
            Get
                Return Me.S9Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S9Field, value) <> true) Then
                    Me.S9Field = value
                    Me.RaisePropertyChanged("S9")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' From S10 on, members carry explicit Order values: the unordered ID and S1 to S9 come
        ''' first, then S10 to S19 at Order 10 to 19. Without these numbers, S10 to S19 would sort
        ''' alphabetically in among the unordered strings (S1, S10, S11 … S19, S2), so the Order
        ''' values are what keep the numeric sequence on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property S10() As String
            Get
                Return Me.S10Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S10Field, value) <> true) Then
                    Me.S10Field = value
                    Me.RaisePropertyChanged("S10")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer reads elements in declared order, so an incoming S11 that appears in the
        ''' wrong place is not matched to this property. It lands in ExtensionData instead.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property S11() As String
            Get
                Return Me.S11Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S11Field, value) <> true) Then
                    Me.S11Field = value
                    Me.RaisePropertyChanged("S11")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property S12() As String
            Get
                Return Me.S12Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S12Field, value) <> true) Then
                    Me.S12Field = value
                    Me.RaisePropertyChanged("S12")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property S13() As String
            Get
                Return Me.S13Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S13Field, value) <> true) Then
                    Me.S13Field = value
                    Me.RaisePropertyChanged("S13")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property S14() As String
            Get
                Return Me.S14Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S14Field, value) <> true) Then
                    Me.S14Field = value
                    Me.RaisePropertyChanged("S14")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property S15() As String
            Get
                Return Me.S15Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S15Field, value) <> true) Then
                    Me.S15Field = value
                    Me.RaisePropertyChanged("S15")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Property S16() As String
            Get
                Return Me.S16Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S16Field, value) <> true) Then
                    Me.S16Field = value
                    Me.RaisePropertyChanged("S16")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property S17() As String
            Get
                Return Me.S17Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S17Field, value) <> true) Then
                    Me.S17Field = value
                    Me.RaisePropertyChanged("S17")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public Property S18() As String
            Get
                Return Me.S18Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S18Field, value) <> true) Then
                    Me.S18Field = value
                    Me.RaisePropertyChanged("S18")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' S19 is the last optional string. Every member after it is a required Boolean, so the
        ''' strings are the only members of Einstellungen that may be left out of the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property S19() As String
            Get
                Return Me.S19Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S19Field, value) <> true) Then
                    Me.S19Field = value
                    Me.RaisePropertyChanged("S19")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' B1 to B28 are required and numbered Order 20 to 47, directly after S19. Each Boolean is
        ''' therefore always written, even when False, and reading throws if any one is missing.
        ''' Each Order equals the Boolean's index plus 19: B1 is 20, B15 is 34, B28 is 47.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property B1() As Boolean
            Get
                Return Me.B1Field
            End Get
            Set
                ' Boolean Equals compares values, so assigning True over True is a no-op with no
                ' event.
                If (Me.B1Field.Equals(value) <> true) Then
                    Me.B1Field = value
                    Me.RaisePropertyChanged("B1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property B2() As Boolean
            Get
                Return Me.B2Field
            End Get
            Set
                If (Me.B2Field.Equals(value) <> true) Then
                    Me.B2Field = value
                    Me.RaisePropertyChanged("B2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
        Public Property B3() As Boolean
            Get
                Return Me.B3Field
            End Get
            Set
                If (Me.B3Field.Equals(value) <> true) Then
                    Me.B3Field = value
                    Me.RaisePropertyChanged("B3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property B4() As Boolean
            Get
                Return Me.B4Field
            End Get
            Set
                If (Me.B4Field.Equals(value) <> true) Then
                    Me.B4Field = value
                    Me.RaisePropertyChanged("B4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property B5() As Boolean
            Get
                Return Me.B5Field
            End Get
            Set
                If (Me.B5Field.Equals(value) <> true) Then
                    Me.B5Field = value
                    Me.RaisePropertyChanged("B5")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property B6() As Boolean
            Get
                Return Me.B6Field
            End Get
            Set
                If (Me.B6Field.Equals(value) <> true) Then
                    Me.B6Field = value
                    Me.RaisePropertyChanged("B6")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property B7() As Boolean
            Get
                Return Me.B7Field
            End Get
            Set
                If (Me.B7Field.Equals(value) <> true) Then
                    Me.B7Field = value
                    Me.RaisePropertyChanged("B7")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property B8() As Boolean
            Get
                Return Me.B8Field
            End Get
            Set
                If (Me.B8Field.Equals(value) <> true) Then
                    Me.B8Field = value
                    Me.RaisePropertyChanged("B8")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
        Public Property B9() As Boolean
            Get
                Return Me.B9Field
            End Get
            Set
                If (Me.B9Field.Equals(value) <> true) Then
                    Me.B9Field = value
                    Me.RaisePropertyChanged("B9")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
        Public Property B10() As Boolean
            Get
                Return Me.B10Field
            End Get
            Set
                If (Me.B10Field.Equals(value) <> true) Then
                    Me.B10Field = value
                    Me.RaisePropertyChanged("B10")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
        Public Property B11() As Boolean
            Get
                Return Me.B11Field
            End Get
            Set
                If (Me.B11Field.Equals(value) <> true) Then
                    Me.B11Field = value
                    Me.RaisePropertyChanged("B11")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
        Public Property B12() As Boolean
            Get
                Return Me.B12Field
            End Get
            Set
                If (Me.B12Field.Equals(value) <> true) Then
                    Me.B12Field = value
                    Me.RaisePropertyChanged("B12")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
        Public Property B13() As Boolean
            Get
                Return Me.B13Field
            End Get
            Set
                If (Me.B13Field.Equals(value) <> true) Then
                    Me.B13Field = value
                    Me.RaisePropertyChanged("B13")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)>  _
        Public Property B14() As Boolean
            Get
                Return Me.B14Field
            End Get
            Set
                If (Me.B14Field.Equals(value) <> true) Then
                    Me.B14Field = value
                    Me.RaisePropertyChanged("B14")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)>  _
        Public Property B15() As Boolean
            Get
                Return Me.B15Field
            End Get
            Set
                If (Me.B15Field.Equals(value) <> true) Then
                    Me.B15Field = value
                    Me.RaisePropertyChanged("B15")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
        Public Property B16() As Boolean
            Get
                Return Me.B16Field
            End Get
            Set
                If (Me.B16Field.Equals(value) <> true) Then
                    Me.B16Field = value
                    Me.RaisePropertyChanged("B16")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
        Public Property B17() As Boolean
            Get
                Return Me.B17Field
            End Get
            Set
                If (Me.B17Field.Equals(value) <> true) Then
                    Me.B17Field = value
                    Me.RaisePropertyChanged("B17")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
        Public Property B18() As Boolean
            Get
                Return Me.B18Field
            End Get
            Set
                If (Me.B18Field.Equals(value) <> true) Then
                    Me.B18Field = value
                    Me.RaisePropertyChanged("B18")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
        Public Property B19() As Boolean
            Get
                Return Me.B19Field
            End Get
            Set
                If (Me.B19Field.Equals(value) <> true) Then
                    Me.B19Field = value
                    Me.RaisePropertyChanged("B19")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
        Public Property B20() As Boolean
            Get
                Return Me.B20Field
            End Get
            Set
                If (Me.B20Field.Equals(value) <> true) Then
                    Me.B20Field = value
                    Me.RaisePropertyChanged("B20")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)>  _
        Public Property B21() As Boolean
            Get
                Return Me.B21Field
            End Get
            Set
                If (Me.B21Field.Equals(value) <> true) Then
                    Me.B21Field = value
                    Me.RaisePropertyChanged("B21")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
        Public Property B22() As Boolean
            Get
                Return Me.B22Field
            End Get
            Set
                If (Me.B22Field.Equals(value) <> true) Then
                    Me.B22Field = value
                    Me.RaisePropertyChanged("B22")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)>  _
        Public Property B23() As Boolean
            Get
                Return Me.B23Field
            End Get
            Set
                If (Me.B23Field.Equals(value) <> true) Then
                    Me.B23Field = value
                    Me.RaisePropertyChanged("B23")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
        Public Property B24() As Boolean
            Get
                Return Me.B24Field
            End Get
            Set
                If (Me.B24Field.Equals(value) <> true) Then
                    Me.B24Field = value
                    Me.RaisePropertyChanged("B24")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=44)>  _
        Public Property B25() As Boolean
            Get
                Return Me.B25Field
            End Get
            Set
                If (Me.B25Field.Equals(value) <> true) Then
                    Me.B25Field = value
                    Me.RaisePropertyChanged("B25")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=45)>  _
        Public Property B26() As Boolean
            Get
                Return Me.B26Field
            End Get
            Set
                If (Me.B26Field.Equals(value) <> true) Then
                    Me.B26Field = value
                    Me.RaisePropertyChanged("B26")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=46)>  _
        Public Property B27() As Boolean
            Get
                Return Me.B27Field
            End Get
            Set
                If (Me.B27Field.Equals(value) <> true) Then
                    Me.B27Field = value
                    Me.RaisePropertyChanged("B27")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' B28 has the highest Order, 47. A member added later with no Order would be written among
        ''' ID and S1 to S9 at the front, not at the end. An existing Order value that changes moves
        ''' its element, and older XML then no longer matches it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=47)>  _
        Public Property B28() As Boolean
            Get
                Return Me.B28Field
            End Get
            Set
                If (Me.B28Field.Equals(value) <> true) Then
                    Me.B28Field = value
                    Me.RaisePropertyChanged("B28")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attach here. Each setter reports its own property name through
        ''' RaisePropertyChanged; changes to ExtensionData are never reported.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived classes can notify for their own properties. The name passed is a
        ''' literal string in each setter, so a renamed property keeps notifying under its old name
        ''' until that literal is changed as well.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work without
            ' subscribers. When handlers exist, they run synchronously before the setter returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Fahrtkosten holds an ID, a text Bezeichnung and three Double values, Betrag, Ab and Bis.
    ''' They are written as ID (unordered, first) followed by Order 1 to 4. Nothing here checks the
    ''' Doubles against a range or against each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Fahrtkosten", [Namespace]:="http://www.registrierung.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Fahrtkosten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' As in Einstellungen, this field is skipped by the binary formatter and comes back
        ''' Nothing after a binary round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to 0, and IsRequired on ID makes incoming XML without it fail to deserialize.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        ''' <summary>
        ''' Betrag, Ab and Bis default to 0.0. Their members are required, so after reading XML each
        ''' holds the value that was sent, never a leftover default.
        ''' </summary>
        Private BetragField As Double
        
        Private AbField As Double
        
        Private BisField As Double
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Stores unconditionally with no notification, so replacing or clearing the
                ' extension data is invisible to PropertyChanged handlers.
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
        
        ''' <summary>
        ''' Bezeichnung is the only member of Fahrtkosten that may be left out of the XML, when it
        ''' is Nothing. Its setter compares by reference, like the strings in Einstellungen.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Betrag() As Double
            Get
                Return Me.BetragField
            End Get
            Set
                ' Double Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Assigning NaN
                ' over NaN, or -0.0 over a stored 0.0, keeps the field unchanged and raises
                ' nothing, even though the = operator would call NaN unequal to itself.
                If (Me.BetragField.Equals(value) <> true) Then
                    Me.BetragField = value
                    Me.RaisePropertyChanged("Betrag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ab and Bis use the same value-based check. Order 3 and 4 place them after Betrag, and
        ''' the serializer matches them only in that position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Ab() As Double
            Get
                Return Me.AbField
            End Get
            Set
                If (Me.AbField.Equals(value) <> true) Then
                    Me.AbField = value
                    Me.RaisePropertyChanged("Ab")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Bis() As Double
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
        ''' Raised by Bezeichnung, Betrag, Ab, Bis and ID on a real change. ExtensionData never
        ''' raises it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Runs synchronously with the new value already stored, and does nothing when no
            ' handler is attached.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Feiertag holds a Datum and a Name as text, plus a required Aktiv flag and a Stunden value.
    ''' Unlike the other two classes it has no ID member. Datum is a plain String, so this class
    ''' neither parses nor checks its format.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Feiertag", [Namespace]:="http://www.registrierung.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Feiertag
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Datum and Name have no Order, so they are written first, alphabetically, Datum before
        ''' Name. Aktiv (Order 2) and Stunden (Order 3) follow. No member uses Order 1; only
        ''' relative order counts, so the gap changes nothing on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DatumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Defaults to False. Because Aktiv is required, a value read from XML always comes from
        ''' the message.
        ''' </summary>
        Private AktivField As Boolean
        
        ''' <summary>
        ''' Defaults to 0.0, is required on the wire, and accepts any Double, negative values and
        ''' NaN included.
        ''' </summary>
        Private StundenField As Double
        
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
        ''' When Datum is Nothing the element is left out of the XML, and a missing Datum leaves the
        ''' property Nothing. An empty string is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Datum() As String
            Get
                Return Me.DatumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DatumField, value) <> true) Then
                    Me.DatumField = value
                    Me.RaisePropertyChanged("Datum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as Datum. The setter compares by reference, so a new String instance with
        ''' equal text still raises PropertyChanged for Name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Aktiv() As Boolean
            Get
                Return Me.AktivField
            End Get
            Set
                ' Boolean value comparison: assigning the current Aktiv value again fires no
                ' event.
                If (Me.AktivField.Equals(value) <> true) Then
                    Me.AktivField = value
                    Me.RaisePropertyChanged("Aktiv")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                ' Double Equals: NaN over NaN, or -0.0 over 0.0, counts as no change, so neither
                ' the field nor any handler sees it.
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by Datum, Name, Aktiv and Stunden on a real change, each with its own property
        ''' name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Does nothing when no handler is attached. Otherwise handlers run on the setter's
            ' thread before the setter returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
