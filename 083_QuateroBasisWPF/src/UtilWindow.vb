Imports System.Windows

''' <summary>Window helpers of the WPF programs.</summary>
Public Class UtilWindow
    ''' <summary>Brings the window up again from the task bar and to the front.</summary>
    Public Shared Sub BringWindowToFront(window As Window)
        If window.WindowState = WindowState.Minimized Then window.WindowState = WindowState.Normal
        window.Activate()
    End Sub
End Class
