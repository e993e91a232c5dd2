' Shows a wait window in one of two ways. StartAsync creates the window on a new background STA
' thread with its own dispatcher and keeps it in objAsyncEvrovanWarteFenster. CloseAsync closes
' that window from any thread by marshalling the call to its dispatcher. Start and Close show and
' close a modeless window on the calling thread, kept in objEvrovanWarteFenster; the
' ChangeProperties overloads touch only this second window, never the asynchronous one.
Imports System.Threading
Imports System.Windows.Threading

Public Class EvrovanWarteFenster

    Private objEvrovanWarteFenster As EvrovanWarteFensterView
    Private objAsyncEvrovanWarteFenster As EvrovanWarteFensterView
    Private thread As Thread

    Public Sub StartAsync(ByVal animation As EvrovanWarteFensterAnimationen, ByVal text As String)
        ' A running wait thread is closed before a new one is started, so only one asynchronous
        ' window is tracked at a time.
        If thread IsNot Nothing Then CloseAsync()
        thread = New Thread(Sub()
                                Try
                                    objAsyncEvrovanWarteFenster = New EvrovanWarteFensterView(animation, text)
                                    ' ShowDialog runs the window's message loop on this thread and
                                    ' returns once the window is closed.
                                    objAsyncEvrovanWarteFenster.ShowDialog()
                                    AddHandler objAsyncEvrovanWarteFenster.Closed, Sub(sender As Object, e As EventArgs)
                                                                                    objAsyncEvrovanWarteFenster.Dispatcher.InvokeShutdown()
                                                                                End Sub
                                    Dispatcher.Run()
                                Catch ex As Exception
                                    If objAsyncEvrovanWarteFenster IsNot Nothing Then objAsyncEvrovanWarteFenster.Close()
                                    Dispatcher.CurrentDispatcher.InvokeShutdown()
                                Finally
                                    ' Shuts down the dispatcher of this thread and clears the
                                    ' field, so later CloseAsync calls find no window.
                                    If objAsyncEvrovanWarteFenster IsNot Nothing Then
                                        objAsyncEvrovanWarteFenster.Dispatcher.BeginInvokeShutdown(DispatcherPriority.Normal)
                                        objAsyncEvrovanWarteFenster = Nothing
                                    End If
                                End Try
                            End Sub)
        thread.Name = "EvrovanWarteFensterThread"
        ' WPF windows need a single-threaded apartment; the background flag lets the process exit
        ' while the window is still open.
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
    End Sub

    Public Sub CloseAsync()
        Debug.Print("CloseAsync Start")
        If objAsyncEvrovanWarteFenster IsNot Nothing Then
            CloseFenster()
        Else
            'Verzögertes Close. Das Fenster ist schon gestartet worden, jedoch noch nicht erzeugt
            Dim thread As New Thread(Sub()
                                         Try
                                             Debug.Print("CloseAsync verzögerten Close")
                                             ' After the one-second wait CloseFenster checks the
                                             ' field again; if the window still does not exist,
                                             ' nothing is closed.
                                             System.Threading.Thread.Sleep(1000)
                                             CloseFenster()
                                         Catch ex As Exception
                                             Debug.Print(ex.Message)
                                         End Try
                                     End Sub)
            thread.SetApartmentState(ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
        End If
        Debug.Print("CloseAsync Ende")
    End Sub

    Private Sub CloseFenster()
        If objAsyncEvrovanWarteFenster Is Nothing Then Exit Sub
        Debug.Print("objAsyncEvrovanWarteFenster isnot nothing")
        ' A WPF window may only be touched from its owning thread, so from any other thread Close
        ' is sent through Invoke, which blocks until Close has run on that thread.
        If objAsyncEvrovanWarteFenster.Dispatcher.CheckAccess Then
            Debug.Print(" objAsyncEvrovanWarteFenster.Close()")
            objAsyncEvrovanWarteFenster.Close()
        Else
            Debug.Print(" objAsyncEvrovanWarteFenster.Dispatcher.Invoke")
            objAsyncEvrovanWarteFenster.Dispatcher.Invoke(DispatcherPriority.Normal, New ThreadStart(Sub() objAsyncEvrovanWarteFenster.Close()))
        End If
    End Sub

    Public Sub Start(ByVal animation As EvrovanWarteFensterAnimationen, ByVal text As String)
        ' Show does not block; a second Start replaces the reference, so Close and
        ' ChangeProperties reach only the latest window.
        objEvrovanWarteFenster = New EvrovanWarteFensterView(animation, text)
        objEvrovanWarteFenster.Show()
    End Sub

    Public Sub Close()
        If objEvrovanWarteFenster IsNot Nothing Then
            objEvrovanWarteFenster.Close()
        End If
    End Sub

    Public Sub ChangeProperties(ByVal animation As EvrovanWarteFensterAnimationen)
        If objEvrovanWarteFenster IsNot Nothing Then
            objEvrovanWarteFenster.Animation = animation
        End If
    End Sub

    Public Sub ChangeProperties(ByVal text As String)
        If objEvrovanWarteFenster IsNot Nothing Then
            objEvrovanWarteFenster.Text = text
        End If
    End Sub

    Public Sub ChangeProperties(ByVal animation As EvrovanWarteFensterAnimationen, ByVal text As String)
        If objEvrovanWarteFenster IsNot Nothing Then
            objEvrovanWarteFenster.Animation = animation
            objEvrovanWarteFenster.Text = text
        End If
    End Sub

End Class
