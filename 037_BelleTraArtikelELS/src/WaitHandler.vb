''' <summary>
''' Shows the Wait form on its own thread while the caller keeps working. The shared startWait and
''' stopWait go through one lazily created instance. Starting first tears down any earlier wait,
''' then builds a new form, centres it over the active form if there is one, and runs it in a
''' separate message loop. Stopping aborts that thread and tries to close the form.
''' </summary>
Public Class WaitHandler
    Private frmWait As Wait
    Private waitthread As Threading.Thread

    Private Shared objWaitHandler As WaitHandler

    Private Shared ReadOnly Property Instance() As WaitHandler
        Get
            If objWaitHandler Is Nothing Then
                objWaitHandler = New WaitHandler
            End If
            Return objWaitHandler
        End Get
    End Property

    ' --------------------------------------------------
    ' Shared Member
    ' --------------------------------------------------
    Public Shared Sub startWait()
        Instance.startWaitThread()

    End Sub

    Public Shared Sub stopWait()
        Instance.StopWaitThread()

    End Sub

    ' --------------------------------------------------
    ' Not Shared Methods
    ' --------------------------------------------------
    Private Sub showWaitThread()

        ' Application.Run gives the form its own message loop on this thread and returns once the
        ' form closes.
        Application.Run(frmWait)

    End Sub

    Public Sub startWaitThread()

        ' On the first call waitthread is Nothing, and the resulting exception is swallowed by the
        ' empty catch in StopWaitThread.
        StopWaitThread()

        waitthread = New Threading.Thread(AddressOf Me.showWaitThread)

        frmWait = New Wait()

        ' Without an active form, the Wait form keeps its default start position.
        If Not Form.ActiveForm Is Nothing Then setlocation(CType(frmWait, Form), Form.ActiveForm)
        frmWait.ShowInTaskbar = False

        waitthread.Start()

    End Sub

    Public Sub StopWaitThread()

        '--Abort the thread
        Try
            If waitthread.IsAlive Then waitthread.Abort()
        Catch ex As Exception

        End Try

        '--Try to close the form (in case it is open)
        If Not frmWait Is Nothing Then
            Try
                frmWait.Close()
            Catch ex As Exception

            End Try
        End If

    End Sub

    Public Sub setlocation(ByRef subform As Form, ByVal mainform As Form)
        subform.StartPosition = FormStartPosition.Manual
        subform.Location = getLocation(mainform, subform)
    End Sub

    ''' <summary>
    ''' Berechnet die Lage des Subform zur Mitte des MainForm
    ''' </summary>
    ''' <param name="frmMain">Hauptform zur Berechnung</param>
    ''' <param name="frmSub">Unterform dessen Lage getesstelt werden soll</param>
    ''' <returns>Position auf die das Subform platziert werden soll</returns>
    Public Function getLocation(ByVal frmMain As Form, ByVal frmSub As Form) As System.Drawing.Point
        frmSub.StartPosition = FormStartPosition.Manual

        Try
            ' The division yields a Double that is rounded to even on conversion. Left 100, Width
            ' 800 and a sub width of 99 give 450.5, so the form is placed at 450.
            Return New System.Drawing.Point(frmMain.Left + ((frmMain.Width - frmSub.Width) / 2), _
                                             frmMain.Top + ((frmMain.Height - frmSub.Height) / 2))
        Catch ex As Exception
            Return New System.Drawing.Point(frmMain.Left, frmMain.Top)
        End Try

    End Function

End Class
