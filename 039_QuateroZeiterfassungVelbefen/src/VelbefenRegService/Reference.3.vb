' Defines two data contract classes, Arbeitszeitmodell and Anfahrt, that DataContractSerializer
' maps to and from XML under one shared contract namespace, and that also work with [Serializable]
' formatters. Each class keeps its values in private fields behind properties. A setter stores a
' value only when it differs from the current one, then calls RaisePropertyChanged so bound
' listeners learn of the edit. Unrecognized elements met while reading are kept in ExtensionData,
' so they are written out again on the next save.
Option Strict On
Option Explicit On


Namespace VelbefenRegService
    
    ''' <summary>
    ''' The contract Name and Namespace, not the VB class name, set the XML element names; changing
    ''' either breaks compatibility with the other side of the exchange.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Arbeitszeitmodell", [Namespace]:="http://www.regservice.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Arbeitszeitmodell
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Left out of [Serializable] formatter output; it only carries unrecognized data contract
        ''' members from a read to a later write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private AnzWStdField As Double
        
        Private AZMNrField As Integer
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization of a payload without this field succeed,
        ''' leaving it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ListField() As Day
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UStdField As UeberStunden
        
        ''' <summary>
        ''' Browsable(false) hides this property from designer property grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data members, setting ExtensionData raises no PropertyChanged event.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes reading throw a SerializationException when the element is absent.
        ''' Members without an Order are written first, so the element sequence is AnzWStd, AZMNr,
        ''' Bezeichnung, List, UStd.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AnzWStd() As Double
            Get
                Return Me.AnzWStdField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN twice raises only one
                ' notification.
                If (Me.AnzWStdField.Equals(value) <> true) Then
                    Me.AnzWStdField = value
                    Me.RaisePropertyChanged("AnzWStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing value is left out of the output instead of being
        ''' written as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set
                ' Comparison is by reference, so a different String instance with the same text
                ' still counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property List() As Day()
            Get
                Return Me.ListField
            End Get
            Set
                ' Only replacing the array raises the event; changing elements inside the current
                ' array does not, because the reference stays the same.
                If (Object.ReferenceEquals(Me.ListField, value) <> true) Then
                    Me.ListField = value
                    Me.RaisePropertyChanged("List")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property UStd() As UeberStunden
            Get
                Return Me.UStdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UStdField, value) <> true) Then
                    Me.UStdField = value
                    Me.RaisePropertyChanged("UStd")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the handler first means one removed on another thread between the check and
            ' the call cannot cause a NullReferenceException.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Shares the contract namespace of Arbeitszeitmodell; both name and namespace must match what
    ''' the other side expects for the element to be read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Anfahrt", [Namespace]:="http://www.regservice.example/Registrierung"),  _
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
        
        ''' <summary>
        ''' IsRequired makes reading fail when ID is missing. Neither member of Anfahrt has an
        ''' Order, so they are written alphabetically: Bezeichnung, then ID.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' This uses the same local-copy pattern as Arbeitszeitmodell, so a concurrent
            ' unsubscribe cannot clear the handler mid-call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
