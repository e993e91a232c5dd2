' Shows a wait cursor until the WPF dispatcher next goes idle. SetBusyState sets the cursor
' override and starts a zero-interval timer at ApplicationIdle priority. The timer's tick clears
' the override and stops the timer. It needs Application.Current to exist.
Imports System.Windows.Threading
Imports System.Windows.Input

Public NotInheritable Class EvrovanUIWaitService

    Private Shared _IsBusy As Boolean

    Public Shared Sub SetBusyState()
        SetBusyState(True)
    End Sub

    Private Shared Sub SetBusyState(busy As Boolean)
        ' Calls made while already busy change nothing and start no second timer.
        If busy <> _IsBusy Then
            _IsBusy = busy
            Mouse.OverrideCursor = If(busy, Cursors.Wait, Nothing)

            If _IsBusy Then
                ' This DispatcherTimer constructor starts the timer itself. At idle priority the
                ' tick fires only after higher-priority queued work is done.
                Dim dispatcherTimer As New DispatcherTimer(TimeSpan.FromSeconds(0), DispatcherPriority.ApplicationIdle, AddressOf dispatcherTimer_Tick, System.Windows.Application.Current.Dispatcher)
            End If
        End If
    End Sub

    Private Shared Sub dispatcherTimer_Tick(sender As Object, e As EventArgs)
        Dim dispatcherTimer As DispatcherTimer = TryCast(sender, DispatcherTimer)
        If dispatcherTimer IsNot Nothing Then
            SetBusyState(False)
            dispatcherTimer.Stop()
        End If
    End Sub
End Class
