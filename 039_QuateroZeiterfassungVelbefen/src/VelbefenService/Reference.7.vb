' Defines XML data contracts for five record types: Maschine, Terminart, Anfahrt, KFZ and
' Adressgruppen. Each class has private backing fields and public properties. The DataMember
' attributes on those properties decide how DataContractSerializer reads and writes each element.
' Setters raise PropertyChanged only when the stored value differs by the comparison each type
' uses. Elements that match no member on reading are kept in ExtensionData and written back on the
' next serialization, so a read-modify-send round trip keeps them. No state is shared between
' classes or instances; each object owns its fields and its event subscribers.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' Members without an Order are written first, alphabetically (Art, Bezeichnung), followed by
    ''' Anzahl (Order 2) and ID (Order 3). DataContractSerializer expects the same sequence when
    ''' reading, and a required element found out of sequence counts as missing, so changing Order
    ''' values changes what XML this class accepts.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Maschine", [Namespace]:="http://www.dienst-portal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Maschine
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives elements that matched no data member during deserialization. NonSerialized
        ''' keeps it out of the binary path that SerializableAttribute enables, while
        ''' DataContractSerializer round-trips it through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this
        ''' field, leaving it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        ''' <summary>
        ''' Integer fields have no OptionalField and hold 0 until set or deserialized.
        ''' </summary>
        Private AnzahlField As Integer
        
        Private IDField As Integer
        
        ''' <summary>
        ''' Browsable(false) hides this from designer property grids. The setter raises no
        ''' PropertyChanged, so replacing the extension data is invisible to bound UI.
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
        ''' With EmitDefaultValue false, a Nothing value omits the element entirely rather than
        ''' writing a nil element. An empty string is still written because it is not the default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Art() As String
            Get
                Return Me.ArtField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning the same instance is a
                ' no-op, but assigning a different string with equal text, such as "X" read twice
                ' from input, replaces the field and raises PropertyChanged again.
                If (Object.ReferenceEquals(Me.ArtField, value) <> true) Then
                    Me.ArtField = value
                    Me.RaisePropertyChanged("Art")
                End If
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' IsRequired means reading XML without an Anzahl element throws a SerializationException.
        ''' Writing always emits the element, even when the value is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Anzahl() As Integer
            Get
                Return Me.AnzahlField
            End Get
            Set
                ' Integer.Equals compares values, so setting Anzahl to 5 while it already holds 5
                ' raises no event.
                If (Me.AnzahlField.Equals(value) <> true) Then
                    Me.AnzahlField = value
                    Me.RaisePropertyChanged("Anzahl")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 places ID last for Maschine, after Anzahl; like Anzahl it must be present on
        ''' reading.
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
        ''' Handlers attach here. During deserialization the setters run on a fresh instance that
        ''' has no subscribers yet, so no events reach anyone at that point.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters call this without a null
        ''' check. It is Protected so a derived class can raise it for its own property names.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Terminart declares no Order values, so its members are written alphabetically: Bezeichnung,
    ''' Farbe, ID. Farbe and ID are both required.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Terminart", [Namespace]:="http://www.dienst-portal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Terminart
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        ''' <summary>
        ''' There is no range check here; any Integer assigned is stored and sent as is.
        ''' </summary>
        Private FarbeField As Integer
        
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
        
        ''' <summary>
        ''' A missing Farbe element makes deserialization fail rather than leaving 0, and 0 is still
        ''' written when unset.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Farbe() As Integer
            Get
                Return Me.FarbeField
            End Get
            Set
                If (Me.FarbeField.Equals(value) <> true) Then
                    Me.FarbeField = value
                    Me.RaisePropertyChanged("Farbe")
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
    ''' Anfahrt has only an optional name string and a required ID, written alphabetically as
    ''' Bezeichnung then ID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Anfahrt", [Namespace]:="http://www.dienst-portal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Anfahrt
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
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
                ' Same value comparison as the other Integer setters: reassigning the current ID
                ' raises nothing.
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
    ''' The wire order is Bezeichnung and Kennzeichen (unordered, alphabetical), then Erinnerung
    ''' (2), ID (3) and LTUV (4). Erinnerung is the only ordered member that can be absent, because
    ''' it is a string with EmitDefaultValue false.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="KFZ", [Namespace]:="http://www.dienst-portal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class KFZ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KennzeichenField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErinnerungField As String
        
        Private IDField As Integer
        
        ''' <summary>
        ''' Defaults to Date.MinValue when never assigned. Because LTUV is required, that value is
        ''' still serialized.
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
        ''' Order 2 places Erinnerung after both unordered members, although alphabetically it would
        ''' fall between Bezeichnung and Kennzeichen.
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
        ''' Required with no EmitDefaultValue override, so LTUV is always written and must be
        ''' present when read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property LTUV() As Date
            Get
                Return Me.LTUVField
            End Get
            Set
                ' Date.Equals compares ticks and ignores Kind. Assigning a UTC value with the same
                ' tick count as the stored local value raises no event and keeps the old Kind.
                If (Me.LTUVField.Equals(value) <> true) Then
                    Me.LTUVField = value
                    Me.RaisePropertyChanged("LTUV")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' ID has no Order and so is written first; Bezeichnung follows because it carries Order 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Adressgruppen", [Namespace]:="http://www.dienst-portal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Adressgruppen
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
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
        ''' Required and unordered, so ID leads the element sequence for this contract and must be
        ''' present when reading.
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
        ''' Order 1 here pushes Bezeichnung behind ID on the wire, unlike the other classes where
        ''' Bezeichnung is unordered and written early.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each of the five classes has its own copy of this helper and event, so changing the
        ''' notification pattern means editing every class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
