Imports System.Windows
Imports System.Threading

Public Class EvrovanApplicationErrorManager


    ''' <summary>
    ''' Appended to Application_Startup, opens up an entry point where you can log all unhandled exceptions
    ''' </summary>
    Public Sub HandleApplication_Startup(ByVal sender As Object, ByVal e As StartupEventArgs)
        ' EntryPoint for non-UI Thread exceptions
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf CurrentDomain_UnhandledException
    End Sub

    ''' <summary>
    ''' Appended to Application_DispatcherUnhandledException, opens up an entry point where you can log all unhandled exceptions
    ''' </summary>
    Public Sub HandleApplication_DispatcherUnhandledException(ByVal sender As Object, ByVal e As System.Windows.Threading.DispatcherUnhandledExceptionEventArgs)
        ShowException(e.Exception)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Handles exceptions that are thrown from a non-UI (MainThread) Thread
    ''' </summary>
    Private Sub CurrentDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception = TryCast(e.ExceptionObject, Exception)
        If ex IsNot Nothing Then
            ShowException(ex)
        Else
            ShowException(New Exception("CurrentDomain_UnhandledException ExceptionObject is Nothing"))
        End If
    End Sub

    ''' <summary>
    ''' Shows the exception to the user with a MessageBox
    ''' </summary>
    ''' <param name="ex">The exception to show to the user</param>
    Private Sub ShowException(ByVal ex As Exception)
        MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "StackTrace: " & vbCrLf & ex.StackTrace, "Application Exception", MessageBoxButton.OK, MessageBoxImage.Error)
    End Sub

End Class
