' Defines the data types exchanged with the registration service under the namespace given in
' their DataContract attributes. Zulage carries an ID and an optional label. It keeps unrecognised
' incoming elements in its extension data so they survive a read-modify-write round trip. It
' raises PropertyChanged only when a setter actually changes a value. The two request bodies each
' pair a Login with the object to delete, and member Order makes the login serialize before the
' payload.
Namespace VelbefenRegService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Zulage", [Namespace]:="http://www.projectroom.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Zulage
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of the Serializable path. Only the data
        ''' contract serializer fills and reads it, through IExtensibleDataObject.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets Serializable streams written without this field still deserialize,
        ''' leaving the label Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        ''' <summary>
        ''' Defaults to 0, but the contract marks ID as required, so an incoming message without it
        ''' fails to deserialize.
        ''' </summary>
        Private IDField As Integer
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing label is left out of the output instead of being
        ''' written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set
                ' This compares references, not text. Assigning an equal string held in a
                ' different instance still raises PropertyChanged, while assigning the same
                ' instance, or Nothing over Nothing, raises nothing.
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
                ' This compares by value, so setting ID to 5 when it is already 5 raises no event.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so no null check is needed
            ' here.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectroom.example/Registrierung")>  _
    Public Class DeleteNotizRequestBody
        
        ''' <summary>
        ''' Order 0 and 1 put log before notiz on the wire. EmitDefaultValue false drops either
        ''' member while it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public notiz As Notiz
        
        <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New(ByVal log As Login, ByVal notiz As Notiz)
            MyBase.New
            Me.log = log
            Me.notiz = notiz
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.projectroom.example/Registrierung")>  _
    Public Class DeleteAdressgruppenRequestBody
        
        ''' <summary>
        ''' Same layout as the note request: log goes first, and a Nothing member is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public log As Login
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ag As RAAdressgruppe
        
        <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New(ByVal log As Login, ByVal ag As RAAdressgruppe)
            MyBase.New
            Me.log = log
            Me.ag = ag
        End Sub
    End Class
End Namespace
