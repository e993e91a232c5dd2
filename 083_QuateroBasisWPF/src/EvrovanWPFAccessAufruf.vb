' Passes a function call to an external program through a shared file. RunFunctionWithArgs gathers
' up to thirty positional arguments into a Collection. WriteData writes the function name and
' those arguments line by line into DotNetAccessAufruf.dat, asks EvrovanNDde to run the macro
' DotNetFunktionMakro for ProgrammMDE, then reads the first line of the same file back as the
' result. CreateFile and DeleteFile wrap file creation and removal with one-second retries, and
' the nested DebugEvrovanWPFAA optionally logs each exchange. The order is fixed: the file is
' written and closed before the macro runs, and is read only after that call returns.
Imports Quatero.Basis.Datentypen.UtilString
Imports System.Windows.Input

Public Class EvrovanWpfAccessAufruf

    ''' <summary>
    ''' Retry counter shared by the recursive calls of CreateFile. It is a field so each retry sees
    ''' the count left by the previous one. It is reset to 0 on success and after giving up, so the
    ''' next request starts fresh.
    ''' </summary>
    Private intTryes As Integer = 0
    ''' <summary>
    ''' The exchange file sits at the location GetPathName derives from ProgrammMDE, so changing
    ''' ProgrammMDE moves both the file and the macro target.
    ''' </summary>
    Private Function FileNameAccessAufruf() As String
        Return GetPathName(ProgrammMDE) & "DotNetAccessAufruf.dat"
    End Function
    ''' <summary>
    ''' Creates or empties the exchange file and returns a writer on it, or Nothing after six failed
    ''' attempts.
    ''' </summary>
    Private Function CreateFile() As IO.StreamWriter
        Dim sw As IO.StreamWriter

        CreateFile = Nothing
        Try
            ' File.Create truncates any file left from an earlier call and is closed at once, so
            ' the StreamWriter below can open the same path while no other handle from this class
            ' holds it.
            Dim f As IO.FileStream = System.IO.File.Create(FileNameAccessAufruf())
            f.Close()
            sw = New IO.StreamWriter(FileNameAccessAufruf)
            intTryes = 0
        Catch ex As Exception
            ' Worked case: if the file stays locked, attempts 1 to 5 each sleep a second and
            ' recurse. The sixth failure finds intTryes = 6, resets it, shows the message and
            ' returns Nothing, about six seconds in all.
            Threading.Thread.Sleep(1000)
            intTryes = intTryes + 1
            If intTryes <> 6 Then
                ' The recursive result is handed back, so a success on a later attempt still
                ' reaches the caller.
                sw = CreateFile()
            Else
                intTryes = 0
                MsgBox("Aufruf nicht möglich eventuell ist die Datei in Nutzung.", Title:="Achtung")
                Return Nothing
            End If
        End Try

        Return sw

    End Function
    ''' <summary>
    ''' Removes the exchange file, waiting a second and calling itself again while File.Delete
    ''' throws. It returns True only when the delete in this same call succeeds. When a retry was
    ''' needed, the retry's result is not passed back and this call returns False.
    ''' </summary>
    Private Function DeleteFile() As Boolean
        Dim intTryes As Integer

        Try
            'File Wieder löschen:
            System.IO.File.Delete(FileNameAccessAufruf)
            Return True
        Catch ex As Exception
            Threading.Thread.Sleep(1000)
            intTryes = intTryes + 1
            If intTryes <> 3000 Then
                DeleteFile()
            Else
                Return False
            End If
        End Try
        Return False

    End Function

    ''' <summary>
    ''' Runs one round trip. The file holds the function name on the first line, then one line per
    ''' argument, each ending in the marker ª. The result is the first line read back after the
    ''' macro, or Nothing when the file could not be created, the read finds no line, or any step
    ''' throws.
    ''' </summary>
    Private Function WriteData(ByVal FunctionName As String, ArgCol As Collection) As Object
        Try
            Dim sw As IO.StreamWriter
            sw = CreateFile()
            Dim sr As IO.StreamReader
            Dim objDaten = Nothing
            ' A new debug writer is made for each call. It writes nothing unless Debug is True,
            ' and then appends to its log.
            Dim DS As New DebugEvrovanWPFAA
            DS.Debug = Debug
            DS.WriteDebug("**********************DEBUG**********************")
            DS.WriteDebug(ProgrammMDE)
            DS.WriteDebug(FileNameAccessAufruf())
            ' When CreateFile gave up, sw is Nothing, no macro is run and the method returns
            ' objDaten, which is still Nothing.
            If sw IsNot Nothing Then
                sw.WriteLine(FunctionName)
                DS.WriteDebug(FunctionName)
                Dim NDde As EvrovanNDde
                For Each Arg In ArgCol
                    ' Each Arg is joined to the marker with &, so numbers and other values are
                    ' written in their string form. Arguments that were Nothing arrive here
                    ' already replaced by RunFunctionWithArgs.
                    sw.WriteLine(Arg & "ª")
                    DS.WriteDebug(Arg & "ª")
                Next
                ' The writer is flushed and closed before the macro is triggered, so the complete
                ' request is on disk and the handle is released.
                sw.Flush()
                sw.Close()
                NDde = New EvrovanNDde
                ' A False result from MakroAufrufen only sets NDdeError. The code still goes on to
                ' read the file, and nothing in this class resets the flag to False.
                If Not NDde.MakroAufrufen(ProgrammMDE, "DotNetFunktionMakro") Then NDdeError = True
                ' The result is the first line of the same file. If the file was left unchanged,
                ' that line would be the function name itself.
                sr = New IO.StreamReader(FileNameAccessAufruf)
                objDaten = sr.ReadLine
                DS.WriteDebug("*********************RÜCKGABE********************")
                DS.WriteDebug(NZ(objDaten, "Undef"))
                DS.WriteDebug("***********************ENDE**********************")
                DS.Close()
                sr.Close()
                ' ReadLine gives Nothing for an empty file. In that case the file is left in place
                ' and Nothing is returned.
                If objDaten Is Nothing Then Return Nothing
                ' DeleteFile's Boolean is not checked, so a file that cannot be removed does not
                ' change the returned value.
                DeleteFile()
                Return objDaten
            End If
            Return objDaten
        Catch ex As Exception
            ' Any exception is shown to the user with its stack trace and turned into a Nothing
            ' result, which callers cannot tell apart from an empty answer.
            MsgBox(ex.Message & vbNewLine & ex.StackTrace)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Public entry point. Arguments are taken in order until the first one still holding the
    ''' default ╚, which means omitted, so values after a gap are ignored. Example:
    ''' RunFunctionWithArgs("F", 1, , 3) collects only 1, because Arg2 is the marker and the nested
    ''' If never reaches Arg3. A Nothing argument is not dropped but replaced before it is added.
    ''' </summary>
    Public Function RunFunctionWithArgs( _
    ByVal FunctionName As String, _
    Optional ByVal Arg1 As Object = "╚", _
    Optional ByVal Arg2 As Object = "╚", _
    Optional ByVal Arg3 As Object = "╚", _
    Optional ByVal Arg4 As Object = "╚", _
    Optional ByVal Arg5 As Object = "╚", _
    Optional ByVal Arg6 As Object = "╚", _
    Optional ByVal Arg7 As Object = "╚", _
    Optional ByVal Arg8 As Object = "╚", _
    Optional ByVal Arg9 As Object = "╚", _
    Optional ByVal Arg10 As Object = "╚", _
    Optional ByVal Arg11 As Object = "╚", _
    Optional ByVal Arg12 As Object = "╚", _
    Optional ByVal Arg13 As Object = "╚", _
    Optional ByVal Arg14 As Object = "╚", _
    Optional ByVal Arg15 As Object = "╚", _
    Optional ByVal Arg16 As Object = "╚", _
    Optional ByVal Arg17 As Object = "╚", _
    Optional ByVal Arg18 As Object = "╚", _
    Optional ByVal Arg19 As Object = "╚", _
    Optional ByVal Arg20 As Object = "╚", _
    Optional ByVal Arg21 As Object = "╚", _
    Optional ByVal Arg22 As Object = "╚", _
    Optional ByVal Arg23 As Object = "╚", _
    Optional ByVal Arg24 As Object = "╚", _
    Optional ByVal Arg25 As Object = "╚", _
    Optional ByVal Arg26 As Object = "╚", _
    Optional ByVal Arg27 As Object = "╚", _
    Optional ByVal Arg28 As Object = "╚", _
    Optional ByVal Arg29 As Object = "╚", _
    Optional ByVal Arg30 As Object = "╚" _
    ) As Object

        Dim ArgCol As New Collection
        ' The wait cursor covers the whole round trip, including the macro call and any retry
        ' sleeps. It is cleared in Finally even when an exception leaves this method.
        Mouse.OverrideCursor = Cursors.Wait

        Try
            ' IsNot compares references, so a match depends on the argument being the same string
            ' instance as the default literal. String literals are interned, so an omitted
            ' argument matches.
            If Arg1 IsNot "╚" Then
                ' Nothing becomes Chr(34), a double quote, so a null value still takes its
                ' position in the file instead of shifting later arguments up.
                If IsNothing(Arg1) Then Arg1 = Chr(34)
                ArgCol.Add(Arg1)

                If Arg2 IsNot "╚" Then
                    If IsNothing(Arg2) Then Arg2 = Chr(34)
                    ArgCol.Add(Arg2)
                    If Arg3 IsNot "╚" Then
                        If IsNothing(Arg3) Then Arg3 = Chr(34)
                        ArgCol.Add(Arg3)
                        If Arg4 IsNot "╚" Then
                            If IsNothing(Arg4) Then Arg4 = Chr(34)
                            ArgCol.Add(Arg4)
                            If Arg5 IsNot "╚" Then
                                If IsNothing(Arg5) Then Arg5 = Chr(34)
                                ArgCol.Add(Arg5)
                                If Arg6 IsNot "╚" Then
                                    If IsNothing(Arg6) Then Arg6 = Chr(34)
                                    ArgCol.Add(Arg6)
                                    If Arg7 IsNot "╚" Then
                                        If IsNothing(Arg7) Then Arg7 = Chr(34)
                                        ArgCol.Add(Arg7)
                                        If Arg8 IsNot "╚" Then
                                            If IsNothing(Arg8) Then Arg8 = Chr(34)
                                            ArgCol.Add(Arg8)
                                            If Arg9 IsNot "╚" Then
                                                If IsNothing(Arg9) Then Arg9 = Chr(34)
                                                ArgCol.Add(Arg9)
                                                If Arg10 IsNot "╚" Then
                                                    If IsNothing(Arg10) Then Arg10 = Chr(34)
                                                    ArgCol.Add(Arg10)
                                                    If Arg11 IsNot "╚" Then
                                                        If IsNothing(Arg11) Then Arg11 = Chr(34)
                                                        ArgCol.Add(Arg11)
                                                        If Arg12 IsNot "╚" Then
                                                            If IsNothing(Arg12) Then Arg12 = Chr(34)
                                                            ArgCol.Add(Arg12)
                                                            If Arg13 IsNot "╚" Then
                                                                If IsNothing(Arg13) Then Arg13 = Chr(34)
                                                                ArgCol.Add(Arg13)
                                                                If Arg14 IsNot "╚" Then
                                                                    If IsNothing(Arg14) Then Arg14 = Chr(34)
                                                                    ArgCol.Add(Arg14)
                                                                    If Arg15 IsNot "╚" Then
                                                                        If IsNothing(Arg15) Then Arg15 = Chr(34)
                                                                        ArgCol.Add(Arg15)
                                                                        If Arg16 IsNot "╚" Then
                                                                            If IsNothing(Arg16) Then Arg16 = Chr(34)
                                                                            ArgCol.Add(Arg16)
                                                                            If Arg17 IsNot "╚" Then
                                                                                If IsNothing(Arg17) Then Arg17 = Chr(34)
                                                                                ArgCol.Add(Arg17)
                                                                                If Arg18 IsNot "╚" Then
                                                                                    If IsNothing(Arg18) Then Arg18 = Chr(34)
                                                                                    ArgCol.Add(Arg18)
                                                                                    If Arg19 IsNot "╚" Then
                                                                                        If IsNothing(Arg19) Then Arg19 = Chr(34)
                                                                                        ArgCol.Add(Arg19)
                                                                                        If Arg20 IsNot "╚" Then
                                                                                            If IsNothing(Arg20) Then Arg20 = Chr(34)
                                                                                            ArgCol.Add(Arg20)
                                                                                            If Arg21 IsNot "╚" Then
                                                                                                If IsNothing(Arg21) Then Arg21 = Chr(34)
                                                                                                ArgCol.Add(Arg21)
                                                                                                If Arg22 IsNot "╚" Then
                                                                                                    If IsNothing(Arg22) Then Arg22 = Chr(34)
                                                                                                    ArgCol.Add(Arg22)
                                                                                                    If Arg23 IsNot "╚" Then
                                                                                                        If IsNothing(Arg23) Then Arg23 = ""
                                                                                                        ArgCol.Add(Arg23)
                                                                                                        If Arg24 IsNot "╚" Then
                                                                                                            If IsNothing(Arg24) Then Arg24 = Chr(34)
                                                                                                            ArgCol.Add(Arg24)
                                                                                                            If Arg25 IsNot "╚" Then
                                                                                                                If IsNothing(Arg25) Then Arg25 = Chr(34)
                                                                                                                ArgCol.Add(Arg25)
                                                                                                                If Arg26 IsNot "╚" Then
                                                                                                                    If IsNothing(Arg26) Then Arg26 = Chr(34)
                                                                                                                    ArgCol.Add(Arg26)
                                                                                                                    If Arg27 IsNot "╚" Then
                                                                                                                        If IsNothing(Arg27) Then Arg27 = Chr(34)
                                                                                                                        ArgCol.Add(Arg27)
                                                                                                                        If Arg28 IsNot "╚" Then
                                                                                                                            If IsNothing(Arg28) Then Arg28 = Chr(34)
                                                                                                                            ArgCol.Add(Arg28)
                                                                                                                            If Arg29 IsNot "╚" Then
                                                                                                                                If IsNothing(Arg29) Then Arg29 = Chr(34)
                                                                                                                                ArgCol.Add(Arg29)
                                                                                                                                If Arg30 IsNot "╚" Then
                                                                                                                                    If IsNothing(Arg30) Then Arg30 = Chr(34)
                                                                                                                                    ArgCol.Add(Arg30)
                                                                                                                                End If
                                                                                                                            End If
                                                                                                                        End If
                                                                                                                    End If
                                                                                                                End If

                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If

                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            End If
            ' ArgCol is empty when Arg1 was omitted, and then only the function name is written.
            Return WriteData(FunctionName, ArgCol)
        Finally
            Mouse.OverrideCursor = Nothing
        End Try

    End Function


    ''' <summary>
    ''' Full path of the target program, used both to place the exchange file and as the target of
    ''' the macro call.
    ''' </summary>
    Public Property ProgrammMDE As String
    ''' <summary>
    ''' Copied into each debug writer at the start of WriteData.
    ''' </summary>
    Public Property Debug As Boolean = False
    ''' <summary>
    ''' Set to True when a macro call reports failure. It stays True for the life of this instance,
    ''' since nothing here clears it.
    ''' </summary>
    Public Property NDdeError As Boolean = False

    ''' <summary>
    ''' Appends debug lines to SWPFAA_Debug.txt in the local program folder. The file is opened
    ''' lazily, so with Debug False no file is touched.
    ''' </summary>
    Private Class DebugEvrovanWPFAA

        Dim sw As IO.StreamWriter
        Public Debug As Boolean = False
        Dim strPath As String

        Public Sub New()
            strPath = BackslashAnhängen(App.ProgPfad.LokalerPfad) & "SWPFAA_Debug.txt"
        End Sub

        Public Sub WriteDebug(ByVal strLine As String)
            If Debug Then
                ' The writer is opened in append mode, so logs from every call build up rather
                ' than overwrite one another.
                If IsNothing(sw) Then sw = New IO.StreamWriter(strPath, True)

                sw.WriteLine(strLine)
                ' Each line is flushed at once, so the log stays complete even if the process ends
                ' before Close.
                sw.Flush()

            End If
        End Sub

        Public Sub Close()
            ' Only a writer that was actually opened is closed, so with Debug False this does
            ' nothing.
            If Not IsNothing(sw) Then sw.Close()
        End Sub

    End Class

    '   Methods  -----------------------------------------------------

    Public Sub New()
        ' Without an argument, the target is the program path taken from App.ProgPfad.
        ProgrammMDE = App.ProgPfad.ProgrammMdePfad_MitDateiName
    End Sub

    Public Sub New(ByVal ProgramMDEName As String)
        ' Lets the caller choose another target program. The exchange file then moves to the
        ' location derived from that path.
        ProgrammMDE = ProgramMDEName
    End Sub

End Class
