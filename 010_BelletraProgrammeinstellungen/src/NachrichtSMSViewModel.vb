' Holds the SMS login data and three configuration file names as notifying properties for binding,
' and offers commands to pick a CFG file, test the login and show a connection log. The file-pick
' command sends the chosen file, passed through MakeDateinameAllgemein, into SMS_WE, SMS_BE or
' SMS_FM according to its string parameter. The test and log commands each create a new AdrSMS on
' every run and rethrow any exception to the caller of the command.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Quatero.Basis
Imports Belletra.Basis.WPF.ExtensionHelperClass
Imports Quatero.Basis.WPF
Imports System.Windows.Input
Imports BelleTra.Adressen.Allgemein
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class NachrichtSMSViewModel
    Inherits ViewModelNotifyPropertyChanged

#Region "Commands"

    ''' <summary>
    ''' Commands are created on first access and then reused.
    ''' </summary>
    Private _CmdDateiWaehlen As UiDelegateCommand
    Public ReadOnly Property CmdDateiWaehlen As ICommand
        Get
            If _CmdDateiWaehlen Is Nothing Then
                ' The parameter names the target property. A cancelled dialog, or a parameter
                ' other than SMS_WE, SMS_BE or SMS_FM, leaves all three values unchanged.
                _CmdDateiWaehlen = New UiDelegateCommand(Sub(parameter As String)
                                                             Dim o As New OpenFileDialog()
                                                             o.Title = "Dateiauswahl Titel"

                                                             ' Only files with the CFG extension are offered in
                                                             ' the dialog.
                                                             o.Filter = "Configuration (*.CFG) | *.CFG"
                                                             o.InitialDirectory = "C:\LiBraS\CFG"

                                                             If o.ShowDialog() = DialogResult.OK Then
                                                                 Dim SelectedFileName = o.FileName

                                                                 Select Case parameter
                                                                     Case "SMS_WE"
                                                                         Me.SMS_WE = Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(SelectedFileName)
                                                                     Case "SMS_BE"
                                                                         Me.SMS_BE = Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(SelectedFileName)
                                                                     Case "SMS_FM"
                                                                         Me.SMS_FM = Quatero.Basis.App.ProgPfad.MakeDateinameAllgemein(SelectedFileName)
                                                                 End Select
                                                             End If
                                                         End Sub)
            End If

            Return _CmdDateiWaehlen
        End Get
    End Property

    Private _CmdTesten As UiDelegateCommand
    Public ReadOnly Property CmdTesten As ICommand
        Get
            If _CmdTesten Is Nothing Then
                ' Uses Benutzername and Kennwort as they are bound at the moment of the click, and
                ' shows whatever LoginSoap returns in an information box.
                _CmdTesten = New UiDelegateCommand(Sub()
                                                       Try
                                                           Dim smssender As New Quatero.Adressen.Allgemein.AdrSMS
                                                           MsgBox(smssender.LoginSoap(Me.Benutzername, Me.Kennwort), MsgBoxStyle.Information, "SMS senden")

                                                       Catch ex As Exception
                                                           Throw ex
                                                       End Try
                                                   End Sub)
            End If

            Return _CmdTesten
        End Get
    End Property
    Private _CmdEinzelverbindungsnachweis As UiDelegateCommand
    Public ReadOnly Property CmdEinzelverbindungsnachweis As ICommand
        Get
            If _CmdEinzelverbindungsnachweis Is Nothing Then
                ' Creates a new sender and calls its VerbindungsLog; nothing it returns is used
                ' here.
                _CmdEinzelverbindungsnachweis = New UiDelegateCommand(Sub()
                                                                          Try
                                                                              Dim SmsSende As New Quatero.Adressen.Allgemein.AdrSMS
                                                                              SmsSende.VerbindungsLog

                                                                          Catch ex As Exception
                                                                              Throw ex
                                                                          End Try
                                                                      End Sub)
            End If

            Return _CmdEinzelverbindungsnachweis
        End Get
    End Property
#End Region

#Region "Properties"
    ''' <summary>
    ''' Each property notifies through SetAndNotify only when Equals reports a different value, so
    ''' setting the same string again raises no notification.
    ''' </summary>
    Private _Benutzername As String
    Public Property Benutzername As String
        Get
            Return _Benutzername
        End Get
        Set(value As String)
            If Equals(_Benutzername, value) Then
                Return
            End If
            SetAndNotify(_Benutzername, value, Function() Me.Benutzername)
        End Set
    End Property
    Private _Kennwort As String
    Public Property Kennwort As String
        Get
            Return _Kennwort
        End Get
        Set(value As String)
            If Equals(_Kennwort, value) Then
                Return
            End If
            SetAndNotify(_Kennwort, value, Function() Me.Kennwort)
        End Set
    End Property
    ''' <summary>
    ''' These receive the file name returned by MakeDateinameAllgemein after a pick, and they can
    ''' also be set directly through binding.
    ''' </summary>
    Private _SMS_WE As String
    Public Property SMS_WE As String
        Get
            Return _SMS_WE
        End Get
        Set(value As String)
            If Equals(_SMS_WE, value) Then
                Return
            End If
            SetAndNotify(_SMS_WE, value, Function() Me.SMS_WE)
        End Set
    End Property
    Private _SMS_BE As String
    Public Property SMS_BE As String
        Get
            Return _SMS_BE
        End Get
        Set(value As String)
            If Equals(_SMS_BE, value) Then
                Return
            End If
            SetAndNotify(_SMS_BE, value, Function() Me.SMS_BE)
        End Set
    End Property
    Private _SMS_FM As String
    Public Property SMS_FM As String
        Get
            Return _SMS_FM
        End Get
        Set(value As String)
            If Equals(_SMS_FM, value) Then
                Return
            End If
            SetAndNotify(_SMS_FM, value, Function() Me.SMS_FM)
        End Set
    End Property
#End Region

End Class
