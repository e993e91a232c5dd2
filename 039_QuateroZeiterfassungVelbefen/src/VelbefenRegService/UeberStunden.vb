' Defines the UeberStunden data contract, a flat record made of three parts: one required integer
' AZMNr, eighty-four optional strings, and forty-two required integers. The strings form seven
' name groups, each with six numbered slots holding a B and an E value, and the integers give one
' P value per group and slot. Each value lives in a private field behind a property whose setter
' stores a new value and raises PropertyChanged only when the value differs, so a listener sees
' each real change once. The DataMember attributes decide which elements are required, which are
' left out when Nothing, and the exact XML sequence, while the field attributes control
' formatter-based serialization of the same fields. ExtensionData keeps incoming elements that
' match no member, so they can be written back out.
Imports System.Runtime.Serialization

Namespace VelbefenRegService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' DataContract fixes the contract name UeberStunden and its namespace apart from the VB
    ''' identifier, so renaming the class keeps the wire format, but changing Name or Namespace
    ''' stops a peer's elements from matching. Serializable also lets formatter-based serializers
    ''' copy the private fields directly, which is why the fields below carry their own
    ''' NonSerialized and OptionalField marks.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UeberStunden", [Namespace]:="http://www.zeitdienst.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class UeberStunden
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from formatter serialization, so after a formatter round trip this field is
        ''' Nothing and any unknown elements captured during a data-contract read are lost; only
        ''' data-contract serialization carries them, through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing value for AZMNr. Unlike the string fields it has no OptionalField mark, and as
        ''' an Integer it starts at 0, so a new instance reports AZMNr 0 until something assigns it.
        ''' </summary>
        Private AZMNrField As Integer
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, leaving
        ''' the field Nothing. Each of the eighty-four string fields down to SFZ6EField carries this
        ''' mark; none of the integer fields after them does.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ1BField As String
        
        ''' <summary>
        ''' Pairs with MOZ1BField as slot 1 of the MOZ group. Nothing in this class ties the two
        ''' together: either, both or neither may be Nothing, and their text is never checked for
        ''' format or ordering.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MOZ6EField As String
        
        ''' <summary>
        ''' The DIZ fields open the second group of twelve strings. The order of field declarations
        ''' has no effect on the XML; the Order values on the properties decide it, and they run
        ''' DIZ, MIZ, DOZ, FRZ, SZ, SFZ, the same order as the fields here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DIZ6EField As String
        
        ''' <summary>
        ''' Third string group. The twelve fields of each group map one to one onto twelve
        ''' consecutive Order values on their properties, here 25 through 36 for MIZ1BField through
        ''' MIZ6EField.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MIZ6EField As String
        
        ''' <summary>
        ''' DOZ string fields back the properties with Orders 37 to 48; in every slot the E field's
        ''' property sits exactly one Order after its B field's property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZ6EField As String
        
        ''' <summary>
        ''' FRZ string fields back Orders 49 to 60, so their elements are always written after every
        ''' DOZ string and before any SZ string, whatever the fields contain.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FRZ6EField As String
        
        ''' <summary>
        ''' SZ and SFZ are separate groups despite the shared letters; SZ backs Orders 61 to 72, and
        ''' SFZ takes the last twelve string Orders, 73 to 84.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SZ6EField As String
        
        ''' <summary>
        ''' Last string group; SFZ6EField backs Order 84, after which only the integer P members
        ''' follow in the XML.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ1BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ1EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ2BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ2EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ3BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ3EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ4BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ4EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ5BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ5EField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ6BField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SFZ6EField As String
        
        ''' <summary>
        ''' First of the forty-two Integer P fields, one per group and slot. Without OptionalField
        ''' the formatter does not excuse their absence, and because an Integer cannot be Nothing, a
        ''' stored 0 cannot be told apart from a value that was never set.
        ''' </summary>
        Private MOZ1PField As Integer
        
        Private MOZ2PField As Integer
        
        Private MOZ3PField As Integer
        
        Private MOZ4PField As Integer
        
        Private MOZ5PField As Integer
        
        Private MOZ6PField As Integer
        
        ''' <summary>
        ''' The DIZ P fields start here. The P fields follow the same group order as the strings but
        ''' count MOZ as group 0, so a property's Order is 85 plus 6 per group plus the slot minus
        ''' 1.
        ''' </summary>
        Private DIZ1PField As Integer
        
        Private DIZ2PField As Integer
        
        Private DIZ3PField As Integer
        
        Private DIZ4PField As Integer
        
        Private DIZ5PField As Integer
        
        Private DIZ6PField As Integer
        
        ''' <summary>
        ''' MIZ P fields back Orders 97 to 102, which puts slot values far from their strings in the
        ''' XML; for example, MIZ1P is element 98 while MIZ1B is element 26.
        ''' </summary>
        Private MIZ1PField As Integer
        
        Private MIZ2PField As Integer
        
        Private MIZ3PField As Integer
        
        Private MIZ4PField As Integer
        
        Private MIZ5PField As Integer
        
        Private MIZ6PField As Integer
        
        Private DOZ1PField As Integer
        
        Private DOZ2PField As Integer
        
        Private DOZ3PField As Integer
        
        Private DOZ4PField As Integer
        
        Private DOZ5PField As Integer
        
        Private DOZ6PField As Integer
        
        Private FRZ1PField As Integer
        
        Private FRZ2PField As Integer
        
        Private FRZ3PField As Integer
        
        Private FRZ4PField As Integer
        
        Private FRZ5PField As Integer
        
        Private FRZ6PField As Integer
        
        Private SZ1PField As Integer
        
        Private SZ2PField As Integer
        
        Private SZ3PField As Integer
        
        Private SZ4PField As Integer
        
        Private SZ5PField As Integer
        
        Private SZ6PField As Integer
        
        ''' <summary>
        ''' SFZ P fields close the record; SFZ6PField backs Order 126, the last of the 127 data
        ''' members (AZMNr, 84 strings, 42 integers).
        ''' </summary>
        Private SFZ1PField As Integer
        
        Private SFZ2PField As Integer
        
        Private SFZ3PField As Integer
        
        Private SFZ4PField As Integer
        
        Private SFZ5PField As Integer
        
        Private SFZ6PField As Integer
        
        ''' <summary>
        ''' During a data-contract read, the serializer stores here any elements it cannot match to
        ''' a member, and on write it emits them again, so extra elements from a peer with a larger
        ''' contract survive a read-modify-write cycle. It is not a DataMember itself.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike every other setter, this one has no equality test and raises no
                ' PropertyChanged, so replacing the extension data is invisible to listeners.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes data-contract deserialization fail with a SerializationException when
        ''' the AZMNr element is missing, and because EmitDefaultValue stays True, the element is
        ''' always written, 0 included. With no Order it is sorted by name among the unordered
        ''' members, and since 'A' precedes 'M' it is element 1 of the whole record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AZMNr() As Integer
            Get
                Return Me.AZMNrField
            End Get
            Set
                ' Integer.Equals compares values: assigning 7 while 7 is stored does nothing and
                ' raises no event, while changing 7 to 8 stores 8 and raises one PropertyChanged
                ' for AZMNr.
                If (Me.AZMNrField.Equals(value) <> true) Then
                    Me.AZMNrField = value
                    ' Raised after the assignment, so a handler that reads AZMNr through the
                    ' getter already sees the new value; if a handler throws, the new value stays
                    ' stored and the exception leaves this setter.
                    Me.RaisePropertyChanged("AZMNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue False drops the element when the field is Nothing, but an empty string
        ''' is not the default and is still written as an empty element. MOZ members have no Order,
        ''' so together with AZMNr they are the thirteen unordered members written first, sorted by
        ''' comparing character codes: AZMNr is element 1 and MOZ1B is element 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ1B() As String
            Get
                Return Me.MOZ1BField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. A different String instance
                ' holding the same characters counts as a change and raises an event. Assigning
                ' Nothing over Nothing raises none, and changing Nothing to an empty string raises
                ' one, because only one side is a reference.
                If (Object.ReferenceEquals(Me.MOZ1BField, value) <> true) Then
                    Me.MOZ1BField = value
                    ' The literal must match the property name exactly; a listener that filters by
                    ' name would miss the change if the property were renamed without updating
                    ' this string. Every setter below follows this pattern with its own name.
                    Me.RaisePropertyChanged("MOZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Name sorting puts MOZ1E right after MOZ1B, because 'B' precedes 'E', making it element
        ''' 3. When a string is Nothing its element is not written, so element numbers here count
        ''' the full sequence, not what actually appears in a given message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ1E() As String
            Get
                Return Me.MOZ1EField
            End Get
            Set
                ' Data-contract deserialization assigns through this setter, so the test starts
                ' from Nothing and any incoming text raises an event; on the freshly created
                ' instance no handler can be attached yet, so nothing is notified.
                If (Object.ReferenceEquals(Me.MOZ1EField, value) <> true) Then
                    Me.MOZ1EField = value
                    Me.RaisePropertyChanged("MOZ1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MOZ2B is element 4, after AZMNr at 1, MOZ1B at 2 and MOZ1E at 3. Name sorting matches
        ''' slot order only because every slot number is one digit; an unordered MOZ10B would sort
        ''' before MOZ1B, since '0' precedes 'B'.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ2B() As String
            Get
                Return Me.MOZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ2BField, value) <> true) Then
                    Me.MOZ2BField = value
                    Me.RaisePropertyChanged("MOZ2B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 5. Like every MOZ string, its place comes from name sorting rather than an Order
        ''' value, so renaming the property changes both its element name and its position, and a
        ''' peer expecting the old sequence would no longer match it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ2E() As String
            Get
                Return Me.MOZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ2EField, value) <> true) Then
                    Me.MOZ2EField = value
                    Me.RaisePropertyChanged("MOZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 6, the B value of slot 3. Its field starts as Nothing, so a record that never
        ''' sets slot 3 writes neither MOZ3B nor MOZ3E.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ3B() As String
            Get
                Return Me.MOZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ3BField, value) <> true) Then
                    Me.MOZ3BField = value
                    Me.RaisePropertyChanged("MOZ3B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 7. An incoming message may leave it out; deserialization then leaves the field
        ''' Nothing rather than failing, unlike the required integers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ3E() As String
            Get
                Return Me.MOZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ3EField, value) <> true) Then
                    Me.MOZ3EField = value
                    Me.RaisePropertyChanged("MOZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 8. Text from the payload is stored exactly as received; nothing here parses or
        ''' trims it, so code that reads it must handle empty or malformed strings itself.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ4B() As String
            Get
                Return Me.MOZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ4BField, value) <> true) Then
                    Me.MOZ4BField = value
                    Me.RaisePropertyChanged("MOZ4B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 9, the E value of slot 4; its B counterpart sits directly before it at element
        ''' 8.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ4E() As String
            Get
                Return Me.MOZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ4EField, value) <> true) Then
                    Me.MOZ4EField = value
                    Me.RaisePropertyChanged("MOZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 10. Changing only the letter case of a stored value still uses a new String
        ''' instance, so a change event follows, as with any other new text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ5B() As String
            Get
                Return Me.MOZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ5BField, value) <> true) Then
                    Me.MOZ5BField = value
                    Me.RaisePropertyChanged("MOZ5B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 11, closing slot 5 of the MOZ group.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ5E() As String
            Get
                Return Me.MOZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ5EField, value) <> true) Then
                    Me.MOZ5EField = value
                    Me.RaisePropertyChanged("MOZ5E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 12. Slot 6 is the highest slot in each group; the class has no collection form
        ''' of these values, so code that loops over slots has to address each property by name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ6B() As String
            Get
                Return Me.MOZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ6BField, value) <> true) Then
                    Me.MOZ6BField = value
                    Me.RaisePropertyChanged("MOZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Element 13, the last unordered member. The explicit Order values that follow start at
        ''' 13, right where this count of unordered members ends, so for every ordered member the
        ''' element number is its Order plus 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MOZ6E() As String
            Get
                Return Me.MOZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOZ6EField, value) <> true) Then
                    Me.MOZ6EField = value
                    Me.RaisePropertyChanged("MOZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members with an Order come after all unordered ones and are sorted by Order, so DIZ1B is
        ''' element 14. String Orders follow 13 + 12 × group + 2 × (slot − 1), plus 1 for E, with
        ''' DIZ as group 0 and SFZ as group 5: DIZ1B gives 13 + 0 + 0 = 13.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property DIZ1B() As String
            Get
                Return Me.DIZ1BField
            End Get
            Set
                ' Same identity test as the MOZ setters. DIZ1B keeps no history: only the latest
                ' value survives, and listeners receive only the property name, not the old value.
                If (Object.ReferenceEquals(Me.DIZ1BField, value) <> true) Then
                    Me.DIZ1BField = value
                    Me.RaisePropertyChanged("DIZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 13 + 0 + 0 + 1 = 14, element 15. The reader matches elements against this fixed
        ''' sequence, so elements that arrive out of order are not matched to their members; a peer
        ''' must send DIZ1E after DIZ1B.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property DIZ1E() As String
            Get
                Return Me.DIZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ1EField, value) <> true) Then
                    Me.DIZ1EField = value
                    Me.RaisePropertyChanged("DIZ1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 2 adds 2 × (2 − 1) = 2, giving Order 15 and element 16. Nothing checks that slot 2
        ''' is used only when slot 1 is, so a record may carry DIZ2B while DIZ1B is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property DIZ2B() As String
            Get
                Return Me.DIZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ2BField, value) <> true) Then
                    Me.DIZ2BField = value
                    Me.RaisePropertyChanged("DIZ2B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 16, element 17. Left out of the output whenever the field is Nothing, which is
        ''' also its state after reading a message that lacked it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Property DIZ2E() As String
            Get
                Return Me.DIZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ2EField, value) <> true) Then
                    Me.DIZ2EField = value
                    Me.RaisePropertyChanged("DIZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 3: 13 + 0 + 4 = 17, element 18. Changing any existing Order reorders the XML that a
        ''' peer expects, even if the new values stay unique.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property DIZ3B() As String
            Get
                Return Me.DIZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ3BField, value) <> true) Then
                    Me.DIZ3BField = value
                    Me.RaisePropertyChanged("DIZ3B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 18, element 19. Replacing the stored instance with another holding the same text
        ''' still raises PropertyChanged for DIZ3E.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public Property DIZ3E() As String
            Get
                Return Me.DIZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ3EField, value) <> true) Then
                    Me.DIZ3EField = value
                    Me.RaisePropertyChanged("DIZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 4: 13 + 0 + 6 = 19, element 20.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property DIZ4B() As String
            Get
                Return Me.DIZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ4BField, value) <> true) Then
                    Me.DIZ4BField = value
                    Me.RaisePropertyChanged("DIZ4B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 20, element 21. Like every optional string member, it may be missing from a
        ''' message without making deserialization fail.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public Property DIZ4E() As String
            Get
                Return Me.DIZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ4EField, value) <> true) Then
                    Me.DIZ4EField = value
                    Me.RaisePropertyChanged("DIZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 5: 13 + 0 + 8 = 21, element 22.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Property DIZ5B() As String
            Get
                Return Me.DIZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ5BField, value) <> true) Then
                    Me.DIZ5BField = value
                    Me.RaisePropertyChanged("DIZ5B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 22, element 23, the E value of slot 5.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public Property DIZ5E() As String
            Get
                Return Me.DIZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ5EField, value) <> true) Then
                    Me.DIZ5EField = value
                    Me.RaisePropertyChanged("DIZ5E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 6: 13 + 0 + 10 = 23, element 24.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public Property DIZ6B() As String
            Get
                Return Me.DIZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ6BField, value) <> true) Then
                    Me.DIZ6BField = value
                    Me.RaisePropertyChanged("DIZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 24, element 25, the last DIZ string. The next Order, 25, begins the MIZ group, so
        ''' each string group spans exactly twelve consecutive values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public Property DIZ6E() As String
            Get
                Return Me.DIZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DIZ6EField, value) <> true) Then
                    Me.DIZ6EField = value
                    Me.RaisePropertyChanged("DIZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 1: 13 + 12 + 0 = 25, element 26. Any new member in this run would need an Order
        ''' that neither collides with nor shifts these values; two members sharing an Order are
        ''' sorted by name between themselves.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=25)>  _
        Public Property MIZ1B() As String
            Get
                Return Me.MIZ1BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ1BField, value) <> true) Then
                    Me.MIZ1BField = value
                    Me.RaisePropertyChanged("MIZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 13 + 12 + 0 + 1 = 26, element 27.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=26)>  _
        Public Property MIZ1E() As String
            Get
                Return Me.MIZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ1EField, value) <> true) Then
                    Me.MIZ1EField = value
                    Me.RaisePropertyChanged("MIZ1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 2: 13 + 12 + 2 = 27, element 28.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=27)>  _
        Public Property MIZ2B() As String
            Get
                Return Me.MIZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ2BField, value) <> true) Then
                    Me.MIZ2BField = value
                    Me.RaisePropertyChanged("MIZ2B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 28, element 29.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=28)>  _
        Public Property MIZ2E() As String
            Get
                Return Me.MIZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ2EField, value) <> true) Then
                    Me.MIZ2EField = value
                    Me.RaisePropertyChanged("MIZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 3: 13 + 12 + 4 = 29, element 30.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public Property MIZ3B() As String
            Get
                Return Me.MIZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ3BField, value) <> true) Then
                    Me.MIZ3BField = value
                    Me.RaisePropertyChanged("MIZ3B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 30, element 31.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=30)>  _
        Public Property MIZ3E() As String
            Get
                Return Me.MIZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ3EField, value) <> true) Then
                    Me.MIZ3EField = value
                    Me.RaisePropertyChanged("MIZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 4: 13 + 12 + 6 = 31, element 32.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=31)>  _
        Public Property MIZ4B() As String
            Get
                Return Me.MIZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ4BField, value) <> true) Then
                    Me.MIZ4BField = value
                    Me.RaisePropertyChanged("MIZ4B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 32, element 33. Assigning Nothing after a value was stored raises an event and
        ''' removes the element from later output.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=32)>  _
        Public Property MIZ4E() As String
            Get
                Return Me.MIZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ4EField, value) <> true) Then
                    Me.MIZ4EField = value
                    Me.RaisePropertyChanged("MIZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 5: 13 + 12 + 8 = 33, element 34.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=33)>  _
        Public Property MIZ5B() As String
            Get
                Return Me.MIZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ5BField, value) <> true) Then
                    Me.MIZ5BField = value
                    Me.RaisePropertyChanged("MIZ5B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 34, element 35.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=34)>  _
        Public Property MIZ5E() As String
            Get
                Return Me.MIZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ5EField, value) <> true) Then
                    Me.MIZ5EField = value
                    Me.RaisePropertyChanged("MIZ5E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 6: 13 + 12 + 10 = 35, element 36.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=35)>  _
        Public Property MIZ6B() As String
            Get
                Return Me.MIZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ6BField, value) <> true) Then
                    Me.MIZ6BField = value
                    Me.RaisePropertyChanged("MIZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 36, element 37, the last MIZ string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=36)>  _
        Public Property MIZ6E() As String
            Get
                Return Me.MIZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MIZ6EField, value) <> true) Then
                    Me.MIZ6EField = value
                    Me.RaisePropertyChanged("MIZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 2: 13 + 24 + 0 = 37, element 38, opening the DOZ strings.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=37)>  _
        Public Property DOZ1B() As String
            Get
                Return Me.DOZ1BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ1BField, value) <> true) Then
                    Me.DOZ1BField = value
                    Me.RaisePropertyChanged("DOZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 38, element 39.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=38)>  _
        Public Property DOZ1E() As String
            Get
                Return Me.DOZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ1EField, value) <> true) Then
                    Me.DOZ1EField = value
                    Me.RaisePropertyChanged("DOZ1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 2: 13 + 24 + 2 = 39, element 40.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=39)>  _
        Public Property DOZ2B() As String
            Get
                Return Me.DOZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ2BField, value) <> true) Then
                    Me.DOZ2BField = value
                    Me.RaisePropertyChanged("DOZ2B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 40, element 41.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=40)>  _
        Public Property DOZ2E() As String
            Get
                Return Me.DOZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ2EField, value) <> true) Then
                    Me.DOZ2EField = value
                    Me.RaisePropertyChanged("DOZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 3: 13 + 24 + 4 = 41, element 42.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=41)>  _
        Public Property DOZ3B() As String
            Get
                Return Me.DOZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ3BField, value) <> true) Then
                    Me.DOZ3BField = value
                    Me.RaisePropertyChanged("DOZ3B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 42, element 43.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=42)>  _
        Public Property DOZ3E() As String
            Get
                Return Me.DOZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ3EField, value) <> true) Then
                    Me.DOZ3EField = value
                    Me.RaisePropertyChanged("DOZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 4: 13 + 24 + 6 = 43, element 44.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=43)>  _
        Public Property DOZ4B() As String
            Get
                Return Me.DOZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ4BField, value) <> true) Then
                    Me.DOZ4BField = value
                    Me.RaisePropertyChanged("DOZ4B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 44, element 45.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=44)>  _
        Public Property DOZ4E() As String
            Get
                Return Me.DOZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ4EField, value) <> true) Then
                    Me.DOZ4EField = value
                    Me.RaisePropertyChanged("DOZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 5: 13 + 24 + 8 = 45, element 46.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=45)>  _
        Public Property DOZ5B() As String
            Get
                Return Me.DOZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ5BField, value) <> true) Then
                    Me.DOZ5BField = value
                    Me.RaisePropertyChanged("DOZ5B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 46, element 47.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=46)>  _
        Public Property DOZ5E() As String
            Get
                Return Me.DOZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ5EField, value) <> true) Then
                    Me.DOZ5EField = value
                    Me.RaisePropertyChanged("DOZ5E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 6: 13 + 24 + 10 = 47, element 48.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=47)>  _
        Public Property DOZ6B() As String
            Get
                Return Me.DOZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ6BField, value) <> true) Then
                    Me.DOZ6BField = value
                    Me.RaisePropertyChanged("DOZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 48, element 49, the last DOZ string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=48)>  _
        Public Property DOZ6E() As String
            Get
                Return Me.DOZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZ6EField, value) <> true) Then
                    Me.DOZ6EField = value
                    Me.RaisePropertyChanged("DOZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 3: 13 + 36 + 0 = 49, element 50, opening the FRZ strings.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=49)>  _
        Public Property FRZ1B() As String
            Get
                Return Me.FRZ1BField
            End Get
            Set
                ' The check runs before the assignment, so when the same instance is assigned
                ' again, both the field write and the event are skipped.
                If (Object.ReferenceEquals(Me.FRZ1BField, value) <> true) Then
                    Me.FRZ1BField = value
                    Me.RaisePropertyChanged("FRZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 50, element 51.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=50)>  _
        Public Property FRZ1E() As String
            Get
                Return Me.FRZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ1EField, value) <> true) Then
                    Me.FRZ1EField = value
                    Me.RaisePropertyChanged("FRZ1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 2: 13 + 36 + 2 = 51, element 52.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=51)>  _
        Public Property FRZ2B() As String
            Get
                Return Me.FRZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ2BField, value) <> true) Then
                    Me.FRZ2BField = value
                    Me.RaisePropertyChanged("FRZ2B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 52, element 53.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=52)>  _
        Public Property FRZ2E() As String
            Get
                Return Me.FRZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ2EField, value) <> true) Then
                    Me.FRZ2EField = value
                    Me.RaisePropertyChanged("FRZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 3: 13 + 36 + 4 = 53, element 54.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=53)>  _
        Public Property FRZ3B() As String
            Get
                Return Me.FRZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ3BField, value) <> true) Then
                    Me.FRZ3BField = value
                    Me.RaisePropertyChanged("FRZ3B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 54, element 55.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=54)>  _
        Public Property FRZ3E() As String
            Get
                Return Me.FRZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ3EField, value) <> true) Then
                    Me.FRZ3EField = value
                    Me.RaisePropertyChanged("FRZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 4: 13 + 36 + 6 = 55, element 56.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=55)>  _
        Public Property FRZ4B() As String
            Get
                Return Me.FRZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ4BField, value) <> true) Then
                    Me.FRZ4BField = value
                    Me.RaisePropertyChanged("FRZ4B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 56, element 57.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=56)>  _
        Public Property FRZ4E() As String
            Get
                Return Me.FRZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ4EField, value) <> true) Then
                    Me.FRZ4EField = value
                    Me.RaisePropertyChanged("FRZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 5: 13 + 36 + 8 = 57, element 58.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=57)>  _
        Public Property FRZ5B() As String
            Get
                Return Me.FRZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ5BField, value) <> true) Then
                    Me.FRZ5BField = value
                    Me.RaisePropertyChanged("FRZ5B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 58, element 59.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=58)>  _
        Public Property FRZ5E() As String
            Get
                Return Me.FRZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ5EField, value) <> true) Then
                    Me.FRZ5EField = value
                    Me.RaisePropertyChanged("FRZ5E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 6: 13 + 36 + 10 = 59, element 60.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=59)>  _
        Public Property FRZ6B() As String
            Get
                Return Me.FRZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ6BField, value) <> true) Then
                    Me.FRZ6BField = value
                    Me.RaisePropertyChanged("FRZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 60, element 61, the last FRZ string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=60)>  _
        Public Property FRZ6E() As String
            Get
                Return Me.FRZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FRZ6EField, value) <> true) Then
                    Me.FRZ6EField = value
                    Me.RaisePropertyChanged("FRZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 4: 13 + 48 + 0 = 61, element 62, opening the SZ strings.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=61)>  _
        Public Property SZ1B() As String
            Get
                Return Me.SZ1BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ1BField, value) <> true) Then
                    Me.SZ1BField = value
                    Me.RaisePropertyChanged("SZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 62, element 63.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=62)>  _
        Public Property SZ1E() As String
            Get
                Return Me.SZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ1EField, value) <> true) Then
                    Me.SZ1EField = value
                    Me.RaisePropertyChanged("SZ1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 2: 13 + 48 + 2 = 63, element 64.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=63)>  _
        Public Property SZ2B() As String
            Get
                Return Me.SZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ2BField, value) <> true) Then
                    Me.SZ2BField = value
                    Me.RaisePropertyChanged("SZ2B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 64, element 65.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=64)>  _
        Public Property SZ2E() As String
            Get
                Return Me.SZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ2EField, value) <> true) Then
                    Me.SZ2EField = value
                    Me.RaisePropertyChanged("SZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 3: 13 + 48 + 4 = 65, element 66.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=65)>  _
        Public Property SZ3B() As String
            Get
                Return Me.SZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ3BField, value) <> true) Then
                    Me.SZ3BField = value
                    Me.RaisePropertyChanged("SZ3B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 66, element 67.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=66)>  _
        Public Property SZ3E() As String
            Get
                Return Me.SZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ3EField, value) <> true) Then
                    Me.SZ3EField = value
                    Me.RaisePropertyChanged("SZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 4: 13 + 48 + 6 = 67, element 68.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=67)>  _
        Public Property SZ4B() As String
            Get
                Return Me.SZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ4BField, value) <> true) Then
                    Me.SZ4BField = value
                    Me.RaisePropertyChanged("SZ4B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 68, element 69.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=68)>  _
        Public Property SZ4E() As String
            Get
                Return Me.SZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ4EField, value) <> true) Then
                    Me.SZ4EField = value
                    Me.RaisePropertyChanged("SZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 5: 13 + 48 + 8 = 69, element 70.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=69)>  _
        Public Property SZ5B() As String
            Get
                Return Me.SZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ5BField, value) <> true) Then
                    Me.SZ5BField = value
                    Me.RaisePropertyChanged("SZ5B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 70, element 71.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=70)>  _
        Public Property SZ5E() As String
            Get
                Return Me.SZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ5EField, value) <> true) Then
                    Me.SZ5EField = value
                    Me.RaisePropertyChanged("SZ5E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 6: 13 + 48 + 10 = 71, element 72.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=71)>  _
        Public Property SZ6B() As String
            Get
                Return Me.SZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ6BField, value) <> true) Then
                    Me.SZ6BField = value
                    Me.RaisePropertyChanged("SZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 72, element 73, the last SZ string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=72)>  _
        Public Property SZ6E() As String
            Get
                Return Me.SZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SZ6EField, value) <> true) Then
                    Me.SZ6EField = value
                    Me.RaisePropertyChanged("SZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 5: 13 + 60 + 0 = 73, element 74, opening the SFZ strings, the last string group.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=73)>  _
        Public Property SFZ1B() As String
            Get
                Return Me.SFZ1BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ1BField, value) <> true) Then
                    Me.SFZ1BField = value
                    Me.RaisePropertyChanged("SFZ1B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 74, element 75.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=74)>  _
        Public Property SFZ1E() As String
            Get
                Return Me.SFZ1EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ1EField, value) <> true) Then
                    Me.SFZ1EField = value
                    Me.RaisePropertyChanged("SFZ1E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 2: 13 + 60 + 2 = 75, element 76.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=75)>  _
        Public Property SFZ2B() As String
            Get
                Return Me.SFZ2BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ2BField, value) <> true) Then
                    Me.SFZ2BField = value
                    Me.RaisePropertyChanged("SFZ2B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 76, element 77.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=76)>  _
        Public Property SFZ2E() As String
            Get
                Return Me.SFZ2EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ2EField, value) <> true) Then
                    Me.SFZ2EField = value
                    Me.RaisePropertyChanged("SFZ2E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 3: 13 + 60 + 4 = 77, element 78.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=77)>  _
        Public Property SFZ3B() As String
            Get
                Return Me.SFZ3BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ3BField, value) <> true) Then
                    Me.SFZ3BField = value
                    Me.RaisePropertyChanged("SFZ3B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 78, element 79.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=78)>  _
        Public Property SFZ3E() As String
            Get
                Return Me.SFZ3EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ3EField, value) <> true) Then
                    Me.SFZ3EField = value
                    Me.RaisePropertyChanged("SFZ3E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 4: 13 + 60 + 6 = 79, element 80.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=79)>  _
        Public Property SFZ4B() As String
            Get
                Return Me.SFZ4BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ4BField, value) <> true) Then
                    Me.SFZ4BField = value
                    Me.RaisePropertyChanged("SFZ4B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 80, element 81.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=80)>  _
        Public Property SFZ4E() As String
            Get
                Return Me.SFZ4EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ4EField, value) <> true) Then
                    Me.SFZ4EField = value
                    Me.RaisePropertyChanged("SFZ4E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 5: 13 + 60 + 8 = 81, element 82.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=81)>  _
        Public Property SFZ5B() As String
            Get
                Return Me.SFZ5BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ5BField, value) <> true) Then
                    Me.SFZ5BField = value
                    Me.RaisePropertyChanged("SFZ5B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 82, element 83.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=82)>  _
        Public Property SFZ5E() As String
            Get
                Return Me.SFZ5EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ5EField, value) <> true) Then
                    Me.SFZ5EField = value
                    Me.RaisePropertyChanged("SFZ5E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 6: 13 + 60 + 10 = 83, element 84.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=83)>  _
        Public Property SFZ6B() As String
            Get
                Return Me.SFZ6BField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ6BField, value) <> true) Then
                    Me.SFZ6BField = value
                    Me.RaisePropertyChanged("SFZ6B")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 13 + 60 + 10 + 1 = 84, element 85, the last string member; every element after it is a
        ''' required integer.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=84)>  _
        Public Property SFZ6E() As String
            Get
                Return Me.SFZ6EField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SFZ6EField, value) <> true) Then
                    Me.SFZ6EField = value
                    Me.RaisePropertyChanged("SFZ6E")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired on every P member means a message missing any one of the forty-two elements
        ''' fails deserialization, even when all strings are present, and each is always written, 0
        ''' included. P Orders follow 85 + 6 × group + (slot − 1), with MOZ as group 0 and SFZ as
        ''' group 6: MOZ1P is 85, element 86, far from MOZ1B at element 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=85)>  _
        Public Property MOZ1P() As Integer
            Get
                Return Me.MOZ1PField
            End Get
            Set
                ' Value comparison, as in AZMNr: writing the stored number again raises nothing,
                ' so setting a fresh instance's P to 0 produces no event.
                If (Me.MOZ1PField.Equals(value) <> true) Then
                    Me.MOZ1PField = value
                    Me.RaisePropertyChanged("MOZ1P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 0 + 1 = 86, element 87.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=86)>  _
        Public Property MOZ2P() As Integer
            Get
                Return Me.MOZ2PField
            End Get
            Set
                If (Me.MOZ2PField.Equals(value) <> true) Then
                    Me.MOZ2PField = value
                    Me.RaisePropertyChanged("MOZ2P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 0 + 2 = 87, element 88.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=87)>  _
        Public Property MOZ3P() As Integer
            Get
                Return Me.MOZ3PField
            End Get
            Set
                If (Me.MOZ3PField.Equals(value) <> true) Then
                    Me.MOZ3PField = value
                    Me.RaisePropertyChanged("MOZ3P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 0 + 3 = 88, element 89.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=88)>  _
        Public Property MOZ4P() As Integer
            Get
                Return Me.MOZ4PField
            End Get
            Set
                If (Me.MOZ4PField.Equals(value) <> true) Then
                    Me.MOZ4PField = value
                    Me.RaisePropertyChanged("MOZ4P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 0 + 4 = 89, element 90.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=89)>  _
        Public Property MOZ5P() As Integer
            Get
                Return Me.MOZ5PField
            End Get
            Set
                If (Me.MOZ5PField.Equals(value) <> true) Then
                    Me.MOZ5PField = value
                    Me.RaisePropertyChanged("MOZ5P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 0 + 5 = 90, element 91, the last MOZ integer.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=90)>  _
        Public Property MOZ6P() As Integer
            Get
                Return Me.MOZ6PField
            End Get
            Set
                If (Me.MOZ6PField.Equals(value) <> true) Then
                    Me.MOZ6PField = value
                    Me.RaisePropertyChanged("MOZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 1: 85 + 6 + 0 = 91, element 92, while its strings DIZ1B and DIZ1E are elements 14
        ''' and 15.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=91)>  _
        Public Property DIZ1P() As Integer
            Get
                Return Me.DIZ1PField
            End Get
            Set
                If (Me.DIZ1PField.Equals(value) <> true) Then
                    Me.DIZ1PField = value
                    Me.RaisePropertyChanged("DIZ1P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 6 + 1 = 92, element 93.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=92)>  _
        Public Property DIZ2P() As Integer
            Get
                Return Me.DIZ2PField
            End Get
            Set
                If (Me.DIZ2PField.Equals(value) <> true) Then
                    Me.DIZ2PField = value
                    Me.RaisePropertyChanged("DIZ2P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 6 + 2 = 93, element 94.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=93)>  _
        Public Property DIZ3P() As Integer
            Get
                Return Me.DIZ3PField
            End Get
            Set
                If (Me.DIZ3PField.Equals(value) <> true) Then
                    Me.DIZ3PField = value
                    Me.RaisePropertyChanged("DIZ3P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 6 + 3 = 94, element 95.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=94)>  _
        Public Property DIZ4P() As Integer
            Get
                Return Me.DIZ4PField
            End Get
            Set
                If (Me.DIZ4PField.Equals(value) <> true) Then
                    Me.DIZ4PField = value
                    Me.RaisePropertyChanged("DIZ4P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 6 + 4 = 95, element 96.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=95)>  _
        Public Property DIZ5P() As Integer
            Get
                Return Me.DIZ5PField
            End Get
            Set
                If (Me.DIZ5PField.Equals(value) <> true) Then
                    Me.DIZ5PField = value
                    Me.RaisePropertyChanged("DIZ5P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 6 + 5 = 96, element 97.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=96)>  _
        Public Property DIZ6P() As Integer
            Get
                Return Me.DIZ6PField
            End Get
            Set
                If (Me.DIZ6PField.Equals(value) <> true) Then
                    Me.DIZ6PField = value
                    Me.RaisePropertyChanged("DIZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 2: 85 + 12 + 0 = 97, element 98.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=97)>  _
        Public Property MIZ1P() As Integer
            Get
                Return Me.MIZ1PField
            End Get
            Set
                If (Me.MIZ1PField.Equals(value) <> true) Then
                    Me.MIZ1PField = value
                    Me.RaisePropertyChanged("MIZ1P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 12 + 1 = 98, element 99.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=98)>  _
        Public Property MIZ2P() As Integer
            Get
                Return Me.MIZ2PField
            End Get
            Set
                If (Me.MIZ2PField.Equals(value) <> true) Then
                    Me.MIZ2PField = value
                    Me.RaisePropertyChanged("MIZ2P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 12 + 2 = 99, element 100.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=99)>  _
        Public Property MIZ3P() As Integer
            Get
                Return Me.MIZ3PField
            End Get
            Set
                If (Me.MIZ3PField.Equals(value) <> true) Then
                    Me.MIZ3PField = value
                    Me.RaisePropertyChanged("MIZ3P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 12 + 3 = 100, element 101.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=100)>  _
        Public Property MIZ4P() As Integer
            Get
                Return Me.MIZ4PField
            End Get
            Set
                If (Me.MIZ4PField.Equals(value) <> true) Then
                    Me.MIZ4PField = value
                    Me.RaisePropertyChanged("MIZ4P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 12 + 4 = 101, element 102.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=101)>  _
        Public Property MIZ5P() As Integer
            Get
                Return Me.MIZ5PField
            End Get
            Set
                If (Me.MIZ5PField.Equals(value) <> true) Then
                    Me.MIZ5PField = value
                    Me.RaisePropertyChanged("MIZ5P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 12 + 5 = 102, element 103.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=102)>  _
        Public Property MIZ6P() As Integer
            Get
                Return Me.MIZ6PField
            End Get
            Set
                If (Me.MIZ6PField.Equals(value) <> true) Then
                    Me.MIZ6PField = value
                    Me.RaisePropertyChanged("MIZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 3: 85 + 18 + 0 = 103, element 104.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=103)>  _
        Public Property DOZ1P() As Integer
            Get
                Return Me.DOZ1PField
            End Get
            Set
                If (Me.DOZ1PField.Equals(value) <> true) Then
                    Me.DOZ1PField = value
                    Me.RaisePropertyChanged("DOZ1P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 18 + 1 = 104, element 105.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=104)>  _
        Public Property DOZ2P() As Integer
            Get
                Return Me.DOZ2PField
            End Get
            Set
                If (Me.DOZ2PField.Equals(value) <> true) Then
                    Me.DOZ2PField = value
                    Me.RaisePropertyChanged("DOZ2P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 18 + 2 = 105, element 106.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=105)>  _
        Public Property DOZ3P() As Integer
            Get
                Return Me.DOZ3PField
            End Get
            Set
                If (Me.DOZ3PField.Equals(value) <> true) Then
                    Me.DOZ3PField = value
                    Me.RaisePropertyChanged("DOZ3P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 18 + 3 = 106, element 107.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=106)>  _
        Public Property DOZ4P() As Integer
            Get
                Return Me.DOZ4PField
            End Get
            Set
                If (Me.DOZ4PField.Equals(value) <> true) Then
                    Me.DOZ4PField = value
                    Me.RaisePropertyChanged("DOZ4P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 18 + 4 = 107, element 108.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=107)>  _
        Public Property DOZ5P() As Integer
            Get
                Return Me.DOZ5PField
            End Get
            Set
                If (Me.DOZ5PField.Equals(value) <> true) Then
                    Me.DOZ5PField = value
                    Me.RaisePropertyChanged("DOZ5P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 18 + 5 = 108, element 109.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=108)>  _
        Public Property DOZ6P() As Integer
            Get
                Return Me.DOZ6PField
            End Get
            Set
                If (Me.DOZ6PField.Equals(value) <> true) Then
                    Me.DOZ6PField = value
                    Me.RaisePropertyChanged("DOZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 4: 85 + 24 + 0 = 109, element 110.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=109)>  _
        Public Property FRZ1P() As Integer
            Get
                Return Me.FRZ1PField
            End Get
            Set
                If (Me.FRZ1PField.Equals(value) <> true) Then
                    Me.FRZ1PField = value
                    Me.RaisePropertyChanged("FRZ1P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 24 + 1 = 110, element 111.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=110)>  _
        Public Property FRZ2P() As Integer
            Get
                Return Me.FRZ2PField
            End Get
            Set
                If (Me.FRZ2PField.Equals(value) <> true) Then
                    Me.FRZ2PField = value
                    Me.RaisePropertyChanged("FRZ2P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 24 + 2 = 111, element 112.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=111)>  _
        Public Property FRZ3P() As Integer
            Get
                Return Me.FRZ3PField
            End Get
            Set
                If (Me.FRZ3PField.Equals(value) <> true) Then
                    Me.FRZ3PField = value
                    Me.RaisePropertyChanged("FRZ3P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 24 + 3 = 112, element 113.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=112)>  _
        Public Property FRZ4P() As Integer
            Get
                Return Me.FRZ4PField
            End Get
            Set
                If (Me.FRZ4PField.Equals(value) <> true) Then
                    Me.FRZ4PField = value
                    Me.RaisePropertyChanged("FRZ4P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 24 + 4 = 113, element 114.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=113)>  _
        Public Property FRZ5P() As Integer
            Get
                Return Me.FRZ5PField
            End Get
            Set
                If (Me.FRZ5PField.Equals(value) <> true) Then
                    Me.FRZ5PField = value
                    Me.RaisePropertyChanged("FRZ5P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 24 + 5 = 114, element 115.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=114)>  _
        Public Property FRZ6P() As Integer
            Get
                Return Me.FRZ6PField
            End Get
            Set
                If (Me.FRZ6PField.Equals(value) <> true) Then
                    Me.FRZ6PField = value
                    Me.RaisePropertyChanged("FRZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 5: 85 + 30 + 0 = 115, element 116.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=115)>  _
        Public Property SZ1P() As Integer
            Get
                Return Me.SZ1PField
            End Get
            Set
                If (Me.SZ1PField.Equals(value) <> true) Then
                    Me.SZ1PField = value
                    Me.RaisePropertyChanged("SZ1P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 30 + 1 = 116, element 117.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=116)>  _
        Public Property SZ2P() As Integer
            Get
                Return Me.SZ2PField
            End Get
            Set
                If (Me.SZ2PField.Equals(value) <> true) Then
                    Me.SZ2PField = value
                    Me.RaisePropertyChanged("SZ2P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 30 + 2 = 117, element 118.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=117)>  _
        Public Property SZ3P() As Integer
            Get
                Return Me.SZ3PField
            End Get
            Set
                If (Me.SZ3PField.Equals(value) <> true) Then
                    Me.SZ3PField = value
                    Me.RaisePropertyChanged("SZ3P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 30 + 3 = 118, element 119.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=118)>  _
        Public Property SZ4P() As Integer
            Get
                Return Me.SZ4PField
            End Get
            Set
                If (Me.SZ4PField.Equals(value) <> true) Then
                    Me.SZ4PField = value
                    Me.RaisePropertyChanged("SZ4P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 30 + 4 = 119, element 120.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=119)>  _
        Public Property SZ5P() As Integer
            Get
                Return Me.SZ5PField
            End Get
            Set
                If (Me.SZ5PField.Equals(value) <> true) Then
                    Me.SZ5PField = value
                    Me.RaisePropertyChanged("SZ5P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 30 + 5 = 120, element 121.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=120)>  _
        Public Property SZ6P() As Integer
            Get
                Return Me.SZ6PField
            End Get
            Set
                If (Me.SZ6PField.Equals(value) <> true) Then
                    Me.SZ6PField = value
                    Me.RaisePropertyChanged("SZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Group 6: 85 + 36 + 0 = 121, element 122.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=121)>  _
        Public Property SFZ1P() As Integer
            Get
                Return Me.SFZ1PField
            End Get
            Set
                If (Me.SFZ1PField.Equals(value) <> true) Then
                    Me.SFZ1PField = value
                    Me.RaisePropertyChanged("SFZ1P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 36 + 1 = 122, element 123.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=122)>  _
        Public Property SFZ2P() As Integer
            Get
                Return Me.SFZ2PField
            End Get
            Set
                If (Me.SFZ2PField.Equals(value) <> true) Then
                    Me.SFZ2PField = value
                    Me.RaisePropertyChanged("SFZ2P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 36 + 2 = 123, element 124.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=123)>  _
        Public Property SFZ3P() As Integer
            Get
                Return Me.SFZ3PField
            End Get
            Set
                If (Me.SFZ3PField.Equals(value) <> true) Then
                    Me.SFZ3PField = value
                    Me.RaisePropertyChanged("SFZ3P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 36 + 3 = 124, element 125.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=124)>  _
        Public Property SFZ4P() As Integer
            Get
                Return Me.SFZ4PField
            End Get
            Set
                If (Me.SFZ4PField.Equals(value) <> true) Then
                    Me.SFZ4PField = value
                    Me.RaisePropertyChanged("SFZ4P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 36 + 4 = 125, element 126.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=125)>  _
        Public Property SFZ5P() As Integer
            Get
                Return Me.SFZ5PField
            End Get
            Set
                If (Me.SFZ5PField.Equals(value) <> true) Then
                    Me.SFZ5PField = value
                    Me.RaisePropertyChanged("SFZ5P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 85 + 36 + 5 = 126, element 127, the final element of the record. A data-contract reader
        ''' that reaches the end without finding it fails, because it is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=126)>  _
        Public Property SFZ6P() As Integer
            Get
                Return Me.SFZ6PField
            End Get
            Set
                If (Me.SFZ6PField.Equals(value) <> true) Then
                    Me.SFZ6PField = value
                    Me.RaisePropertyChanged("SFZ6P")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged. Subscribers receive the instance as sender and the
        ''' changed property's name, never the old or new value, so they must read the property
        ''' again to learn the value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by each data-member setter except ExtensionData, and only after the field has
        ''' actually changed. Protected, so a derived class can raise the same notification for its
        ''' own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed.
            ' Handlers run synchronously on the setter's thread before the setter returns, and a
            ' new event-args object is created for each call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
