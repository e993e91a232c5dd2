' Defines a data contract that carries one profile record exchanged with a service through WCF
' data-contract serialization. The record holds an integer ID, a text name, an integer color,
' sixty-five Boolean flags and a second optional string. The DataContractSerializer reads and
' writes the members through the public properties, in the sequence fixed by their Order values.
' Elements the contract does not know are kept in ExtensionData, so a read-then-write round trip
' does not drop them. Every data-member setter compares the incoming value with the stored one
' and, only when they differ, stores it and raises PropertyChanged through RaisePropertyChanged,
' so listeners get one notification per real change. No member reads another, so the properties
' may be set in any order.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel


Namespace VelbefenService
    
    ''' <summary>
    ''' DataContract fixes the wire name and namespace of this type. A peer whose contract uses
    ''' another name or namespace will not bind to these elements, so both must stay identical to
    ''' the service's contract. Serializable also allows field-based formatters to handle the type.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Profil", [Namespace]:="http://www.service.example/Velbefen"),  _
     System.SerializableAttribute()>  _
    Public Class Profil
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds incoming elements that match no data member here, so they can be written back
        ''' unchanged on the next serialization. NonSerialized keeps it out of field-based
        ''' formatting, where it would otherwise be written with the other fields.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing store for ID; it is 0 on a new instance, and the data-contract serializer
        ''' reaches it only through the ID property.
        ''' </summary>
        Private IDField As Integer
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream that lacks this field, leaving
        ''' it Nothing instead of failing. The data-contract side is governed separately by
        ''' EmitDefaultValue on Bezeichnung.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BezeichnungField As String
        
        ''' <summary>
        ''' Any Int32 is accepted here; neither the field nor its property checks a range or
        ''' converts the stored value.
        ''' </summary>
        Private ColorField As Integer
        
        ''' <summary>
        ''' The Boolean fields from here down to IsSBField all start as False and are each exposed
        ''' through a required data member. This one and the next four share the AD suffix: a module
        ''' flag followed by New, Change, Delete and Import flags.
        ''' </summary>
        Private ADModulField As Boolean
        
        Private NewADField As Boolean
        
        Private ChangeADField As Boolean
        
        Private DeleteADField As Boolean
        
        Private ImportADField As Boolean
        
        ''' <summary>
        ''' Five fields with the AT suffix, laid out like the AD group above, serialized as Orders 8
        ''' through 12.
        ''' </summary>
        Private ATModulField As Boolean
        
        Private NewATField As Boolean
        
        Private ChangeATField As Boolean
        
        Private DeleteATField As Boolean
        
        Private ImportATField As Boolean
        
        ''' <summary>
        ''' Five fields with the PR suffix in the same module/New/Change/Delete/Import layout,
        ''' serialized as Orders 13 through 17.
        ''' </summary>
        Private PRModulField As Boolean
        
        Private NewPRField As Boolean
        
        Private ChangePRField As Boolean
        
        Private DeletePRField As Boolean
        
        Private ImportPRField As Boolean
        
        ''' <summary>
        ''' The MT group is larger: MTModulField plus the fourteen fields down to EMailBMTField,
        ''' serialized as Orders 18 through 32. Not every member of it ends in the bare MT suffix,
        ''' e.g. NewVMT and ExportVMT.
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
        ''' ESModulField stands alone; no other field here carries the ES suffix, and it is
        ''' serialized as Order 33.
        ''' </summary>
        Private ESModulField As Boolean
        
        ''' <summary>
        ''' TPModulField plus the nine TP-suffixed fields through EMailBTPField, serialized as
        ''' Orders 34 through 43.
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
        ''' A pair with the PV suffix, serialized as Orders 44 and 45.
        ''' </summary>
        Private PVModulField As Boolean
        
        Private PLPVField As Boolean
        
        ''' <summary>
        ''' ZEModulField plus the eight ZE-suffixed fields through ErfasstAZEField, serialized as
        ''' Orders 46 through 54.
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
        ''' Twelve AD-suffixed fields with no module flag of their own, serialized as Orders 55
        ''' through 66. Most come in pairs that differ only by S or B before the suffix; TerSADField
        ''' and AufSADField have no B partner.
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
        ''' IsSBField is the last Boolean, serialized as Order 67.
        ''' </summary>
        Private IsSBField As Boolean
        
        ''' <summary>
        ''' Second optional string, handled like BezeichnungField. Its data member has Order 68, so
        ''' it is written last.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VorlageField As String
        
        ''' <summary>
        ''' Implements IExtensibleDataObject: on read the serializer stores unknown elements here,
        ''' and on write it emits them again. The suppression attribute only silences a
        ''' code-analysis rule.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data-member setters, this one does no equality check and raises no
                ' PropertyChanged, so replacing the extension data goes unnoticed by listeners.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when the ID element is
        ''' missing. ID has no explicit Order, and members without one sort before every member that
        ''' has one. It is therefore written first, ahead of Bezeichnung with Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                ' Integer.Equals compares values, so setting ID from 5 to 5 returns without any
                ' event. Setting it from 5 to 6 stores 6 and then notifies. The field is assigned
                ' before the event is raised, so handlers that read ID see the new value.
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue False, a Nothing value produces no element at all. Because the
        ''' member is not required, reading a message without it leaves the property Nothing instead
        ''' of failing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Bezeichnung() As String
            Get
                Return Me.BezeichnungField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning a different String
                ' instance with the same text still stores it and raises PropertyChanged, while
                ' reassigning the same instance does nothing. Assigning Nothing when the field is
                ' already Nothing counts as equal and is skipped.
                If (Object.ReferenceEquals(Me.BezeichnungField, value) <> true) Then
                    Me.BezeichnungField = value
                    Me.RaisePropertyChanged("Bezeichnung")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required like ID, and Order 2 places it right after Bezeichnung. EmitDefaultValue keeps
        ''' its default here, so a Color that was never set is still sent as 0 rather than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Color() As Integer
            Get
                Return Me.ColorField
            End Get
            Set
                If (Me.ColorField.Equals(value) <> true) Then
                    Me.ColorField = value
                    Me.RaisePropertyChanged("Color")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' First of the required Boolean members; from here the Order values rise by one per
        ''' property up to 67, and the elements follow that sequence. Boolean.Equals compares
        ''' values, so only a real switch between True and False stores the value and raises the
        ''' event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property ADModul() As Boolean
            Get
                Return Me.ADModulField
            End Get
            Set
                If (Me.ADModulField.Equals(value) <> true) Then
                    Me.ADModulField = value
                    Me.RaisePropertyChanged("ADModul")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raising an event with no subscribers does nothing in Visual Basic, so setting NewAD on
        ''' an instance nobody listens to only updates the field.
        ''' </summary>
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
        
        ''' <summary>
        ''' The string passed to RaisePropertyChanged must match the property name exactly. A
        ''' binding that listens for ChangeAD would never see a change reported under any other
        ''' name.
        ''' </summary>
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
        ''' Order 8 follows ImportAD's Order 7. The serializer reads elements in this sequence, so
        ''' renumbering or reordering these members changes the expected layout. A peer still
        ''' sending the old order would then fail on required members.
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
        ''' Required with Order 13: a message that omits PRModul fails deserialization even if every
        ''' other PR flag is present.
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
        ''' Order 18 opens the MT run that ends with EMailBMT at Order 32. Because all fifteen
        ''' members are required, each of them must appear in every message.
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
        ''' The setter follows the same compare, store, notify sequence as the others. Setting
        ''' NewVMT to False on a new instance raises nothing, because False is already the default.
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
        
        ''' <summary>
        ''' Each flag is stored independently; setting InTPMT does not read or change MTModul or any
        ''' other member.
        ''' </summary>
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
        ''' ESModul is the lone member at Order 33, between the MT run ending at 32 and TPModul at
        ''' 34.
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
        ''' Order 34 starts the TP run of ten members that ends with EMailBTP at Order 43.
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
        ''' PVModul and PLPV take Orders 44 and 45, the only two members in the PV group.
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
        ''' Order 46 starts the ZE run of nine members ending with ErfasstAZE at Order 54.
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
        ''' Order 55 starts the twelve AD-suffixed members that run to NotBAD at Order 66. They are
        ''' separate from the AD group at Orders 3 through 7 in the element sequence.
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
        
        ''' <summary>
        ''' TerSAD at Order 59 and AufSAD at Order 60 sit between the KonSAD/KonBAD pair and the
        ''' DDSAD/DDBAD pair.
        ''' </summary>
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
        
        ''' <summary>
        ''' NotBAD is the last member of the Order 55 to 66 run; IsSB follows at 67.
        ''' </summary>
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
        ''' IsSB is the last required member, at Order 67, so every message must carry it just
        ''' before the optional Vorlage.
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
        ''' EmitDefaultValue False and no IsRequired make Vorlage optional in both directions. A
        ''' Nothing value writes no element, and a missing element leaves it Nothing. With Order 68
        ''' it comes after every other member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=68)>  _
        Public Property Vorlage() As String
            Get
                Return Me.VorlageField
            End Get
            Set
                ' Reference comparison again: two equal texts held in different String instances
                ' still count as a change and raise PropertyChanged.
                If (Object.ReferenceEquals(Me.VorlageField, value) <> true) Then
                    Me.VorlageField = value
                    Me.RaisePropertyChanged("Vorlage")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The single notification point for all sixty-nine data members. Listeners receive the
        ''' sender and the name of the property that actually changed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived types can raise notifications under their own property names. The
        ''' data-member setters call it only after the field has been updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built per call. When no handler is attached,
            ' RaiseEvent does nothing and the arguments are simply discarded.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
