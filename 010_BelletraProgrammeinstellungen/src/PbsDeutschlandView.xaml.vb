' A WPF settings view and its view model for an order-export interface. The view hosts a password
' box and a plain text box that Alt+C swaps between, and it clears the view model's loading flag
' once it has loaded. The view model reads from the database in its constructor whether the export
' format is active. While the loading flag is still set, assigning that property only stores the
' value; after loading, switching it on or off writes to the address and export-format tables. An
' FTP test command checks that host, login and password are filled before trying a connection, and
' a defaults command fills in the host and download path.
Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class PbsDeutschlandView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Returns Nothing when no DataContext is set; if the DataContext is of another type, the cast
    ''' throws.
    ''' </summary>
    Public ReadOnly Property CurrentDataContext As PbsDeutschlandViewModel
        Get
            If DataContext Is Nothing Then Return Nothing
            Return CType(DataContext, PbsDeutschlandViewModel)
        End Get
    End Property

    ''' <summary>
    ''' Alt+C arrives as a system key, so e.SystemKey is tested rather than e.Key. Toggling
    ''' PasswortSichtbar swaps which control is visible, and focus then moves to the text box that
    ''' has just become visible. Exceptions are swallowed, so the key press then does nothing.
    ''' </summary>
    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                CType(DataContext, PbsDeutschlandViewModel).PasswortSichtbar = Not (CType(DataContext, PbsDeutschlandViewModel).PasswortSichtbar)
                pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors psw_KeyDown for the plain text box: here the toggle hides the text box again, so
    ''' focus goes back to the password box.
    ''' </summary>
    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                CType(DataContext, PbsDeutschlandViewModel).PasswortSichtbar = Not (CType(DataContext, PbsDeutschlandViewModel).PasswortSichtbar)
                psw.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies CollectKey to the clipboard. Any exception from the cast or from the clipboard call
    ''' is swallowed, so the click then has no effect.
    ''' </summary>
    Private Sub CollectKeyCopy_MouseDown(sender As Object, e As MouseButtonEventArgs)
        Try
            Clipboard.SetText(CType(DataContext, BuchbutlerViewModel).CollectKey)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clearing BeimLaden here is what makes later changes to PBS_Deutschland_Aktiv write to the
    ''' database. Values applied before this point are only stored. If no DataContext is set,
    ''' CurrentDataContext is Nothing and this line throws.
    ''' </summary>
    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        Me.CurrentDataContext.BeimLaden = False
    End Sub
End Class

