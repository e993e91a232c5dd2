''' <summary>
''' Represents a setting kept with VB's GetSetting and SaveSetting under an application name and
''' section instead of a database table; it builds no SQL commands and disables copying.
''' </summary>
Public Class clsHierarchieSetting_Setting
    Inherits clsHierarchieSetting
    Private strAppName As String
    Private strSection As String

    Sub New(IsReadOnly As Boolean, AppName As String, Section As String, Key As String, Bezeichnung As String, DefaultWert As String, Beschreibung As String)
        MyBase.New(IsReadOnly, Key, Bezeichnung, GetSetting(AppName, Section, Key, DefaultWert), Beschreibung)
        strAppName = AppName
        strSection = Section
        AllowCopy = False
    End Sub
    Sub New(IsReadOnly As Boolean, AppName As String, Section As String, Key As String, Bezeichnung As String, DefaultWert As String, Beschreibung As String, _
            ShowChildValues As Boolean, SeperatorChildValues As String)
        MyBase.New(IsReadOnly, Key, Bezeichnung, GetSetting(AppName, Section, Key, DefaultWert), Beschreibung, ShowChildValues, SeperatorChildValues)
        strAppName = AppName
        strSection = Section
        AllowCopy = False
    End Sub
    ''' <summary>
    ''' Left empty so the base constructor creates no database commands.
    ''' </summary>
    Friend Overrides Sub SetCommandObjekte()
    End Sub
    ''' <summary>
    ''' Writes on every call, regardless of Modified or IsReadOnly, and leaves Modified as it is.
    ''' </summary>
    Public Overrides Sub Save()
        SaveSetting(strAppName, strSection, Key, Wert)
    End Sub
End Class
