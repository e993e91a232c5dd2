' Stores arbitrary objects in a RegistrySection as text. On save, ObjectStringGenerator turns a
' value into a string; on read, it rebuilds an instance of a requested Type, and RegistryStr does
' the storing. Instance overloads forward to the shared ones with the inherited m_Section. All
' reads end in the shared four-argument GetSetting, which catches every exception and returns the
' default, so read failures show only in Debug output. RegKey opens the key for
' RegistryStr.RegistryFirma under the same root Visual Basic's built-in GetSetting and SaveSetting
' use.
Imports Microsoft.Win32
Imports Quatero.Basis.Datentypen

Public Class RegistryObject
    Inherits RegistryStr

    Public Sub New()
    End Sub

    Public Sub New(ByVal Section As RegistrySection)
        m_Section = Section
    End Sub

    Public Overloads Function GetSetting(ByVal Key As String, ByVal ValueType As Type) As Object
        Try
            ' A missing, blank or unconvertible entry yields Nothing, because the three-argument
            ' shared overload passes Nothing as the default.
            Return GetSetting(m_Section, Key, ValueType)
        Catch ex As InvalidCastException
            Return Nothing
        End Try
    End Function

    Public Overloads Function GetSetting(ByVal Key As String, ByVal ValueType As Type, _
                               ByVal DefaultValue As Object) As Object
        Try
            Return GetSetting(m_Section, Key, ValueType, _
                              DefaultValue)
        Catch ex As InvalidCastException
            Return DefaultValue
        End Try
    End Function

    Public Shared Overloads Function GetSetting(ByVal Section As RegistrySection, _
                                      ByVal Key As String, _
                                      ByVal ValueType As Type) As Object
        Try
            Return GetSetting(Section, Key, ValueType, Nothing)
        Catch ex As InvalidCastException
            Return Nothing
        End Try
    End Function

    Public Shared Overloads Function GetSetting(ByVal Section As RegistrySection, _
                                      ByVal Key As String, _
                                      ByVal ValueType As Type, _
                                      ByVal DefaultValue As Object) As Object
        Try
            ' Reads without a default. A missing entry and a blank one both take the Else branch
            ' and return DefaultValue without being parsed.
            Dim strDaten As String = RegistryStr.GetSetting(Section, Key)
            If (Not UtilString.IsStringLeer(strDaten)) Then
                Dim ObjSG As New ObjectStringGenerator()
                ' ValueType tells ObjectStringGenerator which type to rebuild from the text. Any
                ' failure during that conversion lands in the catch below.
                Return ObjSG.GetObjectToString(strDaten, ValueType)
            Else
                Return DefaultValue
            End If
        Catch ex As Exception
            ' Every exception is caught here, not only InvalidCastException, so callers never see
            ' a read failure.
            Debug.Print("RegistryObject.GetSetting: " + ex.Message)
            Return DefaultValue
        End Try
    End Function

    Public Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As Object)
        SaveSetting(m_Section, Key, Value)
    End Sub

    Public Overloads Sub SaveSetting(ByVal Key As String, ByVal Value As Object, _
                           ByVal DefaultValue As Object)
        SaveSetting(m_Section, Key, Value, _
                    DefaultValue)
    End Sub

    Public Shared Overloads Sub SaveSetting(ByVal Section As RegistrySection, _
                                  ByVal Key As String, _
                                  ByVal Value As Object)
        ' A Nothing value writes nothing, so any earlier entry for Key stays in place.
        If (Value IsNot Nothing) Then
            Dim ObjSG As New ObjectStringGenerator()
            Dim Daten As String = ObjSG.GetStringToObject(Value)
            RegistryStr.SaveSetting(Section, Key, Daten)
        End If
    End Sub

    Public Shared Overloads Sub SaveSetting(ByVal Section As RegistrySection, _
                                  ByVal Key As String, _
                                  ByVal Value As Object, _
                                  ByVal DefaultValue As Object)
        ' DefaultValue is serialized only when Value is Nothing, and when both are Nothing the key
        ' is left as it was. The default is written as the value itself, not handed to
        ' RegistryStr's default-taking overload.
        If (Value IsNot Nothing) Then
            Dim ObjSG As New ObjectStringGenerator()
            Dim Daten As String = ObjSG.GetStringToObject(Value)
            RegistryStr.SaveSetting(Section, Key, Daten)
        Else
            If (DefaultValue IsNot Nothing) Then
                Dim ObjSG As New ObjectStringGenerator()
                Dim Daten As String = ObjSG.GetStringToObject(DefaultValue)
                RegistryStr.SaveSetting(Section, Key, Daten)
            End If
        End If
    End Sub

    Public Shared ReadOnly Property RegKey() As RegistryKey
        Get
            ' CreateSubKey opens each level or creates it when absent, so after a successful call
            ' the path exists under HKEY_CURRENT_USER. Each access returns a new RegistryKey,
            ' which the caller then owns.
            Return Microsoft.Win32.Registry.CurrentUser. _
                            CreateSubKey("Software"). _
                            CreateSubKey("VB and VBA Program Settings"). _
                            CreateSubKey(RegistryStr.RegistryFirma)
        End Get
    End Property

End Class
