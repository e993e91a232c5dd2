' STAND-IN: the NDde library (DDE conversations between Windows programs, here with MS Access),
' which can't be had here. DDE needs the Windows message loop, so there is no DDE partner on this
' machine: a client's Connect throws DdeException (as NDde does when no server answers), and a
' server registers its service name only in this process. Called members only.
Imports System.ComponentModel

Namespace Global.NDde

    Public Class DdeException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace

Namespace Global.NDde.Client

    Public Class DdeClient
        Implements IDisposable

        Public ReadOnly Property Service As String
        Public ReadOnly Property Topic As String
        Public ReadOnly Property IsConnected As Boolean

        Public Sub New(service As String, topic As String)
            Me.Service = service
            Me.Topic = topic
        End Sub

        ''' <summary>
        ''' Only whether the service is registered is checked here. The topic and the server's
        ''' OnBeforeConnect come into play only at Execute, whereas NDde asks the server when the
        ''' client connects.
        ''' </summary>
        Public Sub Connect()
            If Not NDde.Server.DdeServer.IsRegistered(Service) Then
                Throw New DdeException("The client failed to connect to the server: no DDE server answers for " & Service & "|" & Topic & ".")
            End If
            _IsConnected = True
        End Sub

        Public Sub Disconnect()
            _IsConnected = False
        End Sub

        ''' <summary>
        ''' The timeout is not used, and the server's ExecuteResult is not looked at, so a command
        ''' the server leaves unprocessed returns normally here; NDde's Execute throws a
        ''' DdeException for it.
        ''' </summary>
        Public Sub Execute(command As String, timeout As Integer)
            If Not IsConnected Then Throw New DdeException("The client is not connected.")
            NDde.Server.DdeServer.Deliver(Service, Topic, command)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub
    End Class

End Namespace

Namespace Global.NDde.Server

    ''' <summary>One client's connection to a server topic.</summary>
    Public Class DdeConversation
        Public Property Service As String
        Public Property Topic As String
    End Class

    ''' <summary>A DDE server: derived classes answer connects, executes, pokes and requests.</summary>
    Public MustInherit Class DdeServer
        Implements IDisposable

        Private Shared ReadOnly objRegistered As New Dictionary(Of String, DdeServer)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Service As String

        ''' <summary>NDde's message-loop context; without Windows messages there is none.</summary>
        Public ReadOnly Property Context As ISynchronizeInvoke
            Get
                Return Nothing
            End Get
        End Property

        Public Sub New(service As String)
            Me.Service = service
        End Sub

        Public Overridable Sub Register()
            SyncLock objRegistered
                objRegistered(Service) = Me
            End SyncLock
        End Sub

        Public Overridable Sub Unregister()
            SyncLock objRegistered
                objRegistered.Remove(Service)
            End SyncLock
        End Sub

        Friend Shared Function IsRegistered(service As String) As Boolean
            SyncLock objRegistered
                Return objRegistered.ContainsKey(service)
            End SyncLock
        End Function

        ''' <summary>
        ''' Each command gets a conversation of its own, connected and disconnected around that one
        ''' command, unlike NDde, where a server sees one conversation for the whole time a client
        ''' is connected.
        ''' </summary>
        Friend Shared Sub Deliver(service As String, topic As String, command As String)
            Dim server As DdeServer
            SyncLock objRegistered
                server = objRegistered(service)
            End SyncLock
            If Not server.OnBeforeConnect(topic) Then Throw New DdeException("The server refused the conversation.")
            Dim conv As New DdeConversation With {.Service = service, .Topic = topic}
            server.OnAfterConnect(conv)
            server.OnExecute(conv, command)
            server.OnDisconnect(conv)
        End Sub

        ''' <summary>Tells advising clients that an item changed; no client advises here.</summary>
        Public Sub Advise(topic As String, item As String)
        End Sub

        Protected Overridable Function OnBeforeConnect(topic As String) As Boolean
            Return True
        End Function

        Protected Overridable Sub OnAfterConnect(conversation As DdeConversation)
        End Sub

        Protected Overridable Sub OnDisconnect(conversation As DdeConversation)
        End Sub

        Protected Overridable Function OnStartAdvise(conversation As DdeConversation, item As String, format As Integer) As Boolean
            Return False
        End Function

        Protected Overridable Sub OnStopAdvise(conversation As DdeConversation, item As String)
        End Sub

        Protected Overridable Function OnExecute(conversation As DdeConversation, command As String) As ExecuteResult
            Return ExecuteResult.NotProcessed
        End Function

        Protected Overridable Function OnPoke(conversation As DdeConversation, item As String, data() As Byte, format As Integer) As PokeResult
            Return PokeResult.NotProcessed
        End Function

        Protected Overridable Function OnRequest(conversation As DdeConversation, item As String, format As Integer) As RequestResult
            Return RequestResult.NotProcessed
        End Function

        Protected Overridable Function OnAdvise(topic As String, item As String, format As Integer) As Byte()
            Return Nothing
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Unregister()
        End Sub

        Public Structure ExecuteResult
            Private ReadOnly blnProcessed As Boolean
            Private Sub New(processed As Boolean)
                blnProcessed = processed
            End Sub
            Public Shared ReadOnly Property Processed As ExecuteResult = New ExecuteResult(True)
            Public Shared ReadOnly Property NotProcessed As ExecuteResult = New ExecuteResult(False)
        End Structure

        Public Structure PokeResult
            Private ReadOnly blnProcessed As Boolean
            Private Sub New(processed As Boolean)
                blnProcessed = processed
            End Sub
            Public Shared ReadOnly Property Processed As PokeResult = New PokeResult(True)
            Public Shared ReadOnly Property NotProcessed As PokeResult = New PokeResult(False)
        End Structure

        Public Structure RequestResult
            Public ReadOnly Property Data As Byte()
            Public Sub New(data As Byte())
                Me.Data = data
            End Sub
            Public Shared ReadOnly Property NotProcessed As RequestResult = New RequestResult(Nothing)
        End Structure

    End Class

End Namespace
