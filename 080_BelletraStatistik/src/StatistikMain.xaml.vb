' Code-behind for the statistics main window: the constructor sets the registry company and
' software house from the command-line ProgInit, runs its Init, derives the local program path and
' attaches a view model. On Loaded the window starts a WCF server for IStatistikService, publishes
' itself in a shared field and closes itself again when the LiveStatistik license flag is off
' outside a debugger. Closing stops the server and clears the shared field.
Imports System.Xaml
Imports System.ComponentModel
Imports Belletra.Basis.Variables.GlobalVar
Imports Belletra.Statistik.Daten
Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Basis.App

Partial Public Class StatistikMain
    Inherits Quatero.Basis.WPF.EvrovanWindow

#Region "Member"
    ''' <summary>
    ''' Set in Loaded and reset to Nothing in Closing, so it refers to a window only while one is
    ''' loaded.
    ''' </summary>
    Public Shared CurrentStatistikMainWindow As StatistikMain
    Private _WindowSaveName As String = "StatistikMainWindow"
    Private _CommandLineArgs As String()
    Private _ProgIn As ProgInit
    Private _Server As Quatero.Basis.WPF.EvrovanWCFCommunication.Server(Of Daten.IStatistikService)
#End Region

#Region "Ctor"
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        _CommandLineArgs = System.Environment.GetCommandLineArgs
        _ProgIn = New ProgInit(_CommandLineArgs)
        ' Without a company from the command line a fixed default is used; both branches set the
        ' software house before Init runs.
        If _ProgIn.RegistryFirma Is Nothing Then
            _ProgIn.RegistryFirma = "dordeRel-Buch"
            Quatero.Basis.Registry.RegistryStr.RegistryFirma = "dordeRel-Buch"
            Quatero.Basis.App.Softwarehaus = Quatero.Basis.Datentypen.BaseSoftwarehausOption.Belletra
        Else
            Quatero.Basis.Registry.RegistryStr.RegistryFirma = _ProgIn.RegistryFirma
            Quatero.Basis.App.Softwarehaus = Quatero.Basis.Datentypen.BaseSoftwarehausOption.Belletra
        End If
        System.Windows.Forms.Application.EnableVisualStyles()
        _ProgIn.Init()
        ' Takes only the directory part of the registry "ProgrammMDE" value, so Init must have run
        ' first.
        App.ProgPfad.LokalerPfad = IO.Path.GetDirectoryName(Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.Directory, "ProgrammMDE"))  'Lokalen Pfad setzen
        Me.InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Me.DataContext Is Nothing Then
            Me.DataContext = New clsUI_StatistikMain(Me)
        End If
    End Sub
#End Region

#Region "WCF"

    Private Sub StatistikMain_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' The server starts before the license check, so an unlicensed start still opens it until
        ' Close raises Closing.
        ServerStarten()
        CurrentStatistikMainWindow = Me
        If Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.LiveStatistik = False And Debugger.IsAttached = False Then
            Me.Visibility = Visibility.Hidden
            Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("StatistikMain", "Lizenz ungültig", "Sie haben dieses Modul nicht erworben", "Lizenz ungültig", "OK")
            Me.Close()
        End If
    End Sub

    Private Sub ServerStarten()
        _Server = New Quatero.Basis.WPF.EvrovanWCFCommunication.Server(Of IStatistikService)("StatistikMainService", GetType(MainServiceProvider))
        ' A failed start is only logged; _Server stays assigned, so Closing still calls Stop.
        If _Server.Start = True Then
            Debug.Print(String.Format("EvrovanWCFCommunication.Server running on '{0}{1}'", _Server.CurrentUri.ToString, _Server.ServiceName))
        Else
            Debug.Print("Server konnte nicht gestartet werden")
        End If
    End Sub

    Private Sub StatisitkMain_Closing(sender As Object, e As ComponentModel.CancelEventArgs) _
   Handles Me.Closing
        ' _Server is Nothing when the window closes before Loaded ran.
        If _Server IsNot Nothing Then
            If _Server.Stop Then
                Debug.Print(String.Format("EvrovanWCFCommunication.Server stopped '{0}{1}'", _Server.CurrentUri.ToString, _Server.ServiceName))
            End If
        End If
        CurrentStatistikMainWindow = Nothing
    End Sub
#End Region

#Region "Splitter"

    Private Sub splitHorizontal_MouseDoubleClick(sender As Object, e As Windows.Input.MouseButtonEventArgs)
    End Sub

#End Region

End Class
