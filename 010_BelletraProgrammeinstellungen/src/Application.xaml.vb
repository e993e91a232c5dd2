' Sends application startup and unhandled dispatcher exceptions to one error-manager instance that
' is created along with the application.
Imports System.Windows
Imports Quatero.Basis.WPF

''' <summary>
''' Interaktionslogik für Application.xaml
''' </summary>
Partial Public Class Application
    Inherits System.Windows.Application

    Private BelletraAppErrorManager As New EvrovanApplicationErrorManager

    ''' <summary>
    ''' Both handlers pass sender and event args on unchanged, so all startup and exception
    ''' behaviour lives in the error manager.
    ''' </summary>
    Private Sub Application_Startup(ByVal sender As Object, ByVal e As StartupEventArgs)
        BelletraAppErrorManager.HandleApplication_Startup(sender, e)
    End Sub

    Private Sub Application_DispatcherUnhandledException(ByVal sender As Object, ByVal e As System.Windows.Threading.DispatcherUnhandledExceptionEventArgs)
        BelletraAppErrorManager.HandleApplication_DispatcherUnhandledException(sender, e)
    End Sub
End Class
