' Provides controls that carry settings metadata through IVorgabe, a string-typed setting object,
' and a launcher for the program options screen. The combo box, radio group and masked text box
' only store key, scope, default, registry section and help text; the radio group also maps its
' value to the checked radio button. VorgabeStr keeps one value per key in a field. It loads the
' value at construction or on Load, and saves it on Save or, when AutoUpdateDB is true, on each
' Wert assignment. ProgramOptionsAufruf funnels its overloads into one method that loads an
' external class and passes the request on, and it converts tree config values to
' ProgramOptionsNavBaum.
Imports Microsoft.Office.Interop.Access
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports Quatero.Basis.Vorgaben.VorgabeApp


''' <summary>
''' Every member is a plain stored property; the control itself reads and writes no setting.
''' </summary>
Public Class VorgabeMCComboBox
	Inherits EvrovanMCComboBox
	Implements IVorgabe

#Region "Eigenschaften"
	Private m_VorgabeTyp As VorgabeType
	Private m_VorgabeKey As String
	Private m_VorgabeDefaultValue As String
	Private m_VorgabeRegistrySection As RegistrySection
	''' <summary>
	''' Starts as VorgabeInText; the class only stores this choice and never reads it itself.
	''' </summary>
	Private m_VorgabeComboBoxValue As VorgabeComboBoxValue = VorgabeComboBoxValue.VorgabeInText

	Public Property VorgabeTyp() As VorgabeType Implements IVorgabe.VorgabeTyp
		Get
			Return m_VorgabeTyp
		End Get
		Set(ByVal value As VorgabeType)
			m_VorgabeTyp = value
		End Set
	End Property

	Public Property VorgabeKey() As String Implements IVorgabe.VorgabeKey
		Get
			Return m_VorgabeKey
		End Get
		Set(ByVal value As String)
			m_VorgabeKey = value
		End Set
	End Property

	Public Property VorgabeDefaultValue() As String Implements IVorgabe.VorgabeDefaultValue
		Get
			Return m_VorgabeDefaultValue
		End Get
		Set(ByVal value As String)
			m_VorgabeDefaultValue = value
		End Set
	End Property

	Public Property VorgabeRegistrySection() As RegistrySection Implements IVorgabe.VorgabeRegistrySection
		Get
			Return m_VorgabeRegistrySection
		End Get
		Set(ByVal value As RegistrySection)
			m_VorgabeRegistrySection = value
		End Set
	End Property

	Public Property VorgabeComboBoxValue() As VorgabeComboBoxValue
		Get
			Return m_VorgabeComboBoxValue
		End Get
		Set(ByVal value As VorgabeComboBoxValue)
			m_VorgabeComboBoxValue = value
		End Set
	End Property

	Private m_VorgabeInfoText As String
	Public Property VorgabeInfoText() As String Implements IVorgabe.VorgabeInfoText
		Get
			Return m_VorgabeInfoText
		End Get
		Set(ByVal value As String)
			m_VorgabeInfoText = value
		End Set
	End Property

#End Region

End Class

