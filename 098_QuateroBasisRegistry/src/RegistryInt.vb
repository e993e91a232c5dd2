''' <summary>
''' Reads and writes Integer values in a RegistrySection as text, with storage left to the
''' string-based RegistryStr base. Instance overloads use the inherited m_Section, which the Section
''' constructor sets. Shared overloads take the section explicitly. CStr and CInt do the conversion,
''' so unparsable text falls back to -1 or the supplied default.
''' </summary>
Public Class RegistryInt
    Inherits RegistryStr


    Public Sub New()
    End Sub

    Public Sub New(ByVal Section As RegistrySection)
        m_Section = Section
    End Sub

    Public Overloads Function GetSetting(ByVal Key As String) As Integer
        Try
            ' CInt rounds fractions to the nearest even integer, so a stored 2.5 reads as 2 and
            ' 3.5 as 4. Non-numeric text raises InvalidCastException and yields -1, the same as a
            ' stored -1.
            Return CInt(MyBase.GetSetting(Key))
        Catch ex As InvalidCastException
            Return -1
        End Try
    End Function

    Public Overloads Function GetSetting(ByVal Key As String, ByVal DefaultValue As Integer) As Integer
        Try
            ' The default goes down as text. If the returned text cannot become an Integer,
            ' DefaultValue is returned instead.
            Return CInt(GetSetting(Key, CStr(DefaultValue)))
        Catch ex As InvalidCastException
            Return DefaultValue
        End Try
    End Function

    Public Shared Overloads Function GetSetting(ByVal Section As RegistrySection, ByVal Key As String) As Integer
        Try
            Return CInt(RegistryStr.GetSetting(Section, Key))
        Catch ex As InvalidCastException
            Return -1
        End Try
    End Function

    Public Shared Overloads Function GetSetting(ByVal Section As RegistrySection, ByVal Key As String, ByVal DefaultValue As Integer) As Integer
        Try
            Return CInt(RegistryStr.GetSetting(Section, Key, CStr(DefaultValue)))
        Catch ex As InvalidCastException
            Return DefaultValue
        End Try
    End Function

    Public Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As Integer)
        SaveSetting(Key, CStr(Value))
    End Sub

    Public Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As Integer, ByVal DefaultValue As Integer)
        SaveSetting(Key, CStr(Value), CStr(DefaultValue))
    End Sub

    Public Shared Overloads Sub SaveSetting(ByVal Section As RegistrySection, ByVal Key As String, ByVal Value As Integer)
        RegistryStr.SaveSetting(Section, Key, CStr(Value))
    End Sub

    Public Shared Overloads Sub SaveSetting(ByVal Section As RegistrySection, ByVal Key As String, ByVal Value As Integer, ByVal DefaultValue As Integer)
        RegistryStr.SaveSetting(Section, Key, CStr(Value), CStr(DefaultValue))
    End Sub

End Class
