' Declares the data contracts that the registration service and its clients exchange: RAProfil,
' RAEinstellung, Adresse (which carries an array of Kontakt) and Adressgruppen. Each class keeps
' its state in private fields and exposes it through properties whose DataMember settings fix the
' XML element names, their order and which elements must be present. Each setter stores a value
' only when it differs from the current one, and only then raises PropertyChanged with the
' property's name, so bound views refresh once per real change. ExtensionData holds XML elements
' that the serializer could not map, so they can be written back out unchanged when the same
' object is sent again.
Option Strict On
Option Explicit On


Namespace VelbefenRegService
    
    ''' <summary>
    ''' The contract Name and Namespace, not the class name, set the XML name on the wire, so
    ''' renaming the class is harmless while changing either attribute value breaks matching with
    ''' the service. Serializable also allows formatter-based copying of the private fields, and
    ''' DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RAProfil", [Namespace]:="http://www.projektportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class RAProfil
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from formatter-based serialization, so unmapped elements survive only a
        ''' DataContractSerializer round trip, not a binary copy of the object.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An Integer field starts at 0, so an object built in code and never given an ID still
        ''' sends ID as 0.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField only matters to formatter-based deserialization, where a stream lacking
        ''' this field leaves it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Hidden from property grids and designer binding lists, because it is serializer
        ''' bookkeeping rather than user data.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data properties, this setter raises no PropertyChanged, since the
                ' serializer assigns it while reading and no view shows it.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes DataContractSerializer throw on read when the ID element is absent;
        ''' with no Order it is written before every ordered member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Compares by value, so assigning the same number again neither stores it nor
                ' raises the event; for example setting ID to 5 twice raises one notification.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false leaves the element out entirely when Name is Nothing, so the
        ''' receiver sees it as missing rather than as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' Strings are compared by reference here, not by content, so a new string instance
                ' with identical text still counts as a change and raises PropertyChanged, while
                ' reassigning the same instance or Nothing over Nothing does not.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers, typically data-binding views, receive the property name of each changed
        ''' value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters may call this before
        ''' anyone subscribes; the string passed must match the property name exactly, or bindings
        ''' keyed on that name will not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern as RAProfil; members B1 and S1 to S4 carry explicit Order values, so the
    ''' serializer reads and writes them in that sequence after ID.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RAEinstellung", [Namespace]:="http://www.projektportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class RAEinstellung
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        ''' <summary>
        ''' Defaults to False, and because B1 is required it is always written, so False is sent
        ''' explicitly rather than omitted.
        ''' </summary>
        Private B1Field As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private S4Field As String
        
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
        ''' Members without an Order come first in the XML, so ID precedes B1 even though B1 has
        ''' Order 1.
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
        ''' DataContractSerializer matches elements in order; if B1 arrives before ID in incoming
        ''' XML it is not matched to this member, and since it is required the read then fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property B1() As Boolean
            Get
                Return Me.B1Field
            End Get
            Set
                ' Boolean Equals means toggling to the value already held, for example False to
                ' False, raises nothing.
                If (Me.B1Field.Equals(value) <> true) Then
                    Me.B1Field = value
                    Me.RaisePropertyChanged("B1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' S1 through S4 use consecutive Orders 2 to 5, giving the wire sequence ID, B1, S1, S2,
        ''' S3, S4; a Nothing value drops its element but leaves the others in place.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property S1() As String
            Get
                Return Me.S1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S1Field, value) <> true) Then
                    Me.S1Field = value
                    Me.RaisePropertyChanged("S1")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as S1: compared by reference, omitted from the XML when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property S2() As String
            Get
                Return Me.S2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S2Field, value) <> true) Then
                    Me.S2Field = value
                    Me.RaisePropertyChanged("S2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 4 places S3 between S2 and S4 in the serialized element sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property S3() As String
            Get
                Return Me.S3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S3Field, value) <> true) Then
                    Me.S3Field = value
                    Me.RaisePropertyChanged("S3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last member of the contract; inserting a new member before it needs an Order value that
        ''' keeps the existing sequence intact.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property S4() As String
            Get
                Return Me.S4Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.S4Field, value) <> true) Then
                    Me.S4Field = value
                    Me.RaisePropertyChanged("S4")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by all six RAEinstellung setters; none of them checks whether a handler exists,
        ''' relying on RaiseEvent for that.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The largest contract: personal and contact fields as optional strings, a nested Kontakt
    ''' array, and required flags and numbers written in Order 1 to 19 after PersNr.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Adresse", [Namespace]:="http://www.projektportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Adresse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' PersNr has no Order, so like ID elsewhere it is written first, ahead of Anrede at Order
        ''' 1.
        ''' </summary>
        Private PersNrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnredeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KategorieField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VornameField As String
        
        ''' <summary>
        ''' The field and the element name contain ß, so the peer must use exactly that character in
        ''' the element name for the member to match.
        ''' </summary>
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
        Private GoogleEMailField As String
        
        ''' <summary>
        ''' Required Boolean; an unset object sends False here rather than leaving the element out.
        ''' </summary>
        Private AkAdrField As Boolean
        
        Private GoogleBeideRichtField As Boolean
        
        ''' <summary>
        ''' Holds nested Kontakt contracts; Nothing and an empty array differ on the wire, since
        ''' Nothing is omitted while an empty array is written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KontakteField() As Kontakt
        
        ''' <summary>
        ''' Integer defaults to 0 and, being required, is always written, so 0 cannot be told apart
        ''' from never assigned.
        ''' </summary>
        Private AModellField As Integer
        
        ''' <summary>
        ''' Double fields start at 0.0 and are likewise always sent because their DataMember is
        ''' required.
        ''' </summary>
        Private StundenlohnField As Double
        
        Private LNKProzenteField As Double
        
        Private GKProzenteField As Double
        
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
        ''' Required on read: incoming XML without PersNr makes deserialization of the whole Adresse
        ''' throw.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Anrede starts the ordered run; the full element order is PersNr, then Anrede through
        ''' GKProzente by Order 1 to 19, which incoming XML must follow.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Straße() As String
            Get
                Return Me.StraßeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StraßeField, value) <> true) Then
                    Me.StraßeField = value
                    ' The notification name includes ß and must match the property name exactly,
                    ' otherwise bindings on Straße will not update.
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
        Public Property GoogleEMail() As String
            Get
                Return Me.GoogleEMailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GoogleEMailField, value) <> true) Then
                    Me.GoogleEMailField = value
                    Me.RaisePropertyChanged("GoogleEMail")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the strings before it, AkAdr is required, so a reader missing this element fails
        ''' instead of defaulting to False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property AkAdr() As Boolean
            Get
                Return Me.AkAdrField
            End Get
            Set
                If (Me.AkAdrField.Equals(value) <> true) Then
                    Me.AkAdrField = value
                    Me.RaisePropertyChanged("AkAdr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property GoogleBeideRicht() As Boolean
            Get
                Return Me.GoogleBeideRichtField
            End Get
            Set
                If (Me.GoogleBeideRichtField.Equals(value) <> true) Then
                    Me.GoogleBeideRichtField = value
                    Me.RaisePropertyChanged("GoogleBeideRicht")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false drops the element when the array is Nothing; each element that is
        ''' written is serialized with the Kontakt contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property Kontakte() As Kontakt()
            Get
                Return Me.KontakteField
            End Get
            Set
                ' Compared by reference: changing an entry inside the current array, or a property
                ' of a Kontakt in it, raises nothing here; only assigning a different array
                ' instance notifies.
                If (Object.ReferenceEquals(Me.KontakteField, value) <> true) Then
                    Me.KontakteField = value
                    Me.RaisePropertyChanged("Kontakte")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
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
        ''' Required Double, so 0.0 is still written explicitly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Stundenlohn() As Double
            Get
                Return Me.StundenlohnField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so assigning
                ' NaN twice raises once, and replacing 0.0 with -0.0 stores nothing and raises
                ' nothing.
                If (Me.StundenlohnField.Equals(value) <> true) Then
                    Me.StundenlohnField = value
                    Me.RaisePropertyChanged("Stundenlohn")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property LNKProzente() As Double
            Get
                Return Me.LNKProzenteField
            End Get
            Set
                ' Same value comparison as Stundenlohn; for example a change from 12.5 to 12.5
                ' raises nothing, while 12.5 to 13 raises one notification.
                If (Me.LNKProzenteField.Equals(value) <> true) Then
                    Me.LNKProzenteField = value
                    Me.RaisePropertyChanged("LNKProzente")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property GKProzente() As Double
            Get
                Return Me.GKProzenteField
            End Get
            Set
                ' Final member at Order 19; a reader receiving it before LNKProzente does not
                ' match it and, as it is required, fails.
                If (Me.GKProzenteField.Equals(value) <> true) Then
                    Me.GKProzenteField = value
                    Me.RaisePropertyChanged("GKProzente")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A nested item used inside Adresse.Kontakte; its first three members have no Order, so they
    ''' come first, before the ordered ones.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Kontakt", [Namespace]:="http://www.projektportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Kontakt
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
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
        ''' Members without Order are sorted alphabetically, giving Art, NName, Vorname before
        ''' Inhalt, Beschreibung and PersNr.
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
        
        ''' <summary>
        ''' Position follows from alphabetical sorting of the unordered members, so renaming this
        ''' property would move its element in the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property NName() As String
            Get
                Return Me.NNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NNameField, value) <> true) Then
                    Me.NNameField = value
                    Me.RaisePropertyChanged("NName")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last of the unordered group alphabetically, so it directly precedes Inhalt.
        ''' </summary>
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
        ''' Order values need not start at 1 or be contiguous; only their relative size matters, so
        ''' Order 3 simply places Inhalt after the unordered group.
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
        ''' PersNr is the only required member of Kontakt and comes last; a Kontakt element lacking
        ''' it makes reading the enclosing Adresse fail.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Small contract pairing a required ID with an optional Bezeichnung written after it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Adressgruppen", [Namespace]:="http://www.projektportal.example/Registrierung"),  _
     System.SerializableAttribute()>  _
    Public Class Adressgruppen
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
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
        ''' Required and unordered, so ID is always sent, even when 0, and always precedes
        ''' Bezeichnung.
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
        ''' Omitted when Nothing; reassigning an equal string held in a different instance still
        ''' raises PropertyChanged, since the check is by reference.
        ''' </summary>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called only from setters after a value actually changed, so each notification
        ''' corresponds to one stored change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