''' <summary>
''' Group box whose settings value is the value of its checked EvrovanRadioButton.
''' </summary>
Public Class VorgabeRadGroup
	Inherits GroupBox
	Implements IVorgabe

#Region "Eigenschaften"
	Private m_VorgabeTyp As VorgabeType
	Private m_VorgabeKey As String
	Private m_VorgabeDefaultValue As String
	Private m_VorgabeRegistrySection As RegistrySection
       Private m_VorgabeInfoText As String
	Public Property VorgabeTyp() As VorgabeType Implements IVorgabe.VorgabeTyp
		Get
			Return m_VorgabeTyp
		End Get
		Set(ByVal value As VorgabeType)
			m_VorgabeTyp = value
		End Set
	End Property

	Public Property VorgabeKey() As String Implements IVorgabe.VorgabeKey
		Get
			Return m_VorgabeKey
		End Get
		Set(ByVal value As String)
			m_VorgabeKey = value
		End Set
	End Property

	Public Property VorgabeDefaultValue() As String Implements IVorgabe.VorgabeDefaultValue
		Get
			Return m_VorgabeDefaultValue
		End Get
		Set(ByVal value As String)
			m_VorgabeDefaultValue = value
		End Set
	End Property

	Public Property VorgabeRegistrySection() As RegistrySection Implements IVorgabe.VorgabeRegistrySection
		Get
			Return m_VorgabeRegistrySection
		End Get
		Set(ByVal value As RegistrySection)
			m_VorgabeRegistrySection = value
		End Set
	End Property

	''' <summary>
	''' Checks the first direct child EvrovanRadioButton whose value equals value, then stops.
	''' Buttons inside nested containers are not searched. If no button matches, the check state is
	''' left as it is: with buttons valued 0, 1 and 2, setting 5 changes nothing.
	''' </summary>
	Private Sub SetSelectedValue(ByVal value As Integer)
		For Each Ctrl As Control In Me.Controls
			' TypeName compares the exact runtime class name, so classes derived from
			' EvrovanRadioButton are ignored here.
			If TypeName(Ctrl) = "EvrovanRadioButton" Then
				Dim RadioButton As EvrovanRadioButton = CType(Ctrl, EvrovanRadioButton)
				If RadioButton.EvrovanRadionButtonValue = value Then
					RadioButton.Checked = True
					Exit For
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Returns the value of the first checked direct child EvrovanRadioButton, using the same
	''' exact-type test as SetSelectedValue.
	''' </summary>
	Private Function GetSelectedValue() As Integer
		For Each Ctrl As Control In Me.Controls
			If TypeName(Ctrl) = "EvrovanRadioButton" Then
				Dim RadioButton As EvrovanRadioButton = CType(Ctrl, EvrovanRadioButton)
				If RadioButton.Checked Then Return RadioButton.EvrovanRadionButtonValue
			End If
		Next
		' No checked button gives -1, so a button whose own value is -1 cannot be told apart from
		' none being checked.
		Return -1
	End Function
	''' <summary>
	''' Hidden from the property grid; it has no backing field and always reflects the buttons'
	''' current state.
	''' </summary>
	<System.ComponentModel.Browsable(False)>
	Public Property VorgabeSelectedValue() As Integer
		Get
			Return GetSelectedValue()
		End Get
		Set(ByVal Value As Integer)
			SetSelectedValue(Value)
		End Set
	End Property

	Public Property VorgabeInfoText() As String Implements IVorgabe.VorgabeInfoText
		Get
			Return m_VorgabeInfoText
		End Get
		Set(ByVal value As String)
			m_VorgabeInfoText = value
		End Set
	End Property

#End Region

End Class

''' <summary>
''' Masked text box carrying IVorgabe metadata; as in VorgabeMCComboBox, its properties only store
''' values.
''' </summary>
Public Class VorgabeTextBox
	Inherits EvrovanMaskedTextBox
	Implements IVorgabe

#Region "Eigenschaften"
	Private m_VorgabeTyp As VorgabeType
	Private m_VorgabeKey As String
	Private m_VorgabeDefaultValue As String
	Private m_VorgabeRegistrySection As RegistrySection
       Private m_VorgabeInfoText As String
	Public Property VorgabeTyp() As VorgabeType Implements IVorgabe.VorgabeTyp
		Get
			Return m_VorgabeTyp
		End Get
		Set(ByVal value As VorgabeType)
			m_VorgabeTyp = value
		End Set
	End Property

	Public Property VorgabeKey() As String Implements IVorgabe.VorgabeKey
		Get
			Return m_VorgabeKey
		End Get
		Set(ByVal value As String)
			m_VorgabeKey = value
		End Set
	End Property

	Public Property VorgabeDefaultValue() As String Implements IVorgabe.VorgabeDefaultValue
		Get
			Return m_VorgabeDefaultValue
		End Get
		Set(ByVal value As String)
			m_VorgabeDefaultValue = value
		End Set
	End Property

	Public Property VorgabeRegistrySection() As RegistrySection Implements IVorgabe.VorgabeRegistrySection
		Get
			Return m_VorgabeRegistrySection
		End Get
		Set(ByVal value As RegistrySection)
			m_VorgabeRegistrySection = value
		End Set
	End Property

	Public Property VorgabeInfoText() As String Implements IVorgabe.VorgabeInfoText
		Get
			Return m_VorgabeInfoText
		End Get
		Set(ByVal value As String)
			m_VorgabeInfoText = value
		End Set
	End Property

#End Region

End Class

#Region "Strukturen Typsicher"

''' <summary>
''' String-typed setting bound to the key in m_Key. The value is cached in m_StrWert and written
''' back either on each Wert assignment while AutoUpdateDB is true, or on Save.
''' </summary>
Public Class VorgabeStr
	Inherits Vorgabe
