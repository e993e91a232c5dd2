' Declares serializable record types exchanged as XML through the DataContractSerializer:
' Einstellungen with an ID, 19 strings and 28 Booleans, Zulage and Feiertag with a few fields
' each, and ArrayOfInt as a plain list of integers. Each record class keeps its data in private
' fields. Apart from ExtensionData, each field is exposed through a property whose setter stores a
' changed value first and then raises PropertyChanged, so bound views refresh only on real
' changes. The DataMember attributes fix the wire layout: which elements must be present on read,
' which are left out when Nothing, and in what sequence they are written. Each record class also
' keeps unknown incoming elements in ExtensionData and writes them back, so a read-modify-write
' cycle does not drop data this contract does not describe.
Namespace VelbefenService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors. DataContract sets the XML
    ''' element name Einstellungen and its namespace. Serializable also lets field-based formatters
    ''' such as BinaryFormatter copy the private fields directly, which is why the field-level
    ''' attributes below matter alongside the DataMember ones.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Einstellungen", [Namespace]:="http://timeservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Einstellungen
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements that arrive for members this class does not declare. The
        ''' DataContractSerializer fills it on read and writes its content back on write.
        ''' NonSerialized keeps it out of field-based formatting, which has no use for it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A new instance holds 0 here, and because ID is required and always written, that 0 is
        ''' sent unless the caller assigns another value.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream that lacks this field without
        ''' failing, leaving it Nothing. The same holds for S2Field through S19Field. The Integer
        ''' and Boolean fields lack the attribute, so such a stream must contain each of them.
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
        ''' Like B2Field to B28Field, this starts as False on a new instance, and that False is what
        ''' gets written if the caller never assigns a value.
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
        ''' Exposes the preserved unknown elements to the serializer through IExtensibleDataObject.
        ''' Browsable(False) hides the property from property grids and designers, and its setter
        ''' raises no PropertyChanged, so replacing it goes unnoticed by bound views.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing discards any preserved unknown elements, so the next write
                ' sends only the members declared in this class.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes reading fail when the ID element is absent. Because no Order is set, ID
        ''' belongs to the group written first, together with S1 to S9, sorted by name so that ID
        ''' precedes S1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer Equals compares values, so assigning 5 over an existing 5 stores nothing
                ' and raises no event; comparing the result with True simply negates it.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    ' The event is raised synchronously after the new value is stored, so a
                    ' handler that throws makes the setter throw, but the field already holds the
                    ' new value.
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=False omits the S1 element when S1 is Nothing, so a reader gets
        ''' Nothing back. An empty string is still written, because only Nothing counts as the
        ''' default for String.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property S1() As String
            Get
                Return Me.S1Field
            End Get
            Set
                ' ReferenceEquals compares instances, not text. Assigning an equal string held in
                ' a different instance still replaces the field and raises PropertyChanged.
                ' Assigning the same instance, or Nothing over Nothing, does neither.
                If (Object.ReferenceEquals(Me.S1Field, value) <> true) Then
                    Me.S1Field = value
                    ' Raised after the field is stored, so a handler reading S1 sees the new
                    ' value; the name passed has to match the property name for a binding on S1 to
                    ' refresh.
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
        ''' Order:=10 places S10 after every member without an Order. Without it, S10 would be
        ''' sorted by name between S1 and S2, because names are compared character by character and
        ''' S10 precedes S2. S11 to S19 use Orders 11 to 19 for the same reason.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property S10() As String
            Get
                Return Me.S10Field
            End Get
            Set
                ' Changing any Order value moves where the element is written, and a reader
                ' expecting the old sequence may then treat the element as unknown or report a
                ' required member as missing.
                If (Object.ReferenceEquals(Me.S10Field, value) <> true) Then
                    Me.S10Field = value
                    Me.RaisePropertyChanged("S10")
                End If
            End Set
        End Property
        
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
        ''' B1 opens the Boolean block at Order 20, directly after S19 at 19. IsRequired means each
        ''' B element must be present on read even when it is False, and since EmitDefaultValue is
        ''' left at its default, False is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property B1() As Boolean
            Get
                Return Me.B1Field
            End Get
            Set
                ' Boolean Equals compares values, so repeating the current value, for example
                ' False over False, is a no-op with no notification.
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
        
        ''' <summary>
        ''' Two members may share an Order value and are then written in name order. A new member
        ''' given Order 30 would therefore land before or after B11 depending on its name.
        ''' </summary>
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
        
        ''' <summary>
        ''' Each B property's Order is its index plus 19, for example B21 at 40, so a misnumbered
        ''' entry stands out against that rule.
        ''' </summary>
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
        ''' B28 carries the highest Order, 47, so its element is written last among the declared
        ''' members of Einstellungen.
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
        ''' Every property setter notifies through this event via RaisePropertyChanged; having no
        ''' subscribers is fine, because RaiseEvent does nothing when no handler is attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Single raise point shared by all setters. Protected access lets a derived class notify
        ''' for its own properties through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passes Me as the sender, so one handler shared by several instances can tell which
            ' instance changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Follows the same field, property and notification pattern as Einstellungen with just two
    ''' members, written under the element name Zulage in the same namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Zulage", [Namespace]:="http://timeservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Zulage
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Being optional for field-based formatting, a stream without this field leaves
        ''' Bezeichnung as Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        Private IDField As Integer
        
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
        ''' Neither member of Zulage has an Order, so Bezeichnung is written before ID by name.
        ''' Bezeichnung is skipped when Nothing, while ID is required and always written, 0
        ''' included.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Datum is carried as a String rather than a DateTime, so the serializer passes it through
    ''' without date parsing or time-zone conversion, and no date format is enforced by this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Feiertag", [Namespace]:="http://timeservice.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Feiertag
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DatumField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Aktiv and Stunden are value-type fields without OptionalField, so a field-based stream
        ''' must carry both, while DatumField and NameField may be missing.
        ''' </summary>
        Private AktivField As Boolean
        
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
        ''' Datum and Name carry no Order, so they are written first and by name, Datum then Name.
        ''' Without the Orders on the other two members, Aktiv would sort ahead of both.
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
        
        ''' <summary>
        ''' Orders 2 and 3 only need to exceed the implicit Order of members that set none. No
        ''' member uses 0 or 1, so Aktiv and Stunden still follow Name directly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                ' Double Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Assigning NaN
                ' twice raises one event, and assigning -0.0 over 0.0 neither stores it nor raises
                ' one. A real change, such as 8 to 7.5, is stored and reported.
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Written as an ArrayOfInt element in the contract namespace, holding one child element named
    ''' int per item, in list order; an empty list yields the element with no children. As a List(Of
    ''' Integer) subclass with no members of its own, it is filled and read with the ordinary list
    ''' methods and raises no change notifications.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfInt", [Namespace]:="http://timeservice.example/Velbefen", ItemName:="int"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfInt
        Inherits System.Collections.Generic.List(Of Integer)
    End Class
    
End Namespace
