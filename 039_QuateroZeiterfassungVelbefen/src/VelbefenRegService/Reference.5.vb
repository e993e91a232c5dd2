' Defines two data contracts, Kunde and Haendler, which the data contract serializer turns into
' XML elements and back, both in one shared XML namespace. Each class keeps its values in private
' fields and exposes them through properties. Each setter stores a new value and raises
' PropertyChanged only when the value counts as different, so bound views refresh without extra
' calls. DataMember attributes fix the element order, which elements must be present, and which
' are left out when empty. ExtensionData keeps any incoming elements the contract doesn't declare,
' so they survive a read-then-write round trip. Kunde nests arrays of further Kunde objects, so
' one instance can carry a whole tree of records.
Namespace VelbefenRegService
    
    ''' <summary>
    ''' The contract name and namespace are fixed here, so renaming the VB class leaves the XML
    ''' unchanged, while editing these values stops matching the other side. SerializableAttribute
    ''' also allows field-based formatters, which follow the NonSerialized and OptionalField marks
    ''' on the fields below. The data contract serializer instead goes through the DataMember
    ''' properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Kunde", [Namespace]:="http://www.myprojketraum.de/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Kunde
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized makes field-based formatters skip this field; only the data contract
        ''' serializer fills and reads it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This field has no OptionalField mark, unlike the reference-type fields, so a field-based
        ''' formatter requires it to be present in the stream it reads.
        ''' </summary>
        Private KNrField As Integer
        
        Private HANrField As Integer
        
        ''' <summary>
        ''' OptionalField lets field-based formatters read streams where this field is absent,
        ''' leaving it Nothing; every field marked this way below behaves the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnredeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Name2Field As String
        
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GruppeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotizenField As String
        
        Private IsUAField As Boolean
        
        Private IsRSField As Boolean
        
        Private IsOZAField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        ''' <summary>
        ''' A Date never assigned holds Date.MinValue, and DVon is required and always emitted, so
        ''' readers receive that value rather than a missing element.
        ''' </summary>
        Private DVonField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GVonField As String
        
        Private DGVonField As Date
        
        ''' <summary>
        ''' Holds Kunde instances, so a Kunde contains further Kunde objects, each with its own
        ''' nested arrays; BaumField does the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnterAdressenField As Kunde()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KontakteField As Kontakt()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaumField As Kunde()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TermineField As AuftragL()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilesField As FInfo()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FotosField As FInfo()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AuftraegeField As FInfo()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BevMonteureField As Benutzer()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BMonteureField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuchnameField As String
        
        ''' <summary>
        ''' On reading, the data contract serializer stores here every element the contract doesn't
        ''' declare, and it writes them back out when the object is serialized again. Unlike the
        ''' other setters, this one does no change check and raises no PropertyChanged.
        ''' Browsable(false) hides the property from property grids.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Order is given, so this element is written before all members that have one.
        ''' IsRequired makes deserialization throw a SerializationException when the element is
        ''' missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property KNr() As Integer
            Get
                Return Me.KNrField
            End Get
            Set
                ' Value types are compared with Equals, so assigning KNr = 5 twice in a row raises
                ' PropertyChanged at most once; the same check guards every Integer, Boolean and
                ' Date setter in both classes.
                If (Me.KNrField.Equals(value) <> true) Then
                    Me.KNrField = value
                    Me.RaisePropertyChanged("KNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places HANr right after KNr; members Order 2 to 30 follow in number order, which
        ''' a reader expecting that sequence relies on.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1, IsRequired:=true)>  _
        Public Property HANr() As Integer
            Get
                Return Me.HANrField
            End Get
            Set
                If (Me.HANrField.Equals(value) <> true) Then
                    Me.HANrField = value
                    Me.RaisePropertyChanged("HANr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue:=false leaves the element out only when the value is Nothing; an empty
        ''' string is still written. A record without the element deserializes with Anrede as
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Anrede() As String
            Get
                Return Me.AnredeField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning a different String
                ' instance with the same text still raises PropertyChanged, while assigning the
                ' very same instance does not. Every String and array setter in both classes uses
                ' this check.
                If (Object.ReferenceEquals(Me.AnredeField, value) <> true) Then
                    Me.AnredeField = value
                    Me.RaisePropertyChanged("Anrede")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Name2() As String
            Get
                Return Me.Name2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Name2Field, value) <> true) Then
                    Me.Name2Field = value
                    Me.RaisePropertyChanged("Name2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property Gruppe() As String
            Get
                Return Me.GruppeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GruppeField, value) <> true) Then
                    Me.GruppeField = value
                    Me.RaisePropertyChanged("Gruppe")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Notizen() As String
            Get
                Return Me.NotizenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NotizenField, value) <> true) Then
                    Me.NotizenField = value
                    Me.RaisePropertyChanged("Notizen")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Booleans are always written, so False appears as an explicit element rather
        ''' than being omitted, and input lacking it fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=14, IsRequired:=true)>  _
        Public Property IsUA() As Boolean
            Get
                Return Me.IsUAField
            End Get
            Set
                If (Me.IsUAField.Equals(value) <> true) Then
                    Me.IsUAField = value
                    Me.RaisePropertyChanged("IsUA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=15, IsRequired:=true)>  _
        Public Property IsRS() As Boolean
            Get
                Return Me.IsRSField
            End Get
            Set
                If (Me.IsRSField.Equals(value) <> true) Then
                    Me.IsRSField = value
                    Me.RaisePropertyChanged("IsRS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=16, IsRequired:=true)>  _
        Public Property IsOZA() As Boolean
            Get
                Return Me.IsOZAField
            End Get
            Set
                If (Me.IsOZAField.Equals(value) <> true) Then
                    Me.IsOZAField = value
                    Me.RaisePropertyChanged("IsOZA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property Von() As String
            Get
                Return Me.VonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VonField, value) <> true) Then
                    Me.VonField = value
                    Me.RaisePropertyChanged("Von")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Date.Equals compares ticks only. Assigning the same instant with another Kind, for
        ''' example Utc instead of Local with equal ticks, raises no event and keeps the old Kind in
        ''' the field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=18, IsRequired:=true)>  _
        Public Property DVon() As Date
            Get
                Return Me.DVonField
            End Get
            Set
                If (Me.DVonField.Equals(value) <> true) Then
                    Me.DVonField = value
                    Me.RaisePropertyChanged("DVon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property GVon() As String
            Get
                Return Me.GVonField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GVonField, value) <> true) Then
                    Me.GVonField = value
                    Me.RaisePropertyChanged("GVon")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The DVon rules apply here as well: this element is always written and is required on
        ''' input, and a Kind-only change is ignored by the setter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=20, IsRequired:=true)>  _
        Public Property DGVon() As Date
            Get
                Return Me.DGVonField
            End Get
            Set
                If (Me.DGVonField.Equals(value) <> true) Then
                    Me.DGVonField = value
                    Me.RaisePropertyChanged("DGVon")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The check covers only the array reference. Changing an element in place raises nothing,
        ''' so assign a new array to notify listeners. Nested Kunde objects are written recursively,
        ''' and a Kunde that reaches itself through UnterAdressen or Baum forms a cycle, which the
        ''' data contract serializer rejects unless reference preservation is switched on.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Property UnterAdressen() As Kunde()
            Get
                Return Me.UnterAdressenField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UnterAdressenField, value) <> true) Then
                    Me.UnterAdressenField = value
                    Me.RaisePropertyChanged("UnterAdressen")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Only Nothing is omitted. An empty array is written as an empty element, so a reader can
        ''' tell "no list" from "an empty list".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public Property Kontakte() As Kontakt()
            Get
                Return Me.KontakteField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KontakteField, value) <> true) Then
                    Me.KontakteField = value
                    Me.RaisePropertyChanged("Kontakte")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This is a separate element from UnterAdressen. An instance placed in both is written
        ''' twice, because reference tracking is off unless configured, and it comes back as two
        ''' distinct objects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public Property Baum() As Kunde()
            Get
                Return Me.BaumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BaumField, value) <> true) Then
                    Me.BaumField = value
                    Me.RaisePropertyChanged("Baum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The AuftragL items are stored and handed back as given; this class neither reads nor
        ''' changes their content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public Property Termine() As AuftragL()
            Get
                Return Me.TermineField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TermineField, value) <> true) Then
                    Me.TermineField = value
                    Me.RaisePropertyChanged("Termine")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Files, Fotos and Auftraege share the FInfo element type but are distinct elements at
        ''' Order 25, 26 and 27, so an item keeps the list it was placed in through a round trip.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=25)>  _
        Public Property Files() As FInfo()
            Get
                Return Me.FilesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FilesField, value) <> true) Then
                    Me.FilesField = value
                    Me.RaisePropertyChanged("Files")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=26)>  _
        Public Property Fotos() As FInfo()
            Get
                Return Me.FotosField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FotosField, value) <> true) Then
                    Me.FotosField = value
                    Me.RaisePropertyChanged("Fotos")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=27)>  _
        Public Property Auftraege() As FInfo()
            Get
                Return Me.AuftraegeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AuftraegeField, value) <> true) Then
                    Me.AuftraegeField = value
                    Me.RaisePropertyChanged("Auftraege")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BevMonteure and BMonteure are stored independently; nothing in this class derives the
        ''' string from the array or updates one when the other changes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=28)>  _
        Public Property BevMonteure() As Benutzer()
            Get
                Return Me.BevMonteureField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BevMonteureField, value) <> true) Then
                    Me.BevMonteureField = value
                    Me.RaisePropertyChanged("BevMonteure")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=29)>  _
        Public Property BMonteure() As String
            Get
                Return Me.BMonteureField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BMonteureField, value) <> true) Then
                    Me.BMonteureField = value
                    Me.RaisePropertyChanged("BMonteure")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The highest Order in Kunde, so this element is written last inside each Kunde element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=30)>  _
        Public Property Suchname() As String
            Get
                Return Me.SuchnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SuchnameField, value) <> true) Then
                    Me.SuchnameField = value
                    Me.RaisePropertyChanged("Suchname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised synchronously on the thread that runs the setter; handlers get the object as
        ''' sender and the changed property's name as text.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived classes can signal their own properties; the name passed must equal
        ''' the property name exactly, or bound views miss the change. RaiseEvent does nothing when
        ''' no handler is attached, so setters that run during deserialization, before anyone
        ''' subscribes, notify nobody.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Follows the Kunde pattern: a fixed contract name in the same XML namespace, change-checked
    ''' setters that raise PropertyChanged, and ExtensionData for elements the contract doesn't
    ''' declare.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Haendler", [Namespace]:="http://www.myprojketraum.de/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Haendler
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Skipped by field-based formatters, as in Kunde; only the data contract serializer uses
        ''' it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' The only value-type field in Haendler, backing its only required member.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EMailField As String
        
        ''' <summary>
        ''' Keeps undeclared incoming elements and writes them back, with no change check or event
        ''' on assignment.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Order, so Name is written before ID at Order 1; the element is left out when Name is
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1, IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer Equals compares values. On a Haendler whose ID is 0, setting ID = 7
                ' raises PropertyChanged, and setting 7 again does not.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Text, unlike the Integer KNr on Kunde, so copying a value between the two needs a
        ''' conversion that fails on non-numeric text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property KNR() As String
            Get
                Return Me.KNRField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KNRField, value) <> true) Then
                    Me.KNRField = value
                    Me.RaisePropertyChanged("KNR")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Written last in Haendler and omitted when Nothing; an empty string is still emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        ''' Handlers receive the Haendler as sender and the property name as text, synchronously on
        ''' the setter's thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed must match a property name exactly for bindings to react; with no
        ''' subscribers the RaiseEvent call does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
