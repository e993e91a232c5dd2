' Appends a four-line entry (timestamp with function and exception kind, then problem, cause and a
' blank line) to a fixed log file, but only when its folder already exists; any write error is
' silently swallowed.
Partial Public Module modArtikel
    Public Sub writeLog(Thema As String, ExceptionArt As String, Funktionsname As String, Message As String)
        Dim logFileName As String = "C:\LiBraS\LOG_BIBLIO.log"
        If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(logFileName)) Then
            Try
                Dim file As System.IO.StreamWriter = System.IO.File.AppendText(logFileName)
                file.WriteLine(Date.Now & " : In der Funktion " & Funktionsname & "() wurde eine " & ExceptionArt & " abgefangen")
                file.WriteLine("Problem: " & Thema)
                file.WriteLine("Ursache: " & Message)
                file.WriteLine("")
                file.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub ' writeLog

End Module
