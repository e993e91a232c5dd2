' Defines five data-contract classes for exchanging data with a remote service: Day, Haendler,
' Artikel, Messprotokoll and MPDefinition. MPDefinition also appears as an array inside
' Messprotokoll. Each class keeps private backing fields behind properties whose DataMember
' attributes fix the XML element order, whether an element is mandatory, and whether a null value
' is left out. Every setter raises PropertyChanged through the class's own RaisePropertyChanged,
' but only when the new value differs from the stored one, so bound views refresh without
' redundant notifications. Elements received from the service that match no property are kept in
' ExtensionData, so they survive a read-modify-send round trip.
Namespace VelbefenService
    
    ''' <summary>
    ''' Day holds string members plus two numeric ones. On the wire Tag has no Order and is written
    ''' first, followed by Beginn (1), Ende (2), Frueh (3), Mittag (4), Stunden (5) and AZMNr (6).
    ''' Changing any Order value changes the element sequence the receiving side must accept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service.example/Velbefen", Name:="Day")>  _
    Public Class Day
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements the serializer read but could not map to a property. NonSerialized keeps
        ''' it out of formatters driven by the Serializable attribute, while the
        ''' DataContractSerializer handles it through IExtensibleDataObject instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter driven by the Serializable attribute read a stream that
        ''' lacks this field without throwing; the field is then left as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TagField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BeginnField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EndeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FruehField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MittagField As String
        
        ''' <summary>
        ''' This value-type field has no OptionalField mark, and its property is IsRequired, so a
        ''' contract message missing Stunden fails to deserialize rather than quietly becoming 0.
        ''' </summary>
        Private StundenField As Double
        
        Private AZMNrField As Integer
        
        ''' <summary>
        ''' The serializer fills this while reading and writes its contents back out when
        ''' serializing. Replacing it with Nothing drops any unmatched elements before the object is
        ''' sent again.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' No change notification here, unlike the data properties, because ExtensionData
                ' is plumbing for the serializer and not a value meant for binding.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue:=false, a Tag of Nothing produces no element at all, so the
        ''' receiver sees the member as absent rather than as an empty or nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Tag() As String
            Get
                Return Me.TagField
            End Get
            Set
                ' Compares references, not text. Assigning a different String instance with the
                ' same characters still counts as a change and raises the event; reassigning the
                ' very same instance does nothing.
                If (Object.ReferenceEquals(Me.TagField, value) = false) Then
                    Me.TagField = value
                    Me.RaisePropertyChanged("Tag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Beginn() As String
            Get
                Return Me.BeginnField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BeginnField, value) = false) Then
                    Me.BeginnField = value
                    Me.RaisePropertyChanged("Beginn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Ende() As String
            Get
                Return Me.EndeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EndeField, value) = false) Then
                    Me.EndeField = value
                    Me.RaisePropertyChanged("Ende")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Frueh() As String
            Get
                Return Me.FruehField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FruehField, value) = false) Then
                    Me.FruehField = value
                    Me.RaisePropertyChanged("Frueh")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Mittag() As String
            Get
                Return Me.MittagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MittagField, value) = false) Then
                    Me.MittagField = value
                    Me.RaisePropertyChanged("Mittag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired without EmitDefaultValue:=false means Stunden is always written, including
        ''' 0.0, and must be present when a message is read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5, IsRequired:=true)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Setting NaN
                ' over NaN, or -0.0 over 0.0, therefore raises no event, and in the second case
                ' the old stored value stays.
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6, IsRequired:=true)>  _
        Public Property AZMNr() As Integer
            Get
                Return Me.AZMNrField
            End Get
            Set
                ' Integer equality: writing the current value again, such as 7 over 7, is ignored,
                ' so listeners hear only about real changes.
                If (Me.AZMNrField.Equals(value) <> true) Then
                    Me.AZMNrField = value
                    Me.RaisePropertyChanged("AZMNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive the sender and the property name exactly as passed to
        ''' RaisePropertyChanged. Each setter passes its own property's name, so binding code can
        ''' look the property up by that string.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the event's hidden backing delegate into a local before testing it. A handler
        ''' removed on another thread between the test and the call therefore cannot turn the
        ''' invocation into a call on Nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Haendler pairs a mandatory integer ID with three optional strings. Name has no Order and is
    ''' written first, then ID (1), KNR (2) and EMail (3).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service.example/Velbefen", Name:="Haendler")>  _
    Public Class Haendler
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each instance owns its own store for unmatched elements, so data read for one Haendler
        ''' never appears on another.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' ID has no OptionalField mark, which matches its IsRequired contract member, while the
        ''' string fields around it may be absent.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EMailField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Name of Nothing is omitted from output. An empty string is not Nothing, so it is still
        ''' written, as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) = false) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1, IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' A fresh instance starts with ID 0, so assigning 0 as its first value raises
                ' nothing.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property KNR() As String
            Get
                Return Me.KNRField
            End Get
            Set
                ' Reference comparison again: setting Nothing over Nothing is a no-op, but
                ' assigning Nothing over any string raises the change.
                If (Object.ReferenceEquals(Me.KNRField, value) = false) Then
                    Me.KNRField = value
                    Me.RaisePropertyChanged("KNR")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property EMail() As String
            Get
                Return Me.EMailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EMailField, value) = false) Then
                    Me.EMailField = value
                    Me.RaisePropertyChanged("EMail")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Matches the helper in Day. Every class here inherits directly from Object with no shared
        ''' base, so a change to the notification logic has to be repeated in all five classes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Artikel is the largest contract. Nr, Text1, Text2 and Text3 have no Order, so they are
    ''' written first, sorted by name: Nr, Text1, Text2, Text3. MengeE (4) through EK (15) then
    ''' follow by Order number. A new member without Order would be sorted alphabetically among
    ''' those first four.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.service.example/Velbefen", Name:="Artikel")>  _
    Public Class Artikel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private NrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Text1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Text2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Text3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MengeEField As String
        
        ''' <summary>
        ''' Brutto, Netto, VKZuschl and EK are stored independently as Double. No property derives
        ''' one from another, and this class does no rounding, so callers must keep related values
        ''' consistent themselves.
        ''' </summary>
        Private BruttoField As Double
        
        Private NettoField As Double
        
        Private VKZuschlField As Double
        
        ''' <summary>
        ''' Count is a plain stored Integer, required on the wire; nothing in this class computes it
        ''' from other members.
        ''' </summary>
        Private CountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BestNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArtikelNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MCodeField As String
        
        ''' <summary>
        ''' Haendler here is an Integer field, not an instance of the Haendler class declared in
        ''' this namespace.
        ''' </summary>
        Private HaendlerField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LangTextField As String
        
        ''' <summary>
        ''' InMod is a Boolean with IsRequired, so it is always written, including False, and a
        ''' message without it is rejected.
        ''' </summary>
        Private InModField As Boolean
        
        Private EKField As Double
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nr is IsRequired but has no Order, which places it among the unordered members written
        ''' before MengeE.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Nr() As Integer
            Get
                Return Me.NrField
            End Get
            Set
                If (Me.NrField.Equals(value) <> true) Then
                    Me.NrField = value
                    Me.RaisePropertyChanged("Nr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Text1, Text2 and Text3 share the same missing Order, so name sorting alone fixes their
        ''' relative positions; renaming one of them can move its element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Text1() As String
            Get
                Return Me.Text1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Text1Field, value) = false) Then
                    Me.Text1Field = value
                    Me.RaisePropertyChanged("Text1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Text2() As String
            Get
                Return Me.Text2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Text2Field, value) = false) Then
                    Me.Text2Field = value
                    Me.RaisePropertyChanged("Text2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Text3() As String
            Get
                Return Me.Text3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Text3Field, value) = false) Then
                    Me.Text3Field = value
                    Me.RaisePropertyChanged("Text3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MengeE is kept as a String and passed through without parsing or validation.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property MengeE() As String
            Get
                Return Me.MengeEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MengeEField, value) = false) Then
                    Me.MengeEField = value
                    Me.RaisePropertyChanged("MengeE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5, IsRequired:=true)>  _
        Public Property Brutto() As Double
            Get
                Return Me.BruttoField
            End Get
            Set
                ' Exact comparison matters here. If Brutto holds 0.1 + 0.2, stored as
                ' 0.30000000000000004, then setting it to 0.3 raises PropertyChanged because the
                ' two doubles differ.
                If (Me.BruttoField.Equals(value) <> true) Then
                    Me.BruttoField = value
                    Me.RaisePropertyChanged("Brutto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6, IsRequired:=true)>  _
        Public Property Netto() As Double
            Get
                Return Me.NettoField
            End Get
            Set
                If (Me.NettoField.Equals(value) <> true) Then
                    Me.NettoField = value
                    Me.RaisePropertyChanged("Netto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7, IsRequired:=true)>  _
        Public Property VKZuschl() As Double
            Get
                Return Me.VKZuschlField
            End Get
            Set
                If (Me.VKZuschlField.Equals(value) <> true) Then
                    Me.VKZuschlField = value
                    Me.RaisePropertyChanged("VKZuschl")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 8 places Count after VKZuschl (7) and before BestNr (9) in the serialized element
        ''' sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8, IsRequired:=true)>  _
        Public Property Count() As Integer
            Get
                Return Me.CountField
            End Get
            Set
                If (Me.CountField.Equals(value) <> true) Then
                    Me.CountField = value
                    Me.RaisePropertyChanged("Count")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property BestNr() As String
            Get
                Return Me.BestNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BestNrField, value) = false) Then
                    Me.BestNrField = value
                    Me.RaisePropertyChanged("BestNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property ArtikelNr() As String
            Get
                Return Me.ArtikelNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArtikelNrField, value) = false) Then
                    Me.ArtikelNrField = value
                    Me.RaisePropertyChanged("ArtikelNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property MCode() As String
            Get
                Return Me.MCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MCodeField, value) = false) Then
                    Me.MCodeField = value
                    Me.RaisePropertyChanged("MCode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=12, IsRequired:=true)>  _
        Public Property Haendler() As Integer
            Get
                Return Me.HaendlerField
            End Get
            Set
                ' Changing this integer raises only the "Haendler" notification for this Artikel;
                ' no Haendler object is looked up or touched.
                If (Me.HaendlerField.Equals(value) <> true) Then
                    Me.HaendlerField = value
                    Me.RaisePropertyChanged("Haendler")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LangText has Order 13; with EmitDefaultValue:=false, leaving it as Nothing keeps the
        ''' element out of the message entirely.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property LangText() As String
            Get
                Return Me.LangTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LangTextField, value) = false) Then
                    Me.LangTextField = value
                    Me.RaisePropertyChanged("LangText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=14, IsRequired:=true)>  _
        Public Property InMod() As Boolean
            Get
                Return Me.InModField
            End Get
            Set
                If (Me.InModField.Equals(value) <> true) Then
                    Me.InModField = value
                    Me.RaisePropertyChanged("InMod")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EK has the highest Order (15), so it is written last; a member added with a higher Order
        ''' would be written after it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=15, IsRequired:=true)>  _
        Public Property EK() As Double
            Get
                Return Me.EKField
            End Get
            Set
                If (Me.EKField.Equals(value) <> true) Then
                    Me.EKField = value
                    Me.RaisePropertyChanged("EK")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Messprotokoll carries an ID, two strings and an array of MPDefinition objects. ID has no
    ''' Order and is written first, then Bezeichnung (1), Definition (2) and Definitionen (3).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Messprotokoll", [Namespace]:="http://www.service.example/Velbefen")>  _
    Public Class Messprotokoll
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DefinitionField As String
        
        ''' <summary>
        ''' OptionalField means a stream lacking this field leaves the array as Nothing rather than
        ''' empty, so readers must check for Nothing before iterating.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DefinitionenField() As MPDefinition
        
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
                If (Object.ReferenceEquals(Me.BezeichnungField, value) = false) Then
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
                If (Object.ReferenceEquals(Me.DefinitionField, value) = false) Then
                    Me.DefinitionField = value
                    Me.RaisePropertyChanged("Definition")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a sequence of MPDefinition elements. A Nothing array is omitted, while a
        ''' zero-length array is still written, as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Definitionen() As MPDefinition()
            Get
                Return Me.DefinitionenField
            End Get
            Set
                ' Only assigning a different array object raises the event. Changing an element in
                ' place, or storing another MPDefinition into a slot, goes through the getter and
                ' leaves this reference unchanged, so no notification for Messprotokoll is raised.
                If (Object.ReferenceEquals(Me.DefinitionenField, value) = false) Then
                    Me.DefinitionenField = value
                    Me.RaisePropertyChanged("Definitionen")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' MPDefinition is a pair of optional strings. Neither member has an Order, so the serializer
    ''' sorts them by name and writes Bezeichnung before Wert.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MPDefinition", [Namespace]:="http://www.service.example/Velbefen")>  _
    Public Class MPDefinition
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WertField As String
        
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
                ' Setting Bezeichnung raises PropertyChanged on this MPDefinition only; a
                ' Messprotokoll holding it in Definitionen is not notified.
                If (Object.ReferenceEquals(Me.BezeichnungField, value) = false) Then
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
                ' Wert is held as text with no parsing or type checking; when it is Nothing, it is
                ' omitted from output like the other optional strings.
                If (Object.ReferenceEquals(Me.WertField, value) = false) Then
                    Me.WertField = value
                    Me.RaisePropertyChanged("Wert")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' During deserialization the serializer calls the property setters, but a new instance has
        ''' no handlers attached yet, so this null check simply skips the call while values are
        ''' loaded.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
