' Sets up process-wide state for the program-options window and hosts a communication service
' while the window is open. The constructor reads the registry company name, the paths and the
' database connection, and passes the connection on to several data layers, all before
' InitializeComponent. Loaded starts a Server for IProgramOptionsService and publishes the window
' in the shared field. Closing lets the view model veto the close first.
Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.WPF.EvrovanWCFCommunication
Imports Belletra.Programmeinstellungen.Schnittstellen

Partial Public Class MainWindow
    Inherits EvrovanWindow

    ''' <summary>
    ''' Set on Loaded and cleared on a close that is not cancelled, so it is Nothing before the
    ''' window loads and after it closes.
    ''' </summary>
    Public Shared CurrentProgramOptionsMainWindow As MainWindow

    Dim _CommandLineArgs As String()
    Dim _ProgIn As ProgInit
    Sub New()
        _CommandLineArgs = Environment.GetCommandLineArgs()
        _ProgIn = New ProgInit(_CommandLineArgs)


        System.Windows.Forms.Application.EnableVisualStyles()
        Quatero.Basis.App.Softwarehaus = 1
        Quatero.Basis.App.Softwarehaus = 1

        ' An empty company name from the command line falls back to a fixed name. Either way
        ' RegistryStr.RegistryFirma is set before Init and the registry reads that follow.
        If Quatero.Basis.Datentypen.UtilString.IsStringLeer(_ProgIn.RegistryFirma) Then
            _ProgIn.RegistryFirma = "dordeRel-Buch"
            Quatero.Basis.Registry.RegistryStr.RegistryFirma = "dordeRel-Buch"
        Else
            Quatero.Basis.Registry.RegistryStr.RegistryFirma = _ProgIn.RegistryFirma
        End If

        System.Windows.Forms.Application.EnableVisualStyles()

        _ProgIn.Init()
        Quatero.Basis.App.ProgPfad.LokalerPfad = System.IO.Path.GetDirectoryName(Quatero.Basis.Registry.RegistryStr.GetSetting(Registry.RegistrySection.Allgemeine_Pfade, "ProgrammMDE"))
        Quatero.Basis.App.ProgPfad.LokalerPfad = System.IO.Path.GetDirectoryName(Quatero.Basis.Registry.RegistryStr.GetSetting(Registry.RegistrySection.Allgemeine_Pfade, "ProgrammMDE"))

        ' The ODBC_Connect registry value becomes SQLConnect's connection string, which
        ' DatenImportConnect and clsDBConnect also receive. KasseConnect gets its own conversion
        ' of the same value.
        Quatero.Basis.Datenbank.SQLConnect.ConnectionString = Quatero.Basis.Datenbank.SqlHilf.GetSQLADOString(Quatero.Basis.Registry.RegistryStr.GetSetting(Registry.RegistrySection.Allgemeine_Pfade, "ODBC_Connect"), False)
        Quatero.Basis.Datenbank.SQLConnect.ConnectionString = Quatero.Basis.Datenbank.SqlHilf.GetSQLADOString(Quatero.Basis.Registry.RegistryStr.GetSetting(Registry.RegistrySection.Allgemeine_Pfade, "ODBC_Connect"), False)
        Belletra.Faktura.Daten.DatenImportConnect.SetDBConnectString(Quatero.Basis.Datenbank.SQLConnect.GetConnectionString)
        Quatero.Kasse.Daten.KasseConnect.SetDBConnectString(Quatero.Basis.Datenbank.SqlHilf.GetSQLADOString(Quatero.Basis.Registry.RegistryStr.GetSetting(Registry.RegistrySection.Allgemeine_Pfade, "ODBC_Connect"), False))
        LiBraS.Artikel.Datenzugriff.clsDBConnect.ConnectString = Quatero.Basis.Datenbank.SQLConnect.ConnectionString


        InitializeComponent()
        ' WPF gives elements an en-US Language by default, so this override makes bindings format
        ' with the current culture. The override is allowed only once per process, so a repeated
        ' call throws and is ignored.
        Try
            FrameworkElement.LanguageProperty.OverrideMetadata(GetType(FrameworkElement), New FrameworkPropertyMetadata(System.Windows.Markup.XmlLanguage.GetLanguage(System.Globalization.CultureInfo.CurrentCulture.IetfLanguageTag)))
        Catch ex As Exception

        End Try

        ObjectHandler.Hauptfenster = Me
    End Sub

    Private _Server As Server(Of IProgramOptionsService)

    Private Sub MainWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        _Server = New Server(Of IProgramOptionsService)("ProgramOptionsMainService", GetType(MainServiceProvider))
        If _Server.Start Then
            Debug.Print(String.Format("BelletraWCFCommunication.Server running on '{0}{1}'", _Server.CurrentUri.ToString, _Server.ServiceName))
        End If
        CurrentProgramOptionsMainWindow = Me

        Me.ShowInTaskbar = True
        Me.Activate()
    End Sub
    Private Sub MainWindow_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim vm As MainWindowModel = TryCast(Me.DataContext, MainWindowModel)
        ' The view model may set e.Cancel. The shared field and the server are torn down only when
        ' the close goes ahead, so a cancelled close keeps the service running.
        If Not vm Is Nothing Then vm.MainWindow_Closing(sender, e)
        If Not e.Cancel Then
            CurrentProgramOptionsMainWindow = Nothing
            If Not _Server Is Nothing Then
                If _Server.Stop Then
                    Debug.Print(String.Format("BelletraWCFCommunication.Server stopped '{0}{1}'", _Server.CurrentUri.ToString, _Server.ServiceName))
                End If
            End If
        End If
    End Sub
End Class
