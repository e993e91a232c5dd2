Imports System.Threading

''' <summary>
''' Runs the forms that a host (the MS Access front end) opens through a COM class in a message
''' loop of their own, on a thread of its own. The first form starts the loop, later forms are
''' shown in it through ShowForm, and MessageLoopExit is raised when the last of them is closed.
''' Calls into such a form go through FormManagerInvoke.
''' </summary>
Public Class FormManager

    Public Event MessageLoopExit()

    Private m_Loop As New ApplicationContext
    Private m_Invoker As Control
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
        m_Invoker.BeginInvoke(New Action(Of Object)(AddressOf FormAnzeigen), frm)
    End Sub

    Private Sub MessageLoop(ByVal frm As Object)
        ' A window of this thread, so that ShowForm reaches the loop.
        m_Invoker = New Control
        m_Invoker.CreateControl()
        m_Bereit.Set()
        FormAnzeigen(frm)
        Application.Run(m_Loop)
        m_Invoker.Dispose()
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
        ' The last form ends the loop while its window, which belongs to this thread, still exists.
        If m_OffeneForms = 0 Then
            m_Loop.MainForm = DirectCast(sender, Form)
            m_Loop.ExitThread()
        End If
    End Sub

End Class
