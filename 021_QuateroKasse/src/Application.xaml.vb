' Reports unhandled exceptions in a message box that shows the message and stack trace. Dispatcher
' exceptions from the UI thread are marked handled, so the application keeps running. Startup also
' subscribes to the AppDomain event, which sees exceptions from any thread but cannot prevent the
' process from ending.
Imports System.Windows
Imports System.Windows.Threading

Partial Public Class Application

    Private Sub Application_DispatcherUnhandledException(ByVal sender As Object, ByVal e As DispatcherUnhandledExceptionEventArgs)
        ' nur lost gelassene Exceptions
        ShowException(e.Exception)

        ' Without this the WPF dispatcher would still terminate the application after the dialog.
        e.Handled = True

    End Sub

    Private Sub ShowException(ex As Exception)
        ' Show Exception Message
        MessageBox.Show(ex.Message & vbCrLf & vbCrLf _
                        & "StackTrace: " & vbCrLf _
                        & ex.StackTrace, _
                        "Application Exception", MessageBoxButton.OK, MessageBoxImage.Error)

    End Sub

    Private Sub Application_Startup(ByVal sender As Object, ByVal e As StartupEventArgs)
        Dim domain As AppDomain

        ' alle anderen Exceptions zum Abschluss der App
        domain = AppDomain.CurrentDomain
        AddHandler domain.UnhandledException, AddressOf CurrentDomain_UnhandledException


    End Sub

    Private Sub CurrentDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception

        ' ExceptionObject is typed Object and need not be an Exception, so a substitute exception
        ' carries a notice instead.
        ex = TryCast(e.ExceptionObject, Exception)

        If ex IsNot Nothing Then
            ShowException(ex)
        Else
            ShowException(New Exception("CurrentDomain_UnhandledException ExceptionObject is Nothing"))
        End If
    End Sub

End Class
