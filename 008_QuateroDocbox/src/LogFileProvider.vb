' Reads the auto-archive log in the Docbox logs folder, which defaults to DocboxConfig.LogsPfad.
' The current log is the first file in that folder whose name starts with autoarchive. Every read
' opens it with FileShare.ReadWrite, so it can be read while another process keeps it open for
' writing. Lines are split on tabs into LogLine objects. Every outcome, exceptions included, comes
' back as a ReadLogResult instead of being thrown. WaitForAutoArchiveDocumentLog polls the file
' for a document's entry until a timeout.
Imports System.IO
Imports System.Threading
Imports Quatero.Docbox.DocboxConfig
Imports Quatero.Basis.Datentypen

Public Class LogFileProvider

    Public Property LogsPfad As String
    Private Const AUTO_ARCHIVE_LOGFILE = "autoarchive"

    Public Sub New()
        Me.New(DocboxConfig.LogsPfad)
    End Sub

    Public Sub New(LogsPfad As String)
        Me.LogsPfad = LogsPfad
    End Sub

    ''' <summary>
    ''' Returns Nothing when the folder is missing or holds no matching file. Directory.GetFiles
    ''' makes no ordering promise, so if several files match, which one is used is not defined.
    ''' </summary>
    Private Function GetCurrentAutoArchiveFile() As String
        If Directory.Exists(LogsPfad) Then
            Dim files = Directory.GetFiles(LogsPfad, AUTO_ARCHIVE_LOGFILE & "*", SearchOption.TopDirectoryOnly)
            If files.Length > 0 Then Return files(0)
        End If
        Return Nothing
    End Function

    Public Function ReadAutoArchiveLogFile(StartLine As Integer) As ReadLogResult
        Dim LogFile = GetCurrentAutoArchiveFile()
        If LogFile Is Nothing Then
            Return New ReadLogResult(New Exception("AutoArchiveLogFile nicht gefunden!" & vbCrLf & "Möglicherweise ist der Docbox Logs Pfad nicht konfiguriert."))
        End If
        Try
            Dim NewLines = New List(Of LogLine)
            Using fs As FileStream = New FileStream(LogFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using sr As New StreamReader(fs)
                    Dim line As String = Nothing
                    ' Skips ahead by reading StartLine lines, and the last line read becomes the
                    ' first result line.
                    For i = 1 To StartLine
                        line = sr.ReadLine()
                        If line Is Nothing Then Exit For
                    Next
                    If Not line Is Nothing Then
                        NewLines.Add(New LogLine(line))
                        While Not line Is Nothing
                            line = sr.ReadLine()
                            If Not line Is Nothing Then
                                NewLines.Add(New LogLine(line))
                            End If
                        End While
                    End If
                    sr.Close()
                End Using
                fs.Close()
            End Using
            Return New ReadLogResult(NewLines)
        Catch ex As Exception
            Return New ReadLogResult(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns at most one line: the first one containing DocumentName, found with a
    ''' culture-sensitive IndexOf. An empty DocumentName matches the first line.
    ''' </summary>
    Private Function FindDocumentInAutoArchiveLogFile(DocumentName As String) As ReadLogResult
        Dim LogFile = GetCurrentAutoArchiveFile()
        If LogFile Is Nothing Then
            Return New ReadLogResult(New Exception("AutoArchiveLogFile nicht gefunden!" & vbCrLf & "Möglicherweise ist der Docbox Logs Pfad nicht konfiguriert."))
        End If
        Try
            Dim NewLines = New List(Of LogLine)
            Using fs As FileStream = New FileStream(LogFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using sr As New StreamReader(fs)
                    Dim line As String = Nothing
                    line = sr.ReadLine()
                    If Not line Is Nothing Then
                        While Not line Is Nothing
                            If Not line.IndexOf(DocumentName) < 0 Then
                                NewLines.Add(New LogLine(line))
                                Exit While
                            End If
                            line = sr.ReadLine()
                        End While
                    End If
                    sr.Close()
                End Using
                fs.Close()
            End Using
            Return New ReadLogResult(NewLines)
        Catch ex As Exception
            Return New ReadLogResult(ex)
        End Try
    End Function

    Public Function WaitForAutoArchiveDocumentLog(DocumentName As String) As ReadLogResult
        Return WaitForAutoArchiveDocumentLog(DocumentName, 30)
    End Function

    ''' <summary>
    ''' Blocks the calling thread and sleeps 500 ms before each check. With the default of 30
    ''' seconds, the loop runs while the counter is at most 30, which gives 61 checks over about
    ''' 30.5 seconds.
    ''' </summary>
    Public Function WaitForAutoArchiveDocumentLog(DocumentName As String, TimeoutInSeconds As Double) As ReadLogResult
        Dim LengthReached As Double = 0
        Dim finished As Boolean = False
        Do While LengthReached <= TimeoutInSeconds
            Thread.Sleep(500)
            LengthReached += 0.5
            Dim result = FindDocumentInAutoArchiveLogFile(DocumentName)
            ' A read error, such as a missing log file, ends the wait at once instead of retrying.
            ' Only an empty result keeps the polling going.
            If Not result.ErrorObject Is Nothing OrElse (Not result.NewLines Is Nothing AndAlso result.NewLines.Count > 0) Then
                Return result
            End If
        Loop
        Return New ReadLogResult(New Exception("Für das Dokument '" & DocumentName & "' konnte kein Docbox Log-Eintrag gefunden werden!"))
    End Function

    Public Enum LogStatus
        UNKNOWN = -1
        OK = 0
        FAIL = 1
    End Enum

    Public Class LogLine
        Public Property Datum As String
        Public Property Datei As String
        Public Property Status As LogStatus
        Public Property Meldung As String
        ''' <summary>
        ''' Expects the tab-separated fields date, file, status text and message. Missing trailing
        ''' fields stay Nothing. With fewer than three fields, Status keeps its zero value, which is
        ''' OK.
        ''' </summary>
        Public Sub New(LogFileLine As String)
            If Not LogFileLine Is Nothing Then
                Dim parts = LogFileLine.Split(Chr(Keys.Tab))
                If parts.Length > 0 Then Datum = NZ(parts(0))
                If parts.Length > 1 Then Datei = NZ(parts(1))
                If parts.Length > 2 Then
                    Dim s = NZ(parts(2))
                    ' The status text must match OK or FAIL exactly, including case; anything else
                    ' becomes UNKNOWN.
                    If s = LogStatus.OK.ToString Then
                        Status = LogStatus.OK
                    ElseIf s = LogStatus.FAIL.ToString Then
                        Status = LogStatus.FAIL
                    Else
                        Status = LogStatus.UNKNOWN
                    End If
                End If
                If parts.Length > 3 Then Meldung = NZ(parts(3))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Exactly one of NewLines or ErrorObject is set, depending on which constructor built the
    ''' object.
    ''' </summary>
    Public Class ReadLogResult
        Public Property NewLines As List(Of LogLine)
        Public Property ErrorObject As Exception
        Public Sub New(NewLines As List(Of LogLine))
            Me.NewLines = NewLines
        End Sub
        Public Sub New(ErrorObject As Exception)
            Me.ErrorObject = ErrorObject
        End Sub
    End Class
End Class
