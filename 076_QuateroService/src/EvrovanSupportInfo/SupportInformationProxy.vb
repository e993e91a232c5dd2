' Defines the data-contract classes for a support record. SupportInformation is the root: besides
' its own fields it holds a customer object, module versions, default settings, program details
' and an array of app entries. Every class can be written both by the DataContractSerializer,
' which follows the DataMember order and required flags, and by binary serialization through
' SerializableAttribute. Every class keeps an ExtensionDataObject so that elements the contract
' does not know survive a read-then-write round trip. Each contract property setter stores a new
' value and raises PropertyChanged only when it differs from the stored one.
Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.CodeDom.Compiler

Namespace EvrovanSupportInfo
	'**************************************************************************************
	<DebuggerStepThrough(), DataContract([Namespace]:="http://software.example/", Name:="SupportInformation"), GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), SerializableAttribute()> _
	  Public Class SupportInformation
		Inherits Object
		Implements IExtensibleDataObject, INotifyPropertyChanged

		''' <summary>
		''' Holds elements the DataContractSerializer read but could not map to a member. It is
		''' excluded from binary serialization, so a binary copy loses them, while a data-contract
		''' write puts them back.
		''' </summary>
		<NonSerializedAttribute()> _
		Private extensionDataField As ExtensionDataObject
		''' <summary>
		''' The value-type fields carry no OptionalField mark, so a binary stream that lacks one of
		''' them fails to deserialize. The reference fields below are marked optional and stay
		''' Nothing when a stream omits them.
		''' </summary>
		Private IDField As Integer
		Private DatumField As Date
		<OptionalFieldAttribute()> _
		Private ComputernameField As String
		<OptionalFieldAttribute()> _
		Private IPAdresseField As String
		Private KdNr_EvrovanField As Integer
		Private KdNr_OnlineRegistrierungField As Integer
		<OptionalFieldAttribute()> _
		Private KdInfoField As SupportInformationKunde
		<OptionalFieldAttribute()> _
		Private ModuleInfoField As SupportInformationModule
		<OptionalFieldAttribute()> _
		Private VorgabenInfoField As SupportInformationVorgabewerte
		<OptionalFieldAttribute()> _
		Private ProgrammInfoField As SupportInformationProgramm
		<OptionalFieldAttribute()> _
		Private AppsInfoField() As SupportInformationApp

		'----------------------------------------------------------------------------------
		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				' The serializer fills this while reading and reads it back when writing. No
				' change event is raised because it is not a contract member.
				Me.extensionDataField = value
			End Set
		End Property
		''' <summary>
		''' ID has no Order, so it is written before every ordered member. IsRequired makes reading
		''' fail with a SerializationException when the element is absent. A zero ID is still
		''' written because default values are emitted.
		''' </summary>
		<DataMember(IsRequired:=True)> _
		Public Property ID As Integer
			Get
				Return Me.IDField
			End Get
			Set(value As Integer)
				' Integers are compared by value, so assigning the current ID again stores nothing
				' and raises no event.
				If (Me.IDField.Equals(value) <> True) Then
					Me.IDField = value
					Me.RaisePropertyChanged("ID")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=1)> _
		Public Property Datum As Date
			Get
				Return Me.DatumField
			End Get
			Set(value As Date)
				' Date.Equals compares only the tick count. A value with the same ticks but a
				' different Kind counts as unchanged, so the stored Kind is kept and no event
				' fires.
				If (Me.DatumField.Equals(value) <> True) Then
					Me.DatumField = value
					Me.RaisePropertyChanged("Datum")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False, Order:=2)> _
		Public Property Computername As String
			Get
				Return Me.ComputernameField
			End Get
			Set(value As String)
				' Strings are compared by reference, not by content. Assigning an equal text held
				' in another string instance still replaces the field and raises the event, while
				' assigning Nothing over Nothing does not.
				If (Object.ReferenceEquals(Me.ComputernameField, value) <> True) Then
					Me.ComputernameField = value
					Me.RaisePropertyChanged("Computername")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False, Order:=3)> _
		Public Property IPAdresse As String
			Get
				' With EmitDefaultValue False the element is left out entirely while the field is
				' Nothing, so a reader sees it as absent rather than as an empty value.
				Return Me.IPAdresseField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.IPAdresseField, value) <> True) Then
					Me.IPAdresseField = value
					Me.RaisePropertyChanged("IPAdresse")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=4)> _
		Public Property KdNr_Evrovan As Integer
			Get
				' Required like ID: a message without this element fails to read, and a value of 0
				' is still written out.
				Return Me.KdNr_EvrovanField
			End Get
			Set(value As Integer)
				If (Me.KdNr_EvrovanField.Equals(value) <> True) Then
					Me.KdNr_EvrovanField = value
					Me.RaisePropertyChanged("KdNr_Evrovan")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=5)> _
		Public Property KdNr_OnlineRegistrierung As Integer
			Get
				Return Me.KdNr_OnlineRegistrierungField
			End Get
			Set(value As Integer)
				' Orders 4 and 5 place the two customer numbers right after IPAdresse in the XML.
				' Changing an Order value changes the element sequence that the other endpoint
				' reads against.
				If (Me.KdNr_OnlineRegistrierungField.Equals(value) <> True) Then
					Me.KdNr_OnlineRegistrierungField = value
					Me.RaisePropertyChanged("KdNr_OnlineRegistrierung")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False, Order:=6)> _
		Public Property KdInfo As SupportInformationKunde
			Get
				Return Me.KdInfoField
			End Get
			Set(value As SupportInformationKunde)
				' Only the reference is compared. Changing a member inside the nested object
				' raises no event on this object; the nested object raises PropertyChanged on
				' itself.
				If (Object.ReferenceEquals(Me.KdInfoField, value) <> True) Then
					Me.KdInfoField = value
					Me.RaisePropertyChanged("KdInfo")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False, Order:=7)> _
		Public Property ModuleInfo As SupportInformationModule
			Get
				Return Me.ModuleInfoField
			End Get
			Set(value As SupportInformationModule)
				If (Object.ReferenceEquals(Me.ModuleInfoField, value) <> True) Then
					' Replacing the nested object neither subscribes to nor forwards its events,
					' so listeners have to attach to the new instance themselves.
					Me.ModuleInfoField = value
					Me.RaisePropertyChanged("ModuleInfo")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False, Order:=8)> _
		Public Property VorgabenInfo As SupportInformationVorgabewerte
			Get
				Return Me.VorgabenInfoField
			End Get
			Set(value As SupportInformationVorgabewerte)
				If (Object.ReferenceEquals(Me.VorgabenInfoField, value) <> True) Then
					Me.VorgabenInfoField = value
					Me.RaisePropertyChanged("VorgabenInfo")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False, Order:=9)> _
		Public Property ProgrammInfo As SupportInformationProgramm
			Get
				Return Me.ProgrammInfoField
			End Get
			Set(value As SupportInformationProgramm)
				' A Nothing value here leaves out the whole program section when writing; after
				' reading it stays Nothing if the section was absent.
				If (Object.ReferenceEquals(Me.ProgrammInfoField, value) <> True) Then
					Me.ProgrammInfoField = value
					Me.RaisePropertyChanged("ProgrammInfo")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False, Order:=10)> _
		Public Property AppsInfo As SupportInformationApp()
			Get
				' The getter hands out the stored array itself, so changes a caller makes to its
				' elements show up here directly.
				Return Me.AppsInfoField
			End Get
			Set(value As SupportInformationApp())
				' The array is compared by reference. Editing elements in place raises nothing;
				' only assigning a different array instance does. A Nothing array is omitted on
				' write, while an empty array is still written as an empty element.
				If (Object.ReferenceEquals(Me.AppsInfoField, value) <> True) Then
					Me.AppsInfoField = value
					Me.RaisePropertyChanged("AppsInfo")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		''' <summary>
		''' The name passed must match the property name exactly for listeners that look properties
		''' up by name. With no subscribers RaiseEvent does nothing, and being Protected, the helper
		''' can also be called from derived classes.
		''' </summary>
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub
		'----------------------------------------------------------------------------------
	End Class
	'**************************************************************************************
	<DebuggerStepThrough(), DataContract([Namespace]:="http://software.example/", Name:="SupportInformationKunde"), GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), SerializableAttribute()> _
	  Public Class SupportInformationKunde
		Inherits Object
		Implements IExtensibleDataObject, INotifyPropertyChanged

		<NonSerializedAttribute()> _
		Private extensionDataField As ExtensionDataObject
		''' <summary>
		''' Both company-data members are optional references. Either may be Nothing after reading
		''' and is then left out when writing.
		''' </summary>
		<OptionalFieldAttribute()> _
		Private FirmendatenInfoField As SupportInformationKundeFirmendaten
		<OptionalFieldAttribute()> _
		Private DruckFirmendatenInfoField As SupportInformationKundeFormularFirmendaten
		'----------------------------------------------------------------------------------
		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False)> _
		Public Property FirmendatenInfo As SupportInformationKundeFirmendaten
			Get
				Return Me.FirmendatenInfoField
			End Get
			Set(value As SupportInformationKundeFirmendaten)
				' Reference comparison again: assigning the same object a second time is silent,
				' even if its contents changed in between.
				If (Object.ReferenceEquals(Me.FirmendatenInfoField, value) <> True) Then
					Me.FirmendatenInfoField = value
					Me.RaisePropertyChanged("FirmendatenInfo")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False, Order:=1)> _
		Public Property DruckFirmendatenInfo As SupportInformationKundeFormularFirmendaten
			Get
				' FirmendatenInfo has no Order and DruckFirmendatenInfo has Order 1, so
				' FirmendatenInfo is written first even though sorting by name would put this one
				' first.
				Return Me.DruckFirmendatenInfoField
			End Get
			Set(value As SupportInformationKundeFormularFirmendaten)
				If (Object.ReferenceEquals(Me.DruckFirmendatenInfoField, value) <> True) Then
					Me.DruckFirmendatenInfoField = value
					Me.RaisePropertyChanged("DruckFirmendatenInfo")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		''' <summary>
		''' Each class declares its own event and helper; none of them is shared between the classes
		''' here.
		''' </summary>
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub
		'----------------------------------------------------------------------------------
	End Class
	'**************************************************************************************
	<DebuggerStepThrough(), DataContract([Namespace]:="http://software.example/", Name:="SupportInformationModule"), GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), SerializableAttribute()> _
	  Public Class SupportInformationModule
		Inherits Object
		Implements IExtensibleDataObject, INotifyPropertyChanged

		<NonSerializedAttribute()> _
		Private extensionDataField As ExtensionDataObject
		''' <summary>
		''' One version number per module, held as Double. Every member is required, so a message
		''' missing any of the eight fails to read, and 0 is still written.
		''' </summary>
		Private AdressenModulVersionField As Double
		Private ArtikelModulVersionField As Double
		Private DebitorenModulVersionField As Double
		Private KreditorenModulVersionField As Double
		''' <summary>
		''' The four members without Order are written first, sorted by name: Adressen, Artikel,
		''' Debitoren, Kreditoren. Orders 4 to 7 follow.
		''' </summary>
		Private KontoueberwachungModulVersionField As Double
		Private ProjektauftragModulVersionField As Double
		Private PIZModulVersionField As Double
		Private ZeiterfassungModulVersionField As Double
		'----------------------------------------------------------------------------------
		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True)> _
		Public Property AdressenModulVersion As Double
			Get
				Return Me.AdressenModulVersionField
			End Get
			Set(value As Double)
				' Double.Equals treats NaN as equal to NaN, so assigning NaN twice raises one
				' event at most. 0.0 and -0.0 also count as equal, so a sign change of zero is
				' ignored.
				If (Me.AdressenModulVersionField.Equals(value) <> True) Then
					Me.AdressenModulVersionField = value
					Me.RaisePropertyChanged("AdressenModulVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True)> _
		Public Property ArtikelModulVersion As Double
			Get
				Return Me.ArtikelModulVersionField
			End Get
			Set(value As Double)
				' As a Double, a version such as 2.10 is stored as 2.1 and cannot be told apart
				' from it, so trailing zeros carry no meaning.
				If (Me.ArtikelModulVersionField.Equals(value) <> True) Then
					Me.ArtikelModulVersionField = value
					Me.RaisePropertyChanged("ArtikelModulVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True)> _
		Public Property DebitorenModulVersion As Double
			Get
				Return Me.DebitorenModulVersionField
			End Get
			Set(value As Double)
				If (Me.DebitorenModulVersionField.Equals(value) <> True) Then
					Me.DebitorenModulVersionField = value
					Me.RaisePropertyChanged("DebitorenModulVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True)> _
		Public Property KreditorenModulVersion As Double
			Get
				Return Me.KreditorenModulVersionField
			End Get
			Set(value As Double)
				' Same pattern as the other versions: the event fires only when the Double
				' actually changes.
				If (Me.KreditorenModulVersionField.Equals(value) <> True) Then
					Me.KreditorenModulVersionField = value
					Me.RaisePropertyChanged("KreditorenModulVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=4)> _
		Public Property KontoueberwachungModulVersion As Double
			Get
				Return Me.KontoueberwachungModulVersionField
			End Get
			Set(value As Double)
				If (Me.KontoueberwachungModulVersionField.Equals(value) <> True) Then
					Me.KontoueberwachungModulVersionField = value
					Me.RaisePropertyChanged("KontoueberwachungModulVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=5)> _
		Public Property ProjektauftragModulVersion As Double
			Get
				Return Me.ProjektauftragModulVersionField
			End Get
			Set(value As Double)
				' Order 5 sits between Kontoueberwachung at 4 and PIZ at 6. Reusing an Order
				' number would fall back to sorting those members by name.
				If (Me.ProjektauftragModulVersionField.Equals(value) <> True) Then
					Me.ProjektauftragModulVersionField = value
					Me.RaisePropertyChanged("ProjektauftragModulVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=6)> _
		Public Property PIZModulVersion As Double
			Get
				Return Me.PIZModulVersionField
			End Get
			Set(value As Double)
				If (Me.PIZModulVersionField.Equals(value) <> True) Then
					Me.PIZModulVersionField = value
					Me.RaisePropertyChanged("PIZModulVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=7)> _
		Public Property ZeiterfassungModulVersion As Double
			Get
				Return Me.ZeiterfassungModulVersionField
			End Get
			Set(value As Double)
				' Last member in write order, at Order 7.
				If (Me.ZeiterfassungModulVersionField.Equals(value) <> True) Then
					Me.ZeiterfassungModulVersionField = value
					Me.RaisePropertyChanged("ZeiterfassungModulVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub
		'----------------------------------------------------------------------------------
	End Class
	'**************************************************************************************
	<DebuggerStepThrough(), DataContract([Namespace]:="http://software.example/", Name:="SupportInformationVorgabewerte"), GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), SerializableAttribute()> _
	  Public Class SupportInformationVorgabewerte
		Inherits Object
		Implements IExtensibleDataObject, INotifyPropertyChanged

		<NonSerializedAttribute()> _
		Private extensionDataField As ExtensionDataObject
		''' <summary>
		''' Three flags and one number, all required. False and 0 are still written because default
		''' values are emitted.
		''' </summary>
		Private ArtikelSucheDotNetAktivField As Boolean
		Private ProjektSucheDotNetAktivField As Boolean
		''' <summary>
		''' The unordered flags come first by name, ArtikelSucheDotNetAktiv then
		''' ProjektSucheDotNetAktiv, followed by Order 2 and Order 3. No member uses Order 1, and
		''' the gap is accepted.
		''' </summary>
		Private ProjektSQLServerDruckaufbereitungAktivField As Boolean
		Private WarenkorbServerNrField As Integer
		'----------------------------------------------------------------------------------
		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True)> _
		Public Property ArtikelSucheDotNetAktiv As Boolean
			Get
				Return Me.ArtikelSucheDotNetAktivField
			End Get
			Set(value As Boolean)
				' Booleans are compared by value, so assigning the current flag again is silent.
				If (Me.ArtikelSucheDotNetAktivField.Equals(value) <> True) Then
					Me.ArtikelSucheDotNetAktivField = value
					Me.RaisePropertyChanged("ArtikelSucheDotNetAktiv")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True)> _
		Public Property ProjektSucheDotNetAktiv As Boolean
			Get
				Return Me.ProjektSucheDotNetAktivField
			End Get
			Set(value As Boolean)
				If (Me.ProjektSucheDotNetAktivField.Equals(value) <> True) Then
					Me.ProjektSucheDotNetAktivField = value
					Me.RaisePropertyChanged("ProjektSucheDotNetAktiv")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=2)> _
		Public Property ProjektSQLServerDruckaufbereitungAktiv As Boolean
			Get
				Return Me.ProjektSQLServerDruckaufbereitungAktivField
			End Get
			Set(value As Boolean)
				If (Me.ProjektSQLServerDruckaufbereitungAktivField.Equals(value) <> True) Then
					Me.ProjektSQLServerDruckaufbereitungAktivField = value
					Me.RaisePropertyChanged("ProjektSQLServerDruckaufbereitungAktiv")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=3)> _
		Public Property WarenkorbServerNr As Integer
			Get
				Return Me.WarenkorbServerNrField
			End Get
			Set(value As Integer)
				' Any Integer is accepted; no range is checked before storing.
				If (Me.WarenkorbServerNrField.Equals(value) <> True) Then
					Me.WarenkorbServerNrField = value
					Me.RaisePropertyChanged("WarenkorbServerNr")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub
		'----------------------------------------------------------------------------------
	End Class
	'******************************************************************************************************
	'**  SupportInformationProgramm
	'******************************************************************************************************
	<DebuggerStepThrough(), DataContract([Namespace]:="http://software.example/", Name:="SupportInformationProgramm"), GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), SerializableAttribute()> _
	  Public Class SupportInformationProgramm
		Inherits Object
		Implements IExtensibleDataObject, INotifyPropertyChanged

		<NonSerializedAttribute()> _
		Private extensionDataField As ExtensionDataObject
		''' <summary>
		''' The three version strings are optional and omitted while Nothing; only NetModus is
		''' required.
		''' </summary>
		<OptionalFieldAttribute()> _
		Private ProgrammVersionField As String
		<OptionalFieldAttribute()> _
		Private ProgrammVersionDatumField As String
		''' <summary>
		''' The three unordered strings are written sorted by name: ProgrammVersion before
		''' ProgrammVersionDatum because it is the shorter prefix, then SQLServerVersion. NetModus
		''' with Order 3 comes last.
		''' </summary>
		<OptionalFieldAttribute()> _
		Private SQLServerVersionField As String
		Private NetModusField As Integer
		'----------------------------------------------------------------------------------
		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False)> _
		Public Property ProgrammVersion As String
			Get
				Return Me.ProgrammVersionField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.ProgrammVersionField, value) <> True) Then
					Me.ProgrammVersionField = value
					Me.RaisePropertyChanged("ProgrammVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False)> _
		Public Property ProgrammVersionDatum As String
			Get
				Return Me.ProgrammVersionDatumField
			End Get
			Set(value As String)
				' The date is kept as text, so no parsing or validation happens here, and any
				' string, including an empty one, is stored as given.
				If (Object.ReferenceEquals(Me.ProgrammVersionDatumField, value) <> True) Then
					Me.ProgrammVersionDatumField = value
					Me.RaisePropertyChanged("ProgrammVersionDatum")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(EmitDefaultValue:=False)> _
		Public Property SQLServerVersion As String
			Get
				Return Me.SQLServerVersionField
			End Get
			Set(value As String)
				If (Object.ReferenceEquals(Me.SQLServerVersionField, value) <> True) Then
					Me.SQLServerVersionField = value
					Me.RaisePropertyChanged("SQLServerVersion")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		<DataMember(IsRequired:=True, Order:=3)> _
		Public Property NetModus As Integer
			Get
				Return Me.NetModusField
			End Get
			Set(value As Integer)
				' NetModus is a plain Integer compared by value; its values are neither checked
				' nor interpreted here.
				If (Me.NetModusField.Equals(value) <> True) Then
					Me.NetModusField = value
					Me.RaisePropertyChanged("NetModus")
				End If
			End Set
		End Property
		'----------------------------------------------------------------------------------
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
		''' <summary>
		''' Raised only from the setters above, after the field has already been updated, so
		''' handlers reading the property see the new value.
		''' </summary>
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub
		'----------------------------------------------------------------------------------
	End Class
	'******************************************************************************************************
End Namespace
