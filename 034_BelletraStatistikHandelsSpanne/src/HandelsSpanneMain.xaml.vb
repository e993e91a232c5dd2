' Main statistics window. The constructor sets the registry company and program paths before
' building the UI, then attaches a view model. When loaded, it starts a WCF service host whose
' calls go to MainServiceProvider, and it publishes itself in a shared field. On closing, it stops
' the host and clears that field.
Option Explicit On

Imports System.ComponentModel
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Quatero.Basis.WPF.EvrovanWCFCommunication
Imports Belletra.Statistik.Daten

Public Class HandelsSpanneMain : Inherits EvrovanWindow

    ''' <summary>
    ''' Read by MainServiceProvider; it is Nothing before Loaded runs and after Closing.
    ''' </summary>
    Public Shared CurrentStatistikMainWindow As HandelsSpanneMain

    Private _WindowSaveName As String = "WPFBelleTra_Statistik_HandelsSpanne"
    Private _CommandLineArgs() As String = Environment.GetCommandLineArgs()
    Private _ProgIn As New Quatero.Basis.ProgInit(_CommandLineArgs)

    Private _Server As Server(Of IStatistikService_Handel)

    Public Sub New()
        ' With no company on the command line, a fallback literal is used; both branches set
        ' Softwarehaus to Belletra.
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(_ProgIn.RegistryFirma) Then
            _ProgIn.RegistryFirma = "dordeRel-Buch"
            Quatero.Basis.Registry.RegistryStr.RegistryFirma = "dordeRel-Buch"
            Quatero.Basis.App.Softwarehaus = Quatero.Basis.Datentypen.BaseSoftwarehausOption.Belletra
        Else
            Quatero.Basis.Registry.RegistryStr.RegistryFirma = _ProgIn.RegistryFirma
            Quatero.Basis.App.Softwarehaus = Quatero.Basis.Datentypen.BaseSoftwarehausOption.Belletra
        End If
        Call System.Windows.Forms.Application.EnableVisualStyles()
        Call _ProgIn.Init()
        ' Must follow Init and the registry company assignment, since the local path is the
        ' directory part of a program path stored in the registry.
        Quatero.Basis.App.ProgPfad.LokalerPfad = System.IO.Path.GetDirectoryName(Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.ProgrammMDE, "ProgrammMDE"))
        InitializeComponent()
        If Me.DataContext Is Nothing Then
            Me.DataContext = New clsUI_HandelsSpanneMain(Me)
        End If
    End Sub

    Private Sub StatistikMain_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
        Call ServerStarten()
        CurrentStatistikMainWindow = Me
    End Sub

    Private Sub ServerStarten()
        _Server = New Server(Of IStatistikService_Handel)("HandelsSpanneMainService", GetType(MainServiceProvider))

        ' A failed start is only logged, and the window stays usable without the service.
        If _Server.Start Then
            Debug.Print($"BelletraWCFCommunication.Server running on '{_Server.CurrentUri.ToString}{_Server.ServiceName}'")
        Else
            Debug.Print($"Server konnte nicht gestartet werden")
        End If
    End Sub

    Private Sub StatisitkMain_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        If _Server IsNot Nothing Then
            If _Server.Stop Then
                Debug.Print($"BelletraWCFCommunication.Server stopped '{_Server.CurrentUri.ToString}{_Server.ServiceName}'")
            End If
        End If

        CurrentStatistikMainWindow = Nothing
    End Sub

    Private Sub splitHorizontal_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
    End Sub

    Private Sub grdStatistikGrid_Handel_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' DataContext is late-bound here, so doArtikelAnzeigen is resolved at run time; an empty
        ' grid skips the call.
        If grdStatistikGrid_Handel.Items.Count > 0 Then Me.DataContext.doArtikelAnzeigen()
    End Sub
End Class