#Region "Konstruktoren"
	''' <summary>
	''' Sets neither key nor value, so Load and Save work with whatever m_Key the base holds.
	''' </summary>
	Public Sub New()
	End Sub
	''' <summary>
	''' Loads the stored value straight into the field, bypassing the Wert setter, so nothing is
	''' written back here; later Wert assignments save because AutoUpdateDB is turned on afterwards.
	''' </summary>
	Public Sub New(ByVal Name As String)
		m_Key = Name
           m_StrWert = Me.GetVorgabewertFromDb(m_Key)
           Me.AutoUpdateDB = True
	End Sub
	''' <summary>
	''' Wert is assigned before AutoUpdateDB is set to True, so this first assignment writes to the
	''' database only if AutoUpdateDB was already true; every later assignment writes.
	''' </summary>
	Public Sub New(ByVal Name As String, ByVal Wert As String)
		m_Key = Name
		Me.Wert = Wert
           Me.AutoUpdateDB = True
       End Sub

       ''' <summary>
       ''' The loaded value, with DefaultWert as fallback, goes through the Wert setter. That setter
       ''' saves it back only if AutoUpdateDB was already true before the last line sets it to the
       ''' given flag.
       ''' </summary>
       Public Sub New(ByVal Name As String, ByVal DefaultWert As String, ByVal AutoUpdateDB As Boolean)
           m_Key = Name
           Me.Wert = Me.GetVorgabewertFromDb(m_Key, DefaultWert)
           Me.AutoUpdateDB = AutoUpdateDB
       End Sub

       ''' <summary>
       ''' Only forwards the connection; no key is set and no value is loaded.
       ''' </summary>
       Public Sub New(ByVal Connection As SqlConnection)
           MyBase.New(Connection)
       End Sub

#End Region

	''' <summary>
	''' Cached value returned by Wert and written by Save.
	''' </summary>
	Private m_StrWert As String
