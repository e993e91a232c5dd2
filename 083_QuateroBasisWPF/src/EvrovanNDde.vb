' Drives a Microsoft Access instance over DDE with the NDde client, using service "MSAccess" and
' the database path as topic. It can test for a connection, run a macro, or open a form. Each
' operation has an overload that reads the path from the Access registry section's ProgrammMDE
' key.
Imports NDde.Client
Imports Quatero.Basis.Registry
Imports Quatero.Basis.FormsCore

Public Class EvrovanNDde

    Public Function AccessDDEMöglich() As Boolean
        Return AccessDDEMöglich(RegistryStr.GetSetting(RegistrySection.Access, "ProgrammMDE"))
    End Function

    ''' <summary>
    ''' Connects and disconnects at once; any exception, not only DDE ones, gives False.
    ''' </summary>
    Public Function AccessDDEMöglich(ByVal MDEPath As String) As Boolean
        Try
            Dim objClient As New DdeClient("MSAccess", MDEPath)
            objClient.Connect()
            objClient.Disconnect()
            objClient.Dispose()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Returns a connected client, or Nothing only for a DdeException; other exceptions reach the
    ''' caller.
    ''' </summary>
    Private Function CreateClient(ByVal MDEPath As String) As DdeClient
        Dim objClient As New DdeClient("MSAccess", MDEPath)
        Try
            'Connect to the server.  This will throw a DdeException 
            'on timeout.
            objClient.Connect()

        Catch ex As NDde.DdeException
            Return Nothing

        End Try
        Return objClient
    End Function

    Public Function MakroAufrufen(ByVal MakroName As String) As Boolean
        Return MakroAufrufen(RegistryStr.GetSetting(RegistrySection.Access, "ProgrammMDE"), MakroName)
    End Function

    Public Function MakroAufrufen(ByVal MDEPath As String, ByVal Makroname As String) As Boolean
        Dim objClient As DdeClient = CreateClient(MDEPath)
        If objClient Is Nothing Then Return False
        ' The timeout is 150 × 36000 = 5,400,000 ms, that is 90 minutes. A DDE failure gives
        ' False.
        Try
            '  Execute a command.  This will throw a DdeException 
            '  on timeout.
            objClient.Execute(Makroname, 150 * 36000)

        Catch ex As NDde.DdeException

            Return False
        End Try
        Return True

    End Function


    Public Sub FormOeffnen(ByVal FormName As String)
        FormOeffnen(RegistryStr.GetSetting(RegistrySection.Access, "ProgrammMDE"), FormName)
    End Sub

    Public Sub FormOeffnen(ByVal MDEPath As String, ByVal FormName As String)

        Dim objClient As DdeClient = CreateClient(MDEPath)
        If objClient Is Nothing Then Return
        ' Sends the command "[OpenForm name]" with a 60-second timeout. DDE failures are
        ' swallowed, so callers get no sign that it failed.
        Try
            '  Execute a command.  This will throw a DdeException 
            '  on timeout.
            objClient.Execute("[OpenForm " & FormName & "]", 60000)
        Catch ex As NDde.DdeException
        End Try
    End Sub


End Class
