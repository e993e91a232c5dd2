' Defines three data contracts, Day, Artikel and ArtikelBestell, that carry values between this
' program and a remote service through the DataContractSerializer and also notify listeners when a
' value changes. Each class keeps its data in private fields and exposes each field through a
' property. The DataMember attribute on each property fixes its wire name, whether it must be
' present, whether a default value is written, and its position in the message. Every setter
' compares the old and new value and, only on a change, calls the class's RaisePropertyChanged so
' bound views can refresh. ExtensionData keeps incoming elements that the contract does not know,
' so an object read from a peer with more members and sent back keeps them. The classes are
' Partial, so other parts of each class can add members without editing this one.
Option Strict On
Option Explicit On


Namespace VelbefenRegService
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="Day", [Namespace]:="http://www.service-host.example/Registrierung"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Partial Public Class Day
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds incoming elements that match no data member. The serializer fills it on read and
        ''' writes it back out on the next write. NonSerialized keeps it out of the field-based
        ''' formatting used for the Serializable attribute, so unknown elements travel only on the
        ''' data contract path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a field-based Serializable stream that lacks this field still be
        ''' read, and the field then stays Nothing. In Day only the String fields carry the mark;
        ''' Stunden and AZMNr do not.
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
        ''' Stunden and AZMNr are value types whose properties are IsRequired. On the contract path,
        ''' an incoming Day that lacks either element fails to deserialize instead of quietly
        ''' becoming 0.
        ''' </summary>
        Private StundenField As Double
        
        Private AZMNrField As Integer
        
        ''' <summary>
        ''' Browsable(False) hides this member from property grids and similar designers. The
        ''' serializer reaches it through the IExtensibleDataObject interface, not by its name.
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
        ''' Tag has no Order, so the serializer writes it before every member that has one. The Day
        ''' element order is therefore Tag, Beginn, Ende, Frueh, Mittag, Stunden, AZMNr.
        ''' EmitDefaultValue False leaves a Nothing Tag out of the message, but an empty string is
        ''' still written, because only Nothing is the default for String.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Tag() As String
            Get
                Return Me.TagField
            End Get
            Set
                ' Strings are compared by reference, not by text. A new string instance equal in
                ' content to the current one, such as "ab" built by concatenating "a" and "b",
                ' still counts as a change and raises PropertyChanged. Assigning the same instance
                ' again, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.TagField, value) <> true) Then
                    Me.TagField = value
                    ' The text passed must match the property name exactly, because listeners find
                    ' the property by this string. If Tag is renamed and this literal is not,
                    ' bindings stop updating without any error.
                    Me.RaisePropertyChanged("Tag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Beginn, Ende, Frueh and Mittag are plain strings with Orders 1 to 4. This class does not
        ''' parse or check them as times, so any text, empty included, passes through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Beginn() As String
            Get
                Return Me.BeginnField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BeginnField, value) <> true) Then
                    Me.BeginnField = value
                    Me.RaisePropertyChanged("Beginn")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ende is not compared with Beginn anywhere here, so an Ende earlier than Beginn is stored
        ''' and sent as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Ende() As String
            Get
                Return Me.EndeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EndeField, value) <> true) Then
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
                If (Object.ReferenceEquals(Me.FruehField, value) <> true) Then
                    Me.FruehField = value
                    Me.RaisePropertyChanged("Frueh")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Mittag follows Frueh on the wire because of its Order of 4, not because of its place in
        ''' the class. The serializer sorts by Order before it looks at declaration position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Mittag() As String
            Get
                Return Me.MittagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MittagField, value) <> true) Then
                    Me.MittagField = value
                    Me.RaisePropertyChanged("Mittag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes the serializer write Stunden even when it is 0, and reject a message
        ''' that lacks it. Nothing here derives Stunden from Beginn or Ende, so changing those
        ''' strings leaves Stunden as it was.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Stunden() As Double
            Get
                Return Me.StundenField
            End Get
            Set
                ' Double.Equals treats two NaN values as equal, so assigning NaN over NaN raises
                ' no event. Assigning 7.5 over 7.5 is also silent, while changing 7.5 to 8 raises
                ' "Stunden" once.
                If (Me.StundenField.Equals(value) <> true) Then
                    Me.StundenField = value
                    Me.RaisePropertyChanged("Stunden")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AZMNr has the highest Order in Day, so it is the last element written. Being IsRequired
        ''' with the default EmitDefaultValue, a value of 0 is written rather than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        ''' Handlers run synchronously inside the setter, after the field already holds the new
        ''' value. A handler that reads the property back therefore sees the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so no null check is needed. This
        ''' also covers deserialization, when the serializer fills a fresh object through these
        ''' setters before anyone can subscribe. Protected lets other parts of the partial class, or
        ''' derived classes, raise the event for their own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="Artikel", [Namespace]:="http://www.service-host.example/Registrierung"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Partial Public Class Artikel
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in Day: it keeps unknown elements across a read-and-write round trip and
        ''' stays out of the field-based formatting.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nr and Text1 to Text3 have no Order. Members without an Order are written first and in
        ''' alphabetical order of their names. The Artikel element order is therefore Nr, Text1,
        ''' Text2, Text3, then MengeE (Order 4) through EK (Order 15).
        ''' </summary>
        Private NrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Text1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Text2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Text3Field As String
        
        ''' <summary>
        ''' MengeE is a String, while Count further down is an Integer; the two are stored and sent
        ''' independently.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MengeEField As String
        
        ''' <summary>
        ''' Brutto, Netto, VKZuschl and EK are independent Doubles. No setter here derives one from
        ''' another, so changing Netto leaves Brutto untouched, and any consistency between them is
        ''' left to the callers.
        ''' </summary>
        Private BruttoField As Double
        
        Private NettoField As Double
        
        Private VKZuschlField As Double
        
        Private CountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BestNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArtikelNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MCodeField As String
        
        ''' <summary>
        ''' Here Haendler is an Integer, whereas ArtikelBestell's Haendler holds a whole Haendler
        ''' object. Under Option Strict, code copying between the two classes cannot assign one to
        ''' the other directly.
        ''' </summary>
        Private HaendlerField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LangTextField As String
        
        ''' <summary>
        ''' InMod has no OptionalField mark and is IsRequired, so both serialization paths expect it
        ''' to be present.
        ''' </summary>
        Private InModField As Boolean
        
        Private EKField As Double
        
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
        ''' IsRequired: reading a message without Nr throws a SerializationException, and writing
        ''' always emits Nr, 0 included.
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
        ''' Text1, Text2 and Text3 share the default Order, so their relative position comes from
        ''' the alphabetical order of their names, not from their order in this class. Renaming one
        ''' can move it on the wire and break a peer that expects a strict sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Text1() As String
            Get
                Return Me.Text1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Text1Field, value) <> true) Then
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
                If (Object.ReferenceEquals(Me.Text2Field, value) <> true) Then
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
                If (Object.ReferenceEquals(Me.Text3Field, value) <> true) Then
                    Me.Text3Field = value
                    Me.RaisePropertyChanged("Text3")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Orders jump from none to 4 with nothing at 1 to 3. Only relative Order matters, so
        ''' the gap changes nothing on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property MengeE() As String
            Get
                Return Me.MengeEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MengeEField, value) <> true) Then
                    Me.MengeEField = value
                    Me.RaisePropertyChanged("MengeE")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired with a Double means that 0 is sent as a real value, so a receiver cannot tell
        ''' an unset Brutto from a price of zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Brutto() As Double
            Get
                Return Me.BruttoField
            End Get
            Set
                If (Me.BruttoField.Equals(value) <> true) Then
                    Me.BruttoField = value
                    Me.RaisePropertyChanged("Brutto")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        ''' Count is a plain stored Integer and is not computed from anything in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
                If (Object.ReferenceEquals(Me.BestNrField, value) <> true) Then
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
                If (Object.ReferenceEquals(Me.ArtikelNrField, value) <> true) Then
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
                If (Object.ReferenceEquals(Me.MCodeField, value) <> true) Then
                    Me.MCodeField = value
                    Me.RaisePropertyChanged("MCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer.Equals makes the guard a plain value comparison. Setting 5 over 5 is silent, and
        ''' setting 5 to 6 raises "Haendler".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property Haendler() As Integer
            Get
                Return Me.HaendlerField
            End Get
            Set
                If (Me.HaendlerField.Equals(value) <> true) Then
                    Me.HaendlerField = value
                    Me.RaisePropertyChanged("Haendler")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' LangText, like the other strings, is omitted when Nothing. A receiver that reads no
        ''' LangText element leaves the field Nothing rather than setting an empty string.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property LangText() As String
            Get
                Return Me.LangTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LangTextField, value) <> true) Then
                    Me.LangTextField = value
                    Me.RaisePropertyChanged("LangText")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting True over True raises nothing, so listeners get one event per actual flip of the
        ''' flag.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        ''' EK has Order 15, the highest in Artikel, so it is written last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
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
        
        ''' <summary>
        ''' Same event contract as in Day: handlers run inside the setter and see the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The names passed by the setters above must stay equal to the property names, or
        ''' listeners keyed on the name miss the update.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="ArtikelBestell", [Namespace]:="http://www.service-host.example/Registrierung"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Partial Public Class ArtikelBestell
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same role as in the other classes: it keeps unknown elements across a read-and-write
        ''' round trip and stays out of the field-based formatting.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nr is the only ArtikelBestell member without an Order, so it is written first, followed
        ''' by KT1 (Order 1) through IsSelected (Order 27).
        ''' </summary>
        Private NrField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KT2Field As String
        
        Private PreisField As Double
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EinheitField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BestNrField As String
        
        ''' <summary>
        ''' ArtikelNr is an Integer here but a String in Artikel. Under Option Strict, moving a
        ''' value between them needs an explicit conversion, which fails for a String that is not a
        ''' number.
        ''' </summary>
        Private ArtikelNrField As Integer
        
        ''' <summary>
        ''' HaenID and the Haendler object are stored separately, and neither setter updates the
        ''' other, so the two can disagree.
        ''' </summary>
        Private HaenIDField As Integer
        
        Private MengeField As Double
        
        Private PrioritaetField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RechnungsNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LieferNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SBField As String
        
        ''' <summary>
        ''' Info is a single Char and IsRequired. When it is never set, the character with code 0 is
        ''' still written.
        ''' </summary>
        Private InfoField As Global.System.Char
        
        ''' <summary>
        ''' The five Date fields are value types and their properties are IsRequired. An unset date
        ''' is therefore sent as Date's default value, and the contract cannot express a missing
        ''' date.
        ''' </summary>
        Private BestellDatumField As Date
        
        Private LieferDatumField As Date
        
        Private WunschterminField As Date
        
        Private WarnterminField As Date
        
        Private AnlDatumField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorgangField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BelegField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LieferartField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LieferadresseField As String
        
        ''' <summary>
        ''' KAdr and ASK both hold Kunde references and are independent, so setting one leaves the
        ''' other as it was.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KAdrField As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Kunde
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASKomField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ASKField As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Kunde
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HaendlerField As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Haendler
        
        ''' <summary>
        ''' IsSelected is a wire member like the rest (IsRequired, Order 27), so the flag is sent to
        ''' the service and is expected back in every incoming ArtikelBestell.
        ''' </summary>
        Private IsSelectedField As Boolean
        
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
        ''' IsRequired: an incoming ArtikelBestell without Nr fails to deserialize, and 0 is written
        ''' rather than omitted.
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
        ''' KT1 and KT2 are separate optional strings, each left out of the message when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property KT1() As String
            Get
                Return Me.KT1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.KT1Field, value) <> true) Then
                    Me.KT1Field = value
                    Me.RaisePropertyChanged("KT1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property KT2() As String
            Get
                Return Me.KT2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.KT2Field, value) <> true) Then
                    Me.KT2Field = value
                    Me.RaisePropertyChanged("KT2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Preis and Menge are independent Doubles. No total is kept or recomputed here, so a
        ''' caller that needs Preis times Menge must compute it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Preis() As Double
            Get
                Return Me.PreisField
            End Get
            Set
                If (Me.PreisField.Equals(value) <> true) Then
                    Me.PreisField = value
                    Me.RaisePropertyChanged("Preis")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Einheit() As String
            Get
                Return Me.EinheitField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EinheitField, value) <> true) Then
                    Me.EinheitField = value
                    Me.RaisePropertyChanged("Einheit")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property BestNr() As String
            Get
                Return Me.BestNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BestNrField, value) <> true) Then
                    Me.BestNrField = value
                    Me.RaisePropertyChanged("BestNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property ArtikelNr() As Integer
            Get
                Return Me.ArtikelNrField
            End Get
            Set
                If (Me.ArtikelNrField.Equals(value) <> true) Then
                    Me.ArtikelNrField = value
                    Me.RaisePropertyChanged("ArtikelNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property HaenID() As Integer
            Get
                Return Me.HaenIDField
            End Get
            Set
                If (Me.HaenIDField.Equals(value) <> true) Then
                    Me.HaenIDField = value
                    Me.RaisePropertyChanged("HaenID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Menge is a Double, so fractional quantities such as 2.5 are stored as given. The Equals
        ''' guard raises "Menge" only when the number actually changes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Menge() As Double
            Get
                Return Me.MengeField
            End Get
            Set
                If (Me.MengeField.Equals(value) <> true) Then
                    Me.MengeField = value
                    Me.RaisePropertyChanged("Menge")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Prioritaet is stored as any Integer. The setter does not check a range, so negative or
        ''' very large values pass through to the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Prioritaet() As Integer
            Get
                Return Me.PrioritaetField
            End Get
            Set
                If (Me.PrioritaetField.Equals(value) <> true) Then
                    Me.PrioritaetField = value
                    Me.RaisePropertyChanged("Prioritaet")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property RechnungsNr() As String
            Get
                Return Me.RechnungsNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RechnungsNrField, value) <> true) Then
                    Me.RechnungsNrField = value
                    Me.RaisePropertyChanged("RechnungsNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property LieferNr() As String
            Get
                Return Me.LieferNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LieferNrField, value) <> true) Then
                    Me.LieferNrField = value
                    Me.RaisePropertyChanged("LieferNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property SB() As String
            Get
                Return Me.SBField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SBField, value) <> true) Then
                    Me.SBField = value
                    Me.RaisePropertyChanged("SB")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Char.Equals compares character codes, so "a" over "a" is silent, while "a" to "A" raises
        ''' "Info".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property Info() As Global.System.Char
            Get
                Return Me.InfoField
            End Get
            Set
                If (Me.InfoField.Equals(value) <> true) Then
                    Me.InfoField = value
                    Me.RaisePropertyChanged("Info")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Date.Equals compares only the tick count. Assigning the same moment with a different
        ''' Kind therefore raises no event and keeps the old value, Kind included.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property BestellDatum() As Date
            Get
                Return Me.BestellDatumField
            End Get
            Set
                If (Me.BestellDatumField.Equals(value) <> true) Then
                    Me.BestellDatumField = value
                    Me.RaisePropertyChanged("BestellDatum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property LieferDatum() As Date
            Get
                Return Me.LieferDatumField
            End Get
            Set
                If (Me.LieferDatumField.Equals(value) <> true) Then
                    Me.LieferDatumField = value
                    Me.RaisePropertyChanged("LieferDatum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Wunschtermin and Warntermin are not checked against each other or against BestellDatum,
        ''' so any combination is stored.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Wunschtermin() As Date
            Get
                Return Me.WunschterminField
            End Get
            Set
                If (Me.WunschterminField.Equals(value) <> true) Then
                    Me.WunschterminField = value
                    Me.RaisePropertyChanged("Wunschtermin")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Warntermin() As Date
            Get
                Return Me.WarnterminField
            End Get
            Set
                If (Me.WarnterminField.Equals(value) <> true) Then
                    Me.WarnterminField = value
                    Me.RaisePropertyChanged("Warntermin")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' AnlDatum, like the other dates, is sent even when never set, as Date's default value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property AnlDatum() As Date
            Get
                Return Me.AnlDatumField
            End Get
            Set
                If (Me.AnlDatumField.Equals(value) <> true) Then
                    Me.AnlDatumField = value
                    Me.RaisePropertyChanged("AnlDatum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Vorgang through Lieferadresse (Orders 19 to 22) are optional strings. Each is omitted
        ''' when Nothing and stays Nothing when a message lacks it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property Vorgang() As String
            Get
                Return Me.VorgangField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VorgangField, value) <> true) Then
                    Me.VorgangField = value
                    Me.RaisePropertyChanged("Vorgang")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public Property Beleg() As String
            Get
                Return Me.BelegField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BelegField, value) <> true) Then
                    Me.BelegField = value
                    Me.RaisePropertyChanged("Beleg")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Property Lieferart() As String
            Get
                Return Me.LieferartField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LieferartField, value) <> true) Then
                    Me.LieferartField = value
                    Me.RaisePropertyChanged("Lieferart")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public Property Lieferadresse() As String
            Get
                Return Me.LieferadresseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LieferadresseField, value) <> true) Then
                    Me.LieferadresseField = value
                    Me.RaisePropertyChanged("Lieferadresse")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Compared by reference: assigning another Kunde object with identical content still
        ''' raises "KAdr". Changes made inside the current Kunde object raise nothing here, because
        ''' this class does not subscribe to it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public Property KAdr() As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Kunde
            Get
                Return Me.KAdrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.KAdrField, value) <> true) Then
                    Me.KAdrField = value
                    Me.RaisePropertyChanged("KAdr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ASKom sits between KAdr and ASK on the wire only because of its Order of 24.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=24)>  _
        Public Property ASKom() As String
            Get
                Return Me.ASKomField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ASKomField, value) <> true) Then
                    Me.ASKomField = value
                    Me.RaisePropertyChanged("ASKom")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=25)>  _
        Public Property ASK() As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Kunde
            Get
                Return Me.ASKField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ASKField, value) <> true) Then
                    Me.ASKField = value
                    Me.RaisePropertyChanged("ASK")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The property and its type share the name Haendler, so the full namespace path is used to
        ''' name the type unambiguously. A Nothing value is left out of the message because of
        ''' EmitDefaultValue False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=26)>  _
        Public Property Haendler() As Quatero.Zeiterfassung.Velbefen.VelbefenRegService.Haendler
            Get
                Return Me.HaendlerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HaendlerField, value) <> true) Then
                    Me.HaendlerField = value
                    Me.RaisePropertyChanged("Haendler")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsSelected raises its event only on a real flip, so a list that toggles selection sees
        ''' one notification per change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
        Public Property IsSelected() As Boolean
            Get
                Return Me.IsSelectedField
            End Get
            Set
                If (Me.IsSelectedField.Equals(value) <> true) Then
                    Me.IsSelectedField = value
                    Me.RaisePropertyChanged("IsSelected")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously in the setter after the field is updated, as in the other
        ''' classes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Works the same as in Day and Artikel: RaiseEvent with no subscribers does nothing.
        ''' Setters called by the serializer during a read therefore notify no one.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    
End Namespace
