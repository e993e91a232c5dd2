''' <summary>
''' Reads and writes Double values in a RegistrySection by turning them into text and letting the
''' string-based RegistryStr base do the storing. Instance overloads use the section in the
''' inherited m_Section field, which the Section constructor sets. Shared overloads take the section
''' as an argument. CStr and CDbl follow the current culture, so a value written under one culture
''' may not parse under another, and the read then falls back to -1 or the default.
''' </summary>
Public Class RegistryDouble
    Inherits RegistryStr

    Public Sub New()
    End Sub

    Public Sub New(ByVal Section As RegistrySection)
        m_Section = Section
    End Sub

    Public Overloads Function GetSetting(ByVal Key As String) As Double
        Try
            ' CDbl raises InvalidCastException on text that is not a number, and that case maps to
            ' -1, so a stored -1 looks the same as a failure. Other exceptions are not caught
            ' here.
            Return CDbl(MyBase.GetSetting(Key))
        Catch ex As InvalidCastException
            Return -1
        End Try
    End Function

    Public Overloads Function GetSetting(ByVal Key As String, ByVal DefaultValue As Double) As Double
        Try
            ' The default is passed down as text, in the same form as stored values. If the text
            ' that comes back fails CDbl, DefaultValue itself is returned.
            Return CDbl(GetSetting(Key, CStr(DefaultValue)))
        Catch ex As InvalidCastException
            Return DefaultValue
        End Try
    End Function

    Public Shared Overloads Function GetSetting(ByVal Section As RegistrySection, ByVal Key As String) As Double
        Try
            Return CDbl(RegistryStr.GetSetting(Section, Key))
        Catch ex As InvalidCastException
            Return -1
        End Try
    End Function

    Public Shared Overloads Function GetSetting(ByVal Section As RegistrySection, ByVal Key As String, ByVal DefaultValue As Double) As Double
        Try
            Return CDbl(RegistryStr.GetSetting(Section, Key, CStr(DefaultValue)))
        Catch ex As InvalidCastException
            Return DefaultValue
        End Try
    End Function

    Public Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As Double)
        SaveSetting(Key, CStr(Value))
    End Sub

    Public Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As Double, ByVal DefaultValue As Double)
        SaveSetting(Key, CStr(Value), CStr(DefaultValue))
    End Sub

    Public Shared Overloads Sub SaveSetting(ByVal Section As RegistrySection, ByVal Key As String, ByVal Value As Double)
        RegistryStr.SaveSetting(Section, Key, CStr(Value))
    End Sub

    Public Shared Overloads Sub SaveSetting(ByVal Section As RegistrySection, ByVal Key As String, ByVal Value As Double, ByVal DefaultValue As Double)
        RegistryStr.SaveSetting(Section, Key, CStr(Value), CStr(DefaultValue))
    End Sub

End Class
