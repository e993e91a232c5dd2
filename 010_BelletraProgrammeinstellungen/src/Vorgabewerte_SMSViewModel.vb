' Holds the SMS settings of the program options: three configuration file paths and a user name
' and password. It offers commands to pick a file, test the login and request a connection log.
' Each command is created the first time its property is read and is cached in a backing field.
' The string properties raise change notifications only when the value actually changes.
Imports Quatero.Basis.WPF
Imports BelleTra.Adressen.Allgemein
Imports System.Windows.Input
Imports System.Windows.Forms

Public Class Vorgabewerte_SMSViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' The command parameter names the property that receives the chosen file: "SMS_WE", "SMS_BE"
    ''' or "SMS_FM". With any other parameter, the chosen file name is dropped.
    ''' </summary>
    Public ReadOnly Property CmdDateiWaehlen As ICommand
        Get
            If _CmdDateiWaehlen Is Nothing Then
                _CmdDateiWaehlen = New UiDelegateCommand(Sub(parameter As String)
                                                             Dim objDateiauswahl As New OpenFileDialog With {
                                                                 .Title = "Dateiauswahl Titel",
                                                                 .Filter = "Configuration (*.CFG) | *.CFG",
                                                                 .InitialDirectory = "C:\LiBraS\CFG"
                                                             }
                                                             ' If the dialog is cancelled, all three paths keep
                                                             ' their current values.
                                                             If objDateiauswahl.ShowDialog = DialogResult.OK Then
                                                                 Dim strFilename As String = objDateiauswahl.FileName
                                                                 Select Case parameter
                                                                     Case "SMS_WE"
                                                                         SMS_WE = strFilename
                                                                     Case "SMS_BE"
                                                                         SMS_BE = strFilename
                                                                     Case "SMS_FM"
                                                                         SMS_FM = strFilename
                                                                 End Select
                                                             End If
                                                         End Sub
                                                         )
            End If
            Return _CmdDateiWaehlen
        End Get
    End Property

    ''' <summary>
    ''' Each run creates a new AdrSMS, passes the current Benutzername and Kennwort to LoginSoap and
    ''' shows the result in a message box.
    ''' </summary>
    Public ReadOnly Property CmdTesten As ICommand
        Get
            If _CmdTesten Is Nothing Then
                _CmdTesten = New UiDelegateCommand(Sub()

                                                       Try

                                                           Dim objSMS_Stand As Quatero.Adressen.Allgemein.AdrSMS = New Quatero.Adressen.Allgemein.AdrSMS
                                                           MsgBox(objSMS_Stand.LoginSoap(Benutzername, Kennwort), MsgBoxStyle.Information, "SMS senden")

                                                       Catch ex As Exception

                                                           ' The exception is passed on to whoever runs the
                                                           ' command. Nothing is caught or shown here.
                                                           Throw ex

                                                       End Try

                                                   End Sub
                                                   )
            End If
            Return _CmdTesten
        End Get
    End Property

    ''' <summary>
    ''' Uses a new AdrSMS instance, just like CmdTesten, but passes no credentials. It only calls
    ''' VerbindungsLog.
    ''' </summary>
    Public ReadOnly Property CmdEinzelverbindungsnachweis As ICommand
        Get
            If _CmdEinzelverbindungsnachweis Is Nothing Then
                _CmdEinzelverbindungsnachweis = New UiDelegateCommand(Sub()
                                                                          Try
                                                                              Dim objSMS_Stand As Quatero.Adressen.Allgemein.AdrSMS = New Quatero.Adressen.Allgemein.AdrSMS
                                                                              objSMS_Stand.VerbindungsLog()

                                                                          Catch ex As Exception

                                                                              Throw ex

                                                                          End Try
                                                                      End Sub
                                                                      )
            End If
            Return _CmdEinzelverbindungsnachweis
        End Get
    End Property

    Public Property Benutzername As String
        Get
            Return Me._Benutzername
        End Get
        Set(ByVal value As String)
            ' The shared Equals treats two Nothing values as equal. Setting the same text again
            ' therefore raises no PropertyChanged.
            If Not Equals(Me._Benutzername, value) Then
                Me.SetAndNotify(Of String)(Me._Benutzername, value, Function() Me.Benutzername)
            End If
        End Set
    End Property

    Public Property Kennwort As String
        Get
            Return Me._Kennwort
        End Get
        Set(ByVal value As String)
            If Not Equals(Me._Kennwort, value) Then
                Me.SetAndNotify(Of String)(Me._Kennwort, value, Function() Me.Kennwort)
            End If
        End Set
    End Property

    Public Property SMS_WE As String
        Get
            Return Me._SMS_WE
        End Get
        Set(ByVal value As String)
            If Not Equals(Me._SMS_WE, value) Then
                Me.SetAndNotify(Of String)(Me._SMS_WE, value, Function() Me.SMS_WE)
            End If
        End Set
    End Property

    Public Property SMS_BE As String
        Get
            Return Me._SMS_BE
        End Get
        Set(ByVal value As String)
            If Not Equals(Me._SMS_BE, value) Then
                Me.SetAndNotify(Of String)(Me._SMS_BE, value, Function() Me.SMS_BE)
            End If
        End Set
    End Property

    Public Property SMS_FM As String
        Get
            Return Me._SMS_FM
        End Get
        Set(ByVal value As String)
            If Not Equals(Me._SMS_FM, value) Then
                Me.SetAndNotify(Of String)(Me._SMS_FM, value, Function() Me.SMS_FM)
            End If
        End Set
    End Property


    ''' <summary>
    ''' These fields hold the lazily created commands and the property values behind the getters
    ''' above.
    ''' </summary>
    Private _CmdDateiWaehlen As UiDelegateCommand
    Private _CmdTesten As UiDelegateCommand
    Private _CmdEinzelverbindungsnachweis As UiDelegateCommand
    Private _Benutzername As String
    Private _Kennwort As String
    Private _SMS_WE As String
    Private _SMS_BE As String
    Private _SMS_FM As String
End Class
