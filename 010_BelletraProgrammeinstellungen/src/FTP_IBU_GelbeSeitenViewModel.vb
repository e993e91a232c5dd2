' View model for FTP settings, holding Gelbe Seiten paths and VLB Preisreferenz connection data
' and raising change notifications through SetAndNotify. The VLB last-update date is read from and
' written back to a GlobalVar, so that value is shared beyond this instance. PasswortSichtbar sets
' two Visibility properties to opposite values. Two lazily created commands reset the VLB defaults
' and run a connection test. The test first checks FtpStammdatenEingetragen, then asks
' LibrasFTPDLL for a simple connection test, and reports the result in a message box.
Imports System.Net, System.Threading.Tasks
Imports System.Windows
Imports LibrasFTPDLL
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Variables.GlobalVar
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class FTP_IBU_GelbeSeitenViewModel
    Inherits ViewModelNotifyPropertyChanged

#Region "Properties"


    Private _FTP_GelbeSeiten_DateiFilter As String
    Public Property FTP_GelbeSeiten_DateiFilter() As String
        Get
            Return _FTP_GelbeSeiten_DateiFilter
        End Get
        Set(ByVal value As String)
            ' The shared Object.Equals compares string contents and accepts Nothing. Assigning the
            ' same text therefore returns before SetAndNotify and raises no notification.
            If Equals(_FTP_GelbeSeiten_DateiFilter, value) Then Return
            SetAndNotify(_FTP_GelbeSeiten_DateiFilter, value, Function() FTP_GelbeSeiten_DateiFilter)
        End Set
    End Property

    Private _FTP_GelbeSeiten_ServerPfad As String
    Public Property FTP_GelbeSeiten_ServerPfad() As String
        Get
            Return _FTP_GelbeSeiten_ServerPfad
        End Get
        Set(ByVal value As String)
            If Equals(_FTP_GelbeSeiten_ServerPfad, value) Then Return
            SetAndNotify(_FTP_GelbeSeiten_ServerPfad, value, Function() FTP_GelbeSeiten_ServerPfad)
        End Set
    End Property

    Private _FTP_GelbeSeiten_Lokal_Pfad As String
    Public Property FTP_GelbeSeiten_Lokal_Pfad() As String
        Get
            Return _FTP_GelbeSeiten_Lokal_Pfad
        End Get
        Set(ByVal value As String)
            If Equals(_FTP_GelbeSeiten_Lokal_Pfad, value) Then Return
            SetAndNotify(_FTP_GelbeSeiten_Lokal_Pfad, value, Function() FTP_GelbeSeiten_Lokal_Pfad)
        End Set
    End Property

    Private _VLBPreisreferenz_DateiFilter As String
    Public Property VLBPreisreferenz_DateiFilter() As String
        Get
            Return _VLBPreisreferenz_DateiFilter
        End Get
        Set(ByVal value As String)
            If Equals(_VLBPreisreferenz_DateiFilter, value) Then Return
            SetAndNotify(_VLBPreisreferenz_DateiFilter, value, Function() VLBPreisreferenz_DateiFilter)
        End Set
    End Property

    Private _VLBPreisreferenz_FTPPfad As String
    Public Property VLBPreisreferenz_FTPPfad() As String
        Get
            Return _VLBPreisreferenz_FTPPfad
        End Get
        Set(ByVal value As String)
            If Equals(_VLBPreisreferenz_FTPPfad, value) Then Return
            SetAndNotify(_VLBPreisreferenz_FTPPfad, value, Function() VLBPreisreferenz_FTPPfad)
        End Set
    End Property

    Private _VLBPreisreferenz_PfadLokal As String
    Public Property VLBPreisreferenz_PfadLokal() As String
        Get
            Return _VLBPreisreferenz_PfadLokal
        End Get
        Set(ByVal value As String)
            If Equals(_VLBPreisreferenz_PfadLokal, value) Then Return
            SetAndNotify(_VLBPreisreferenz_PfadLokal, value, Function() VLBPreisreferenz_PfadLokal)
        End Set
    End Property

    ''' <summary>
    ''' The global value is read once, when the instance is constructed. Later changes to GlobalVar
    ''' made elsewhere are not picked up.
    ''' </summary>
    Private _VLBPreisreferenz_LastUpdate As DateTime = Basis.Variables.GlobalVar.VLBPreisreferenz_LastUpdate
    Public Property VLBPreisreferenz_LastUpdate() As DateTime
        Get
            Return _VLBPreisreferenz_LastUpdate
        End Get
        Set(ByVal value As DateTime)
            If Equals(_VLBPreisreferenz_LastUpdate, value) Then Return
            ' The global receives only the date at midnight, while the field keeps the full value.
            ' For example, 14:30 on some day stores 00:00 of that day globally. The global is
            ' written before the field changes and before listeners are notified.
            Basis.Variables.GlobalVar.VLBPreisreferenz_LastUpdate = New DateTime(value.Year, value.Month, value.Day, 0, 0, 0)
            SetAndNotify(_VLBPreisreferenz_LastUpdate, value, Function() VLBPreisreferenz_LastUpdate)
        End Set
    End Property

    ''' <summary>
    ''' DateTime.Today is evaluated once at construction and is not advanced if the instance lives
    ''' past midnight.
    ''' </summary>
    Private _LastUpdateMaxValue As DateTime = DateTime.Today
    Public Property LastUpdateMaxValue() As DateTime
        Get
            Return _LastUpdateMaxValue
        End Get
        Set(ByVal value As DateTime)
            If Equals(_LastUpdateMaxValue, value) Then Return
            SetAndNotify(_LastUpdateMaxValue, value, Function() LastUpdateMaxValue)
        End Set
    End Property


    Private _PasswortSichtbar As Boolean = False
    Public Property PasswortSichtbar() As Boolean
        Get
            Return _PasswortSichtbar
        End Get
        Set(ByVal value As Boolean)
            ' This setter has no equality guard and raises no notification for PasswortSichtbar
            ' itself. Every assignment re-applies both visibilities through their own setters.
            _PasswortSichtbar = value

            If value Then
                ' Hidden, unlike Collapsed, keeps the control's layout space. Swapping the two
                ' controls therefore does not shift surrounding elements.
                PasswordBoxVisible = Visibility.Hidden
                PasswordTextBoxVisible = Visibility.Visible
            Else
                PasswordBoxVisible = Visibility.Visible
                PasswordTextBoxVisible = Visibility.Hidden
            End If

        End Set
    End Property


    Private _PasswordBoxVisible As Visibility = Visibility.Visible
    Public Property PasswordBoxVisible() As Visibility
        Get
            Return _PasswordBoxVisible
        End Get
        Set(ByVal value As Visibility)
            ' No Equals guard here, so any skipping of unchanged values depends on SetAndNotify
            ' alone.
            SetAndNotify(_PasswordBoxVisible, value, Function() PasswordBoxVisible)
        End Set
    End Property

    Private _PasswordTextBoxVisible As Visibility = Visibility.Hidden
    Public Property PasswordTextBoxVisible() As Visibility
        Get
            Return _PasswordTextBoxVisible
        End Get
        Set(ByVal value As Visibility)
            SetAndNotify(_PasswordTextBoxVisible, value, Function() PasswordTextBoxVisible)
        End Set
    End Property

    Private _Passwort As String
    Public Property Passwort() As String
        Get
            Return _Passwort
        End Get
        Set(ByVal value As String)
            If Equals(_Passwort, value) Then Return
            SetAndNotify(_Passwort, value, Function() Passwort)
        End Set
    End Property

    Private _Username As String
    Public Property Username() As String
        Get
            Return _Username
        End Get
        Set(ByVal value As String)
            If Equals(_Username, value) Then Return
            SetAndNotify(_Username, value, Function() Username)
        End Set
    End Property
