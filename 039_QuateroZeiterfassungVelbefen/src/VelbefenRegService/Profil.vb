' Holds one profile record as a data contract for DataContractSerializer: an integer ID, a text
' Bezeichnung, an integer Color, sixty-five Boolean flags and a text Vorlage. Every public
' property except ExtensionData maps to one private backing field. Each getter returns its field.
' Each setter writes its field and calls RaisePropertyChanged only when the new value differs, so
' bound views refresh only on real changes. Members this class does not know are kept in
' ExtensionData when a message is read and written back on the next serialization. No code here
' enforces relations between flags; each is read and written on its own.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace VelbefenRegService
''' <summary>
''' DataContract fixes the XML element name Profil and its namespace. Renaming the class leaves the
''' wire name unchanged, but changing either attribute argument breaks exchange with peers that use
''' the old name. Serializable also allows field-based runtime serialization, and the NonSerialized
''' and OptionalField marks on the fields below apply to that. DebuggerStepThrough makes the
''' debugger step over these accessors instead of into them.
''' </summary>
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="Profil", [Namespace]:="http://registrierung.example/Registrierung")>  _
Public Class Profil
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Holds XML members the serializer received that match no data member here. Because
    ''' ExtensionData returns this field, DataContractSerializer writes those members back out. A
    ''' round trip through a copy of this class that lacks newer members therefore keeps them.
    ''' NonSerialized only keeps this field out of field-based runtime serialization.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Backing store for ID. It starts at zero on a new instance, so assigning 0 to a fresh object
    ''' raises no PropertyChanged.
    ''' </summary>
    Private IDField As Integer
    
    ''' <summary>
    ''' OptionalField lets field-based runtime deserialization accept a stream that lacks this
    ''' field, leaving it Nothing instead of failing. It does not govern DataContractSerializer,
    ''' which reads the Bezeichnung data member instead.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private BezeichnungField As String
    
    ''' <summary>
    ''' Backing store for Color. Any Int32, including negatives, is accepted, because the setter
    ''' checks no range.
    ''' </summary>
    Private ColorField As Integer
    
    ''' <summary>
    ''' First of a group of Boolean fields sharing the AD suffix, each backing the property of the
    ''' same name. All start False, so on a fresh object only assigning True raises PropertyChanged.
    ''' Nothing here ties the later flags of the group to ADModul.
    ''' </summary>
    Private ADModulField As Boolean
    
    Private NewADField As Boolean
    
    Private ChangeADField As Boolean
    
    Private DeleteADField As Boolean
    
    Private ImportADField As Boolean
    
    ''' <summary>
    ''' Starts the AT group, which has wire orders 8 to 12 in the property block below.
    ''' </summary>
    Private ATModulField As Boolean
    
    Private NewATField As Boolean
    
    Private ChangeATField As Boolean
    
    Private DeleteATField As Boolean
    
    Private ImportATField As Boolean
    
    ''' <summary>
    ''' Starts the PR group, which has wire orders 13 to 17.
    ''' </summary>
    Private PRModulField As Boolean
    
    Private NewPRField As Boolean
    
    Private ChangePRField As Boolean
    
    Private DeletePRField As Boolean
    
    Private ImportPRField As Boolean
    
    ''' <summary>
    ''' Starts the MT group, which runs through EMailBMTField at wire order 32. Some members end in
    ''' VMT rather than MT but follow the same pattern.
    ''' </summary>
    Private MTModulField As Boolean
    
    Private NewVMTField As Boolean
    
    Private ChangeStatMTField As Boolean
    
    Private DeleteVMTField As Boolean
    
    Private ExportVMTField As Boolean
    
    Private InTPMTField As Boolean
    
    Private TimeLMTField As Boolean
    
    Private SaSoMTField As Boolean
    
    Private TerminVerMTField As Boolean
    
    Private AbgAufAnzMTField As Boolean
    
    Private AbgAufBeaMTField As Boolean
    
    Private NewTMTField As Boolean
    
    Private NewBTMTField As Boolean
    
    Private NewTFAMTField As Boolean
    
    Private EMailBMTField As Boolean
    
    ''' <summary>
    ''' ESModulField has no further fields sharing its suffix; TPModulField follows it directly.
    ''' </summary>
    Private ESModulField As Boolean
    
    ''' <summary>
    ''' Starts the TP group, which has wire orders 34 to 43.
    ''' </summary>
    Private TPModulField As Boolean
    
    Private NewTPField As Boolean
    
    Private ChangeTPField As Boolean
    
    Private DeleteTPField As Boolean
    
    Private ImportTPField As Boolean
    
    Private PPTPField As Boolean
    
    Private NewPTTPField As Boolean
    
    Private ChangePTTPField As Boolean
    
    Private DeletePTTPField As Boolean
    
    Private EMailBTPField As Boolean
    
    ''' <summary>
    ''' PVModulField and PLPVField form the two-member PV group, with wire orders 44 and 45.
    ''' </summary>
    Private PVModulField As Boolean
    
    Private PLPVField As Boolean
    
    ''' <summary>
    ''' Starts the ZE group, which has wire orders 46 to 54.
    ''' </summary>
    Private ZEModulField As Boolean
    
    Private WLZEField As Boolean
    
    Private MLZEField As Boolean
    
    Private JLZEField As Boolean
    
    Private AbschlAZEField As Boolean
    
    Private TagTabZEField As Boolean
    
    Private NAssiZEField As Boolean
    
    Private OAssiZEField As Boolean
    
    Private ErfasstAZEField As Boolean
    
    ''' <summary>
    ''' These twelve fields end in AD again but come after the ZE group, with wire orders 55 to 66.
    ''' In the XML they are therefore not next to the ADModul group at orders 3 to 7.
    ''' </summary>
    Private UASADField As Boolean
    
    Private UABADField As Boolean
    
    Private KonSADField As Boolean
    
    Private KonBADField As Boolean
    
    Private TerSADField As Boolean
    
    Private AufSADField As Boolean
    
    Private DDSADField As Boolean
    
    Private DDBADField As Boolean
    
    Private BildSADField As Boolean
    
    Private BildBADField As Boolean
    
    Private NotSADField As Boolean
    
    Private NotBADField As Boolean
    
    ''' <summary>
    ''' The last Boolean, which stands alone at wire order 67.
    ''' </summary>
    Private IsSBField As Boolean
    
    ''' <summary>
    ''' Like BezeichnungField, this is marked OptionalField, so field-based runtime deserialization
    ''' tolerates its absence.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private VorlageField As String
    
    ''' <summary>
    ''' Browsable(false) hides this property from property grids. The serializer reads and fills it
    ''' through IExtensibleDataObject rather than as a data member, so it never appears as an
    ''' element of its own.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            ' Replacing or clearing this value discards any unknown members kept from the last
            ' read; they will then be missing from the next serialized output.
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' IsRequired makes DataContractSerializer throw a SerializationException when this element is
    ''' absent on read. Members without an Order are written before those that have one, so ID is
    ''' the first element and is followed by Bezeichnung at Order 1.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property ID() As Integer
        Get
            Return Me.IDField
        End Get
        Set
            ' Integer.Equals compares by value. Setting ID from 5 to 5 returns without raising the
            ' event, while setting it from 5 to 6 stores 6 and raises PropertyChanged with the
            ' name ID.
            If (Me.IDField.Equals(value) <> true) Then
                Me.IDField = value
                ' The string passed must match the property name exactly, because binding code
                ' matches the changed property by this text. Renaming the property without
                ' changing the literal leaves bound views stale.
                Me.RaisePropertyChanged("ID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Because EmitDefaultValue is false, a Nothing value is left out of the XML entirely. Without
    ''' IsRequired, an absent element on read leaves the field Nothing instead of throwing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public Property Bezeichnung() As String
        Get
            Return Me.BezeichnungField
        End Get
        Set
            ' ReferenceEquals compares object identity, not text. Assigning a different String
            ' instance with the same characters still stores it and raises PropertyChanged.
            ' Assigning the very same instance, or Nothing while the field is already Nothing,
            ' does nothing.
            If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                Me.BezeichnungField = value
                Me.RaisePropertyChanged("Bezeichnung")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Required like every Integer and Boolean member here, so a message lacking Color fails to
    ''' deserialize rather than defaulting to 0.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
    Public Property Color() As Integer
        Get
            Return Me.ColorField
        End Get
        Set
            ' Changing the value from 0 to 255 stores it and fires the event once; setting 255
            ' again is a no-op.
            If (Me.ColorField.Equals(value) <> true) Then
                Me.ColorField = value
                Me.RaisePropertyChanged("Color")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Orders 3 to 67 each appear once among the Boolean members. DataContractSerializer writes
    ''' members by ascending Order and alphabetically within equal Orders. Changing any number
    ''' therefore changes the element sequence peers expect, and elements that arrive out of
    ''' sequence are not read into their members.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
    Public Property ADModul() As Boolean
        Get
            Return Me.ADModulField
        End Get
        Set
            ' Boolean.Equals against value means only a real flip, False to True or back, writes
            ' the field and raises the event.
            If (Me.ADModulField.Equals(value) <> true) Then
                Me.ADModulField = value
                Me.RaisePropertyChanged("ADModul")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
    Public Property NewAD() As Boolean
        Get
            Return Me.NewADField
        End Get
        Set
            If (Me.NewADField.Equals(value) <> true) Then
                Me.NewADField = value
                Me.RaisePropertyChanged("NewAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
    Public Property ChangeAD() As Boolean
        Get
            Return Me.ChangeADField
        End Get
        Set
            If (Me.ChangeADField.Equals(value) <> true) Then
                Me.ChangeADField = value
                Me.RaisePropertyChanged("ChangeAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
    Public Property DeleteAD() As Boolean
        Get
            Return Me.DeleteADField
        End Get
        Set
            If (Me.DeleteADField.Equals(value) <> true) Then
                Me.DeleteADField = value
                Me.RaisePropertyChanged("DeleteAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
    Public Property ImportAD() As Boolean
        Get
            Return Me.ImportADField
        End Get
        Set
            If (Me.ImportADField.Equals(value) <> true) Then
                Me.ImportADField = value
                Me.RaisePropertyChanged("ImportAD")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ATModul follows the same accessor pattern as ADModul. Setting it leaves NewAT through
    ''' ImportAT untouched.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
    Public Property ATModul() As Boolean
        Get
            Return Me.ATModulField
        End Get
        Set
            If (Me.ATModulField.Equals(value) <> true) Then
                Me.ATModulField = value
                Me.RaisePropertyChanged("ATModul")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
    Public Property NewAT() As Boolean
        Get
            Return Me.NewATField
        End Get
        Set
            If (Me.NewATField.Equals(value) <> true) Then
                Me.NewATField = value
                Me.RaisePropertyChanged("NewAT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=10)>  _
    Public Property ChangeAT() As Boolean
        Get
            Return Me.ChangeATField
        End Get
        Set
            If (Me.ChangeATField.Equals(value) <> true) Then
                Me.ChangeATField = value
                Me.RaisePropertyChanged("ChangeAT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
    Public Property DeleteAT() As Boolean
        Get
            Return Me.DeleteATField
        End Get
        Set
            If (Me.DeleteATField.Equals(value) <> true) Then
                Me.DeleteATField = value
                Me.RaisePropertyChanged("DeleteAT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
    Public Property ImportAT() As Boolean
        Get
            Return Me.ImportATField
        End Get
        Set
            If (Me.ImportATField.Equals(value) <> true) Then
                Me.ImportATField = value
                Me.RaisePropertyChanged("ImportAT")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PRModul begins the block at Orders 13 to 17. As with the other Modul properties, setting it
    ''' does not change the flags that follow.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
    Public Property PRModul() As Boolean
        Get
            Return Me.PRModulField
        End Get
        Set
            If (Me.PRModulField.Equals(value) <> true) Then
                Me.PRModulField = value
                Me.RaisePropertyChanged("PRModul")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
    Public Property NewPR() As Boolean
        Get
            Return Me.NewPRField
        End Get
        Set
            If (Me.NewPRField.Equals(value) <> true) Then
                Me.NewPRField = value
                Me.RaisePropertyChanged("NewPR")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
    Public Property ChangePR() As Boolean
        Get
            Return Me.ChangePRField
        End Get
        Set
            If (Me.ChangePRField.Equals(value) <> true) Then
                Me.ChangePRField = value
                Me.RaisePropertyChanged("ChangePR")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
    Public Property DeletePR() As Boolean
        Get
            Return Me.DeletePRField
        End Get
        Set
            If (Me.DeletePRField.Equals(value) <> true) Then
                Me.DeletePRField = value
                Me.RaisePropertyChanged("DeletePR")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
    Public Property ImportPR() As Boolean
        Get
            Return Me.ImportPRField
        End Get
        Set
            If (Me.ImportPRField.Equals(value) <> true) Then
                Me.ImportPRField = value
                Me.RaisePropertyChanged("ImportPR")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' MTModul opens the longest block, Orders 18 to 32.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
    Public Property MTModul() As Boolean
        Get
            Return Me.MTModulField
        End Get
        Set
            If (Me.MTModulField.Equals(value) <> true) Then
                Me.MTModulField = value
                Me.RaisePropertyChanged("MTModul")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The raised string is NewVMT, matching this property's name rather than the MT group prefix,
    ''' and that is the name binding code compares against.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
    Public Property NewVMT() As Boolean
        Get
            Return Me.NewVMTField
        End Get
        Set
            If (Me.NewVMTField.Equals(value) <> true) Then
                Me.NewVMTField = value
                Me.RaisePropertyChanged("NewVMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
    Public Property ChangeStatMT() As Boolean
        Get
            Return Me.ChangeStatMTField
        End Get
        Set
            If (Me.ChangeStatMTField.Equals(value) <> true) Then
                Me.ChangeStatMTField = value
                Me.RaisePropertyChanged("ChangeStatMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
    Public Property DeleteVMT() As Boolean
        Get
            Return Me.DeleteVMTField
        End Get
        Set
            If (Me.DeleteVMTField.Equals(value) <> true) Then
                Me.DeleteVMTField = value
                Me.RaisePropertyChanged("DeleteVMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
    Public Property ExportVMT() As Boolean
        Get
            Return Me.ExportVMTField
        End Get
        Set
            If (Me.ExportVMTField.Equals(value) <> true) Then
                Me.ExportVMTField = value
                Me.RaisePropertyChanged("ExportVMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
    Public Property InTPMT() As Boolean
        Get
            Return Me.InTPMTField
        End Get
        Set
            If (Me.InTPMTField.Equals(value) <> true) Then
                Me.InTPMTField = value
                Me.RaisePropertyChanged("InTPMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
    Public Property TimeLMT() As Boolean
        Get
            Return Me.TimeLMTField
        End Get
        Set
            If (Me.TimeLMTField.Equals(value) <> true) Then
                Me.TimeLMTField = value
                Me.RaisePropertyChanged("TimeLMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
    Public Property SaSoMT() As Boolean
        Get
            Return Me.SaSoMTField
        End Get
        Set
            If (Me.SaSoMTField.Equals(value) <> true) Then
                Me.SaSoMTField = value
                Me.RaisePropertyChanged("SaSoMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
    Public Property TerminVerMT() As Boolean
        Get
            Return Me.TerminVerMTField
        End Get
        Set
            If (Me.TerminVerMTField.Equals(value) <> true) Then
                Me.TerminVerMTField = value
                Me.RaisePropertyChanged("TerminVerMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=27)>  _
    Public Property AbgAufAnzMT() As Boolean
        Get
            Return Me.AbgAufAnzMTField
        End Get
        Set
            If (Me.AbgAufAnzMTField.Equals(value) <> true) Then
                Me.AbgAufAnzMTField = value
                Me.RaisePropertyChanged("AbgAufAnzMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=28)>  _
    Public Property AbgAufBeaMT() As Boolean
        Get
            Return Me.AbgAufBeaMTField
        End Get
        Set
            If (Me.AbgAufBeaMTField.Equals(value) <> true) Then
                Me.AbgAufBeaMTField = value
                Me.RaisePropertyChanged("AbgAufBeaMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=29)>  _
    Public Property NewTMT() As Boolean
        Get
            Return Me.NewTMTField
        End Get
        Set
            If (Me.NewTMTField.Equals(value) <> true) Then
                Me.NewTMTField = value
                Me.RaisePropertyChanged("NewTMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=30)>  _
    Public Property NewBTMT() As Boolean
        Get
            Return Me.NewBTMTField
        End Get
        Set
            If (Me.NewBTMTField.Equals(value) <> true) Then
                Me.NewBTMTField = value
                Me.RaisePropertyChanged("NewBTMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=31)>  _
    Public Property NewTFAMT() As Boolean
        Get
            Return Me.NewTFAMTField
        End Get
        Set
            If (Me.NewTFAMTField.Equals(value) <> true) Then
                Me.NewTFAMTField = value
                Me.RaisePropertyChanged("NewTFAMT")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=32)>  _
    Public Property EMailBMT() As Boolean
        Get
            Return Me.EMailBMTField
        End Get
        Set
            If (Me.EMailBMTField.Equals(value) <> true) Then
                Me.EMailBMTField = value
                Me.RaisePropertyChanged("EMailBMT")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ESModul, at Order 33, has no related members in this class.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=33)>  _
    Public Property ESModul() As Boolean
        Get
            Return Me.ESModulField
        End Get
        Set
            If (Me.ESModulField.Equals(value) <> true) Then
                Me.ESModulField = value
                Me.RaisePropertyChanged("ESModul")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' TPModul starts the block at Orders 34 to 43.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=34)>  _
    Public Property TPModul() As Boolean
        Get
            Return Me.TPModulField
        End Get
        Set
            If (Me.TPModulField.Equals(value) <> true) Then
                Me.TPModulField = value
                Me.RaisePropertyChanged("TPModul")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=35)>  _
    Public Property NewTP() As Boolean
        Get
            Return Me.NewTPField
        End Get
        Set
            If (Me.NewTPField.Equals(value) <> true) Then
                Me.NewTPField = value
                Me.RaisePropertyChanged("NewTP")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=36)>  _
    Public Property ChangeTP() As Boolean
        Get
            Return Me.ChangeTPField
        End Get
        Set
            If (Me.ChangeTPField.Equals(value) <> true) Then
                Me.ChangeTPField = value
                Me.RaisePropertyChanged("ChangeTP")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=37)>  _
    Public Property DeleteTP() As Boolean
        Get
            Return Me.DeleteTPField
        End Get
        Set
            If (Me.DeleteTPField.Equals(value) <> true) Then
                Me.DeleteTPField = value
                Me.RaisePropertyChanged("DeleteTP")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=38)>  _
    Public Property ImportTP() As Boolean
        Get
            Return Me.ImportTPField
        End Get
        Set
            If (Me.ImportTPField.Equals(value) <> true) Then
                Me.ImportTPField = value
                Me.RaisePropertyChanged("ImportTP")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=39)>  _
    Public Property PPTP() As Boolean
        Get
            Return Me.PPTPField
        End Get
        Set
            If (Me.PPTPField.Equals(value) <> true) Then
                Me.PPTPField = value
                Me.RaisePropertyChanged("PPTP")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=40)>  _
    Public Property NewPTTP() As Boolean
        Get
            Return Me.NewPTTPField
        End Get
        Set
            If (Me.NewPTTPField.Equals(value) <> true) Then
                Me.NewPTTPField = value
                Me.RaisePropertyChanged("NewPTTP")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=41)>  _
    Public Property ChangePTTP() As Boolean
        Get
            Return Me.ChangePTTPField
        End Get
        Set
            If (Me.ChangePTTPField.Equals(value) <> true) Then
                Me.ChangePTTPField = value
                Me.RaisePropertyChanged("ChangePTTP")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=42)>  _
    Public Property DeletePTTP() As Boolean
        Get
            Return Me.DeletePTTPField
        End Get
        Set
            If (Me.DeletePTTPField.Equals(value) <> true) Then
                Me.DeletePTTPField = value
                Me.RaisePropertyChanged("DeletePTTP")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=43)>  _
    Public Property EMailBTP() As Boolean
        Get
            Return Me.EMailBTPField
        End Get
        Set
            If (Me.EMailBTPField.Equals(value) <> true) Then
                Me.EMailBTPField = value
                Me.RaisePropertyChanged("EMailBTP")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PVModul and PLPV occupy Orders 44 and 45.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=44)>  _
    Public Property PVModul() As Boolean
        Get
            Return Me.PVModulField
        End Get
        Set
            If (Me.PVModulField.Equals(value) <> true) Then
                Me.PVModulField = value
                Me.RaisePropertyChanged("PVModul")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=45)>  _
    Public Property PLPV() As Boolean
        Get
            Return Me.PLPVField
        End Get
        Set
            If (Me.PLPVField.Equals(value) <> true) Then
                Me.PLPVField = value
                Me.RaisePropertyChanged("PLPV")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ZEModul starts the block at Orders 46 to 54.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=46)>  _
    Public Property ZEModul() As Boolean
        Get
            Return Me.ZEModulField
        End Get
        Set
            If (Me.ZEModulField.Equals(value) <> true) Then
                Me.ZEModulField = value
                Me.RaisePropertyChanged("ZEModul")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=47)>  _
    Public Property WLZE() As Boolean
        Get
            Return Me.WLZEField
        End Get
        Set
            If (Me.WLZEField.Equals(value) <> true) Then
                Me.WLZEField = value
                Me.RaisePropertyChanged("WLZE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=48)>  _
    Public Property MLZE() As Boolean
        Get
            Return Me.MLZEField
        End Get
        Set
            If (Me.MLZEField.Equals(value) <> true) Then
                Me.MLZEField = value
                Me.RaisePropertyChanged("MLZE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=49)>  _
    Public Property JLZE() As Boolean
        Get
            Return Me.JLZEField
        End Get
        Set
            If (Me.JLZEField.Equals(value) <> true) Then
                Me.JLZEField = value
                Me.RaisePropertyChanged("JLZE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=50)>  _
    Public Property AbschlAZE() As Boolean
        Get
            Return Me.AbschlAZEField
        End Get
        Set
            If (Me.AbschlAZEField.Equals(value) <> true) Then
                Me.AbschlAZEField = value
                Me.RaisePropertyChanged("AbschlAZE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=51)>  _
    Public Property TagTabZE() As Boolean
        Get
            Return Me.TagTabZEField
        End Get
        Set
            If (Me.TagTabZEField.Equals(value) <> true) Then
                Me.TagTabZEField = value
                Me.RaisePropertyChanged("TagTabZE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=52)>  _
    Public Property NAssiZE() As Boolean
        Get
            Return Me.NAssiZEField
        End Get
        Set
            If (Me.NAssiZEField.Equals(value) <> true) Then
                Me.NAssiZEField = value
                Me.RaisePropertyChanged("NAssiZE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=53)>  _
    Public Property OAssiZE() As Boolean
        Get
            Return Me.OAssiZEField
        End Get
        Set
            If (Me.OAssiZEField.Equals(value) <> true) Then
                Me.OAssiZEField = value
                Me.RaisePropertyChanged("OAssiZE")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=54)>  _
    Public Property ErfasstAZE() As Boolean
        Get
            Return Me.ErfasstAZEField
        End Get
        Set
            If (Me.ErfasstAZEField.Equals(value) <> true) Then
                Me.ErfasstAZEField = value
                Me.RaisePropertyChanged("ErfasstAZE")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UASAD begins the second run of AD-suffixed members at Order 55. It is placed after the ZE
    ''' block on the wire even though ADModul sits at Order 3.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=55)>  _
    Public Property UASAD() As Boolean
        Get
            Return Me.UASADField
        End Get
        Set
            If (Me.UASADField.Equals(value) <> true) Then
                Me.UASADField = value
                Me.RaisePropertyChanged("UASAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=56)>  _
    Public Property UABAD() As Boolean
        Get
            Return Me.UABADField
        End Get
        Set
            If (Me.UABADField.Equals(value) <> true) Then
                Me.UABADField = value
                Me.RaisePropertyChanged("UABAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=57)>  _
    Public Property KonSAD() As Boolean
        Get
            Return Me.KonSADField
        End Get
        Set
            If (Me.KonSADField.Equals(value) <> true) Then
                Me.KonSADField = value
                Me.RaisePropertyChanged("KonSAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=58)>  _
    Public Property KonBAD() As Boolean
        Get
            Return Me.KonBADField
        End Get
        Set
            If (Me.KonBADField.Equals(value) <> true) Then
                Me.KonBADField = value
                Me.RaisePropertyChanged("KonBAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=59)>  _
    Public Property TerSAD() As Boolean
        Get
            Return Me.TerSADField
        End Get
        Set
            If (Me.TerSADField.Equals(value) <> true) Then
                Me.TerSADField = value
                Me.RaisePropertyChanged("TerSAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=60)>  _
    Public Property AufSAD() As Boolean
        Get
            Return Me.AufSADField
        End Get
        Set
            If (Me.AufSADField.Equals(value) <> true) Then
                Me.AufSADField = value
                Me.RaisePropertyChanged("AufSAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=61)>  _
    Public Property DDSAD() As Boolean
        Get
            Return Me.DDSADField
        End Get
        Set
            If (Me.DDSADField.Equals(value) <> true) Then
                Me.DDSADField = value
                Me.RaisePropertyChanged("DDSAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=62)>  _
    Public Property DDBAD() As Boolean
        Get
            Return Me.DDBADField
        End Get
        Set
            If (Me.DDBADField.Equals(value) <> true) Then
                Me.DDBADField = value
                Me.RaisePropertyChanged("DDBAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=63)>  _
    Public Property BildSAD() As Boolean
        Get
            Return Me.BildSADField
        End Get
        Set
            If (Me.BildSADField.Equals(value) <> true) Then
                Me.BildSADField = value
                Me.RaisePropertyChanged("BildSAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=64)>  _
    Public Property BildBAD() As Boolean
        Get
            Return Me.BildBADField
        End Get
        Set
            ' As with every setter here, the event carries only the property name, not the old or
            ' new value. Handlers must read BildBAD back to see the new state.
            If (Me.BildBADField.Equals(value) <> true) Then
                Me.BildBADField = value
                Me.RaisePropertyChanged("BildBAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=65)>  _
    Public Property NotSAD() As Boolean
        Get
            Return Me.NotSADField
        End Get
        Set
            If (Me.NotSADField.Equals(value) <> true) Then
                Me.NotSADField = value
                Me.RaisePropertyChanged("NotSAD")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=66)>  _
    Public Property NotBAD() As Boolean
        Get
            Return Me.NotBADField
        End Get
        Set
            If (Me.NotBADField.Equals(value) <> true) Then
                Me.NotBADField = value
                Me.RaisePropertyChanged("NotBAD")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' IsSB is the last required member. A message without it fails deserialization like any other
    ''' missing Boolean.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=67)>  _
    Public Property IsSB() As Boolean
        Get
            Return Me.IsSBField
        End Get
        Set
            If (Me.IsSBField.Equals(value) <> true) Then
                Me.IsSBField = value
                Me.RaisePropertyChanged("IsSB")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Vorlage, the last member at Order 68, follows the same rules as Bezeichnung: it is optional
    ''' on read and omitted on write when Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=68)>  _
    Public Property Vorlage() As String
        Get
            Return Me.VorlageField
        End Get
        Set
            ' This uses the same identity check as Bezeichnung, so equal text in a new String
            ' instance still raises PropertyChanged for Vorlage.
            If (Object.ReferenceEquals(Me.VorlageField, value) <> true) Then
                Me.VorlageField = value
                Me.RaisePropertyChanged("Vorlage")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Handlers run synchronously on the thread that calls the setter. DataContractSerializer sets
    ''' data members through these property setters, so each non-default value raises the event
    ''' while a message is read. That happens before any caller can attach a handler to the new
    ''' object.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected, so a derived class can raise the event for its own members. Every setter here
    ''' calls it only after storing the new field, so a handler that reads the property gets the
    ''' updated value.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' RaiseEvent does nothing when no handler is attached, so no null check is needed. An
        ' exception thrown by a handler propagates out of the setter that triggered it, after the
        ' field has already changed.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
