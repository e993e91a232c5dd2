' Reads and writes string values through Interaction.GetSetting and SaveSetting, which keep them
' under the current user's VB and VBA Program Settings key. The company name from RegistryFirma is
' the application name, and the RegistrySection member name is the section. Instance members
' remember a section, key and default, and forward to the shared overloads. The shared overloads
' resolve the company name anew on every call. Once an Access application is assigned, that name
' comes from Access macros instead of the shared field.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports Access = Microsoft.Office.Interop.Access
Imports Quatero.Basis.Datentypen

Public Class RegistryStr

#Region "Member"
	Protected m_Section As RegistrySection
	Protected m_Key As String
	Protected strWert As String
	Protected strDefault As String
	''' <summary>
	''' Shared by all instances. Once it is set, RegistryFirma asks Access for the company name and
	''' ignores s_RegistryFirma.
	''' </summary>
	Private Shared s_AccessApplication As Access.Application
	Private Shared s_RegistryFirma As String = "Evrovan"
#End Region


#Region "Constructors"
	Public Sub New()
	End Sub

	Public Sub New(ByVal Section As RegistrySection)
		Me.New(Section, "", "")
	End Sub

	Public Sub New(ByVal Section As RegistrySection, ByVal Key As String, ByVal DefaultWert As String)
		m_Section = Section
		m_Key = Key
		strDefault = DefaultWert
		' An empty key, as from the one-argument constructor, skips the immediate read and leaves
		' strWert unset until Wert is assigned.
		If Key <> "" Then
			strWert = GetSetting(m_Section, m_Key, strDefault)
		End If
	End Sub
#End Region

#Region "Properties"
	''' <summary>
	''' Registrierungs-Firma.Default = "Evrovan".
	''' Kann bei Bedarf von außen verändert werden, bevor ein RegitryStr-Objekt geladen 
	''' wird oder Klasse RegistryFunc verwendet wird.
	''' </summary>
	''' <remarks>
	''' Vorteil: Verschiedene Firmen können mehrere Programmversionen auf dem
	''' gleichen Rechner ohne gegenseitige Beeinflusung betreiben.
	''' </remarks>
	Public Shared Property RegistryFirma() As String
		Get
			Dim strFirma As String

			If s_AccessApplication Is Nothing Then
				If UtilString.IsStringLeer(s_RegistryFirma) Then
					Return "Evrovan"
				Else
					Return s_RegistryFirma
				End If
			Else
				Try
					' Runs the Access macro GetRegistryFirma. If it yields an empty name,
					' SetRegistryFirma is run once and the name is read again, falling back to
					' "Evrovan" if it is still empty.
					strFirma = CType(s_AccessApplication.Run("GetRegistryFirma"), String)
					If UtilString.IsStringLeer(strFirma) Then
						s_AccessApplication.Run("SetRegistryFirma")
						strFirma = CType(s_AccessApplication.Run("GetRegistryFirma"), String)
						If UtilString.IsStringLeer(strFirma) Then
							Return "Evrovan"
						Else
							Return strFirma
						End If
					Else
						Return strFirma
					End If
				Catch ex As Exception
					' Application.Exit only asks the message loops to close. This getter still
					' returns, so the pending access uses "Evrovan".
					Application.Exit()
					Return "Evrovan"
				End Try
			End If
		End Get
		Set(ByVal value As String)
			' The value is not checked here. An empty value makes the getter fall back to
			' "Evrovan".
			s_RegistryFirma = value
		End Set
	End Property

	''' <summary>
	''' Referenz on Access Type Library.
	''' Mit Access kann die Registrierungs-Firma 
	''' </summary>
	Public Shared WriteOnly Property AccessApplication() As Access.Application
		Set(ByVal Value As Access.Application)
			s_AccessApplication = Value
		End Set
	End Property

	Public Property Section() As RegistrySection
		Get
			Return m_Section
		End Get
		Set(ByVal Value As RegistrySection)
			m_Section = Value
		End Set
	End Property

	Public Property Wert() As String
		Get
			Return strWert
		End Get
		Set(ByVal Wert As String)
			strWert = Wert
		End Set
	End Property

#End Region

	Overloads Function GetSetting() As String
		Return GetSetting(m_Section, m_Key, strDefault)
	End Function

	Overloads Function GetSetting(ByVal Key As String) As String
		Return GetSetting(m_Section, Key)
	End Function

	Overloads Function GetSetting(ByVal Key As String, ByVal DefaultValue As String) As String
		Return GetSetting(m_Section, Key, DefaultValue)
	End Function

	Overloads Shared Function GetSetting(ByVal Section As RegistrySection, ByVal Key As String) As String
		' Without a default, Interaction.GetSetting returns an empty string for a missing key.
		Return Interaction.GetSetting(RegistryFirma, GetSection(Section), Key)
	End Function

	Overloads Shared Function GetSetting(ByVal Section As RegistrySection, ByVal Key As String, _
		ByVal DefaultValue As String) As String
		Return Interaction.GetSetting(RegistryFirma, GetSection(Section), Key, DefaultValue)
	End Function

	Public Overloads Sub SaveSetting()
		' Writes the current Wert under the key given at construction. Section may have been
		' changed since then, and the current m_Section is used.
		Me.SaveSetting(m_Key, strWert)
	End Sub

	Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As String)
		SaveSetting(m_Section, Key, Value)
	End Sub

	Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As String, ByVal DefaultValue As String)
		SaveSetting(m_Section, Key, Value, DefaultValue)
	End Sub

	Overloads Shared Sub SaveSetting(ByVal Section As RegistrySection, _
		ByVal Key As String, ByVal Value As String)
		Interaction.SaveSetting(RegistryFirma, GetSection(Section), Key, Value)
	End Sub

	Overloads Shared Sub SaveSetting(ByVal Section As RegistrySection, _
		ByVal Key As String, ByVal Value As String, ByVal DefaultValue As String)

		' When Value counts as empty by UtilString.IsStringLeer, DefaultValue, after
		' UtilString.NZ, is written in its place.
		DefaultValue = UtilString.NZ(DefaultValue, "")
		If UtilString.IsStringLeer(Value) Then
			Interaction.SaveSetting(RegistryFirma, GetSection(Section), Key, DefaultValue)
		Else
			Interaction.SaveSetting(RegistryFirma, GetSection(Section), Key, Value)
		End If
	End Sub

	Protected Shared Function GetSection(ByVal section As RegistrySection) As String
		' The section is the enum member's name as text, so renaming a RegistrySection member
		' moves where its values are stored and read.
		Return CStr([Enum].GetName(GetType(RegistrySection), section))
	End Function

End Class
