' Defines four data-contract classes in one XML contract namespace: Checklisten, CLDefinition,
' Vorlage and Kontakt. A DataContractSerializer can exchange them as service messages, and
' Checklisten nests an array of CLDefinition entries. Each class keeps its values in private
' backing fields behind properties. A setter stores a value and raises PropertyChanged only when
' the new value differs from the stored one, so bound views refresh only on real changes. Each
' class also carries an ExtensionData slot, so XML elements it does not know survive a
' read-then-write round trip.
Option Strict On
Option Explicit On

Imports System

Namespace VelbefenService
    
    ''' <summary>
    ''' The contract Name and Namespace are what the serializer matches on the wire, so renaming the
    ''' class in code is harmless but changing these strings breaks matching with the other side.
    ''' SerializableAttribute also lets the formatter-based serializers handle the type.
    ''' DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Checklisten", [Namespace]:="http://www.contracts.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Checklisten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives incoming elements that map to no member here and writes them back on
        ''' re-serialization. NonSerialized keeps it out of the field-based formatter path, where it
        ''' would not be meaningful.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the string fields, this one has no OptionalField mark, so the formatter path
        ''' expects it in every stream it reads.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, leaving
        ''' the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DefinitionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VordruckField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DefinitionenField() As CLDefinition
        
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
        ''' IsRequired makes deserialization fail when the ID element is absent. EmitDefaultValue
        ''' keeps its default of true, so an unset ID is still written as 0. Members without Order
        ''' come first, so ID precedes Bezeichnung (1), Definition (2), Vordruck (3) and
        ''' Definitionen (4) in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer Equals compares values, so assigning 5 when the ID is already 5 stores
                ' nothing and raises no event.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue false a Nothing value is left out of the XML rather than written
        ''' as nil, and a missing element leaves the field Nothing after reading.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set
                ' ReferenceEquals compares string identity, not text. Two separate string
                ' instances that both read "A" count as a change and raise the event, while
                ' assigning Nothing over Nothing raises none.
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Definition() As String
            Get
                Return Me.DefinitionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DefinitionField, value) <> true) Then
                    Me.DefinitionField = value
                    Me.RaisePropertyChanged("Definition")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Vordruck() As String
            Get
                Return Me.VordruckField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VordruckField, value) <> true) Then
                    Me.VordruckField = value
                    Me.RaisePropertyChanged("Vordruck")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The setter compares only the array reference. Replacing an element inside the existing
        ''' array, or assigning the same array back, raises no event; only assigning a different
        ''' array does.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Definitionen() As CLDefinition()
            Get
                Return Me.DefinitionenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DefinitionenField, value) <> true) Then
                    Me.DefinitionenField = value
                    Me.RaisePropertyChanged("Definitionen")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive the property name given to RaisePropertyChanged, which matches the
        ''' property's own name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters may call this before
        ''' anyone subscribes. Being Protected, it is reachable from derived classes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One entry of Checklisten.Definitionen. Neither member sets Order, so they are written
    ''' alphabetically: Bezeichnung before Text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CLDefinition", [Namespace]:="http://www.contracts.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class CLDefinition
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds unknown incoming elements for round-tripping, excluded from the formatter path
        ''' like in Checklisten.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        Private TextField As Boolean
        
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
                ' Identity comparison as in Checklisten: equal text in a different string instance
                ' still raises the event.
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required in incoming XML. A Boolean has no Nothing state, so the default is always
        ''' written and False appears explicitly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Text() As Boolean
            Get
                Return Me.TextField
            End Get
            Set
                ' Boolean Equals compares values, so setting False on an unset instance raises
                ' nothing.
                If (Me.TextField.Equals(value) <> true) Then
                    Me.TextField = value
                    Me.RaisePropertyChanged("Text")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same contract namespace as Checklisten. On the wire the order is ID (no Order, so first),
    ''' then Bezeichnung (1), then Datei (2).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Vorlage", [Namespace]:="http://www.contracts.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Vorlage
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Plain Integer with no OptionalField, so a formatter stream must contain it. It defaults
        ''' to 0 until set.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateiField As String
        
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
        ''' Deserialization fails without this element, and an unset instance is written with ID 0.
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
        
        ''' <summary>
        ''' Like the other strings, Datei is omitted from the XML when Nothing and compared by
        ''' reference in the setter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Datei() As String
            Get
                Return Me.DateiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DateiField, value) <> true) Then
                    Me.DateiField = value
                    Me.RaisePropertyChanged("Datei")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Member order on the wire is set by sorting: Art, NName and Vorname have no Order and come
    ''' first alphabetically, followed by Inhalt (3), Beschreibung (4) and PersNr (5). The gap at
    ''' Order 1 and 2 has no effect because only relative order counts.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Kontakt", [Namespace]:="http://www.contracts.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Kontakt
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Preserves unrecognised incoming elements so they are not lost when a Kontakt is sent
        ''' back.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VornameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InhaltField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeschreibungField As String
        
        ''' <summary>
        ''' The only value-typed member of Kontakt and the only one without OptionalField. It starts
        ''' at 0.
        ''' </summary>
        Private PersNrField As Integer
        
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
        ''' Unordered member, sorted alphabetically ahead of the ordered ones; a Nothing value is
        ''' not emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Art() As String
            Get
                Return Me.ArtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArtField, value) <> true) Then
                    Me.ArtField = value
                    Me.RaisePropertyChanged("Art")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property NName() As String
            Get
                Return Me.NNameField
            End Get
            Set
                ' A new string instance with identical text still counts as a change here, because
                ' the comparison is by reference.
                If (Object.ReferenceEquals(Me.NNameField, value) <> true) Then
                    Me.NNameField = value
                    Me.RaisePropertyChanged("NName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        ''' <summary>
        ''' Order 3 places Inhalt after the three unordered members and before Beschreibung.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Inhalt() As String
            Get
                Return Me.InhaltField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InhaltField, value) <> true) Then
                    Me.InhaltField = value
                    Me.RaisePropertyChanged("Inhalt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Beschreibung() As String
            Get
                Return Me.BeschreibungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BeschreibungField, value) <> true) Then
                    Me.BeschreibungField = value
                    Me.RaisePropertyChanged("Beschreibung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired with Order 5 makes PersNr the last element and mandatory on read. An instance
        ''' whose PersNr was never set goes out as 0, not omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                ' Value comparison: reassigning the current number raises no event, while any
                ' different number, including back to 0, does.
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as in the other classes: the event carries the changed property's name, and
        ''' raising it with no subscribers has no effect.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