Public Class PbsDeutschlandViewModel
    Inherits ViewModelNotifyPropertyChanged
    Implements INotifyPropertyChanged

    Sub New()
        ' A missing row or NULL value falls back to False through NZ. The property initializer has
        ' already set BeimLaden to True, so assigning through the property here does not write
        ' anything back.
        Me.PBS_Deutschland_Aktiv = UtilBool.NZ(SQLConnect.DLookUp("FormatAktiv", "VorgabewerteBestellExport", "Zielformat='PBSDeutsch'"), False)

    End Sub

    ''' <summary>
    ''' Stays True until the view's Loaded handler clears it; while it is True, the database writes
    ''' in the PBS_Deutschland_Aktiv setter are skipped.
    ''' </summary>
    Public Property BeimLaden As Boolean = True

    Private _CmdFtpTest As UiDelegateCommand
    Public ReadOnly Property CmdFtpTest As ICommand
        Get
            ' The command is created on first read and the same instance is returned afterwards.
            If _CmdFtpTest Is Nothing Then
                _CmdFtpTest = New UiDelegateCommand(AddressOf CmdFtpTest_Execute)
            End If
            Return _CmdFtpTest
        End Get
    End Property
    Private _PBS_Deutschland_Aktiv As Boolean
    Public Property PBS_Deutschland_Aktiv As Boolean
        Get
            Return _PBS_Deutschland_Aktiv
        End Get
        Set(value As Boolean)
            ' Activation sets Kunde_Deaktiv to 0 for addresses with profile 11 and group 3, marks
            ' the format row with -1, stores a setting and shows a notice. Deactivation sets
            ' Kunde_Deaktiv to -1, sets FormatAktiv to 0 and leaves that stored setting unchanged.
            If Not BeimLaden Then
                If value Then
                    SQLConnect.RunSql("UPDATE Adressen SET Kunde_Deaktiv = 0 WHERE BarsortimentProfil = 11 AND Gruppe=3")
                    SQLConnect.RunSql("UPDATE VorgabewerteBestellExport SET FormatAktiv=-1 where ZielFormat='PBSDeutsch'")
                    VorgabeBool.SaveVorgabewert("PBSDeutschland_Import_VeBuchenImmerAufEinzelstück", True)
                    EvrovanWpfMsgBox.ShowSimple("ACHTUNG: Durch Aktivierung der PBS Deutschland Bestellschnittstelle werden alle von PBS Deutschland importierten Verpackungseinheiten IMMER auf das Einzelstück gebucht.", "", "OK")
                Else
                    SQLConnect.RunSql("UPDATE Adressen SET Kunde_Deaktiv = -1 WHERE BarsortimentProfil = 11 AND Gruppe=3")
                    SQLConnect.RunSql("UPDATE VorgabewerteBestellExport SET FormatAktiv=0 where ZielFormat='PBSDeutsch'")
                End If
            End If

            If Not Object.Equals(_Hostname, value) Then
                SetAndNotify(_PBS_Deutschland_Aktiv, value, Function() Me.PBS_Deutschland_Aktiv)
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(PBS_Deutschland_Aktiv)))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The parameter only names the target in the result message. When FtpStammdatenEingetragen is
    ''' False, a message is shown and no connection is attempted.
    ''' </summary>
    Private Sub CmdFtpTest_Execute(parameter As String)

        If Not FtpStammdatenEingetragen Then
            EvrovanWpfMsgBox.ShowSimple("Es wurden nicht alle notwendigen FTP Stammdaten eingetragen." & vbCrLf & "Verbindungstest wird abgebrochen.", "", "OK")
            Exit Sub
        End If
        ' Host, user and password are handed to the library object before simpleConnectionTest
        ' runs; its result selects the success or failure message.
        Dim objLibrasFtp As New LibrasFTPDLL.LibrasFTPDLL
        objLibrasFtp.SetHostname(Me.Hostname)
        objLibrasFtp.setUserName(Me.LoginName)
        objLibrasFtp.SetPassword(Me.Passwort)

        If objLibrasFtp.simpleConnectionTest = True Then
            EvrovanWpfMsgBox.ShowSimple($"Verbindungstest bei {parameter} erfolgreich abgeschlossen", "", "OK")
        Else
            EvrovanWpfMsgBox.ShowSimple($"Verbindungstest bei {parameter} fehlgeschlagen", "", "OK")
        End If

    End Sub

    ''' <summary>
    ''' True only when none of host, password and login is empty according to IsStringLeer.
    ''' </summary>
    Public ReadOnly Property FtpStammdatenEingetragen As Boolean
        Get
            If UtilString.IsStringLeer(Me.Hostname) Then Return False
            If UtilString.IsStringLeer(Me.Passwort) Then Return False
            If UtilString.IsStringLeer(Me.LoginName) Then Return False

            Return True

        End Get
    End Property

    Private _Hostname As String

    Public Property Hostname As String
        Get
            Return _Hostname
        End Get
        Set(value As String)
            If Not Object.Equals(_Hostname, value) Then

                SetAndNotify(_Hostname, value, Function() Me.Hostname)

                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Me.Hostname)))
            End If
        End Set
    End Property
    Private _LoginName As String
    Public Property LoginName As String

        Get
            Return _LoginName
        End Get
        Set(value As String)
            If Not Object.Equals(value, _LoginName) Then
                _LoginName = value
                SetAndNotify(_LoginName, value, Function() Me.LoginName)
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Me.LoginName)))
            End If
        End Set
    End Property

    Private _Passwort As String
    Public Property Passwort As String

        Get
            Return _Passwort
        End Get
        Set(value As String)
            If Not Object.Equals(_Passwort, value) Then

                SetAndNotify(_Passwort, value, Function() Me.Passwort)

                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Me.Passwort)))
            End If
        End Set
    End Property

    Private _PasswortSichtbar As Boolean = False
    Public Property PasswortSichtbar As Boolean
        Get
            Return _PasswortSichtbar
        End Get
        Set(value As Boolean)
            ' True hides the password box and shows the text box; False does the reverse. The two
            ' visibility properties therefore always show exactly one of the two controls.
            _PasswortSichtbar = value
            SetAndNotify(_PasswortSichtbar, value, Function() Me.PasswortSichtbar)
            If value Then
                Me.PasswordBoxVisible = Visibility.Hidden
                Me.PasswordTextBoxVisible = Visibility.Visible
            Else
                Me.PasswordBoxVisible = Visibility.Visible
                Me.PasswordTextBoxVisible = Visibility.Hidden
            End If
        End Set
    End Property

    ''' <summary>
    ''' Starts Visible while the text box starts Hidden, which matches the initial PasswortSichtbar
    ''' value of False.
    ''' </summary>
    Private _PasswordBoxVisible As Visibility = Visibility.Visible
    Public Property PasswordBoxVisible As Visibility
        Get
            Return _PasswordBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordBoxVisible = value
            SetAndNotify(_PasswordBoxVisible, value, Function() Me.PasswordBoxVisible)
        End Set
    End Property

    Private _PasswordTextBoxVisible As Visibility = Visibility.Hidden
    Public Property PasswordTextBoxVisible As Visibility
        Get
            Return _PasswordTextBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordTextBoxVisible = value
            SetAndNotify(_PasswordTextBoxVisible, value, Function() Me.PasswordTextBoxVisible)
        End Set
    End Property

    Private _ELS_DownloadPfad As String
    Public Property ELS_DownloadPfad As String
        Get
            Return _ELS_DownloadPfad
        End Get
        Set(value As String)
            If Not Object.Equals(_ELS_DownloadPfad, value) Then

                SetAndNotify(_ELS_DownloadPfad, value, Function() Me.ELS_DownloadPfad)
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Me.ELS_DownloadPfad)))

            End If
        End Set
    End Property

    Private _CmdStandardwerteSetzen As UiDelegateCommand
    Public ReadOnly Property CmdStandardwerteSetzen As ICommand
        Get
            If _CmdStandardwerteSetzen Is Nothing Then
                _CmdStandardwerteSetzen = New UiDelegateCommand(AddressOf CmdStandardwerteSetzen_Execute)
            End If
            Return _CmdStandardwerteSetzen

        End Get
    End Property

    ''' <summary>
    ''' Host and download path are set through their properties so that bound controls are notified;
    ''' login and password keep their current values.
    ''' </summary>
    Private Sub CmdStandardwerteSetzen_Execute()
        Me.Hostname = "https://ftp.pbsdeutschland.de/"
        Me.ELS_DownloadPfad = "C:\LiBraS\TEMP\ELS"
    End Sub

    ''' <summary>
    ''' The event is declared privately to implement INotifyPropertyChanged; the setters raise it in
    ''' addition to calling SetAndNotify.
    ''' </summary>
    Private Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

End Class
