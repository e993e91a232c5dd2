' Adds a Boolean view over the string-based registry access of RegistryStr. Each read converts the
' stored text with CBool, and each write turns the Boolean into text before handing it to the base
' overloads. Wert and the constructors keep the text form "True" or "False". The keyed SaveSetting
' overloads write CStr(CInt(Value)), which is "-1" or "0". CBool accepts both forms when reading.
Option Explicit On
Option Strict On

Public Class RegistryBool
	Inherits RegistryStr

	Public Sub New()
		MyBase.New()
	End Sub

	Public Property Wert() As Boolean
		Get
			Return CBool(MyBase.Wert)
		End Get
		Set(ByVal Wert As Boolean)
			MyBase.Wert = CStr(Wert)
		End Set
	End Property

	Public Sub New(ByVal Section As RegistrySection, _
		ByVal Key As String, ByVal DefaultWert As Boolean)

		MyBase.New(Section, Key, CStr(DefaultWert))
	End Sub

	Public Sub New(ByVal Section As RegistrySection)

		MyBase.New(Section)
	End Sub

	Public Overloads Function GetSetting() As Boolean
		' A missing key comes back from the base call as an empty string, and CBool("") raises
		' InvalidCastException, so an unset or non-Boolean entry yields False.
		Try
			Return CBool(MyBase.GetSetting())
		Catch ex As InvalidCastException
			Return False
		End Try
	End Function

	Overloads Function GetSetting(ByVal Key As String) As Boolean
		Try
			Return CBool(MyBase.GetSetting(Key))
		Catch ex As InvalidCastException
			Return False
		End Try
	End Function

	Overloads Function GetSetting(ByVal Key As String, ByVal DefaultValue As Boolean) As Boolean
		Try
			' This call resolves to the String overload of the base, so the default is passed as
			' "True" or "False". Text that CBool rejects returns DefaultValue.
			Return CBool(Me.GetSetting(Key, CStr(DefaultValue)))
		Catch ex As InvalidCastException
			Return DefaultValue
		End Try
	End Function

	Overloads Shared Function GetSetting(ByVal Section As RegistrySection, _
		ByVal Key As String) As Boolean

		Try
			Return CBool(RegistryStr.GetSetting(Section, Key))
		Catch ex As InvalidCastException
			Return False
		End Try
	End Function

	Overloads Shared Function GetSetting(ByVal Section As RegistrySection, _
		ByVal Key As String, ByVal DefaultValue As Boolean) As Boolean
		Try
			Return CBool(RegistryStr.GetSetting(Section, Key, CStr(DefaultValue)))
		Catch ex As InvalidCastException
			Return DefaultValue
		End Try
	End Function

	Public Overloads Sub SaveSetting()
		' strWert holds the text form set through Wert, so this picks the base String overload and
		' stores "True" or "False" unchanged.
		Me.SaveSetting(m_Key, strWert)
	End Sub

	Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As Boolean)
		Me.SaveSetting(Key, CStr(CInt(Value)))
	End Sub

	Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As Boolean, ByVal DefaultValue As Boolean)
		Me.SaveSetting(Key, CStr(CInt(Value)), CStr(CInt(DefaultValue)))
	End Sub

	Overloads Shared Sub SaveSetting(ByVal Section As RegistrySection, _
		ByVal Key As String, ByVal Value As Boolean)
		RegistryStr.SaveSetting(Section, Key, CStr(CInt(Value)))
	End Sub

	Overloads Shared Sub SaveSetting(ByVal Section As RegistrySection, _
		ByVal Key As String, ByVal Value As Boolean, ByVal DefaultValue As Boolean)
		RegistryStr.SaveSetting(Section, Key, CStr(CInt(Value)), CStr(CInt(DefaultValue)))
	End Sub
End Class