#End Region

#Region "Commands"
    Private _cmdSetStandardwerte As UiDelegateCommand 
    Public ReadOnly Property CmdSetDefaultValues As System.Windows.Input.ICommand 
        Get
            ' The command is built on first access and the same instance is returned afterwards.
            If _cmdSetStandardwerte Is Nothing Then _cmdSetStandardwerte = New UiDelegateCommand(Sub() SetDefaultValues())
            Return _cmdSetStandardwerte
        End Get
    End Property

    Private _CmdFtpTest As UiDelegateCommand 
    Public ReadOnly Property CmdFtpTest As System.Windows.Input.ICommand 
        Get
            If _CmdFtpTest Is Nothing Then _CmdFtpTest = New UiDelegateCommand(Sub() FTP_Verbindungstest())
            Return _CmdFtpTest
        End Get
    End Property

    Private Sub SetDefaultValues()
        ' Overwrites the three VLB fields unconditionally. Username, Passwort and the Gelbe Seiten
        ' fields are left untouched.
        VLBPreisreferenz_DateiFilter = "VLBPreisReferenz_[TS].zip"
        VLBPreisreferenz_FTPPfad = "sftp://ftp.vlb.de/public/preisreferenz_xml/tagesexport/"
        VLBPreisreferenz_PfadLokal = "C:\Temp\Preisreferenz\"
    End Sub

    Private Sub FTP_Verbindungstest()
        ' Stops with a message unless path, password and username are all filled in. No FTP object
        ' is created in that case.
        If FtpStammdatenEingetragen = False Then
            EvrovanWpfMsgBox.ShowSimple("Es wurden nicht alle notwendigen FTP Stammdaten eingetragen." & vbNewLine & "Verbindungstest wird abgebrochen.", "", "OK")
            Exit Sub
        End If

        Dim ftp As New LibrasFTPDLL.LibrasFTPDLL

        ' The whole VLB path, including scheme and folder, is handed over as the host name.
        ftp.SetHostname(VLBPreisreferenz_FTPPfad)
        ftp.setUserName(Username)
        ftp.SetPassword(Passwort)

        ' The test uses only the VLB path and credentials. The Gelbe Seiten settings play no part
        ' in it.
        If ftp.simpleConnectionTest Then
            EvrovanWpfMsgBox.ShowSimple("Verbindungstest bei VLB Preisreferenz erfolgreich abgeschlossen", "", "OK")
        Else
            EvrovanWpfMsgBox.ShowSimple("Verbindungstest bei VLB Preisreferenz fehlgeschlagen", "", "OK")
        End If

    End Sub
#End Region

#Region "Calculated Properties"

    Public ReadOnly Property FtpStammdatenEingetragen As Boolean
        Get
            ' Checks run in order and return False at the first field that UtilString.IsStringLeer
            ' reports as empty. True is returned only when all three checks pass.
            If UtilString.IsStringLeer(VLBPreisreferenz_FTPPfad) Then Return False
            If UtilString.IsStringLeer(Passwort) Then Return False
            If UtilString.IsStringLeer(Username) Then Return False
            Return True
        End Get
    End Property


#End Region


End Class
