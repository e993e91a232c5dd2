Option Compare Text
Imports System.Timers
Imports NDde.Server

Public Class EvrovanDDEServer
    Inherits DdeServer

    Private MyTimer As New Timer

    Sub New(ByVal MDEPath As String, ByVal service As String)
        MyBase.New(MDEPath & service)
        '
        ' Set up timer to raise events every second
        '
        AddHandler MyTimer.Elapsed, AddressOf OnTimerElapsed
        MyTimer.Interval = 1000
        MyTimer.SynchronizingObject = Context
    End Sub

    Private Sub OnTimerElapsed(ByVal sender As Object, ByVal args As ElapsedEventArgs)
        '
        ' Raise QUOTE events for all items
        '
        Advise("Quote", "*")
    End Sub

    Public Overrides Sub Register()
        MyBase.Register()
        '
        ' Start raising events once registered
        '
        MyTimer.Start()
    End Sub

    Public Overrides Sub Unregister()
        '
        ' Stop raising events when unregistered
        '
        MyTimer.Stop()
        MyBase.Unregister()
    End Sub

    Protected Overrides Function OnBeforeConnect(ByVal topic As String) As Boolean
        ' Called when a client wants to connect to the server.
        ' Return True to allow the connection, False to reject.

        Return True
    End Function

    Protected Overrides Sub OnAfterConnect(ByVal conversation As DdeConversation)
        ' Called after the connection has been made.

    End Sub

    Protected Overrides Sub OnDisconnect(ByVal conversation As DdeConversation)
        ' Called when the connection is ended by the client.

    End Sub

    Protected Overrides Function OnStartAdvise(ByVal conversation As DdeConversation, ByVal item As String, ByVal format As Integer) As Boolean
        ' Called when a client initiates an advisory loop.
        ' Return True to acknowledge, or False to reject.

        Return format = 1
    End Function

    Protected Overrides Sub OnStopAdvise(ByVal conversation As DdeConversation, ByVal item As String)
        ' Called when a client terminates an advisory loop.

    End Sub

    Public Delegate Sub ExecOnExecuteDelegate(command As String)

    Public Property CallDelDDECommand() As ExecOnExecuteDelegate


    Protected Overrides Function OnExecute(ByVal conversation As DdeConversation, ByVal command As String) As DdeServer.ExecuteResult

        If CallDelDDECommand IsNot Nothing Then CallDelDDECommand.Invoke(command)

        Return ExecuteResult.Processed
    End Function

    Public stockNoArr() As String
    Public itemArr() As String

    Protected Overrides Function OnPoke(ByVal conversation As DdeConversation, ByVal item As String, ByVal data() As Byte, ByVal format As Integer) As DdeServer.PokeResult

        Return NDde.Server.DdeServer.PokeResult.Processed

    End Function

    Protected Overrides Function OnRequest(ByVal conversation As DdeConversation, ByVal item As String, ByVal format As Integer) As DdeServer.RequestResult

        Return New DdeServer.RequestResult(returnValue(item, format))

    End Function

    Private Function returnValue(ByVal item As String, ByVal format As Integer) As Byte()

        If item = "SetFocus" Then

        End If


        Return Nothing


    End Function

    Protected Overrides Function OnAdvise(ByVal topic As String, ByVal item As String, ByVal format As Integer) As Byte()

        Return returnValue(item, format)

    End Function


End Class
