' Starts the separate worker executable as a child process. Its command line carries the current
' company, user, client, software house, program module and database path, followed by the
' caller's parameters. It returns without waiting for the worker to finish.
Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.App
Imports Quatero.Basis.ZugriffRecht
Imports Quatero.Basis.Registry
Imports System.Diagnostics
Imports Quatero.Basis

Public Class ServiceWorkerProvider

    Public Shared Function RunServiceWorker(ByVal Parameter As String) As Boolean
        Try
            Dim p As ProcessStartInfo = New ProcessStartInfo()
            p.FileName = UtilString.BackslashAnhängen(App.ProgPfad.AnwendungsPfad) & "DLLs\" & "Quatero.Service.Worker.exe"

            ' When no worker exists beside the application, a fixed install path is tried instead.
            If Not IO.File.Exists(p.FileName) Then p.FileName = "C:\quatero.net\DLLs\Quatero.Service.Worker.exe"

            ' Chr(34) wraps the database path in quotes so a path containing spaces stays one
            ' argument.
            p.Arguments = "/firma=" & RegistryStr.RegistryFirma & " /CurrentUserID=" & ZugriffRecht.GetCurrentUserID() & " /CurrentMandant=" & ZugriffRecht.GetCurrentMandant() & " /Softwarehaus=" & App.Softwarehaus & " /Modul=" & CInt(App.ProgrammModus.ProgrammModulModus) & " /DBName=" & Chr(34) & App.ProgPfad.AnwendungsPfad_MitDateiName & Chr(34) & " " & Parameter
            Dim proc As Process = Process.Start(p)
        Catch ex As Exception
            ' Any failure, such as a missing executable, is reported only as False.
            Return False
        End Try
        Return True
    End Function

End Class
