' Defines five data-contract types for DataContractSerializer: the flat record BSDaten, Checkliste
' with an array of CLWert entries, and Checklisten with an array of CLDefinition entries. Each
' type keeps its values in private backing fields and exposes them through properties whose
' setters raise PropertyChanged only when the stored value is judged different. Each type also
' keeps unknown XML elements in ExtensionData, so a read-modify-write round trip does not drop
' them. The DataMember attributes, not the declaration order, decide element order and which
' elements must appear. No state is shared between types; the nested arrays are the only links.
Namespace VelbefenRegService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BSDaten", [Namespace]:="http://www.regportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BSDaten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' BSDaten holds fourteen serialized values plus extension data. NonSerialized keeps the
        ''' extension data out of Serializable-formatter streams, so a binary copy loses unknown
        ''' elements, while DataContractSerializer still round-trips them through the ExtensionData
        ''' property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Char defaults to Chr(0) until assigned, and because VART is marked IsRequired it is
        ''' always written, even when it still holds Chr(0).
        ''' </summary>
        Private VARTField As Char
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving the
        ''' string as Nothing; the value-type fields carry no such mark.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StraßeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PLZField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PNameField As String
        
        ''' <summary>
        ''' Date fields default to DateTime.MinValue until set, and that value is what gets
        ''' serialized for a required date that was never assigned.
        ''' </summary>
        Private ADateField As Date
        
        Private ZDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RAdrField As String
        
        Private PNRField As Integer
        
        ''' <summary>
        ''' Geloescht and GeloeschtAm are stored independently; nothing in this class sets one when
        ''' the other changes.
        ''' </summary>
        Private GeloeschtField As Boolean
        
        Private GeloeschtAmField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaustAdrField As String
        
        Private VLikeField As Boolean
        
        ''' <summary>
        ''' The setter stores the object without raising PropertyChanged, and Browsable(false) hides
        ''' the property from designer property grids.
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
        ''' VART and VNR carry no Order, and unordered members are written before ordered ones,
        ''' sorted alphabetically, so the XML sequence is VART, VNR, then Straße (2), PLZ (3) and so
        ''' on up to VLike (13). IsRequired makes deserialization throw when the VART element is
        ''' absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property VART() As Char
            Get
                Return Me.VARTField
            End Get
            Set
                ' Char.Equals compares the character value, so assigning the same character again
                ' raises no event.
                If (Me.VARTField.Equals(value) <> true) Then
                    Me.VARTField = value
                    Me.RaisePropertyChanged("VART")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=false omits the element entirely while VNR is Nothing, so a receiver
        ''' sees it as missing rather than as an empty value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property VNR() As String
            Get
                Return Me.VNRField
            End Get
            Set
                ' ReferenceEquals compares string identity, not content: assigning a different
                ' string instance with identical text still raises PropertyChanged, while
                ' assigning Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.VNRField, value) <> true) Then
                    Me.VNRField = value
                    Me.RaisePropertyChanged("VNR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order values only need to be relative; numbering here starts at 2 with no member at 1,
        ''' which does not affect placement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property PName() As String
            Get
                Return Me.PNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PNameField, value) <> true) Then
                    Me.PNameField = value
                    Me.RaisePropertyChanged("PName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The required dates are always emitted. No rule here ties ADate to ZDate, so ZDate may
        ''' precede ADate.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property ADate() As Date
            Get
                Return Me.ADateField
            End Get
            Set
                ' Date.Equals compares ticks, so setting the same instant again raises no event.
                If (Me.ADateField.Equals(value) <> true) Then
                    Me.ADateField = value
                    Me.RaisePropertyChanged("ADate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property ZDate() As Date
            Get
                Return Me.ZDateField
            End Get
            Set
                If (Me.ZDateField.Equals(value) <> true) Then
                    Me.ZDateField = value
                    Me.RaisePropertyChanged("ZDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property RAdr() As String
            Get
                Return Me.RAdrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RAdrField, value) <> true) Then
                    Me.RAdrField = value
                    Me.RaisePropertyChanged("RAdr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer.Equals compares values. On a new instance PNR is 0, so assigning 0 raises no
        ''' event, while assigning 5 raises "PNR" once and a second 5 raises nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property PNR() As Integer
            Get
                Return Me.PNRField
            End Get
            Set
                If (Me.PNRField.Equals(value) <> true) Then
                    Me.PNRField = value
                    Me.RaisePropertyChanged("PNR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Geloescht() As Boolean
            Get
                Return Me.GeloeschtField
            End Get
            Set
                If (Me.GeloeschtField.Equals(value) <> true) Then
                    Me.GeloeschtField = value
                    Me.RaisePropertyChanged("Geloescht")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Being required, GeloeschtAm is written even while Geloescht is False, carrying
        ''' DateTime.MinValue if it was never set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property GeloeschtAm() As Date
            Get
                Return Me.GeloeschtAmField
            End Get
            Set
                If (Me.GeloeschtAmField.Equals(value) <> true) Then
                    Me.GeloeschtAmField = value
                    Me.RaisePropertyChanged("GeloeschtAm")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other strings, BaustAdr is dropped from the XML while Nothing and comes back as
        ''' Nothing on deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property BaustAdr() As String
            Get
                Return Me.BaustAdrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaustAdrField, value) <> true) Then
                    Me.BaustAdrField = value
                    Me.RaisePropertyChanged("BaustAdr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VLike has the highest Order, 13, so it is the last element written for BSDaten.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property VLike() As Boolean
            Get
                Return Me.VLikeField
            End Get
            Set
                If (Me.VLikeField.Equals(value) <> true) Then
                    Me.VLikeField = value
                    Me.RaisePropertyChanged("VLike")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive the sender and the property name exactly as passed to
        ''' RaisePropertyChanged, so the literal names in the setters must match the property names
        ''' for binding to work.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived classes can raise notifications. RaiseEvent does nothing when no
        ''' handler is attached, and handlers run synchronously on the thread that called the
        ''' setter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Checkliste", [Namespace]:="http://www.regportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Checkliste
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Checkliste pairs an ID and four strings with an array of CLWert entries; the extension
        ''' data is handled the same way as in BSDaten.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' IDField has no OptionalField mark and defaults to 0, which is serialized as-is because
        ''' ID is required.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CListeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WerteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNRField As String
        
        ''' <summary>
        ''' The array stays Nothing when the WerteListe element is absent, so callers must check for
        ''' Nothing before indexing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WerteListeField() As CLWert
        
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
        ''' ID has no Order, so it is written first, followed by CListe (1), Werte (2), VNR (3), BNR
        ''' (4) and WerteListe (5).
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
        ''' CListe and Werte are plain strings with no parsing here; any structure they carry is
        ''' left to callers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property CListe() As String
            Get
                Return Me.CListeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CListeField, value) <> true) Then
                    Me.CListeField = value
                    Me.RaisePropertyChanged("CListe")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        
        ''' <summary>
        ''' This VNR belongs to Checkliste and shares no storage with BSDaten.VNR.
        ''' </summary>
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property WerteListe() As CLWert()
            Get
                Return Me.WerteListeField
            End Get
            Set
                ' Only replacing the whole array raises "WerteListe"; changing elements inside the
                ' same array keeps the reference and raises nothing here, though each CLWert
                ' raises its own PropertyChanged when its Value changes.
                If (Object.ReferenceEquals(Me.WerteListeField, value) <> true) Then
                    Me.WerteListeField = value
                    Me.RaisePropertyChanged("WerteListe")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''Der Eintrag der ChecklistenWerte
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CLWert", [Namespace]:="http://www.regportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CLWert
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CLWert carries a single Boolean plus extension data, so any elements a sender adds
        ''' beyond Value are kept in ExtensionData and survive a round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to False until assigned, and False is written because Value is required.
        ''' </summary>
        Private ValueField As Boolean
        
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
        ''' Required and unordered; being the only data member, its position is fixed.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Value() As Boolean
            Get
                Return Me.ValueField
            End Get
            Set
                ' Boolean.Equals means toggling raises an event, while setting True over True
                ' raises nothing.
                If (Me.ValueField.Equals(value) <> true) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''Die zusammenfassung aller Checklisten
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Checklisten", [Namespace]:="http://www.regportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Checklisten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Checklisten holds an ID, three strings and an array of CLDefinition entries, mirroring
        ''' the Checkliste layout with its own fields.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DefinitionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VordruckField As String
        
        ''' <summary>
        ''' Nothing until assigned or deserialized; an absent Definitionen element leaves it Nothing
        ''' rather than an empty array.
        ''' </summary>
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
        ''' Unordered and therefore first, followed by Bezeichnung (1), Definition (2), Vordruck (3)
        ''' and Definitionen (4).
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
        ''' Definition is a single string alongside the Definitionen array; nothing here keeps the
        ''' two consistent.
        ''' </summary>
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Definitionen() As CLDefinition()
            Get
                Return Me.DefinitionenField
            End Get
            Set
                ' As with WerteListe, only a new array reference raises "Definitionen", and
                ' editing elements in place goes unnoticed at this level.
                If (Object.ReferenceEquals(Me.DefinitionenField, value) <> true) Then
                    Me.DefinitionenField = value
                    Me.RaisePropertyChanged("Definitionen")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<summary>
    '''Der Eintrag der Checklistendefinition
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CLDefinition", [Namespace]:="http://www.regportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CLDefinition
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CLDefinition holds a string and a Boolean plus extension data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Bezeichnung is optional for binary streams and omitted from XML while Nothing.
        ''' </summary>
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
        
        ''' <summary>
        ''' Neither member of CLDefinition has an Order, so they are written alphabetically:
        ''' Bezeichnung, then Text.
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
        
        ''' <summary>
        ''' Text is a Boolean despite its name and is required, so a missing Text element makes
        ''' deserialization fail while a missing Bezeichnung does not.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Text() As Boolean
            Get
                Return Me.TextField
            End Get
            Set
                If (Me.TextField.Equals(value) <> true) Then
                    Me.TextField = value
                    Me.RaisePropertyChanged("Text")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same mechanism as in the other types; each instance has its own PropertyChanged event,
        ''' so a Checklisten subscriber is not told about changes inside its CLDefinition entries.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
