''' <summary>
''' Stores registration details and a few mode switches, and writes itself to "sro.dat" in the
''' application startup folder through clsXML.SoapSerialize. The Serializable attribute is required
''' for that serialization. Every setter assigns its field and immediately rewrites the whole file,
''' so each change is persisted on its own. Getters only read the in-memory fields, with
''' getLastUpdate also copying its result into the global Grunddaten settings. setHideWelcomeScreen
''' additionally writes the global settings file.
''' </summary>
<Serializable()> _
Public Class clsReg
   Private RegKey As String = ""
    Private RegEmail As String = ""
    Private RegPCName As String = ""

    Private strLastUpdate As String = ""
    Private strDE_Mode As String = ""
    Private strHideWelcomeScreen As Boolean = False
    ''' <summary>
    ''' The modes start as "0" and "-1", so their getters return these rather than the caller's
    ''' defaultValue until they are set to "".
    ''' </summary>
    Private strKOE_Mode As String = "0"
    Private strRE_mode As String = "-1"

    Private strNetSart As Boolean = True

    Public Function getRegKey() As String
        Return RegKey
    End Function

    Public Sub setRegKey(ByVal value As String)
        RegKey = value
        saveSettingsToFile()
    End Sub

    Public Function getRegEmail() As String
        Return RegEmail
    End Function

    ''' <summary>
    ''' Writes the field that getRegEmail returns, then saves the file.
    ''' </summary>
    Public Sub setRegName(ByVal value As String)
        RegEmail = value
        saveSettingsToFile()
    End Sub

    Public Function getRegPCName() As String
        Return RegPCName
    End Function

    Public Sub setRegPCName(ByVal value As String)
        RegPCName = value
        saveSettingsToFile()
    End Sub

    ''' <summary>
    ''' Besides returning the value, this pushes it into the global DatLastUpdate setting. When
    ''' nothing is stored, the caller's defaultValue is both pushed and returned.
    ''' </summary>
    Public Function getLastUpdate(Optional ByVal defaultValue As String = "") As String
        If strLastUpdate = "" Then
            ObjectHandler.Grunddaten.Allgemein.DatLastUpdate = defaultValue
            Return defaultValue
        End If
        ObjectHandler.Grunddaten.Allgemein.DatLastUpdate = strLastUpdate
        Return strLastUpdate
    End Function

    Public Sub setLastUpdate(ByVal value As String)
        strLastUpdate = value
        saveSettingsToFile()
    End Sub

    ''' <summary>
    ''' strDE_Mode starts empty, so the caller's defaultValue is returned until a mode is set.
    ''' </summary>
    Public Function getDE_MODE(Optional ByVal defaultValue As String = "") As String
        If strDE_Mode = "" Then Return defaultValue
        Return strDE_Mode
    End Function

    Public Sub setDE_MODE(ByVal value As String)
        strDE_Mode = value
        saveSettingsToFile()
    End Sub

    Public Function getHideWelcomeScreen(Optional ByVal defaultValue As Boolean = False) As Boolean
        Return strHideWelcomeScreen
    End Function

    ''' <summary>
    ''' The order of steps is: save this object first, then copy the flag into the global settings
    ''' and save those through SavePropertiesToXML, so both files hold the new value.
    ''' </summary>
    Public Sub setHideWelcomeScreen(ByVal value As Boolean)
        strHideWelcomeScreen = value
        saveSettingsToFile()
        Dim x As New clsXML
        ObjectHandler.Grunddaten.Allgemein.HideWelcomeScreen = strHideWelcomeScreen
        x.SavePropertiesToXML(ObjectHandler.Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)
    End Sub

    Public Function getKOE_MODE(Optional ByVal defaultValue As String = "") As String
        If strKOE_Mode = "" Then Return defaultValue
        Return strKOE_Mode
    End Function

    Public Sub setKOE_MODE(ByVal value As String)
        strKOE_Mode = value
        saveSettingsToFile()
    End Sub

    Public Function getRE_MODE(Optional ByVal defaultValue As String = "") As String
        If strRE_mode = "" Then Return defaultValue
        Return strRE_mode
    End Function

    Public Sub setRE_MODE(ByVal value As String)
        strRE_mode = value
        saveSettingsToFile()
    End Sub

    Public Function getNetStart(Optional ByVal defaultValue As Boolean = False) As Boolean
        Return strNetSart
    End Function

    Public Sub setNetStart(ByVal value As Boolean)
        strNetSart = value
        saveSettingsToFile()
    End Sub

    ''' <summary>
    ''' Called by every setter, so each single change rewrites the whole serialized file.
    ''' </summary>
    Private Sub saveSettingsToFile()
        Dim x As New clsXML
        x.SoapSerialize(Of clsReg)(Me, Application.StartupPath & "\sro.dat", True)
    End Sub

End Class
