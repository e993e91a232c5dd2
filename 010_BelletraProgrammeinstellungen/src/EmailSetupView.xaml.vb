' Backs the e-mail settings page with a code-behind view and a view model for the mail-client
' choice, SMTP account fields and a send-test command. When the view loads, it reads one stored
' boolean into EmailMapiNichtVerwenden and then marks the model as loaded. From then on, each
' change of that property writes the setting back, and unloading writes it once more. Changing the
' client choice or that flag recomputes which of two control groups is enabled. Picking a provider
' profile can overwrite host, port and SSL, and the test command copies every SMTP field into
' global client variables before sending a test mail.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Interaktionslogik für EmailSetupView.xaml
''' </summary>
Public Class EmailSetupView
    Inherits VorgabeViewControl


    ''' <summary>
    ''' Auswählen der .exe von Thunderbird
    ''' </summary>
    Public Sub btnThunderboldPfadAuswählen_Click(sender As Object, e As RoutedEventArgs) Handles btnThunderboldPfadAuswählen.Click
        ' Opens a file picker filtered to the client's executable. It starts in the CFG folder
        ' below the data path and preselects the current text. The returned string replaces the
        ' text box content as it is, so that return value alone decides what ends up in the field.
        txtThunderbirdPfad.Text = Quatero.Basis.Forms.UtilForm.SelectFile(Filter:="Thunderbird|thunderbird.exe", FileName:=txtThunderbirdPfad.Text, InitDir:=Quatero.Basis.App.ProgPfad.DatenPfad & "CFG\")
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs when the view is shown and does nothing without a view model. The stored flag and the
    ''' view-model property have opposite meanings, hence the negation: a stored True, which is also
    ''' the default when nothing is stored, yields EmailMapiNichtVerwenden = False.
    ''' </summary>
    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        If Not DataContext Is Nothing Then
            CType(DataContext, EmailSetupViewModel).EmailMapiNichtVerwenden = Not Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("EmailMapiNichtVerwenden", True)
            ' Set only after the initial value has been assigned, so the property setter does not
            ' immediately save back the value it just read; setting it first would trigger a save
            ' on every load.
            CType(DataContext, EmailSetupViewModel).DataLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' On unload the current flag is saved again, negated back to the stored meaning:
    ''' EmailMapiNichtVerwenden = True stores False. This also persists a value that was assigned
    ''' while DataLoaded was still False, which the setter itself skips.
    ''' </summary>
    Private Sub VorgabeViewControl_Unloaded(sender As Object, e As RoutedEventArgs)
        If Not DataContext Is Nothing Then
            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("EmailMapiNichtVerwenden", Not CType(DataContext, EmailSetupViewModel).EmailMapiNichtVerwenden)
        End If
    End Sub

End Class

''' <summary>
''' ViewModel für Programmeinstellungen
''' </summary>
Public Class EmailSetupViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Stays False until the view's Loaded handler has applied the stored value; the
    ''' EmailMapiNichtVerwenden setter writes to storage only while this is True.
    ''' </summary>
    Public Property DataLoaded As Boolean

#Region "Public Property EmailMapiNichtVerwenden"
    ''' <summary>
    ''' Name: EmailMapiNichtVerwenden
    ''' Type : Boolean
    ''' </summary>
    Private _EmailMapiNichtVerwenden As Boolean
    ''' <summary>
    ''' Getter/Setter EmailMapiNichtVerwenden
    ''' Name: EmailMapiNichtVerwenden
    ''' Type : Boolean
    ''' </summary>
    Public Property EmailMapiNichtVerwenden() As Boolean
        Set(ByVal value As Boolean)
            ' The equality guard keeps a repeated assignment of the same value from notifying,
            ' re-evaluating the enabled controls or saving.
            If Not Equals(_EmailMapiNichtVerwenden, value) Then
                SetAndNotify(_EmailMapiNichtVerwenden, value, Function() EmailMapiNichtVerwenden)
                ' The enabled state depends on this flag, so it is recomputed on every real
                ' change.
                ToggleControlsEnabled()
                ' Saved immediately with the same inversion as in the view, so value True is
                ' stored as False. Before loading has finished this step is skipped, so the
                ' initial assignment from storage is not written back.
                If DataLoaded Then Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("EmailMapiNichtVerwenden", Not value)

            End If
        End Set
        Get
            Return _EmailMapiNichtVerwenden
        End Get
    End Property
#End Region

#Region "Public Property EmailAufrufValue"
    ''' <summary>
    ''' Name: EmailAufrufValue
    ''' Type : String
    ''' </summary>
    Private _EmailAufrufValue As String
    ''' <summary>
    ''' Getter/Setter EmailAufrufValue
    ''' Name: EmailAufrufValue
    ''' Type : String
    ''' </summary>
    Public Property EmailAufrufValue() As String
        Set(ByVal value As String)
            ' Unlike EmailMapiNichtVerwenden there is no equality guard here, so every assignment
            ' notifies and recomputes the enabled state, even when the value is unchanged.
            SetAndNotify(_EmailAufrufValue, value, Function() EmailAufrufValue)
            ToggleControlsEnabled()
        End Set
        Get
            Return _EmailAufrufValue
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Derives the two enabled flags from the chosen client value and the EmailMapiNichtVerwenden
    ''' flag, and at most one of them is ever True. For example, the non-SMTP client literal
    ''' combined with the flag False fails the second test and falls to the last branch, which
    ''' disables both groups.
    ''' </summary>
    Private Sub ToggleControlsEnabled()
        If EmailAufrufValue = "SMTP" Then
            EmailAufrufSetting = True
            ThunderbirdEnabled = False
        ElseIf EmailAufrufValue = "Thunderbird" And EmailMapiNichtVerwenden = True Then
            ' The executable-path controls are enabled only when both conditions hold: that client
            ' is chosen and the flag is True.
            ThunderbirdEnabled = True
            EmailAufrufSetting = False
        Else
            ' Any other value, including Nothing or an empty string, lands here and disables both
            ' control groups.
            EmailAufrufSetting = False
            ThunderbirdEnabled = False
        End If
    End Sub

#Region "Public Property EmailAufrufSetting"
    ''' <summary>
    ''' Name: EmailAufrufSetting
    ''' Type : Boolean
    ''' </summary>
    Private _EmailAufrufSetting As Boolean
    ''' <summary>
    ''' Getter/Setter EmailAufrufSetting
    ''' Name: EmailAufrufSetting
    ''' Type : Boolean
    ''' </summary>
    Public Property EmailAufrufSetting() As Boolean
        Set(ByVal value As Boolean)
            SetAndNotify(_EmailAufrufSetting, value, Function() EmailAufrufSetting)
        End Set
        Get
            Return _EmailAufrufSetting
        End Get
    End Property
#End Region

#Region "Public Property ThunderbirdEnabled"
    ''' <summary>
    ''' Name: ThunderbirdEnabled
    ''' Type : Boolean
    ''' </summary>
    Private _ThunderbirdEnabled As Boolean
    ''' <summary>
    ''' Getter/Setter ThunderbirdEnabled
    ''' Name: ThunderbirdEnabled
    ''' Type : Boolean
    ''' </summary>
    Public Property ThunderbirdEnabled() As Boolean
        Set(ByVal value As Boolean)
            SetAndNotify(_ThunderbirdEnabled, value, Function() ThunderbirdEnabled)
        End Set
        Get
            Return _ThunderbirdEnabled
        End Get
    End Property
#End Region

#Region "Public Property SelectedValueProfilauswahl"
    ''' <summary>
    ''' Name: SelectedValueProfilauswahl
    ''' Type : String
    ''' </summary>
    Private _SelectedValueProfilauswahl As String
    ''' <summary>
    ''' Getter/Setter SelectedValueProfilauswahl
    ''' Name: SelectedValueProfilauswahl
    ''' Type : String
    ''' </summary>
    Public Property SelectedValueProfilauswahl() As String
        Set(ByVal value As String)
            ' Guarded so that only an actual change of profile triggers the confirmation dialog;
            ' selecting the same entry again asks nothing.
            If Not Equals(_SelectedValueProfilauswahl, value) Then
                SetAndNotify(_SelectedValueProfilauswahl, value, Function() SelectedValueProfilauswahl)
                ' The new selection is stored and notified before the dialog runs. Declining
                ' therefore keeps the new selection while host, port and SSL stay as they were.
                UpdateSMTPControls()
            End If
        End Set
        Get
            Return _SelectedValueProfilauswahl
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Asks the user to confirm overwriting the entered server data, then fills host, port and SSL
    ''' from a fixed table keyed by the selected profile name. All seven entries use port "587" with
    ''' SSL on and differ only in the host. A selection matching none of the cases, including
    ''' Nothing, changes nothing even after confirmation. Being public, it can be called apart from
    ''' the setter, and it shows the dialog on every call.
    ''' </summary>
    Public Sub UpdateSMTPControls()
        Dim result As Quatero.Basis.Forms.EvrovanMsgBoxResult = Quatero.Basis.Forms.EvrovanMsgBox.Show("Achtung, beim Auswählen eines neuen Profils, werden alle bereits hinterlegten Stammdaten überschrieben. Wollen Sie das Profil wirklich wechseln?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Profil ändern", "Profil beibehalten", "EmailSetupView", "SMTP Profil-Auswahl", "Hinweis")

        ' Any result other than the yes result leaves every field unchanged.
        If result = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
            ' Matching uses the exact display string, so a list entry whose text differs from its
            ' Case label is never filled.
            Select Case SelectedValueProfilauswahl
                Case "Gmail"
                    SMTP_Hostname = "smtp.gmail.com"
                    ' The port is held as text, matching the String type of SMTP_Port.
                    SMTP_Port = "587"
                    SMTP_SSL = True
                Case "web.de"
                    SMTP_Hostname = "smtp.web.de"
                    SMTP_Port = "587"
                    SMTP_SSL = True
                Case "GMX"
                    SMTP_Hostname = "mail.gmx.net"
                    SMTP_Port = "587"
                    SMTP_SSL = True
                Case "iCloud"
                    SMTP_Hostname = "smtp.mail.me.com"
                    SMTP_Port = "587"
                    SMTP_SSL = True
                Case "Outlook.com"
                    SMTP_Hostname = "smtp-mail.outlook.com"
                    SMTP_Port = "587"
                    SMTP_SSL = True
                Case "T-Online"
                    SMTP_Hostname = "securesmtp.t-online.de"
                    SMTP_Port = "587"
                    SMTP_SSL = True
                Case "Yahoo!"
                    SMTP_Hostname = "smtp.mail.yahoo.com"
                    SMTP_Port = "587"
                    SMTP_SSL = True
            End Select
        End If
    End Sub

#Region "Public Property SMTP_Hostname"
    ''' <summary>
    ''' Name: SMTP_Hostname
    ''' Type : String
    ''' </summary>
    Private _SMTP_Hostname As String
    ''' <summary>
    ''' Getter/Setter SMTP_Hostname
    ''' Name: SMTP_Hostname
    ''' Type : String
    ''' </summary>
    Public Property SMTP_Hostname() As String
        Set(ByVal value As String)
            SetAndNotify(_SMTP_Hostname, value, Function() SMTP_Hostname)
        End Set
        Get
            Return _SMTP_Hostname
        End Get
    End Property
#End Region

#Region "Public Property SMTP_Port"
    ''' <summary>
    ''' Name: SMTP_Port
    ''' Type : String
    ''' </summary>
    Private _SMTP_Port As String
    ''' <summary>
    ''' Getter/Setter SMTP_Port
    ''' Name: SMTP_Port
    ''' Type : String
    ''' </summary>
    Public Property SMTP_Port() As String
        Set(ByVal value As String)
            SetAndNotify(_SMTP_Port, value, Function() SMTP_Port)
        End Set
        Get
            Return _SMTP_Port
        End Get
    End Property
#End Region

#Region "Public Property SMTP_Absender"
    ''' <summary>
    ''' Name: SMTP_Absender
    ''' Type : String
    ''' </summary>
    Private _SMTP_Absender As String
    ''' <summary>
    ''' Getter/Setter SMTP_Absender
    ''' Name: SMTP_Absender
    ''' Type : String
    ''' </summary>
    Public Property SMTP_Absender() As String
        Set(ByVal value As String)
            ' The sender, sender name, signature, username and OAuth2 fields are equality-guarded.
            ' The hostname, port, SSL and password setters notify on every assignment instead.
            If Not Equals(_SMTP_Absender, value) Then
                SetAndNotify(_SMTP_Absender, value, Function() SMTP_Absender)
            End If
        End Set
        Get
            Return _SMTP_Absender
        End Get
    End Property
#End Region

#Region "Public Property SMTP_SSL"
    ''' <summary>
    ''' Name: SMTP_SSL
    ''' Type : Boolean
    ''' </summary>
    Private _SMTP_SSL As Boolean
    ''' <summary>
    ''' Getter/Setter SMTP_SSL
    ''' Name: SMTP_SSL
    ''' Type : Boolean
    ''' </summary>
    Public Property SMTP_SSL() As Boolean
        Set(ByVal value As Boolean)
            SetAndNotify(_SMTP_SSL, value, Function() SMTP_SSL)
        End Set
        Get
            Return _SMTP_SSL
        End Get
    End Property
#End Region

#Region "Public Property SMTP_Passwort"
    ''' <summary>
    ''' Name: SMTP_Passwort
    ''' Type : String
    ''' </summary>
    Private _SMTP_Passwort As String
    ''' <summary>
    ''' Getter/Setter SMTP_Passwort
    ''' Name: SMTP_Passwort
    ''' Type : String
    ''' </summary>
    Public Property SMTP_Passwort() As String
        Set(ByVal value As String)
            SetAndNotify(_SMTP_Passwort, value, Function() SMTP_Passwort)
        End Set
        Get
            Return _SMTP_Passwort
        End Get
    End Property
#End Region

#Region "Public Property SMTP_Absendername"
    ''' <summary>
    ''' Name: SMTP_Absendername
    ''' Type : String
    ''' </summary>
    Private _SMTP_Absendername As String
    ''' <summary>
    ''' Getter/Setter SMTP_Absendername
    ''' Name: SMTP_Absendername
    ''' Type : String
    ''' </summary>
    Public Property SMTP_Absendername() As String
        Set(ByVal value As String)
            If Not Equals(_SMTP_Absendername, value) Then
                SetAndNotify(_SMTP_Absendername, value, Function() SMTP_Absendername)
            End If
        End Set
        Get
            Return _SMTP_Absendername
        End Get
    End Property
#End Region

#Region "Public Property SMTP_Signatur"
    ''' <summary>
    ''' Name: SMTP_Signatur
    ''' Type : String
    ''' </summary>
    Private _SMTP_Signatur As String
    ''' <summary>
    ''' Getter/Setter SMTP_Signatur
    ''' Name: SMTP_Signatur
    ''' Type : String
    ''' </summary>
    Public Property SMTP_Signatur() As String
        Set(ByVal value As String)
            If Not Equals(_SMTP_Signatur, value) Then
                SetAndNotify(_SMTP_Signatur, value, Function() SMTP_Signatur)
            End If
        End Set
        Get
            Return _SMTP_Signatur
        End Get
    End Property
#End Region

#Region "Public Property SMTP_Username"
    ''' <summary>
    ''' Name: SMTP_Username
    ''' Type : String
    ''' </summary>
    Private _SMTP_Username As String
    ''' <summary>
    ''' Getter/Setter SMTP_Username
    ''' Name: SMTP_Username
    ''' Type : String
    ''' </summary>
    Public Property SMTP_Username() As String
        Set(ByVal value As String)
            If Not Equals(_SMTP_Username, value) Then
                SetAndNotify(_SMTP_Username, value, Function() SMTP_Username)
            End If
        End Set
        Get
            Return _SMTP_Username
        End Get
    End Property
#End Region

#Region "Public Property SMTP_BccCopy"
    ''' <summary>
    ''' Name: SMTP_BccCopy
    ''' Type : Boolean
    ''' </summary>
    Private _SMTP_BccCopy As Boolean
    ''' <summary>
    ''' Getter/Setter SMTP_BccCopy
    ''' Name: SMTP_BccCopy
    ''' Type : Boolean
    ''' </summary>
    Public Property SMTP_BccCopy() As Boolean
        Set(ByVal value As Boolean)
            ' This is the only setter that assigns its field directly without SetAndNotify, so
            ' bound controls get no change notification when the value is set from code.
            _SMTP_BccCopy = value
        End Set
        Get
            Return _SMTP_BccCopy
        End Get
    End Property
#End Region

#Region "Public Property SMTP_MicrosoftOauth2TenantID"
    ''' <summary>
    ''' Name: SMTP_MicrosoftOauth2TenantID
    ''' Type : String
    ''' </summary>
    Private _SMTP_MicrosoftOauth2TenantID As String
    ''' <summary>
    ''' Getter/Setter SMTP_MicrosoftOauth2TenantID
    ''' Name: SMTP_MicrosoftOauth2TenantID
    ''' Type : String
    ''' </summary>
    Public Property SMTP_MicrosoftOauth2TenantID() As String
        Set(ByVal value As String)
            ' Guarded like the other account fields; an unchanged tenant ID raises no
            ' notification.
            If Not Equals(_SMTP_MicrosoftOauth2TenantID, value) Then
                SetAndNotify(_SMTP_MicrosoftOauth2TenantID, value, Function() SMTP_MicrosoftOauth2TenantID)
            End If
        End Set
        Get
            Return _SMTP_MicrosoftOauth2TenantID
        End Get
    End Property
#End Region

#Region "Public Property SMTP_MicrosoftOauth2ClientID"
    ''' <summary>
    ''' Name: SMTP_MicrosoftOauth2ClientID
    ''' Type : String
    ''' </summary>
    Private _SMTP_MicrosoftOauth2ClientID As String
    ''' <summary>
    ''' Getter/Setter SMTP_MicrosoftOauth2ClientID
    ''' Name: SMTP_MicrosoftOauth2ClientID
    ''' Type : String
    ''' </summary>
    Public Property SMTP_MicrosoftOauth2ClientID() As String
        Set(ByVal value As String)
            If Not Equals(_SMTP_MicrosoftOauth2ClientID, value) Then
                SetAndNotify(_SMTP_MicrosoftOauth2ClientID, value, Function() SMTP_MicrosoftOauth2ClientID)
            End If
        End Set
        Get
            Return _SMTP_MicrosoftOauth2ClientID
        End Get
    End Property
#End Region

#Region "Public Property SMTP_UseMicrosoftOauth2"
    ''' <summary>
    ''' Name: SMTP_UseMicrosoftOauth2
    ''' Type : Boolean
    ''' </summary>
    Private _SMTP_UseMicrosoftOauth2 As Boolean
    ''' <summary>
    ''' Getter/Setter SMTP_UseMicrosoftOauth2
    ''' Name: SMTP_UseMicrosoftOauth2
    ''' Type : Boolean
    ''' </summary>
    Public Property SMTP_UseMicrosoftOauth2() As Boolean
        Set(ByVal value As Boolean)
            ' Only a real change of this flag notifies, so bindings to it update only on a real
            ' change.
            If Not Equals(_SMTP_UseMicrosoftOauth2, value) Then
                SetAndNotify(_SMTP_UseMicrosoftOauth2, value, Function() SMTP_UseMicrosoftOauth2)
            End If
        End Set
        Get
            Return _SMTP_UseMicrosoftOauth2
        End Get
    End Property
#End Region

#Region "Public Property CmdSMTPTest"
    ''' <summary>
    ''' Variable für Command CmdSMTPTest
    ''' Name: CmdSMTPTest
    ''' Type : ICommand
    ''' </summary>
    Private _CmdSMTPTest As Quatero.Basis.WPF.UiDelegateCommand
    ''' <summary>
    ''' Getter/Setter Befehl _CmdSMTPTest
    ''' Name: CmdSMTPTest
    ''' Type : ICommand
    ''' </summary>
    Public ReadOnly Property CmdSMTPTest() As ICommand
        Get
            ' In the XAML designer no command is created, so design-time rendering never builds
            ' the delegate.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing
            ' Created once on first access and reused afterwards. The lambda reads the view-model
            ' properties when it executes, not when it is created, so the test always uses the
            ' current field values.
            If _CmdSMTPTest Is Nothing Then _CmdSMTPTest = New Quatero.Basis.WPF.UiDelegateCommand(Sub(a)
                                                                                                ' Every SMTP field, including the OAuth2 client and
                                                                                                ' tenant IDs, is copied into shared global variables
                                                                                                ' before sending. The test therefore runs with the
                                                                                                ' values currently shown, and the globals keep these
                                                                                                ' values after the command finishes.
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_Absender = SMTP_Absender
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_AbsenderName = SMTP_Absendername
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_Host = SMTP_Hostname
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_Password = SMTP_Passwort
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_Port = SMTP_Port
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_Signatur = SMTP_Signatur
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_Username = SMTP_Username
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_UseSSL = SMTP_SSL
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_KopieAnAbsender = SMTP_BccCopy
                                                                                                Basis.Variables.GlobalVar.SMTPCLIENT_UseMicrosoftOauth2 = SMTP_UseMicrosoftOauth2
                                                                                                Basis.Variables.GlobalVar.SMTP_MicrosoftOauth2ClientID = SMTP_MicrosoftOauth2ClientID
                                                                                                Basis.Variables.GlobalVar.SMTP_MicrosoftOauth2TenantID = SMTP_MicrosoftOauth2TenantID

                                                                                                Dim ENetApp As New Basis.InteropStart

                                                                                                Dim b As Boolean
                                                                                                ' Sends a fixed subject and body, passing the
                                                                                                ' configured sender address as the first argument;
                                                                                                ' the other empty strings and True flags are passed
                                                                                                ' as they are. Only the Boolean result decides which
                                                                                                ' of the two messages is shown next.
                                                                                                b = ENetApp.sendSMTPMailEdit(SMTP_Absender, "Test Email aus LiBraS", "Diese ist eine aus LiBraS verschickte Email.", "", "", True, "", True)
                                                                                                If b Then
                                                                                                    Quatero.Basis.WPF.EvrovanWpfMsgBox.ShowSimple("Die Testemail wurde erfolgreich versendet. Bitte prüfen Sie, ob im Posteingang Ihres Email-Programms die Test-Email angekommen ist.", "Test Email", "OK")
                                                                                                Else
                                                                                                    Quatero.Basis.WPF.EvrovanWpfMsgBox.ShowSimple("Fehler beim Versenden der Test-Email.", "Test Email", "OK")
                                                                                                End If

                                                                                            End Sub)
            Return _CmdSMTPTest
        End Get
    End Property
#End Region

End Class
