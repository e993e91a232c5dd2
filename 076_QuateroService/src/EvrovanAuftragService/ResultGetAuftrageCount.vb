' Data contract for a service reply that carries an integer count, an integer error code and an
' optional error text. ExtensionData keeps elements this type does not know, so they survive a
' round trip. Each setter raises PropertyChanged only when the stored value really changes.
Option Strict On
Option Explicit On

Namespace EvrovanAuftragService

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ResultGetAuftrageCount", [Namespace]:="http://vendor.example/")>  _
    Public Class ResultGetAuftrageCount
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization under
        ''' SerializableAttribute. The DataContractSerializer fills it through IExtensibleDataObject
        ''' instead.
        ''' </summary>
        <System.NonSerialized()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Private CountNeuAuftrageField As Integer

        Private ErrCodeField As Integer

        ''' <summary>
        ''' OptionalField lets binary deserialization succeed when a stream has no ErrText. This
        ''' matches the data contract rule at ErrText, which may also be left out.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ErrTextField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' IsRequired True makes deserialization fail when the reply has no CountNeuAuftrage
        ''' element, so a missing count never quietly turns into 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property CountNeuAuftrage() As Integer
            Get
                Return Me.CountNeuAuftrageField
            End Get
            Set(ByVal value As Integer)
                ' Assigning the value already stored raises no event. For example, setting 5 when
                ' the field holds 5 changes nothing.
                If (Me.CountNeuAuftrageField.Equals(value) <> True) Then
                    Me.CountNeuAuftrageField = value
                    Me.RaisePropertyChanged("CountNeuAuftrage")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property ErrCode() As Integer
            Get
                Return Me.ErrCodeField
            End Get
            Set(ByVal value As Integer)
                If (Me.ErrCodeField.Equals(value) <> True) Then
                    Me.ErrCodeField = value
                    Me.RaisePropertyChanged("ErrCode")
                End If
            End Set
        End Property

        ''' <summary>
        ''' EmitDefaultValue False leaves the element out of the output when the text is Nothing,
        ''' instead of writing it as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
        Public Property ErrText() As String
            Get
                Return Me.ErrTextField
            End Get
            Set(ByVal value As String)
                ' This compares references, not contents. A new string instance with the same
                ' characters still counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.ErrTextField, value) <> True) Then
                    Me.ErrTextField = value
                    Me.RaisePropertyChanged("ErrText")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each setter calls this after updating its field, so handlers already see the new value,
        ''' with this instance as sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