#Region " Routinen "

	''' <summary>
	''' Shadows hides the base shared method of the same name. An InvalidCastException from the
	''' lookup or the conversion returns the Integer -1, which the String return type turns into the
	''' text "-1".
	''' </summary>
	Public Shared Shadows Function GetVorgabewert(ByVal Name As String) As String
		Try
			Return NZ(Vorgabe.GetVorgabewert(Name))
		Catch ex As InvalidCastException
			Return -1
		End Try
	End Function

	''' <summary>
	''' A cast failure returns DefaultValue, which is also passed to the base lookup as its
	''' fallback.
	''' </summary>
	Public Shared Shadows Function GetVorgabewert(ByVal Name As String, ByVal DefaultValue As String) As String
		Try
			Return NZ(Vorgabe.GetVorgabewert(Name, DefaultValue))
		Catch ex As InvalidCastException
			Return DefaultValue
		End Try
	End Function

	''' <summary>
	''' Both shared save overloads pass Value through NZ before handing it to the base save; the
	''' second also forwards DefaultValue.
	''' </summary>
	Public Shared Shadows Sub SaveVorgabewert(ByVal Name As String, ByVal Value As String)
		Vorgabe.SaveVorgabewert(Name, NZ(Value))
	End Sub

	Public Shared Shadows Sub SaveVorgabewert(ByVal Name As String, ByVal Value As String, ByVal DefaultValue As String)
		Vorgabe.SaveVorgabewert(Name, NZ(Value), DefaultValue)
       End Sub

       ''' <summary>
       ''' Used by the single-name constructor. Unlike the two-argument overload, the base result is
       ''' returned without NZ, and a cast failure gives the text "-1".
       ''' </summary>
       Public Shadows Function GetVorgabewertFromDb(ByVal Name As String) As String
           Try
               Return MyBase.GetVorgabewertFromDb(Name)
           Catch ex As InvalidCastException
               Return -1
           End Try
       End Function

       ''' <summary>
       ''' Used by Load and the three-argument constructor; a cast failure returns DefaultValue
       ''' instead of throwing.
       ''' </summary>
       Public Shadows Function GetVorgabewertFromDb(ByVal Name As String, ByVal DefaultValue As String) As String
           Try
               Return NZ(MyBase.GetVorgabewertFromDb(Name, DefaultValue))
           Catch ex As InvalidCastException
               Return DefaultValue
           End Try
       End Function

       ''' <summary>
       ''' Both instance save overloads apply NZ to Value and defer to the base; Save and the Wert
       ''' setter use this two-argument one.
       ''' </summary>
       Public Shadows Sub SaveVorgabewertInDb(ByVal Name As String, ByVal Value As String)
           MyBase.SaveVorgabewertInDb(Name, NZ(Value))
       End Sub

       Public Shadows Sub SaveVorgabewertInDb(ByVal Name As String, ByVal Value As String, ByVal DefaultValue As String)
           MyBase.SaveVorgabewertInDb(Name, NZ(Value), DefaultValue)
       End Sub


#End Region

#Region "Eigenschaften und Ereignisse"
       ''' <summary>
       ''' Passes an empty default to the overload below.
       ''' </summary>
       Public Overrides Sub Load()
           Me.Load("")
       End Sub
	''' <summary>
	''' Reloads into m_StrWert without going through Wert, so loading never triggers a save.
	''' </summary>
	Public Overloads Sub Load(ByVal Defaultwert As String)
           m_StrWert = Me.GetVorgabewertFromDb(m_Key, Defaultwert)
	End Sub
	''' <summary>
	''' Writes the cached value regardless of AutoUpdateDB, so this is how the value is persisted
	''' when write-through is off.
	''' </summary>
	Public Overrides Sub Save()
		Me.SaveVorgabewertInDb(m_Key, m_StrWert)
	End Sub
	''' <summary>
	''' The setter caches first, then writes through when AutoUpdateDB is true; the getter never
	''' touches the database.
	''' </summary>
	Public Property Wert() As String
		Get
			Return m_StrWert
		End Get
		Set(ByVal value As String)
			m_StrWert = value
			If Me.AutoUpdateDB Then Me.SaveVorgabewertInDb(m_Key, value)
		End Set
	End Property
#End Region

End Class

   ''' <summary>
   ''' Entry point for opening the program options; every overload fills in missing arguments and
   ''' ends in the seven-argument method.
   ''' </summary>
   Public Class ProgramOptionsAufruf

       ''' <summary>
       ''' Unspecified element names are Nothing, Dialog is False and CloseCallback is Nothing.
       ''' </summary>
       Public Shared Sub OpenProgramOptions()
           OpenProgramOptions(Nothing, Nothing, Nothing, Nothing, False, Nothing)
       End Sub

       Public Shared Sub OpenProgramOptions(ByVal ParentElementName As String)
           OpenProgramOptions(ParentElementName, Nothing, Nothing, Nothing, False, Nothing)
       End Sub

       Public Shared Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String)
           OpenProgramOptions(ParentElementName, ElementName, Nothing, Nothing, False, Nothing)
       End Sub

       Public Shared Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String)
           OpenProgramOptions(ParentElementName, ElementName, SubElementName, Nothing, False, Nothing)
       End Sub

       Public Shared Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String, ByVal SubSubElementName As String)
           OpenProgramOptions(ParentElementName, ElementName, SubElementName, SubSubElementName, False, Nothing)
       End Sub
       ''' <summary>
       ''' This overload skips SubSubElementName, passing Nothing for it, so a Boolean fourth
       ''' argument selects this overload instead of the four-string one.
       ''' </summary>
       Public Shared Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String, ByVal Dialog As Boolean)
           OpenProgramOptions(ParentElementName, ElementName, SubElementName, Nothing, Dialog, Nothing)
       End Sub
       Public Shared Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String, ByVal SubSubElementName As String, ByVal Dialog As Boolean)
           OpenProgramOptions(ParentElementName, ElementName, SubElementName, SubSubElementName, Dialog, Nothing)
       End Sub
       ''' <summary>
       ''' Callers without a tree choice get Undefiniert.
       ''' </summary>
       Public Shared Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String, ByVal SubSubElementName As String, ByVal Dialog As Boolean, ByVal CloseCallback As DelVorgabeMainFormClosedCallback)
           OpenProgramOptions(ParentElementName, ElementName, SubElementName, SubSubElementName, Dialog, CloseCallback, ProgramOptionsNavBaum.Undefiniert)
       End Sub
       ''' <summary>
       ''' Chooses the target by program mode and Softwarehaus, loads the class through ClassLoader
       ''' from a fixed assembly name and path, and forwards all seven arguments unchanged.
       ''' </summary>
       Public Shared Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String, ByVal SubSubElementName As String, ByVal Dialog As Boolean, ByVal CloseCallback As DelVorgabeMainFormClosedCallback, ByVal NavBaum As ProgramOptionsNavBaum)

           ' In NetOnlyWPF mode, the QuaveTix Softwarehaus only shows a warning and opens nothing;
           ' any other Softwarehaus loads an object cast to IProgramOptionsVorgabenAufruf.
           If App.ProgrammModus.ProgrammNetModus = ProgrammNetModus.NetOnlyWPF Then
               If App.Softwarehaus = BaseSoftwarehausOption.QuaveTix Then
                   MsgBox("LiBraS unterstützt NetOnlyWPF Modus noch nicht! Bitte kontaktieren Sie den LiBraS Support!", MsgBoxStyle.Exclamation, "Programmeinstellungen")
               Else
                   Dim ClassLoader As ClassLoader = New ClassLoader("Quatero.Programmeinstellungen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=350f398347d97b6f", "C:\quatero.net\DLLs\Quatero.Programmeinstellungen.exe", "Quatero.Programmeinstellungen.MainServiceProvider")
                   Dim ProgramOptionsVorgabenAufruf As IProgramOptionsVorgabenAufruf = TryCast(ClassLoader.GetInctance(), IProgramOptionsVorgabenAufruf)
                   ProgramOptionsVorgabenAufruf.OpenProgramOptions(ParentElementName, ElementName, SubElementName, SubSubElementName, Dialog, CloseCallback, NavBaum)
               End If
           Else
               ' Outside NetOnlyWPF, the Softwarehaus picks between two interface assemblies, each
               ' exposing a ClientStarter class.
               Dim ClassLoader As ClassLoader
               If App.Softwarehaus = BaseSoftwarehausOption.QuaveTix Then
                   ClassLoader = New ClassLoader("Belletra.Programmeinstellungen.Schnittstellen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=92a421610a714c56", "C:\belletra.net\DLLs-Elrazo\Belletra.Programmeinstellungen.Schnittstellen.dll", "Belletra.Programmeinstellungen.Schnittstellen.ClientStarter")
               Else
                   ClassLoader = New ClassLoader("Quatero.Programmeinstellungen.Schnittstellen, Version=1.0.0.0, Culture=neutral, PublicKeyToken=96aa737197911de9", "C:\quatero.net\DLLs\Quatero.Programmeinstellungen.Schnittstellen.dll", "Quatero.Programmeinstellungen.Schnittstellen.ClientStarter")
               End If
               Dim IProgramOptionsStarter As IProgramOptionsStarter = TryCast(ClassLoader.GetInctance(), IProgramOptionsStarter)
               ' If the loaded object does not implement IProgramOptionsStarter, TryCast gives
               ' Nothing and the call is skipped without any message.
               If IProgramOptionsStarter IsNot Nothing Then
                   IProgramOptionsStarter.OpenProgramOptions(ParentElementName, ElementName, SubElementName, SubSubElementName, Dialog, CloseCallback, NavBaum)
               End If
           End If

       End Sub

       ''' <summary>
       ''' The two enums do not share numbering, so convert through this method rather than by
       ''' casting. VorgabeBaumConfigDataClient is 1, but DataClient is 7.
       ''' VorgabeBaumConfigStandard and unlisted values both give Undefiniert. Evrovan and
       ''' BelleTra are never returned.
       ''' </summary>
       Public Shared Function ConvertToNavBaum(ByVal BaumConfigFile As VorgabeBaumConfigFile) As ProgramOptionsNavBaum
           ' Example: VorgabeBaumConfigOnlineaufträge is 3 and maps to Onlineaufträge, 6, whereas
           ' a plain cast would give 3, which is no ProgramOptionsNavBaum member.
           Select Case BaumConfigFile
               Case VorgabeBaumConfigFile.VorgabeBaumConfigStandard
                   Return ProgramOptionsNavBaum.Undefiniert
               Case VorgabeBaumConfigFile.VorgabeBaumConfigDataClient
                   Return ProgramOptionsNavBaum.DataClient
               Case VorgabeBaumConfigFile.VorgabeBaumConfigAdressenTerminplaner
                   Return ProgramOptionsNavBaum.Einsatzplaner
               Case VorgabeBaumConfigFile.VorgabeBaumConfigOnlineaufträge
                   Return ProgramOptionsNavBaum.Onlineaufträge
               Case VorgabeBaumConfigFile.VorgabeBaumConfigEvrovanBetaWpf
                   Return ProgramOptionsNavBaum.EvrovanBeta
               Case Else
                   Return ProgramOptionsNavBaum.Undefiniert
           End Select
       End Function

   End Class


#End Region
