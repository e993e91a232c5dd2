' Defines serializable data contract records that fix the XML exchanged in one shared contract
' namespace. Projekt holds strings, dates, numbers, flags and arrays of AuftragL, Kunde and FInfo;
' Messwerte holds an array of MPWert entries; Checkliste holds an array of CLWert entries. Each
' property setter stores a new value and raises PropertyChanged only when it differs from the
' stored one. Incoming elements that match no member are kept in ExtensionData and written back on
' the next serialization. The DataMember settings decide the element sequence, which elements must
' be present on reading, and which are dropped on writing.
Namespace VelbefenService
    
    ''' <summary>
    ''' The contract Name and Namespace, not the class name, set the XML element name and namespace
    ''' on the wire, so renaming the class is harmless but changing either argument stops it
    ''' matching the other side. DebuggerStepThrough makes the debugger step over these accessors.
    ''' Serializable also allows formatter-based serialization of the fields, which is where the
    ''' OptionalField and NonSerialized markers below apply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Projekt", [Namespace]:="http://www.service-provider.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Projekt
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives elements found during deserialization that match no data member, so extra data
        ''' from a newer peer survives a read-modify-write round trip. NonSerialized leaves it out
        ''' of formatter-based serialization, so that path drops such data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept an older stream that lacks
        ''' this field, leaving it Nothing. It has no effect on the data contract, where
        ''' EmitDefaultValue on the property decides whether the element is omitted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StraßeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PLZField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OrtField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SBearbeiterField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnschrNrField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOGField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnmerkungField As String
        
        ''' <summary>
        ''' The value-type fields carry no OptionalField marker, so only the reference-type fields
        ''' above get that tolerance. Their properties are also IsRequired contract members.
        ''' </summary>
        Private ADatumField As Date
        
        Private FDatumField As Date
        
        Private StatusField As Integer
        
        Private IDField As Integer
        
        Private KalkStdField As Double
        
        Private UGStdField As Double
        
        Private EStdMAField As Double
        
        Private VBStdField As Double
        
        Private GPStdField As Double
        
        Private KostenField As Double
        
        ''' <summary>
        ''' Child records are held by array reference only. The class never copies or inspects the
        ''' arrays, so the caller that assigns an array shares it with this instance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private THField() As AuftragL
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnschrField() As Kunde
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilesField() As FInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FotosField() As FInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AuftraegeField() As FInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DOZAField() As FInfo
        
        Private ProfilField As Integer
        
        Private DReNField As Boolean
        
        Private DDelField As Boolean
        
        ''' <summary>
        ''' Exposes the store of unknown elements to the serializer through IExtensibleDataObject.
        ''' Browsable(False) hides it from property grids, and unlike every other property here its
        ''' setter raises no PropertyChanged.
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
        ''' Name and Straße have no Order, so the serializer places them first, in alphabetical
        ''' order, ahead of all members that have an Order. EmitDefaultValue:=False omits the
        ''' element when the field is Nothing, and reading a message without it leaves the field
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                ' ReferenceEquals compares instances, not text. Assigning the same string object
                ' again is silent, but assigning a different object with equal characters, such as
                ' one built by concatenation, still stores it and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        ''' <summary>
        ''' Order values only rank members against one another, so starting at 2 leaves no gap on
        ''' the wire: the sequence is Name, Straße, PLZ, Ort and onward by rising Order. A member
        ''' inserted between existing ones needs an Order that keeps the sequence the peer expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property SBearbeiter() As String
            Get
                Return Me.SBearbeiterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SBearbeiterField, value) <> true) Then
                    Me.SBearbeiterField = value
                    Me.RaisePropertyChanged("SBearbeiter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property AnschrNr() As String
            Get
                Return Me.AnschrNrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnschrNrField, value) <> true) Then
                    Me.AnschrNrField = value
                    Me.RaisePropertyChanged("AnschrNr")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property LOG() As String
            Get
                Return Me.LOGField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LOGField, value) <> true) Then
                    Me.LOGField = value
                    Me.RaisePropertyChanged("LOG")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Anmerkung() As String
            Get
                Return Me.AnmerkungField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnmerkungField, value) <> true) Then
                    Me.AnmerkungField = value
                    Me.RaisePropertyChanged("Anmerkung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired:=True makes deserialization fail with a SerializationException when the
        ''' element is absent. The element is always written, so an unset date goes out as
        ''' Date.MinValue rather than being omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property ADatum() As Date
            Get
                Return Me.ADatumField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. Setting a value with the same
                ' ticks but a different Kind therefore keeps the old field, including its old
                ' Kind, and raises nothing.
                If (Me.ADatumField.Equals(value) <> true) Then
                    Me.ADatumField = value
                    Me.RaisePropertyChanged("ADatum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property FDatum() As Date
            Get
                Return Me.FDatumField
            End Get
            Set
                If (Me.FDatumField.Equals(value) <> true) Then
                    Me.FDatumField = value
                    Me.RaisePropertyChanged("FDatum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
        Public Property Status() As Integer
            Get
                Return Me.StatusField
            End Get
            Set
                ' Equals on an Integer means that re-assigning the current number, for example 3
                ' over 3, neither stores nor notifies. Only a differing number raises
                ' PropertyChanged("Status").
                If (Me.StatusField.Equals(value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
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
        ''' The six Double members from KalkStd to Kosten are required and emitted even at 0.0, so a
        ''' reader cannot tell an unset figure from a real zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property KalkStd() As Double
            Get
                Return Me.KalkStdField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN twice raises
                ' PropertyChanged only the first time. It also treats 0.0 and -0.0 as equal, so
                ' writing -0.0 over 0.0 is ignored and the stored sign stays unchanged.
                If (Me.KalkStdField.Equals(value) <> true) Then
                    Me.KalkStdField = value
                    Me.RaisePropertyChanged("KalkStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property UGStd() As Double
            Get
                Return Me.UGStdField
            End Get
            Set
                If (Me.UGStdField.Equals(value) <> true) Then
                    Me.UGStdField = value
                    Me.RaisePropertyChanged("UGStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property EStdMA() As Double
            Get
                Return Me.EStdMAField
            End Get
            Set
                If (Me.EStdMAField.Equals(value) <> true) Then
                    Me.EStdMAField = value
                    Me.RaisePropertyChanged("EStdMA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property VBStd() As Double
            Get
                Return Me.VBStdField
            End Get
            Set
                If (Me.VBStdField.Equals(value) <> true) Then
                    Me.VBStdField = value
                    Me.RaisePropertyChanged("VBStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property GPStd() As Double
            Get
                Return Me.GPStdField
            End Get
            Set
                If (Me.GPStdField.Equals(value) <> true) Then
                    Me.GPStdField = value
                    Me.RaisePropertyChanged("GPStd")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Kosten() As Double
            Get
                Return Me.KostenField
            End Get
            Set
                If (Me.KostenField.Equals(value) <> true) Then
                    Me.KostenField = value
                    Me.RaisePropertyChanged("Kosten")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The array is compared by reference, so changing an element in place, as in TH(0) = x,
        ''' raises no PropertyChanged. Only assigning a different array, or Nothing over an existing
        ''' one, notifies. A Nothing array is left out of the XML, and reading such a message leaves
        ''' TH Nothing rather than an empty array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public Property TH() As AuftragL()
            Get
                Return Me.THField
            End Get
            Set
                If (Object.ReferenceEquals(Me.THField, value) <> true) Then
                    Me.THField = value
                    Me.RaisePropertyChanged("TH")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property Anschr() As Kunde()
            Get
                Return Me.AnschrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AnschrField, value) <> true) Then
                    Me.AnschrField = value
                    Me.RaisePropertyChanged("Anschr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Files, Fotos, Auftraege and DOZA share the FInfo element type but are separate members,
        ''' each serialized under its own name at Order 20 to 23. Swapping assignments between them
        ''' changes which element the data appears in.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=23)>  _
        Public Property DOZA() As FInfo()
            Get
                Return Me.DOZAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOZAField, value) <> true) Then
                    Me.DOZAField = value
                    Me.RaisePropertyChanged("DOZA")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Profil, DReN and DDel come last in the sequence and are required. A message that ends
        ''' before them fails to deserialize, even though every optional array ahead of them may be
        ''' absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property Profil() As Integer
            Get
                Return Me.ProfilField
            End Get
            Set
                If (Me.ProfilField.Equals(value) <> true) Then
                    Me.ProfilField = value
                    Me.RaisePropertyChanged("Profil")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property DReN() As Boolean
            Get
                Return Me.DReNField
            End Get
            Set
                ' Change detection on a Boolean means that setting False on a fresh instance,
                ' whose field already defaults to False, raises no event.
                If (Me.DReNField.Equals(value) <> true) Then
                    Me.DReNField = value
                    Me.RaisePropertyChanged("DReN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property DDel() As Boolean
            Get
                Return Me.DDelField
            End Get
            Set
                If (Me.DDelField.Equals(value) <> true) Then
                    Me.DDelField = value
                    Me.RaisePropertyChanged("DDel")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Satisfies INotifyPropertyChanged. Handlers receive the instance as sender and the
        ''' property name as text, so bindings keyed on names depend on the literal strings in the
        ''' setters matching the property names exactly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work on instances with
        ''' no subscribers. Being Protected, it lets a derived class signal changes to its own
        ''' members through the same event. It runs synchronously on the caller's thread, after the
        ''' field has already been updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Messwerte uses the same contract namespace as Projekt. Its text members and its WerteListe
    ''' array are independent, and nothing here keeps Werte in step with the entries of WerteListe.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Messwerte", [Namespace]:="http://www.service-provider.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Messwerte
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ID is the only field in this class without OptionalField, matching its IsRequired
        ''' contract member.
        ''' </summary>
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProtokolField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WerteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNRField As String
        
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
        
        ''' <summary>
        ''' ID, Protokol and Werte have no Order, so they are written first in alphabetical order
        ''' (ID, Protokol, Werte), followed by VNR, BNR and WerteListe at Order 3 to 5. ID is
        ''' required, so a message lacking it is rejected on reading.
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
        ''' Only replacing the array raises PropertyChanged here. Editing an MPWert inside it raises
        ''' that element's own event instead, which a listener on Messwerte does not receive.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property WerteListe() As MPWert()
            Get
                Return Me.WerteListeField
            End Get
            Set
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
    
    ''' <summary>
    ''' MPWert holds two Integer members and one Double. All three are required, so every serialized
    ''' entry carries Spalte, Zeile and Value even when they are zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MPWert", [Namespace]:="http://www.service-provider.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class MPWert
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private SpalteField As Integer
        
        Private ZeileField As Integer
        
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
        
        ''' <summary>
        ''' Spalte and Zeile have no Order and are written alphabetically, Spalte before Zeile, then
        ''' Value at Order 2. Nothing here rejects negative numbers or two entries that share the
        ''' same Spalte and Zeile.
        ''' </summary>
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
        ''' Value is a Double, so NaN and infinities pass through this setter unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Value() As Double
            Get
                Return Me.ValueField
            End Get
            Set
                ' Visual Basic names ignore case, and inside this accessor value resolves to the
                ' setter's implicit parameter, not to the Value property, because the parameter is
                ' the innermost declaration. So this compares the new value with the field, as the
                ' other setters do.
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
    
    ''' <summary>
    ''' Checkliste has the same shape as Messwerte, with CListe in place of Protokol and a CLWert
    ''' array in place of MPWert. It shares the member names ID, Werte, VNR, BNR and WerteListe, so
    ''' on the wire the two are told apart only by their contract Name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Checkliste", [Namespace]:="http://www.service-provider.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Checkliste
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CListeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WerteField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VNRField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BNRField As String
        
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
        ''' ID alone has no Order and is written first. CListe, Werte, VNR, BNR and WerteListe
        ''' follow at Order 1 to 5, so ID comes before CListe even though 1 is the lowest Order
        ''' used.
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
        ''' A Nothing array is left out of the XML and comes back Nothing. An empty array is written
        ''' as an empty element and comes back as a zero-length array, so readers of WerteListe must
        ''' handle both cases.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property WerteListe() As CLWert()
            Get
                Return Me.WerteListeField
            End Get
            Set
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
    
    ''' <summary>
    ''' CLWert wraps one required Boolean. Because required members emit their default value, a
    ''' False entry is written explicitly rather than omitted, so every entry of a WerteListe array
    ''' produces its own element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CLWert", [Namespace]:="http://www.service-provider.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class CLWert
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Value() As Boolean
            Get
                Return Me.ValueField
            End Get
            Set
                ' As in MPWert, value here is the setter's parameter. With only two possible
                ' values, any differing assignment flips the field and raises
                ' PropertyChanged("Value") exactly once.
                If (Me.ValueField.Equals(value) <> true) Then
                    Me.ValueField = value
                    Me.RaisePropertyChanged("Value")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own event and helper rather than sharing a base class. A handler
        ''' must therefore subscribe on every instance whose changes it needs, including each
        ''' element of a WerteListe array.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
