' Holds four data contracts (Adresse, Monat, Ausloese and Fahrtkosten) that DataContractSerializer
' reads and writes as XML, and that also carry SerializableAttribute for formatters driven by it.
' In every class, private backing fields sit behind public properties. Each setter compares the
' incoming value with the stored one and, only when they differ, stores it and then calls the
' class's protected RaisePropertyChanged, so bound views see the new value. Unknown XML elements
' met while reading are kept in ExtensionData and written back on the next write, so a record can
' round-trip through this code without losing members it does not know. None of the classes
' validates, computes or links values; they only store and announce them.
Option Strict On
Option Explicit On


Namespace VelbefenService
    
    ''' <summary>
    ''' Record sent under contract name Adresse, keyed by PersNr and carrying text fields, two
    ''' flags, a Kontakt array, an Integer AModell and three Double rates. The XML peer matches on
    ''' the contract Name and Namespace, not on the VB class name. Renaming the class is invisible
    ''' on the wire, but changing either attribute value makes existing messages unreadable.
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Adresse", [Namespace]:="http://www.projectroom.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Adresse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives the elements DataContractSerializer could not map to a member, and hands them
        ''' back on the next write. NonSerialized keeps this field out of formatters that use
        ''' SerializableAttribute, so only the data-contract path keeps unknown content.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The value-type fields carry no OptionalField marker, so a formatter stream that lacks
        ''' one of them does not load. The reference fields marked OptionalField may be missing and
        ''' are then left as Nothing.
        ''' </summary>
        Private PersNrField As Integer
        
        ''' <summary>
        ''' OptionalField affects only SerializableAttribute formatters; for the XML contract,
        ''' absence is governed by IsRequired on the property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnredeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KategorieField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VornameField As String
        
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
        
        Private AkAdrField As Boolean
        
        Private GoogleBeideRichtField As Boolean
        
        ''' <summary>
        ''' Array of Kontakt records; its element type is defined elsewhere in the namespace.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KontakteField() As Kontakt
        
        Private AModellField As Integer
        
        Private StundenlohnField As Double
        
        Private LNKProzenteField As Double
        
        Private GKProzenteField As Double
        
        ''' <summary>
        ''' Browsable(False) hides this plumbing property from property grids and designers. Callers
        ''' outside the serializer normally leave it alone, because replacing it drops or swaps the
        ''' preserved unknown elements.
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
        ''' Required and given no Order, so the serializer writes PersNr before every ordered
        ''' member. Reading a message without a PersNr element fails with a SerializationException.
        ''' DataContractSerializer reads through this setter, which raises PropertyChanged on a
        ''' fresh instance that has no subscribers yet.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PersNr() As Integer
            Get
                Return Me.PersNrField
            End Get
            Set
                ' Integer equality stops no-op writes from notifying. For example, PersNr 5 set to
                ' 5 is skipped, and 5 set to 6 stores 6 and raises PersNr.
                If (Me.PersNrField.Equals(value) <> true) Then
                    Me.PersNrField = value
                    Me.RaisePropertyChanged("PersNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue=False leaves Anrede out of the XML while it is Nothing. A reader then
        ''' sees no element and keeps Nothing, so Nothing and an omitted field look the same to the
        ''' peer. An empty string is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Anrede() As String
            Get
                Return Me.AnredeField
            End Get
            Set
                ' Strings are compared by reference, not by text. Assigning "Meier" built at
                ' runtime over a stored "Meier" is a different instance, so it stores the value
                ' and raises Anrede even though nothing visible changed. Assigning the same
                ' instance is skipped.
                If (Object.ReferenceEquals(Me.AnredeField, value) <> true) Then
                    Me.AnredeField = value
                    Me.RaisePropertyChanged("Anrede")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order values give the XML element sequence. On reading, DataContractSerializer expects
        ''' that sequence, and an element found out of place is treated as unknown and goes to
        ''' ExtensionData rather than this property. Reordering therefore breaks exchange with peers
        ''' that keep the old order.
        ''' </summary>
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
        
        ''' <summary>
        ''' Like EMail, an optional string with no format check; any text, including an empty
        ''' string, is stored as given.
        ''' </summary>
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
        ''' IsRequired makes AkAdr always written, so False travels explicitly, and a message
        ''' without the element cannot be read. Boolean Equals suppresses the event when the flag is
        ''' set to its current value.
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
        
        ''' <summary>
        ''' Required Boolean at Order 14; like AkAdr, it is always written and must be present on
        ''' reading.
        ''' </summary>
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
        ''' The Kontakte array is omitted from the XML while Nothing. An empty array is still
        ''' written as an empty element, so the peer can tell "no list" from "empty list".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property Kontakte() As Kontakt()
            Get
                Return Me.KontakteField
            End Get
            Set
                ' Only replacing the array reference raises Kontakte. Writing into an element of
                ' the current array, such as Kontakte(0) = x, changes the contents silently,
                ' because the array is returned and stored without a copy.
                If (Object.ReferenceEquals(Me.KontakteField, value) <> true) Then
                    Me.KontakteField = value
                    Me.RaisePropertyChanged("Kontakte")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Integer. The shown code gives no meaning or range to AModell, so any Integer is
        ''' accepted and sent.
        ''' </summary>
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
        ''' The three Double rates are required and stored unchecked, so negative values or values
        ''' above 100 pass through. Double.Equals treats NaN as equal to NaN, so setting NaN twice
        ''' raises only once, and 0.0 and -0.0 count as equal and do not notify.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Stundenlohn() As Double
            Get
                Return Me.StundenlohnField
            End Get
            Set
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
                If (Me.GKProzenteField.Equals(value) <> true) Then
                    Me.GKProzenteField = value
                    Me.RaisePropertyChanged("GKProzente")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attach here. The event is raised only by RaisePropertyChanged, and only after
        ''' the backing field already holds the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter in the class. The string passed must match the property name
        ''' exactly, because binding listeners compare on it, and a typo would leave views stale
        ''' without any error.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. Handlers run synchronously on
            ' the thread that called the setter, so a slow or throwing handler delays or aborts
            ' the assignment's caller after the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Month record under contract name Monat: a Tag array, a name, two Date stamps, Year and
    ''' PersNr keys, a Boolean, and eleven Double hour or day totals. As with Adresse, the contract
    ''' Name and Namespace, not the class name, decide XML compatibility.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Monat", [Namespace]:="http://www.projectroom.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Monat
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter streams without Tage load, leaving the array Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TageField() As Tag
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Date fields default to Date.MinValue (Nothing in VB). Because both Date members are
        ''' required, that default is written out rather than omitted when never set.
        ''' </summary>
        Private LetzteAendField As Date
        
        Private AbgeschlossenField As Date
        
        Private SollStdField As Double
        
        Private IstStdField As Double
        
        Private StundenField As Double
        
        Private UebStdField As Double
        
        Private KrankField As Double
        
        Private UrlaubField As Double
        
        Private ZeitausgleichField As Double
        
        Private AusloesetageField As Double
        
        Private BezStdField As Double
        
        Private JahrField As Integer
        
        Private PersNrField As Integer
        
        Private RUStdField As Double
        
        Private RUrlField As Double
        
        Private RUUNeuField As Boolean
        
        ''' <summary>
        ''' Same extension-data role as in Adresse: elements unknown to Monat survive a
        ''' read-then-write cycle.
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
        ''' Tage is the only member here without Order, so it is written first. Being neither
        ''' required nor emitted while Nothing, a month without days produces no Tage element at
        ''' all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Tage() As Tag()
            Get
                Return Me.TageField
            End Get
            Set
                ' Reference comparison, as with Kontakte: replacing a Tag inside the current array
                ' raises nothing, while assigning a new array with the same days still raises
                ' Tage.
                If (Object.ReferenceEquals(Me.TageField, value) <> true) Then
                    Me.TageField = value
                    Me.RaisePropertyChanged("Tage")
                End If
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Required Date at Order 2; an unset value goes out as Date.MinValue rather than being
        ''' left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property LetzteAend() As Date
            Get
                Return Me.LetzteAendField
            End Get
            Set
                ' DateTime.Equals compares ticks only and ignores Kind. So a Local and a Utc value
                ' with the same clock reading count as equal, and the second assignment neither
                ' stores the new Kind nor notifies.
                If (Me.LetzteAendField.Equals(value) <> true) Then
                    Me.LetzteAendField = value
                    Me.RaisePropertyChanged("LetzteAend")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a Date and not a flag, so "not closed" can only be expressed by a chosen Date such
        ''' as the default. Nothing in this class interprets the value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Abgeschlossen() As Date
            Get
                Return Me.AbgeschlossenField
            End Get
            Set
                If (Me.AbgeschlossenField.Equals(value) <> true) Then
                    Me.AbgeschlossenField = value
                    Me.RaisePropertyChanged("Abgeschlossen")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SollStd, IstStd, Stunden and UebStd are stored independently. No setter here derives one
        ''' total from another, so callers must keep them consistent themselves.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property SollStd() As Double
            Get
                Return Me.SollStdField
            End Get
            Set
                If (Me.SollStdField.Equals(value) <> true) Then
                    Me.SollStdField = value
                    Me.RaisePropertyChanged("SollStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property IstStd() As Double
            Get
                Return Me.IstStdField
            End Get
            Set
                If (Me.IstStdField.Equals(value) <> true) Then
                    Me.IstStdField = value
                    Me.RaisePropertyChanged("IstStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property UebStd() As Double
            Get
                Return Me.UebStdField
            End Get
            Set
                If (Me.UebStdField.Equals(value) <> true) Then
                    Me.UebStdField = value
                    Me.RaisePropertyChanged("UebStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The day or hour counters from Krank to BezStd follow the same required-Double pattern.
        ''' Each is always written, even when it is 0.0, and a message missing any one of them
        ''' cannot be read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Krank() As Double
            Get
                Return Me.KrankField
            End Get
            Set
                If (Me.KrankField.Equals(value) <> true) Then
                    Me.KrankField = value
                    Me.RaisePropertyChanged("Krank")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Urlaub() As Double
            Get
                Return Me.UrlaubField
            End Get
            Set
                If (Me.UrlaubField.Equals(value) <> true) Then
                    Me.UrlaubField = value
                    Me.RaisePropertyChanged("Urlaub")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Zeitausgleich() As Double
            Get
                Return Me.ZeitausgleichField
            End Get
            Set
                If (Me.ZeitausgleichField.Equals(value) <> true) Then
                    Me.ZeitausgleichField = value
                    Me.RaisePropertyChanged("Zeitausgleich")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property Ausloesetage() As Double
            Get
                Return Me.AusloesetageField
            End Get
            Set
                If (Me.AusloesetageField.Equals(value) <> true) Then
                    Me.AusloesetageField = value
                    Me.RaisePropertyChanged("Ausloesetage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property BezStd() As Double
            Get
                Return Me.BezStdField
            End Get
            Set
                If (Me.BezStdField.Equals(value) <> true) Then
                    Me.BezStdField = value
                    Me.RaisePropertyChanged("BezStd")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Jahr and PersNr sit late in the order (13 and 14), so in the XML they follow all totals.
        ''' The class does not tie PersNr to any Adresse instance.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property Jahr() As Integer
            Get
                Return Me.JahrField
            End Get
            Set
                If (Me.JahrField.Equals(value) <> true) Then
                    Me.JahrField = value
                    Me.RaisePropertyChanged("Jahr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        ''' RUStd and RUrl are plain required Doubles at Orders 15 and 16, stored without range
        ''' checks.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property RUStd() As Double
            Get
                Return Me.RUStdField
            End Get
            Set
                If (Me.RUStdField.Equals(value) <> true) Then
                    Me.RUStdField = value
                    Me.RaisePropertyChanged("RUStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property RUrl() As Double
            Get
                Return Me.RUrlField
            End Get
            Set
                If (Me.RUrlField.Equals(value) <> true) Then
                    Me.RUrlField = value
                    Me.RaisePropertyChanged("RUrl")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Last member at Order 17. Peers that add members after it will have them collected in
        ''' ExtensionData by this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property RUUNeu() As Boolean
            Get
                Return Me.RUUNeuField
            End Get
            Set
                If (Me.RUUNeuField.Equals(value) <> true) Then
                    Me.RUUNeuField = value
                    Me.RaisePropertyChanged("RUUNeu")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own protected helper instead of sharing a base type, so changing
        ''' notification behaviour means editing every class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Record under contract name Ausloese with an Integer ID, a label, a Betrag and an Ab/Bis
    ''' pair. Fahrtkosten has the same members and orders, but a different contract Name, so XML for
    ''' one cannot be read as the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Ausloese", [Namespace]:="http://www.projectroom.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Ausloese
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ID is the only member without Order, so it is serialized first; being required, it must
        ''' be present in every incoming message.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        Private BetragField As Double
        
        Private AbField As Double
        
        Private BisField As Double
        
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
        ''' An ID of 0, the Integer default, is still written because IsRequired forces emission, so
        ''' a peer cannot tell an unset ID from ID 0.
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
        ''' Bezeichnung is the only optional member; while Nothing it is left out, while an empty
        ''' string is sent.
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
        
        ''' <summary>
        ''' Betrag is stored as given; the shown code does not tie it to Ab or Bis.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Betrag() As Double
            Get
                Return Me.BetragField
            End Get
            Set
                If (Me.BetragField.Equals(value) <> true) Then
                    Me.BetragField = value
                    Me.RaisePropertyChanged("Betrag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ab and Bis are independent Doubles. The setters do not compare them, so Ab may exceed
        ''' Bis, and any range lookup over these records must handle that itself.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Ab() As Double
            Get
                Return Me.AbField
            End Get
            Set
                If (Me.AbField.Equals(value) <> true) Then
                    Me.AbField = value
                    Me.RaisePropertyChanged("Ab")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Bis() As Double
            Get
                Return Me.BisField
            End Get
            Set
                If (Me.BisField.Equals(value) <> true) Then
                    Me.BisField = value
                    Me.RaisePropertyChanged("Bis")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape and rules as Ausloese under contract name Fahrtkosten. Edits to one class are not
    ''' reflected in the other, so changes to shared members must be made in both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Fahrtkosten", [Namespace]:="http://www.projectroom.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Fahrtkosten
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        Private BetragField As Double
        
        Private AbField As Double
        
        Private BisField As Double
        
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
        ''' Required ID written first, as in Ausloese; a missing element fails the read.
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
                ' Reference comparison: an equal but distinct label string still raises
                ' Bezeichnung.
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Betrag() As Double
            Get
                Return Me.BetragField
            End Get
            Set
                ' Double.Equals suppresses repeat assignments, including a repeated NaN, so Betrag
                ' notifies only on a real change of value.
                If (Me.BetragField.Equals(value) <> true) Then
                    Me.BetragField = value
                    Me.RaisePropertyChanged("Betrag")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Ab() As Double
            Get
                Return Me.AbField
            End Get
            Set
                If (Me.AbField.Equals(value) <> true) Then
                    Me.AbField = value
                    Me.RaisePropertyChanged("Ab")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Bis has no check against Ab, so the pair is kept exactly as the caller sets it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Bis() As Double
            Get
                Return Me.BisField
            End Get
            Set
                If (Me.BisField.Equals(value) <> true) Then
                    Me.BisField = value
                    Me.RaisePropertyChanged("Bis")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as the other helpers: raised after the field update, synchronous, and a
        ''' no-op without subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
