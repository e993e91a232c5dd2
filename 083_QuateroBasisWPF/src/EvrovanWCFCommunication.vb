' Hosts and reaches WCF net.tcp services on the loopback address, with each server's port handed
' to its clients through a registry setting keyed by service name. A Server picks a free port,
' opens a ServiceHost with an endpoint named after the service, and only then writes the port;
' stopping writes 0. A Client reads that port, treats 0 or less as no server, and builds a plain
' or duplex channel factory for the same address plus service name. CheckServerAvailable probes
' once through IsAvailable, while OpenConnection keeps polling the registry for a port.
' BaseServiceType implements the shared contract, letting a client shut the server process down at
' once or when the client process exits.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Net
Imports System.Net.Sockets
Imports Quatero.Basis.Registry
Imports System.Timers

Public Class EvrovanWCFCommunication

    ''' <summary>
    ''' Used both for the free-port probe and for every service URI, so servers and clients meet
    ''' only on the same machine.
    ''' </summary>
    Private Shared Property EvrovanComServerAdress As IPAddress = IPAddress.Loopback
    Private Const EvrovanComServerPortRegKeyBase = "EvrovanComServerPort"

    Private Shared Function GetEvrovanComServerUri(ByVal Port As Integer) As Uri
        Return New Uri(String.Format("net.tcp://{0}:{1}", EvrovanComServerAdress.ToString, Port))
    End Function

    ''' <summary>
    ''' For service name "Orders" the key is "EvrovanComServerPort_Orders"; server and client must
    ''' pass the same name to find each other.
    ''' </summary>
    Private Shared Function GetEvrovanComServerPortRegKey(ByVal ServiceName As String) As String
        Return String.Format("{0}_{1}", EvrovanComServerPortRegKeyBase, ServiceName)
    End Function

    ''' <summary>
    ''' Clients treat a result of 0 or less as no running server.
    ''' </summary>
    Private Shared Function GetEvrovanComServerPort(ByVal ServiceName As String) As Integer
        Dim RegKey = GetEvrovanComServerPortRegKey(ServiceName)
        Return RegistryInt.GetSetting(RegistrySection.LastRunInfo, RegKey)
    End Function

    ''' <summary>
    ''' Written with the real port after the host opens, and with 0 when the host stops or a client
    ''' probe fails.
    ''' </summary>
    Private Shared Sub SetEvrovanComServerPort(ByVal ServiceName As String, ByVal Port As Integer)
        Dim RegKey = GetEvrovanComServerPortRegKey(ServiceName)
        Registry.RegistryInt.SaveSetting(RegistrySection.LastRunInfo, RegKey, Port)
    End Sub

    ''' <summary>
    ''' Both sides build the binding here so they match: no transport security, and a 24-day receive
    ''' timeout so idle sessions are not dropped.
    ''' </summary>
    Private Shared Function GetBinding() As NetTcpBinding
        Dim Binding As New NetTcpBinding
        Binding.Security.Mode = SecurityMode.None
        Binding.ReceiveTimeout = TimeSpan.FromDays(24)
        Return Binding
    End Function

    ''' <summary>
    ''' TServiceContract is the contract type exposed on the endpoint; ServiceType is the
    ''' implementing class that ServiceHost instantiates.
    ''' </summary>
    Public Class Server(Of TServiceContract)

        Public ReadOnly Property CurrentUri As Uri

        Private _Host As ServiceHost
        Private _ServiceName As String
        Private _ServiceType As Type

        Public ReadOnly Property ServiceName As String
            Get
                Return _ServiceName
            End Get
        End Property

        Public Sub New(ByVal ServiceName As String, ByVal ServiceType As Type)
            _ServiceName = ServiceName
            _ServiceType = ServiceType
        End Sub

        ''' <summary>
        ''' The port is published only after Open succeeds, so a client never reads a port with
        ''' nothing listening. On any exception a message box is shown, False is returned and the
        ''' registry is left as it was.
        ''' </summary>
        Public Function Start() As Boolean
            Try
                Dim Port = GetFreeTcpPort()
                _CurrentUri = GetEvrovanComServerUri(Port)
                _Host = New ServiceHost(_ServiceType, CurrentUri)
                ' The address is relative to the base URI, giving base plus service name, which is
                ' the same URL the client builds.
                _Host.AddServiceEndpoint(GetType(TServiceContract), GetBinding(), _ServiceName)
                _Host.Open()
                ' Mono's net.tcp listener leaves a transaction of its own as Transaction.Current on the
                ' opening thread; the connections opened later on it would enlist in that transaction.
                System.Transactions.Transaction.Current = Nothing
                SetEvrovanComServerPort(_ServiceName, Port)
            Catch ex As Exception
                MsgBox(String.Format("{0}{1}{2}", ex.Message, vbNewLine, ex.StackTrace), MsgBoxStyle.Critical, "Quatero - EvrovanWCFCommunication")
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Returns True when Start never created a host. Writing port 0 makes clients report no
        ''' server; failures are only printed to debug output.
        ''' </summary>
        Public Function [Stop]() As Boolean
            If _Host IsNot Nothing Then
                Try
                    If _Host.State <> CommunicationState.Closed Then
                        _Host.Close()
                    End If
                    SetEvrovanComServerPort(_ServiceName, 0)
                Catch ex As Exception
                    Debug.Print(String.Format("EvrovanWCFCommunication.Server.Stop failed: {0}{1}{2}{3}", vbNewLine, ex.Message, vbNewLine, ex.StackTrace))
                    Return False
                End Try
            End If
            Return True
        End Function

        ''' <summary>
        ''' Binding to port 0 lets the operating system choose a free port; the listener is stopped
        ''' at once so ServiceHost can bind that port.
        ''' </summary>
        Private Function GetFreeTcpPort() As Integer
            Dim Listener As New TcpListener(EvrovanComServerAdress, 0)
            Listener.Start()
            Dim PortNumber = CType(Listener.LocalEndpoint, System.Net.IPEndPoint).Port
            Listener.Stop()
            Return PortNumber
        End Function
    End Class

    ''' <summary>
    ''' Passing a CallbackInstance makes the client build a duplex factory, for contracts that call
    ''' back to the client.
    ''' </summary>
    Public Class Client(Of TServiceContract)

        Private _ServiceName As String
        Private _CallbackInstance As InstanceContext

        Private _CurrentFactory As ChannelFactory(Of TServiceContract)

        Public Sub New(ByVal ServiceName As String)
            Me.New(ServiceName, Nothing)
        End Sub

        Public Sub New(ByVal ServiceName As String, ByVal CallbackInstance As InstanceContext)
            _ServiceName = ServiceName
            _CallbackInstance = CallbackInstance
        End Sub

        ''' <summary>
        ''' Reads the registry on every call, so a server restarted on a new port is found. Returns
        ''' Nothing while no port is published.
        ''' </summary>
        Private Function GetChannelFactory() As ChannelFactory
            Dim ServerPort = GetEvrovanComServerPort(_ServiceName)
            If ServerPort <= 0 Then Return Nothing
            Dim Url As New Uri(String.Format("{0}{1}", GetEvrovanComServerUri(ServerPort).ToString, _ServiceName))
            If Not _CallbackInstance Is Nothing Then
                Return New DuplexChannelFactory(Of TServiceContract)(_CallbackInstance, GetBinding, New EndpointAddress(Url))
            Else
                Return New ChannelFactory(Of TServiceContract)(GetBinding, New EndpointAddress(Url))
            End If
        End Function

        ''' <summary>
        ''' Replaces _CurrentFactory and closes it in Finally, so the probe leaves no factory open.
        ''' The channel must also implement BaseServiceContract, otherwise the result is False. Any
        ''' exception, such as a refused connection, resets the published port to 0, so later
        ''' lookups see no server until it writes its port again.
        ''' </summary>
        Public Function CheckServerAvailable() As Boolean
            _CurrentFactory = GetChannelFactory()
            If _CurrentFactory Is Nothing Then Return False
            Try
                Dim TestProxy = TryCast(_CurrentFactory.CreateChannel, BaseServiceContract)
                If Not TestProxy Is Nothing Then
                    TestProxy.IsAvailable()
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                SetEvrovanComServerPort(_ServiceName, 0)
                Return False
            Finally
                ' Mono's CreateChannel leaves a transaction scope of its own as Transaction.Current on
                ' the calling thread, also when it fails to connect, and the factory's Close completes
                ' it without ending it: every later connection opened on that thread would fail. It
                ' is cleared before the Close, as in Start.
                System.Transactions.Transaction.Current = Nothing
                CloseConnection()
            End Try
        End Function

        ''' <summary>
        ''' Polls every 100 ms; Time counts only the sleeps, so after about 30 seconds without a
        ''' published port it shows a message and returns Nothing. The returned channel belongs to
        ''' _CurrentFactory and is closed through CloseConnection.
        ''' </summary>
        Public Function OpenConnection() As TServiceContract
            Try
                _CurrentFactory = Nothing
                Dim Time As Double
                While _CurrentFactory Is Nothing
                    _CurrentFactory = GetChannelFactory()
                    If _CurrentFactory Is Nothing Then
                        Threading.Thread.Sleep(100)
                        Time += 0.1
                    End If
                    If Time > 30 Then
                        MsgBox("Es wurde kein Anwendungsserver in der Timeoutzeit von 30 Sekunden gefunden!" & vbNewLine & "Starten Sie die Anwendung neu.", MsgBoxStyle.Critical, "Quatero - EvrovanWCFCommunication")
                        Return Nothing
                    End If
                End While
                Return _CurrentFactory.CreateChannel
            Catch ex As Exception
                MsgBox(String.Format("{0}{1}{2}", ex.Message, vbNewLine, ex.StackTrace), MsgBoxStyle.Critical, "Quatero - EvrovanWCFCommunication")
            Finally
                ' Mono's leftover transaction scope of CreateChannel, as in CheckServerAvailable.
                System.Transactions.Transaction.Current = Nothing
            End Try
            ' Reached only when an exception was caught above.
            Return Nothing
        End Function

        ''' <summary>
        ''' Returns True when there is no factory; a factory already in the Closed state is kept in
        ''' the field.
        ''' </summary>
        Public Function CloseConnection() As Boolean
            If _CurrentFactory IsNot Nothing Then
                Try
                    If _CurrentFactory.State <> CommunicationState.Closed Then
                        _CurrentFactory.Close()
                        _CurrentFactory = Nothing
                    End If
                Catch ex As Exception
                    Debug.Print(String.Format("EvrovanWCFCommunication.Client.Stop failed: {0}{1}{2}{3}", vbNewLine, ex.Message, vbNewLine, ex.StackTrace))
                    Return False
                End Try
            End If
            Return True
        End Function

        ''' <summary>
        ''' CloseConnection acts on whatever factory was assigned here.
        ''' </summary>
        Public Property CurrentFactory As ChannelFactory(Of TServiceContract)
            Get
                Return _CurrentFactory
            End Get
            Set(value As ChannelFactory(Of TServiceContract))
                _CurrentFactory = value
            End Set
        End Property

    End Class

    Public Class BaseServiceType
        Implements BaseServiceContract

        Public Sub New()
        End Sub

        Public Function IsAvailable() As Boolean Implements BaseServiceContract.IsAvailable
            Return True
        End Function

        ''' <summary>
        ''' Every 500 ms the timer looks the client process up; GetProcessById throws
        ''' ArgumentException once no process has that id, and then the timer stops and shutdown is
        ''' requested. With CloseServerByClientDisconnect False the timer keeps running without
        ''' effect.
        ''' </summary>
        Public Sub StartWaitForClientExit(ClientProcessId As Integer, Optional CloseServerByClientDisconnect As Boolean = True) Implements BaseServiceContract.StartWaitForClientExit
            Dim Timer As New Timers.Timer
            AddHandler Timer.Elapsed, Sub()
                                          Try
                                              Dim x = Process.GetProcessById(ClientProcessId)
                                          Catch ex As ArgumentException
                                              If CloseServerByClientDisconnect Then
                                                  Timer.Stop()
                                                  CloseServer()
                                              End If
                                          End Try
                                      End Sub
            Timer.Interval = 500
            Timer.AutoReset = True
            Timer.Start()
        End Sub

        ''' <summary>
        ''' Returns True as soon as the shutdown is scheduled, before it happens.
        ''' </summary>
        Public Function CloseServer() As Boolean Implements BaseServiceContract.CloseServer
            Try
                CloseServerAsync()
            Catch ex As Exception
                MsgBox("Error on BaseServiceType.CloseServer: " & ex.Message & vbNewLine & ex.StackTrace, MsgBoxStyle.Critical, "Quatero - EvrovanWCFCommunication")
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' A one-shot 1-second timer delays the shutdown, so the CloseServer call returns to its
        ''' caller first; BeginInvokeShutdown queues it on the WPF dispatcher from the timer thread.
        ''' </summary>
        Private Sub CloseServerAsync()
            Dim timer As New Timers.Timer
            AddHandler timer.Elapsed, Sub()
                                          System.Windows.Application.Current.Dispatcher.BeginInvokeShutdown(System.Windows.Threading.DispatcherPriority.Normal)
                                      End Sub
            timer.Interval = 1000
            timer.AutoReset = False
            timer.Start()
        End Sub
    End Class

    ''' <summary>
    ''' CheckServerAvailable casts channels to this contract, so probing works only with contracts
    ''' that derive from it.
    ''' </summary>
    <ServiceContract()>
    Public Interface BaseServiceContract

        <OperationContract()>
        Function IsAvailable() As Boolean

        <OperationContract()>
        Sub StartWaitForClientExit(ByVal ClientProcessId As Integer, Optional ByVal CloseServerByClientDisconnect As Boolean = True)

        <OperationContract()>
        Function CloseServer() As Boolean

    End Interface

End Class
