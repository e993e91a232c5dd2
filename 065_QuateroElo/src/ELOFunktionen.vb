''' <summary>
''' SecondsWait loops, pumping the Windows Forms message queue, until intSec seconds have passed,
''' comparing OLE Automation dates where one day is 1.0, so a second is 1/86400. TaskRun returns
''' True if any process name matches strTaskName ignoring case, else False. Both use On Error Resume
''' Next.
''' </summary>
Public Class ELOFunktionen

    Public Shared Sub SecondsWait(ByVal intSec As Integer)

        'Wait for X Seconds and keep responsive
        On Error Resume Next
        Dim Start As Date
        Dim Diff As Double
        Start = Now

        Do
            System.Windows.Forms.Application.DoEvents()
            Diff = CDbl(Start.ToOADate + intSec / 86400)
        Loop Until Diff < Now.ToOADate

    End Sub

    Public Shared Function TaskRun(ByVal strTaskName As String) As Boolean

        On Error Resume Next
        Dim lstProcess() As Process = Process.GetProcesses
        Dim myProcess As Process

        For Each myProcess In lstProcess
            If myProcess.ProcessName.ToLower = strTaskName.ToLower Then
                TaskRun = True
                Exit For
            End If
        Next

    End Function

End Class
