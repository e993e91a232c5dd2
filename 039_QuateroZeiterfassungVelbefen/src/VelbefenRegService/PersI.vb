' Defines PersI, a data-contract record that carries an ID, number, string and flag values, and
' converts to and from XML in the registration namespace. Every field is reached only through a
' property whose setter first compares against the stored value. The setter assigns the field and
' raises PropertyChanged only on a change. Elements the contract does not know are kept in
' ExtensionData, so they survive a read-modify-write round trip. No member depends on another, so
' properties can be set in any order.
Option Strict On
Option Explicit On


Namespace VelbefenRegService
    
    ''' <summary>
    ''' DataContractSerializer maps only the DataMember-marked properties, under contract name PersI
    ''' in the given XML namespace. The Serializable mark lets formatters that work on fields also
    ''' handle the class. DebuggerStepThrough makes the debugger step over these accessors instead
    ''' of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PersI", [Namespace]:="http://www.zeitportal.example/Registrierung")>  _
    Public Class PersI
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements read from the wire that match no data member. It is NonSerialized so
        ''' field-based formatters skip it, and only the data-contract path carries it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter accept a stream that lacks this field,
        ''' leaving it at Nothing. The value-typed fields have no such mark and must be present in
        ''' that case.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PWField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EintrittField As String
        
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
        
        Private AModellField As Integer
        
        Private PModField As Boolean
        
        Private ZModField As Boolean
        
        ''' <summary>
        ''' Read and written by the serializer through IExtensibleDataObject, not by application
        ''' code. Browsable(False) keeps it out of property grids and designers.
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
        ''' IsRequired makes deserialization throw when the ID element is missing. ID and PW have no
        ''' Order, so they are written before all ordered members, alphabetically: ID, PW, then
        ''' Eintritt (Order 2), Urlaub (3) and so on up to ZMod (19).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' An unchanged value returns without raising the event, so assigning 5 over 5
                ' notifies nobody.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue=False omits the element when the value is Nothing. A reader must
        ''' therefore treat an absent element as Nothing, not as an error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property PW() As String
            Get
                Return Me.PWField
            End Get
            Set
                ' The test compares references, not text. Assigning a different string instance
                ' with the same characters still counts as a change and raises the event.
                ' Assigning Nothing over Nothing, or the same instance again, does not.
                If (Object.ReferenceEquals(Me.PWField, value) <> true) Then
                    Me.PWField = value
                    Me.RaisePropertyChanged("PW")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order numbers start at 2 and leave 1 unused. Only their relative order matters for
        ''' element sequence, so a new member slotted between existing ones needs a number between
        ''' its neighbours.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Urlaub() As Double
            Get
                Return Me.UrlaubField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, unlike the = operator. Setting NaN
                ' twice raises the event only once, and setting 0.0 over -0.0 raises nothing.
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
                If (Me.RestUStdField.Equals(value) <> true) Then
                    Me.RestUStdField = value
                    Me.RaisePropertyChanged("RestUStd")
                End If
            End Set
        End Property
        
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
        ''' Being a required Integer, AModell is always written, even when it is 0.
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
        ''' Required with no EmitDefaultValue setting, so False is written out explicitly rather
        ''' than omitted.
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
        ''' Subscribers such as data bindings are told which property changed through the name
        ''' string in the event arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived types can signal their own properties. The string passed in must
        ''' match the property name exactly, or bindings will not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Each setter calls this after the field is assigned, so handlers that read the
            ' property see the new value. RaiseEvent does nothing when no handler is attached, as
            ' on a freshly deserialized object.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
