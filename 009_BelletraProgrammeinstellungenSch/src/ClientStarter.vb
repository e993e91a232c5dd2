Imports System.ServiceModel
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

''' <summary>
''' The settings program's client, which 068's ProgramOptionsAufruf loads by name for the book
''' trade. When the service "ProgramOptionsMainService" does not answer, it starts the settings
''' program (Belletra.Programmeinstellungen.exe, beside this library) for the same company; then it
''' brings the window to the front at the element asked for. The program reports its closing
''' through IProgramOptionsServiceCallback, which calls CloseCallback; as a dialog the call waits
''' for that.
''' </summary>
<CallbackBehavior(UseSynchronizationContext:=False, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class ClientStarter
    Implements IProgramOptionsStarter, IProgramOptionsServiceCallback

    Private _Client As Client(Of IProgramOptionsService)
    Private _CloseCallback As DelVorgabeMainFormClosedCallback
    Private _Geschlossen As Boolean

    Public Sub OpenProgramOptions(ByVal ParentElementName As String, ByVal ElementName As String, ByVal SubElementName As String, ByVal SubSubElementName As String, ByVal Dialog As Boolean, ByVal CloseCallback As DelVorgabeMainFormClosedCallback, ByVal NavBaum As ProgramOptionsNavBaum) Implements IProgramOptionsStarter.OpenProgramOptions
        _CloseCallback = CloseCallback
        _Client = New Client(Of IProgramOptionsService)("ProgramOptionsMainService", New InstanceContext(Me))
        Dim ServerLaeuft = _Client.CheckServerAvailable
        If Not ServerLaeuft Then
            Process.Start(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ClientStarter).Assembly.Location), "Belletra.Programmeinstellungen.exe"), "/firma=" & RegistryStr.RegistryFirma)
        End If
        Dim Service = _Client.OpenConnection
        If Service Is Nothing Then Return
        If Not ServerLaeuft Then Service.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)
        Service.OpenProgramOptions()
        Service.ShowOption(ParentElementName, ElementName, SubElementName, SubSubElementName)
        ' Without the dialog the connection stays open, so the closing is reported later on.
        If Dialog Then
            Do Until _Geschlossen
                Threading.Thread.Sleep(100)
            Loop
            _Client.CloseConnection()
        End If
    End Sub

    Public Sub ProgramOptionsClosed(ByVal ProgramOptionsSaved As Boolean) Implements IProgramOptionsServiceCallback.ProgramOptionsClosed
        _Geschlossen = True
        If _CloseCallback IsNot Nothing Then _CloseCallback.Invoke()
    End Sub

End Class
