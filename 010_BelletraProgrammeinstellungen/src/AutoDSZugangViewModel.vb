' Holds the FTP access data for the automatic data backup as bindable properties and exposes two
' commands that test a connection with these values. Each command method passes the current
' Verzeichnis through UtilString.SlashAnhängen and writes the result back. It then hands server,
' user and password to a new LibrasFTPDLL instance and runs its simple connection test. Only on
' success are all four values written to the stored defaults; on failure nothing is saved and only
' a message is shown. The properties must be filled before a command runs.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben

Public Class AutoDSZugangViewModel
    Inherits ViewModelNotifyPropertyChanged
    Private _CmdConnect As UiDelegateCommand
    Public ReadOnly Property CmdConnect As System.Windows.Input.ICommand
        Get
            ' Creates the command on first read and returns the same instance afterwards, so every
            ' binding sees one object.
            If _CmdConnect Is Nothing Then
                _CmdConnect = New UiDelegateCommand(AddressOf SimpleVerbindungsprüfung)
            End If

            Return _CmdConnect
        End Get
    End Property
    Private _CmdComplexConnect As UiDelegateCommand
    Public ReadOnly Property CmdComplexConnect As System.Windows.Input.ICommand
        Get
            If _CmdComplexConnect Is Nothing Then
                _CmdComplexConnect = New UiDelegateCommand(AddressOf ComplexConnection)
            End If

            Return _CmdComplexConnect
        End Get
    End Property

    Private _Serveradresse As String


    Public Property Serveradresse As String
        Get
            Return _Serveradresse
        End Get
        Set(ByVal value As String)
            ' Is compares references, so a different string object with the same text still goes
            ' on to SetAndNotify.
            If _Serveradresse Is value Then Exit Property
            SetAndNotify(_Serveradresse, value, NameOf(AutoDSZugangViewModel.Serveradresse))
        End Set
    End Property


    Private _Verzeichnis As String


    Public Property Verzeichnis As String
        Get
            Return _Verzeichnis
        End Get
        Set(ByVal value As String)
            If _Verzeichnis Is value Then Exit Property
            SetAndNotify(_Verzeichnis, value, NameOf(AutoDSZugangViewModel.Verzeichnis))
        End Set
    End Property


    Private _Benutzername As String


    Public Property Benutzername As String
        Get
            Return _Benutzername
        End Get
        Set(ByVal value As String)
            If _Benutzername Is value Then Exit Property
            SetAndNotify(_Benutzername, value, NameOf(AutoDSZugangViewModel.Benutzername))
        End Set
    End Property

    Private _Kennwort As String


    Public Property Kennwort As String
        Get
            Return _Kennwort
        End Get
        Set(ByVal value As String)
            If _Kennwort Is value Then Exit Property
            SetAndNotify(_Kennwort, value, NameOf(AutoDSZugangViewModel.Kennwort))
        End Set
    End Property

    Private Sub SimpleVerbindungsprüfung()
        ' Assigns through the property rather than the field, so the view is notified of the
        ' rewritten directory, and the rewritten value is the one saved below.
        Verzeichnis = Quatero.Basis.Datentypen.UtilString.SlashAnhängen(Verzeichnis)
        Dim ftp As New LibrasFTPDLL.LibrasFTPDLL
        ftp.Hostname(Serveradresse)
        ftp.Username(Benutzername)
        ftp.Password(Kennwort)

        ' The directory is never handed to the FTP object, so the test depends on host, user name
        ' and password only.
        Dim test As Boolean = ftp.simpleConnectionTest
        If test = True Then
            MsgBox("Verbinding erfolgreich!", MsgBoxStyle.Information, "Automatische Datensicheurng")
            ' Saving happens only inside the success branch, so the stored defaults are written
            ' only when the test returned True.
            VorgabeStr.SaveVorgabewert("AutoDSFTPServer", Serveradresse)
            VorgabeStr.SaveVorgabewert("AutoDSFTPNutzer", Benutzername)
            VorgabeStr.SaveVorgabewert("AutoDSFTPKennwort", Kennwort)
            VorgabeStr.SaveVorgabewert("AutoDSFTPVerzeichnis", Verzeichnis)
        Else
            MsgBox("Verbindung fehlgeschlagen!" & vbCrLf & "Eventuell lag ein Timeout vor oder Ihre Zugangsdaten sind inkorrekt", MsgBoxStyle.Information, "Automatische Datensicherung")
        End If


    End Sub

    Private Sub ComplexConnection()
        ' Runs the same steps as SimpleVerbindungsprüfung, including the same simple connection
        ' test and the same saved keys, so both commands currently behave alike.
        Verzeichnis = Quatero.Basis.Datentypen.UtilString.SlashAnhängen(Verzeichnis)
        Dim ftp As New LibrasFTPDLL.LibrasFTPDLL
        ftp.Hostname(Serveradresse)
        ftp.Username(Benutzername)
        ftp.Password(Kennwort)

        Dim test As Boolean = ftp.simpleConnectionTest
        If test = True Then
            MsgBox("Verbinding erfolgreich!", MsgBoxStyle.Information, "Automatische Datensicheurng")
            VorgabeStr.SaveVorgabewert("AutoDSFTPServer", Serveradresse)
            VorgabeStr.SaveVorgabewert("AutoDSFTPNutzer", Benutzername)
            VorgabeStr.SaveVorgabewert("AutoDSFTPKennwort", Kennwort)
            VorgabeStr.SaveVorgabewert("AutoDSFTPVerzeichnis", Verzeichnis)
        Else
            MsgBox("Verbindung fehlgeschlagen!" & vbCrLf & "Eventuell lag ein Timeout vor oder Ihre Zugangsdaten sind inkorrekt", MsgBoxStyle.Information, "Automatische Datensicherung")
        End If

    End Sub
End Class
