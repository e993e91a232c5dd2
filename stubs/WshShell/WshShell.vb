' STAND-IN: the Windows Script Host's shell object (WScript.Shell), a part of Windows that can't be
' had here. Called members only: Run starts a program as a new process. A program named without a
' path is looked for beside this library, in the working folder and on PATH, its name compared
' without regard to case, as Windows does. CreateObject("WScript.Shell") finds it by its ProgId.
Imports System.IO

Namespace Global.IWshRuntimeLibrary

    <System.Runtime.InteropServices.ProgId("WScript.Shell")>
    Public Class WshShell

        ''' <summary>
        ''' Starts the command line; waits for its end only when asked and then returns its exit
        ''' code, else 0. A program that can't be found raises FileNotFoundException.
        ''' </summary>
        Public Function Run(ByVal Command As String, Optional ByVal WindowStyle As Object = Nothing, Optional ByVal WaitOnReturn As Boolean = False) As Integer
            Dim programm As String, argumente As String = ""
            Command = Command.Trim()
            If Command.StartsWith("""") Then
                Dim ende = Command.IndexOf(""""c, 1)
                programm = Command.Substring(1, If(ende < 0, Command.Length, ende) - 1)
                If ende > 0 Then argumente = Command.Substring(ende + 1).Trim()
            Else
                Dim leer = Command.IndexOf(" "c)
                programm = If(leer < 0, Command, Command.Substring(0, leer))
                If leer > 0 Then argumente = Command.Substring(leer + 1).Trim()
            End If
            Dim datei = Finden(programm)
            If datei Is Nothing Then Throw New FileNotFoundException("Das System kann die angegebene Datei nicht finden.", programm)
            Using p = Process.Start(New ProcessStartInfo(datei, argumente) With {.UseShellExecute = False})
                If Not WaitOnReturn Then Return 0
                p.WaitForExit()
                Return p.ExitCode
            End Using
        End Function

        Private Shared Function Finden(programm As String) As String
            If Path.IsPathRooted(programm) Then Return If(File.Exists(programm), programm, Nothing)
            Dim orte As New List(Of String) From {Path.GetDirectoryName(GetType(WshShell).Assembly.Location), Environment.CurrentDirectory}
            orte.AddRange(If(Environment.GetEnvironmentVariable("PATH"), "").Split(Path.PathSeparator))
            For Each ort In orte.Where(Function(o) Directory.Exists(o))
                Dim treffer = Directory.GetFiles(ort).FirstOrDefault(Function(f) String.Equals(Path.GetFileName(f), programm, StringComparison.OrdinalIgnoreCase))
                If treffer IsNot Nothing Then Return treffer
            Next
            Return Nothing
        End Function

    End Class

End Namespace
