' Defines the data contracts exchanged with the service named in the DataContract attributes:
' Kostenstelle, KoStI, Maschine, Messprotokoll with its MPDefinition entries, and Messwerte with
' its MPWert cells. Each class keeps its data in private fields and exposes it through properties.
' A setter stores a value only when it differs from the current one, then raises PropertyChanged
' so that bound views can follow edits. DataContractSerializer reads and writes the DataMember
' properties in the order their Order values fix, and ExtensionData keeps any elements from the
' service that match no member here. Messprotokoll nests an MPDefinition array and Messwerte nests
' an MPWert array.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace VelbefenRegService
    
    ''' <summary>
    ''' Contract for a Kostenstelle. Nr has no Order, and members without one are written before
    ''' those with Order 1 to 4, so the wire order is Nr, Name, Art, Betrag, Lohnart. Serializable
    ''' also lets field-based formatters such as BinaryFormatter handle the class through its fields
    ''' rather than its properties. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Kostenstelle", [Namespace]:="http://www.regservice.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Kostenstelle
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds incoming elements that match no DataMember, so a read, edit and resend round trip
        ''' passes them back to the service unchanged. NonSerialized leaves it out of field-based
        ''' formatter output, so after such a round trip this field is Nothing.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream that lacks this field, leaving
        ''' it Nothing. BetragField and LohnartField below carry no such mark, so a stream missing
        ''' either of them fails.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArtField As String
        
        ''' <summary>
        ''' A plain Double that defaults to 0.0. Because its DataMember has IsRequired True, it is
        ''' always written, even at 0.0, and a message without a Betrag element fails
        ''' deserialization with a SerializationException.
        ''' </summary>
        Private BetragField As Double
        
        ''' <summary>
        ''' Follows the same rules as BetragField: it defaults to 0 and must be present whenever an
        ''' instance is read.
        ''' </summary>
        Private LohnartField As Integer
        
        ''' <summary>
        ''' Browsable(False) hides this property from property grids and designer binding lists. The
        ''' serializer reaches it through IExtensibleDataObject, and the setter raises no
        ''' PropertyChanged, so replacing it goes unseen by listeners.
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
        ''' EmitDefaultValue False drops the Nr element entirely when the field is Nothing, so no
        ''' nil element is written. When reading, a missing element leaves the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Nr() As String
            Get
                Return Me.NrField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning a different String
                ' instance with the same text still stores it and raises PropertyChanged.
                ' Assigning the very same instance does nothing.
                If (Object.ReferenceEquals(Me.NrField, value) <> true) Then
                    Me.NrField = value
                    Me.RaisePropertyChanged("Nr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places Name directly after Nr. Changing any Order value changes the element
        ''' sequence on the wire, which the other side reads by position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        
        ''' <summary>
        ''' Betrag is always serialized, even at 0.0, unlike the optional strings above it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Betrag() As Double
            Get
                Return Me.BetragField
            End Get
            Set
                ' Double.Equals treats two NaN values as equal and treats 0.0 and -0.0 as equal.
                ' So setting NaN over NaN, or -0.0 over 0.0, keeps the old field value and raises
                ' no event.
                If (Me.BetragField.Equals(value) <> true) Then
                    Me.BetragField = value
                    Me.RaisePropertyChanged("Betrag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Lohnart() As Integer
            Get
                Return Me.LohnartField
            End Get
            Set
                ' Integers compare by value. Setting 7 over 7 is a no-op, while setting 7 over 8
                ' stores 7 and notifies "Lohnart".
                If (Me.LohnartField.Equals(value) <> true) Then
                    Me.LohnartField = value
                    Me.RaisePropertyChanged("Lohnart")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners receive the property name as a plain string. VB backs this event with the
        ''' hidden field PropertyChangedEvent, which RaisePropertyChanged reads below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so subclasses can notify too. The name passed in is not checked against the
        ''' real properties, so a misspelled name reaches listeners unchanged.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local means the Nothing test and the call use the same
            ' invocation list. A handler removed by another thread between the two steps therefore
            ' cannot cause a NullReferenceException.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Same layout as Kostenstelle, but with Bezeich in place of Name and without Betrag or
    ''' Lohnart. The wire order is Nr, Bezeich, Art. All three members are optional strings, so an
    ''' instance with all of them Nothing serializes to an empty element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="KoStI", [Namespace]:="http://www.regservice.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class KoStI
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown incoming elements are kept here for resending; like every extension field in
        ''' this namespace, it is excluded from field-based formatting.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArtField As String
        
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
        Public Property Nr() As String
            Get
                Return Me.NrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NrField, value) <> true) Then
                    Me.NrField = value
                    Me.RaisePropertyChanged("Nr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Bezeich() As String
            Get
                Return Me.BezeichField
            End Get
            Set
                ' The reference comparison here works as in Kostenstelle. Equal text held in a new
                ' instance still counts as a change and notifies "Bezeich".
                If (Object.ReferenceEquals(Me.BezeichField, value) <> true) Then
                    Me.BezeichField = value
                    Me.RaisePropertyChanged("Bezeich")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Art and Bezeichnung have no Order, so the serializer writes them first, in alphabetical
    ''' order, and then Anzahl (Order 2) and ID (Order 3). The wire order is therefore Art,
    ''' Bezeichnung, Anzahl, ID, whatever the order in the source. No member has Order 1, and the
    ''' serializer accepts that gap.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Maschine", [Namespace]:="http://www.regservice.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Maschine
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        ''' <summary>
        ''' AnzahlField and IDField are value fields without OptionalField. Their DataMembers are
        ''' required, so both are always written, 0 included, while the strings disappear when
        ''' Nothing.
        ''' </summary>
        Private AnzahlField As Integer
        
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
        
        ''' <summary>
        ''' With no Order it sorts alphabetically among the unordered members, which puts it after
        ''' Art.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Anzahl() As Integer
            Get
                Return Me.AnzahlField
            End Get
            Set
                If (Me.AnzahlField.Equals(value) <> true) Then
                    Me.AnzahlField = value
                    Me.RaisePropertyChanged("Anzahl")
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' A protocol header together with its definitions. The flat Definition string and the
    ''' Definitionen array are stored and serialized independently, and nothing in this class keeps
    ''' them consistent. The wire order is ID (no Order), Bezeichnung, Definition, Definitionen.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Messprotokoll", [Namespace]:="http://www.regservice.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Messprotokoll
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Not marked OptionalField, and its DataMember is required. ID is the only member of
        ''' Messprotokoll a message must contain.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DefinitionField As String
        
        ''' <summary>
        ''' The array is held by reference, and the getter returns that same object. A caller that
        ''' edits one of its slots changes this instance and raises no PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DefinitionenField() As MPDefinition
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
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
        
        ''' <summary>
        ''' With EmitDefaultValue False, an array of Nothing is omitted. An array of length 0 is
        ''' still written, as an empty Definitionen element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Definitionen() As MPDefinition()
            Get
                Return Me.DefinitionenField
            End Get
            Set
                ' Only assigning a different array instance raises the event. Assigning the same
                ' instance again, even after its contents were edited, raises none.
                If (Object.ReferenceEquals(Me.DefinitionenField, value) <> true) Then
                    Me.DefinitionenField = value
                    Me.RaisePropertyChanged("Definitionen")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' A pair of two optional strings. Neither has an Order, so they are written alphabetically:
    ''' Bezeichnung, then Wert. Wert travels as text, and turning it into a number is left to
    ''' callers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MPDefinition", [Namespace]:="http://www.regservice.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class MPDefinition
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        ''' <summary>
        ''' Holds the value as a String. Leaving it Nothing omits the element rather than sending an
        ''' empty string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WertField As String
        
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
        Public Property Wert() As String
            Get
                Return Me.WertField
            End Get
            Set
                ' Reference comparison again: assigning "5" from a different string instance
                ' raises "Wert" even when the text is unchanged.
                If (Object.ReferenceEquals(Me.WertField, value) <> true) Then
                    Me.WertField = value
                    Me.RaisePropertyChanged("Wert")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' ID, Protokol and Werte have no Order, so they are written first, alphabetically, followed by
    ''' VNR (3), BNR (4) and WerteListe (5). No member has Order 1 or 2. Values can arrive both as
    ''' the Werte string and as the WerteListe array, and the class keeps each exactly as received.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Messwerte", [Namespace]:="http://www.regservice.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Messwerte
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Required on read and always written. A message that lacks ID is rejected, while every
        ''' other member of Messwerte may be absent.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProtokolField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WerteField As String
        
        ''' <summary>
        ''' VNRField and BNRField are optional strings used as given. Nothing here parses or
        ''' validates them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNRField As String
        
        ''' <summary>
        ''' Shares its array object with callers through the WerteListe property, so editing an
        ''' element there changes this instance directly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WerteListeField() As MPWert
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Protokol() As String
            Get
                Return Me.ProtokolField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProtokolField, value) <> true) Then
                    Me.ProtokolField = value
                    Me.RaisePropertyChanged("Protokol")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Werte() As String
            Get
                Return Me.WerteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WerteField, value) <> true) Then
                    Me.WerteField = value
                    Me.RaisePropertyChanged("Werte")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property VNR() As String
            Get
                Return Me.VNRField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VNRField, value) <> true) Then
                    Me.VNRField = value
                    Me.RaisePropertyChanged("VNR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property BNR() As String
            Get
                Return Me.BNRField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BNRField, value) <> true) Then
                    Me.BNRField = value
                    Me.RaisePropertyChanged("BNR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each MPWert names one cell by Spalte and Zeile. Nothing here sorts the array or rejects
        ''' two entries for the same cell, so the array keeps the order in which the elements were
        ''' received.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property WerteListe() As MPWert()
            Get
                Return Me.WerteListeField
            End Get
            Set
                ' Only replacing the whole array notifies "WerteListe". Changing Value on an
                ' element raises that element's own PropertyChanged instead.
                If (Object.ReferenceEquals(Me.WerteListeField, value) <> true) Then
                    Me.WerteListeField = value
                    Me.RaisePropertyChanged("WerteListe")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' One numeric cell. Spalte and Zeile have no Order and come first, alphabetically, then Value
    ''' (Order 2). All three are required, so a cell with a missing coordinate fails deserialization
    ''' rather than defaulting to 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MPWert", [Namespace]:="http://www.regservice.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class MPWert
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' SpalteField and ZeileField are Integers with no range check. Negative or duplicate
        ''' coordinates are stored as given.
        ''' </summary>
        Private SpalteField As Integer
        
        Private ZeileField As Integer
        
        ''' <summary>
        ''' A Double, so the setter's equality test follows Double.Equals, with the NaN and
        ''' signed-zero cases described for Betrag.
        ''' </summary>
        Private ValueField As Double
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Spalte() As Integer
            Get
                Return Me.SpalteField
            End Get
            Set
                If (Me.SpalteField.Equals(value) <> true) Then
                    Me.SpalteField = value
                    Me.RaisePropertyChanged("Spalte")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Zeile() As Integer
            Get
                Return Me.ZeileField
            End Get
            Set
                If (Me.ZeileField.Equals(value) <> true) Then
                    Me.ZeileField = value
                    Me.RaisePropertyChanged("Zeile")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The property is named Value, the same as the setter's implicit parameter. Inside the
        ''' setter, value means the incoming parameter, which hides the property, so
        ''' ValueField.Equals(value) compares the field with the new value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Value() As Double
            Get
                Return Me.ValueField
            End Get
            Set
                ' A NaN cell stays silent when set to NaN again. Setting 1.5 over 2.0 stores 1.5
                ' and notifies "Value".
                If (Me.ValueField.Equals(value) <> true) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The same local-copy pattern as in the other classes. Each class declares its own
            ' event and helper, because they share no base class.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
