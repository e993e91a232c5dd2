' Implements a lock between processes as a file in the program's data folder: whoever holds the
' file open with writes locked owns the semaphore, and other callers notice because their open
' fails. OpenSemaphore retries until it gets the file. CheckSemaphore makes a single attempt and
' reports the outcome, and CloseSemaphore releases the lock by closing and deleting the file. A
' non-empty info text is written into the lock file while a second semaphore, mastersem, is held,
' so others can read it through SemaphoreText. The file number in intFileNr is the shared state: a
' method that leaves it non-zero holds the lock, and Dispose releases it.
Imports Quatero.Basis.Datentypen
Public Class clsFileSemaphor
    Implements System.IDisposable
    ''' <summary>
    ''' Non-zero only while this instance keeps the lock file open; CloseSemaphore uses it to decide
    ''' whether there is anything to release.
    ''' </summary>
    Private intFileNr As Integer = 0
    Private strSemaphoreName As String

    Sub New(ByVal SemaphoreName As String)
        ' Instances built with the same name map to the same lock file.
        strSemaphoreName = App.ProgPfad.DatenPfad + UtilString.MakeValidFileName(SemaphoreName)
    End Sub

    ''' <summary>
    ''' Opens the file for shared reading and joins its lines with CRLF, with no trailing line
    ''' break. Any error replaces the result with the fixed message text.
    ''' </summary>
    ReadOnly Property SemaphoreText() As String
        Get
            Dim intFile As Integer
            Dim strLine As String
            Dim strSemaphoreText As String = ""

            On Error GoTo L1

            intFile = FreeFile()
            FileOpen(intFile, strSemaphoreName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            Do While Not (EOF(intFile))
                strLine = LineInput(intFile)
                If strSemaphoreText <> "" Then strSemaphoreText = strSemaphoreText & vbCrLf
                strSemaphoreText = strSemaphoreText & strLine
            Loop
            FileClose(intFile)
L0:
            Return strSemaphoreText
L1:
            strSemaphoreText = "Lesefehler bei Semaphore"
            Resume L0
        End Get
    End Property

    ''' <summary>
    ''' Every error jumps to L0, which resumes the failing statement, so the call keeps retrying
    ''' until the file can be opened and then returns True.
    ''' </summary>
    Function OpenSemaphore(ByVal InfoText As String) As Boolean
        intFileNr = FreeFile()

        On Error GoTo L0

        OpenSemaphore = True
        ' Output mode truncates the file, so the previous holder's info text is gone once the lock
        ' is taken.
        FileOpen(intFileNr, strSemaphoreName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

        If InfoText <> "" Then
            ' nicht nur Semaphor retrieven, sondern dann Semaphor blockieren
            Using mastersem As clsFileSemaphor = New clsFileSemaphor("mastersem")
                ' mastersem is opened without info text. Disposing it at the end of the Using
                ' block closes and deletes the mastersem file once the text is written.
                If mastersem.OpenSemaphore("") Then
                    'Semaphor retrieven und blockieren OK
                    PrintLine(intFileNr, InfoText)
                    FileClose(intFileNr)
                    ' Closing flushes the text, and reopening in Append mode with writes locked
                    ' keeps the lock held.
                    FileOpen(intFileNr, strSemaphoreName, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
                End If
            End Using

        End If

        Return True
L0:
        ' Both branches resume the failing statement, so errors 55 and 70 are handled the same way
        ' as any other error.
        If (Err.Number = 55) Or (Err.Number = 70) Then
            Resume
        End If
        Resume
    End Function

    ''' <summary>
    ''' Returns False on error 76, or on any error other than 55; in the latter case ReturnInfoText
    ''' receives SemaphoreText when RetrieveInfoText is set. Only a successful call with a non-empty
    ''' InfoText keeps the file open.
    ''' </summary>
    Function CheckSemaphore(ByVal InfoText As String, ByVal RetrieveInfoText As Boolean, ByRef ReturnInfoText As String) As Boolean
        Dim i As Integer
        intFileNr = FreeFile()

        On Error GoTo L0

        CheckSemaphore = True
        If InfoText <> "" Then
            FileOpen(intFileNr, strSemaphoreName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
        Else
            ' nur Semaphor retrieven
            FileOpen(intFileNr, strSemaphoreName, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
            FileClose(intFileNr) : intFileNr = 0
        End If
        If InfoText <> "" And intFileNr <> 0 Then

            On Error GoTo L1

            ' nicht nur Semaphor retrieven, sondern dann Semaphor blockieren
            Using mastersem As clsFileSemaphor = New clsFileSemaphor("mastersem")
                If mastersem.OpenSemaphore("") Then
                    'Semaphor retrieven und blockieren OK
                    PrintLine(intFileNr, InfoText)
                    FileClose(intFileNr)
                    FileOpen(intFileNr, strSemaphoreName, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
                End If
            End Using
        End If
        Exit Function
L0:
        If Err.Number = 55 Then
            intFileNr = 0 : CheckSemaphore = True
        ElseIf Err.Number = 76 Then
            intFileNr = 0 : CheckSemaphore = False
        Else
            CheckSemaphore = False
            If RetrieveInfoText Then ReturnInfoText = SemaphoreText
        End If
        Resume Next
L1:
        'Err 55 = "File bereits geöffnet" - dann Semaphor schon gesetzt
        i = i + 1
        If Err.Number = 55 Then
            intFileNr = 0
            CheckSemaphore = True
        ElseIf Err.Number = 76 Then
            intFileNr = 0
            CheckSemaphore = False
        ElseIf i >= 5 Then
            CheckSemaphore = False
            If RetrieveInfoText Then ReturnInfoText = SemaphoreText
        Else
            Threading.Thread.Sleep(20)
            Resume
        End If
        Resume Next
    End Function

    ''' <summary>
    ''' Does nothing unless this instance holds the file. Otherwise it closes the file, deletes it
    ''' while ignoring a failed delete, and clears the path.
    ''' </summary>
    Sub CloseSemaphore()
        Debug.Print("CloseSemaphore " & strSemaphoreName)
        If intFileNr <> 0 Then
            FileClose(intFileNr)
            On Error Resume Next
            Kill(strSemaphoreName)
            On Error GoTo 0
            strSemaphoreName = ""
            intFileNr = 0
        End If
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' So ermitteln Sie überflüssige Aufrufe.

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue prevents a second release. CloseSemaphore runs only through Dispose(),
        ' because no finalizer is declared.
        If Not Me.disposedValue Then
            If disposing Then
                CloseSemaphore()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie oben in Dispose(ByVal disposing As Boolean) Bereinigungscode ein.
        Dispose(True)
    End Sub
#End Region

End Class
