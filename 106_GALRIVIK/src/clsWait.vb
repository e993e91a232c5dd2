' Provides a busy indicator that shows the Wait form on a thread of its own. clsBusyForm prepares
' a named, highest-priority STA thread whose entry point, _ShowBusy, shows the Wait form modally,
' placed relative to the given main form. _Close closes and drops that form, and Dispose routes to
' Close once.
Imports System.Threading
Imports System.Windows.Forms
Public Class clsWait
    Private objBusyForm As clsBusyForm


    Public Sub New()
    End Sub
    Public Sub show(ByVal Mainform As Form)

    End Sub
    Public Sub close()
    End Sub

End Class
Public Class clsBusyForm
    Implements IDisposable

    Private objThread As Thread = Nothing
    Private objWaitForm As Wait = Nothing
    Dim objUtil As New clsUtils

    Private m_mainform As Form

    Public Sub New(ByVal Mainform As Form)
        m_mainform = Mainform
        objThread = New Thread(AddressOf _ShowBusy)
        ' Windows Forms windows need a single-threaded apartment, so the apartment state is set
        ' before the thread starts.
        objThread.SetApartmentState(ApartmentState.STA)
        objThread.Priority = ThreadPriority.Highest
        objThread.Name = "GALRIVIK_WaitThread"

    End Sub

    Public Sub Show()
    End Sub

    Public Sub Close()
    End Sub

    ' Kann zwar von einem fremden Thread aufgerufen werden, aber da der wartende
    ' Thread mit der Kontrolle beschäftigt ist, kann er dann selber nie schließen.
    Private Sub _Close()
        If objWaitForm Is Nothing Then
            Return
        End If

        Try
            ' Errors from closing, for example when the call comes from a thread other than the
            ' form's, are swallowed so closing never throws.
            objWaitForm.Close()
        Catch e1 As Exception
        End Try

        Try
            objWaitForm = Nothing
        Catch e2 As Exception
        End Try
    End Sub

    Private Sub _ShowBusy()
        objWaitForm = New Wait
        objUtil.setlocation(objWaitForm, m_mainform)
        objWaitForm.ShowInTaskbar = False
        ' ShowDialog blocks this thread in the form's message loop until the form closes.
        objWaitForm.ShowDialog()
    End Sub

    Private disposedValue As Boolean = False       ' So ermitteln Sie überflüssige Aufrufe

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then


            ' Only an explicit Dispose call closes the form; the flag keeps repeated calls from
            ' doing it again.
            If disposing Then
                Me.Close()
            End If
        End If

        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.dispose
        Dispose(True)
        GC.SuppressFinalize(Me)

    End Sub

End Class
