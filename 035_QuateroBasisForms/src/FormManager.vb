Imports System.Threading

''' <summary>
''' Runs the forms that a host (the MS Access front end) opens through a COM class in a message
''' loop of their own, on a thread of its own. The first form starts the loop, later forms are
''' shown in it through ShowForm, and MessageLoopExit is raised when the last of them is closed.
''' Calls into such a form go through FormManagerInvoke.
''' </summary>
Public Class FormManager

    Public Event MessageLoopExit()

    Private m_Context As SynchronizationContext
    Private m_Bereit As New ManualResetEvent(False)
    Private m_OffeneForms As Integer

    Public Sub New(ByVal frm As Form)
        Dim th As New Thread(AddressOf MessageLoop)
        th.SetApartmentState(ApartmentState.STA)
        th.IsBackground = True
        th.Start(frm)
        ' Returns once the loop can take further forms.
        m_Bereit.WaitOne()
    End Sub

    ''' <summary>
    ''' Zeigt ein weiteres Formular in der Nachrichtenschleife dieses Managers.
    ''' </summary>
    Public Sub ShowForm(ByVal frm As Form)
        m_Context.Post(AddressOf FormAnzeigen, frm)
    End Sub

    Private Sub MessageLoop(ByVal frm As Object)
        m_Context = New WindowsFormsSynchronizationContext()
        SynchronizationContext.SetSynchronizationContext(m_Context)
        m_Bereit.Set()
        FormAnzeigen(frm)
        Application.Run()
        RaiseEvent MessageLoopExit()
    End Sub

    Private Sub FormAnzeigen(ByVal frm As Object)
        Dim f As Form = DirectCast(frm, Form)
        m_OffeneForms += 1
        AddHandler f.FormClosed, AddressOf Form_FormClosed
        f.Show()
    End Sub

    Private Sub Form_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        m_OffeneForms -= 1
        If m_OffeneForms = 0 Then Application.ExitThread()
    End Sub

End Class
