' Defines a serializable data contract that carries an application key and a computer name, both
' optional and both strings. Each property setter stores its value and then raises
' PropertyChanged, so bound listeners see the change. Unknown members that arrive during
' deserialization are kept in ExtensionData, so they can be written back out unchanged.
Namespace EvrovanSupportInfo
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Identification", [Namespace]:="http://quatero.de/")>  _
    Public Class Identification
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized so binary serialization skips the preserved unknown members. Only
        ''' the data contract serializer fills and reads this field through the
        ''' IExtensibleDataObject interface.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApplicationKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ComputernameField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=false leaves the member out of the serialized output when the key is
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ApplicationKey() As String
            Get
                Return Me.ApplicationKeyField
            End Get
            Set
                ' The comparison is by reference, not by content. An equal string held in a
                ' different instance still counts as a change and raises the event. Assigning the
                ' same instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.ApplicationKeyField, value) <> true) Then
                    Me.ApplicationKeyField = value
                    Me.RaisePropertyChanged("ApplicationKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Computername() As String
            Get
                Return Me.ComputernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ComputernameField, value) <> true) Then
                    Me.ComputernameField = value
                    Me.RaisePropertyChanged("Computername")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raised after the field is already updated, so handlers read the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
