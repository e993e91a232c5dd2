' Kunde is a data-contract record for exchange through DataContractSerializer. It carries one
' customer's address, communication and bookkeeping values, plus nested arrays of further Kunde
' objects and of Kontakt, AuftragL, FInfo and Benutzer items. Each public property is backed by a
' private field; when its setter sees a different value, it stores that value and fires
' PropertyChanged through RaisePropertyChanged so listeners such as data bindings learn of the
' change. The DataMember attributes fix the wire order and decide which members must appear and
' which are left out when Nothing. ExtensionData keeps incoming elements this class does not know
' so they survive a read-then-write round trip, while the OptionalField marks serve the classic
' Serializable path.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace VelbefenService
    
    ''' <summary>
    ''' The contract name Kunde and the namespace URI given here are what appear in the serialized
    ''' XML, so changing either breaks compatibility with peers expecting the current names;
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Kunde", [Namespace]:="http://www.serviceportal.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Kunde
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds received data elements that match no data member of this class; NonSerialized
        ''' makes the Serializable path skip it, while the data-contract path writes its content
        ''' back out through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the reference-typed fields, this and the other Integer, Boolean and Date fields
        ''' carry no OptionalField mark; until assigned they hold 0, False or Date.MinValue, and
        ''' those defaults are still written because their data members are required.
        ''' </summary>
        Private KNrField As Integer
        
        Private HANrField As Integer
        
        ''' <summary>
        ''' OptionalField lets the Serializable path load a stream that lacks this field, leaving it
        ''' Nothing; every String and array field in this class carries the same mark.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AnredeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Name2Field As String
        
        ''' <summary>
        ''' Under the Serializable path the field name itself is what gets stored, so renaming a
        ''' backing field breaks loading of earlier streams, just as renaming a property changes the
        ''' data contract.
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
        Private GruppeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotizenField As String
        
        ''' <summary>
        ''' IsUA, IsRS and IsOZA are plain two-state flags, so a receiver cannot tell an explicit
        ''' False from a flag that was never set; both arrive as false.
        ''' </summary>
        Private IsUAField As Boolean
        
        Private IsRSField As Boolean
        
        Private IsOZAField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VonField As String
        
        ''' <summary>
        ''' A Date field is never Nothing: when unassigned it is Date.MinValue, and that is the
        ''' value DVon sends if nothing was set.
        ''' </summary>
        Private DVonField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GVonField As String
        
        Private DGVonField As Date
        
        ''' <summary>
        ''' Arrays of the same class make Kunde recursive: each entry of UnterAdressen or Baum may
        ''' carry its own nested arrays to any depth.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UnterAdressenField() As Kunde
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private KontakteField() As Kontakt
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BaumField() As Kunde
        
        ''' <summary>
        ''' This class only stores and hands out the array reference; it neither copies nor inspects
        ''' the items, so a caller that edits an element edits the same array every holder of this
        ''' Kunde sees.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TermineField() As AuftragL
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilesField() As FInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FotosField() As FInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AuftraegeField() As FInfo
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BevMonteureField() As Benutzer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BMonteureField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuchnameField As String
        
        ''' <summary>
        ''' Filled by the data-contract serializer on read and used again on write; unlike every
        ''' data-member property, setting it raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' KNr has no Order, so it is serialized before all ordered members; IsRequired makes
        ''' deserialization fail when its element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property KNr() As Integer
            Get
                Return Me.KNrField
            End Get
            Set
                ' Value-type members compare with Equals, so assigning the current value again is
                ' a no-op: KNr 42 set to 42 does nothing, while set to 43 it stores 43 and raises
                ' PropertyChanged with "KNr".
                If (Me.KNrField.Equals(value) <> true) Then
                    Me.KNrField = value
                    Me.RaisePropertyChanged("KNr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' HANr is the first ordered member; Order numbers run from 1 to 30 without gaps or
        ''' repeats, so a new member that takes 31 leaves the existing element sequence unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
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
        ''' With EmitDefaultValue False, a Nothing Anrede is left out of the output entirely instead
        ''' of being written as a nil element; the same holds for every String and array member of
        ''' this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Anrede() As String
            Get
                Return Me.AnredeField
            End Get
            Set
                ' Strings compare by reference, not content: a different String instance holding
                ' the same text is still stored and raises PropertyChanged, while the very same
                ' instance does nothing.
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
        
        ''' <summary>
        ''' With no Name given, the property name, including its ß, becomes the element name on the
        ''' wire, so renaming the property changes the name peers must use.
        ''' </summary>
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
        ''' The Booleans are IsRequired and keep the default EmitDefaultValue, so false is always
        ''' written, and an incoming message without IsUA fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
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
        ''' Because it is required, a never-assigned DVon is still written as Date.MinValue, and a
        ''' message missing it is rejected on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property DVon() As Date
            Get
                Return Me.DVonField
            End Get
            Set
                ' Date.Equals compares ticks and ignores Kind, so a value that differs from the
                ' stored one only in Kind counts as unchanged: the field keeps its old Kind and no
                ' event is raised.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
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
        ''' The serializer walks this array recursively and writes each occurrence in full; a Kunde
        ''' reachable from itself through UnterAdressen or Baum makes serialization fail unless the
        ''' serializer is set to preserve object references.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Property UnterAdressen() As Kunde()
            Get
                Return Me.UnterAdressenField
            End Get
            Set
                ' Only a new array reference counts as a change: replacing an element inside the
                ' current array, or passing the same array back after editing it, raises no
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.UnterAdressenField, value) <> true) Then
                    Me.UnterAdressenField = value
                    Me.RaisePropertyChanged("UnterAdressen")
                End If
            End Set
        End Property
        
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
        ''' Baum has the same element type as UnterAdressen but its own field and wire element; the
        ''' two arrays are independent, and filling one leaves the other untouched.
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
        ''' Files, Fotos and Auftraege share the element type FInfo yet are distinct members, so a
        ''' receiver tells them apart only by element name, never by item type.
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
        ''' BevMonteure and BMonteure are stored independently; setting one never updates or checks
        ''' the other.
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
        ''' Suchname holds Order 30, the highest in use, so it is written last among the data
        ''' members.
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
        ''' Subscribers receive this Kunde as sender and the property name as a literal string, so
        ''' renaming a property also means updating the string its setter passes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so subclasses can announce changes too; the name is passed through unchecked,
        ''' so a string that matches no property still reaches subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters behave the same with
            ' or without subscribers; attached handlers run synchronously before the setter
            ' returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
