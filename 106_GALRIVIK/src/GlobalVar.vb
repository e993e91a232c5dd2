' Keeps program-wide state in one object: a clsReg settings object read from sro.dat in the
' startup folder, online licence flags that other code sets and reads, and helpers built on first
' use. The constructor loads clsReg at once, so isWelcomeScreenActive, isKoenemannModus,
' isRegistred and lastUpdate can read it through objReg. If sro.dat is missing, loadReg builds a
' default clsReg and writes it there. Online registration data from regData.xml, custom pages, the
' blacklist and the extension module states are created only when their properties are first read.
' GlobalVarExtensions holds three module states that start inactive and can be reset to inactive.
Imports GALRIVIK.objectHandler

Public Class GlobalVar

    ''' <summary>
    ''' Used only by isKoenemannModus and isRegistred, which pass the stored mode strings through
    ''' DeCryptNumericbased before testing them.
    ''' </summary>
    Private objCrypt As New clsCrypt

    Private strRegistryGlobalPfad As String = "Software\GALRIVIK"

    ''' <summary>
    ''' The field initializer runs before the constructor body, so loadReg can call GetType() on
    ''' this instance before the deserialized object replaces it.
    ''' </summary>
    Private objReg As New clsReg
    ''' <summary>
    ''' Serializes and deserializes both sro.dat and regData.xml in SOAP format.
    ''' </summary>
    Private objxml As New clsXML


    'Online_Modus
    Private objRegDataOnline As clsRegData
    ''' <summary>
    ''' These online values are kept only in memory and are not saved here; they keep their initial
    ''' values until a caller sets them through the matching properties.
    ''' </summary>
    Private m_online_isKOEMODE As Boolean = False
    Private m_online_isRegistered As Boolean = False
    Private m_online_NumberOfPlaces As Integer = 99
    Private m_online_DaysLeft As Integer = 1
    Private m_online_AddAngebot As Boolean = False
    Private m_demoExpired As Boolean = False

    Private m_Benutzermodus As Benutzergruppenmodus

    Private m_CustomPages As clsCustomPages
    Private m_BlackList As clsBlackListing

    ''' <summary>
    ''' Written only by setOnlineKundenID, because the public Online_KundenID property is read-only.
    ''' </summary>
    Private m_online_KundenID As String = ""

    Private m_Extensions As GlobalVarExtensions

    Public Sub setOnlineKundenID(ID As String)
        m_online_KundenID = ID
    End Sub

    Public ReadOnly Property Online_KundenID As String
        Get
            Return m_online_KundenID
        End Get
    End Property

    Public Property CustomPages As clsCustomPages
        Get
            ' The first read creates the object and calls init() once. Assigning Nothing through
            ' the setter makes the next read build and initialize a new instance.
            If m_CustomPages Is Nothing Then
                m_CustomPages = New clsCustomPages
                m_CustomPages.init()
            End If
            Return m_CustomPages
        End Get
        Set(value As clsCustomPages)
            m_CustomPages = value
        End Set
    End Property

    Public Property BlackList As clsBlackListing
        Get
            ' Uses the same lazy creation as CustomPages: init() runs once for each newly built
            ' instance.
            If m_BlackList Is Nothing Then
                m_BlackList = New clsBlackListing
                m_BlackList.init()
            End If
            Return m_BlackList
        End Get
        Set(value As clsBlackListing)
            m_BlackList = value
        End Set
    End Property

    Public ReadOnly Property BenutzerModus As Benutzergruppenmodus
        Get
            Return m_Benutzermodus
        End Get
    End Property

    Public Sub setBenutzermodus(newMode As Benutzergruppenmodus)
        m_Benutzermodus = newMode
    End Sub

    Public Property DemoExpired As Boolean
        Get
            Return m_demoExpired
        End Get
        Set(value As Boolean)
            m_demoExpired = value
        End Set
    End Property

    Public Property online_isKOEMODE As Boolean
        Get
            Return m_online_isKOEMODE
        End Get
        Set(value As Boolean)
            m_online_isKOEMODE = value
        End Set
    End Property

    Public Property online_isRegistered As Boolean
        Get
            Return m_online_isRegistered
        End Get
        Set(value As Boolean)
            m_online_isRegistered = value
        End Set
    End Property

    Public Property online_NumberOfPlaces As Integer
        Get
            Return m_online_NumberOfPlaces
        End Get
        Set(value As Integer)
            m_online_NumberOfPlaces = value
        End Set
    End Property

    Public Property online_DaysLeft As Integer
        Get
            Return m_online_DaysLeft
        End Get
        Set(value As Integer)
            m_online_DaysLeft = value
        End Set
    End Property

    Public Property online_AddAndBuyAngebot As Boolean
        Get
            Return m_online_AddAngebot
        End Get
        Set(value As Boolean)
            m_online_AddAngebot = value
        End Set
    End Property

    Public Property RegDataOnline As clsRegData
        Get
            ' loadRegdataOnline leaves the field Nothing when regData.xml is absent. This getter
            ' can therefore return Nothing, and it repeats the file check on every read until the
            ' file exists.
            If objRegDataOnline Is Nothing Then
                loadRegdataOnline()
            End If
            Return objRegDataOnline
        End Get
        Set(ByVal value As clsRegData)
            objRegDataOnline = value
        End Set
    End Property


    Public Property REG As clsReg
        Get
            If objReg Is Nothing Then
                loadReg()
            End If

            Return objReg
        End Get
        Set(ByVal value As clsReg)
            objReg = value
        End Set
    End Property


    Public Sub New()
            ' Loads or creates the clsReg data right away, so the check methods below can use
            ' objReg without first testing for Nothing.
            loadReg()
        End Sub


    Private Sub loadRegdataOnline()
            If IO.File.Exists(Application.StartupPath & "\regData.xml") = False Then
                objRegDataOnline = Nothing
                Exit Sub
            End If

            ' This instance only supplies the runtime type for SoapDeserialize; the deserialized
            ' result replaces it on the next line.
            objRegDataOnline = New clsRegData
            objRegDataOnline = objxml.SoapDeserialize(Application.StartupPath & "\regData.xml", objRegDataOnline.GetType())
        End Sub

        Private Sub loadReg()
            If IO.File.Exists(Application.StartupPath & "\sro.dat") = False Then
                ' A missing sro.dat is replaced by a default clsReg, which createReg also writes
                ' to disk, so the next start reads that file instead.
                createReg()
                Exit Sub
            End If
            objReg = objxml.SoapDeserialize(Application.StartupPath & "\sro.dat", objReg.GetType())
        End Sub


        Private Function createReg()
            ' objReg is set to the new instance before the write. If writing fails, the program
            ' keeps running with in-memory defaults, and the False result is ignored by loadReg.
            Try
                objReg = New clsReg
                objxml.SoapSerialize(Of clsReg)(objReg, Application.StartupPath & "\sro.dat", True)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function


        Public Function isWelcomeScreenActive() As Boolean
            Try
                ' Passes "0" to getHideWelcomeScreen. The screen counts as active unless that call
                ' returns True, and any exception counts as inactive.
                If objReg.getHideWelcomeScreen("0") = True Then Return False
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function isKoenemannModus() As Boolean
            Dim strData As String = ""
            Try
                strData = objReg.getKOE_MODE("0")
                ' An empty string, or the same "0" that was passed in, counts as not set.
                ' Otherwise the value goes through DeCryptNumericbased, the "4Pit_" text is
                ' removed, and the rest is converted implicitly to Boolean: "4Pit_True" gives True
                ' and "4Pit_0" gives False. Text that cannot convert throws, and the Catch returns
                ' False.
                If strData <> "" And strData <> "0" Then
                    strData = objCrypt.DeCryptNumericbased(strData)
                    If strData.Replace("4Pit_", "") Then Return True
                    Return False
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function isRegistred() As Boolean
            Dim strData As String = ""
            Try
                ' Runs the same test as isKoenemannModus, but reads getRE_MODE and uses "-1" as
                ' the not-set marker.
                strData = objReg.getRE_MODE("-1")
                If strData <> "" And strData <> "-1" Then
                    strData = objCrypt.DeCryptNumericbased(strData)
                    If strData.Replace("4Pit_", "") Then Return True
                    Return False
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>The registration reports whether the program runs in Elledex mode; no setting of
        ''' this program switches that mode on.</summary>
        Public Function isElledexModus() As Boolean
            Return False
        End Function

        Public Function lastUpdate() As String
            ' Today's short date is written only when getLastUpdate, given that date, returns an
            ' empty string. The stored value is then read back with an empty argument, so a
            ' non-empty stored date is never overwritten here.
            If objReg.getLastUpdate(Date.Now.ToShortDateString) = "" Then
                objReg.setLastUpdate(Date.Now.ToShortDateString)
            End If
            Return objReg.getLastUpdate("")
        End Function

    Public Property Extensions As GlobalVarExtensions
        Get
            ' Created on first read; the GlobalVarExtensions constructor starts all three module
            ' states as Inaktiv.
            If m_Extensions Is Nothing Then
                m_Extensions = New GlobalVarExtensions()
            End If
            Return m_Extensions
        End Get
        Set(value As GlobalVarExtensions)
            m_Extensions = value
        End Set
    End Property


    Public Function isSettingDisabled() As Boolean
        ' Not cached in this object: each call asks Grunddaten.Benutzergruppenmodus again.
        Return Grunddaten.Benutzergruppenmodus.isSettingsDisabledViaCommandline()
    End Function



End Class

''' <summary>
''' Holds the status of three modules as AppStatus values, changed only through the properties or
''' resetModules.
''' </summary>
Public Class GlobalVarExtensions

    Private m_Kundenverwaltung As AppStatus = AppStatus.Inaktiv
    Private m_Schnellkasse As AppStatus = AppStatus.Inaktiv
    Private m_Rechnungsprogramm As AppStatus = AppStatus.Inaktiv

    Public Sub New()
        resetModules()
    End Sub

    Public Property Kundenverwaltung_Status As AppStatus
        Get
            Return m_Kundenverwaltung
        End Get
        Set(value As AppStatus)
            m_Kundenverwaltung = value
        End Set
    End Property

    Public Property Schnellkasse_Status As AppStatus
        Get
            Return m_Schnellkasse
        End Get
        Set(value As AppStatus)
            m_Schnellkasse = value
        End Set
    End Property

    Public Property Rechnungsprogramm_Status As AppStatus
        Get
            Return m_Rechnungsprogramm
        End Get
        Set(value As AppStatus)
            m_Rechnungsprogramm = value
        End Set
    End Property

    ''' <summary>
    ''' Sets every module back to Inaktiv through the property setters. The constructor calls this,
    ''' which repeats what the field initializers already did.
    ''' </summary>
    Public Sub resetModules()
        Kundenverwaltung_Status = AppStatus.Inaktiv
        Schnellkasse_Status = AppStatus.Inaktiv
        Rechnungsprogramm_Status = AppStatus.Inaktiv
    End Sub
End Class
